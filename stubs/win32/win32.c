/* Remplaçant des DLL Windows que Snap Express déclare (kernel32, user32, shell32), introuvables
 * ici : la même bibliothèque est posée à côté de l'exécutable sous les noms libkernel32.so,
 * libuser32.so et libshell32.so, où Mono la cherche. Seules les fonctions appelées y sont :
 * fichiers INI, état des touches et de la souris sur l'écran X, fenêtre sous un point et son
 * rectangle, ouverture d'un lien. */
#include <X11/Xlib.h>
#include <X11/extensions/XInput2.h>
#include <X11/extensions/XRes.h>
#include <pthread.h>
#include <X11/keysym.h>
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

/* ---------- kernel32 : fichiers INI ---------- */

/* Le programme passe des chemins Windows : '\' sépare les dossiers */
static void chemin_local(const char *source, char *dest, size_t taille)
{
    size_t i;
    for (i = 0; source[i] && i + 1 < taille; i++)
        dest[i] = source[i] == '\\' ? '/' : source[i];
    dest[i] = 0;
}

static char *lire_fichier(const char *chemin)
{
    char local[4096];
    FILE *f;
    long n;
    char *texte;
    chemin_local(chemin, local, sizeof local);
    f = fopen(local, "rb");
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    n = ftell(f);
    fseek(f, 0, SEEK_SET);
    texte = malloc(n + 1);
    n = (long)fread(texte, 1, n, f);
    texte[n] = 0;
    fclose(f);
    return texte;
}

/* Copie la ligne [debut, fin) sans espaces autour */
static void extraire(const char *debut, const char *fin, char *dest, size_t taille)
{
    size_t n;
    while (debut < fin && isspace((unsigned char)*debut)) debut++;
    while (fin > debut && isspace((unsigned char)fin[-1])) fin--;
    n = (size_t)(fin - debut);
    if (n >= taille) n = taille - 1;
    memcpy(dest, debut, n);
    dest[n] = 0;
}

/* Cherche section/clé ; rend le début et la fin de la ligne de la clé, ou de la dernière ligne
 * de la section (cle_trouvee à 0), ou NULL si la section manque. */
static const char *chercher(const char *texte, const char *section, const char *cle,
                            const char **fin_section, int *cle_trouvee)
{
    const char *ligne = texte, *dans_section = NULL;
    char mot[1024];
    *cle_trouvee = 0;
    *fin_section = NULL;
    while (*ligne) {
        const char *fin = strchr(ligne, '\n');
        const char *suivante;
        if (!fin) fin = ligne + strlen(ligne);
        suivante = *fin ? fin + 1 : fin;
        extraire(ligne, fin, mot, sizeof mot);
        if (mot[0] == '[') {
            char *ferme = strchr(mot, ']');
            if (dans_section) break;
            if (ferme) {
                *ferme = 0;
                if (strcasecmp(mot + 1, section) == 0) { dans_section = ligne; *fin_section = suivante; }
            }
        } else if (dans_section) {
            const char *egal = memchr(ligne, '=', (size_t)(fin - ligne));
            if (mot[0]) *fin_section = suivante;
            if (egal && cle) {
                extraire(ligne, egal, mot, sizeof mot);
                if (strcasecmp(mot, cle) == 0) { *cle_trouvee = 1; *fin_section = suivante; return ligne; }
            }
        }
        ligne = suivante;
    }
    return dans_section;
}

int GetPrivateProfileStringA(const char *section, const char *cle, const char *defaut,
                             char *retour, int taille, const char *fichier)
{
    char *texte = lire_fichier(fichier);
    const char *fin_section;
    int trouvee = 0;
    const char *ligne = texte ? chercher(texte, section, cle, &fin_section, &trouvee) : NULL;
    if (taille <= 0) { free(texte); return 0; }
    if (ligne && trouvee) {
        const char *egal = strchr(ligne, '=');
        const char *fin = strchr(ligne, '\n');
        if (!fin) fin = ligne + strlen(ligne);
        extraire(egal + 1, fin, retour, (size_t)taille);
    } else {
        snprintf(retour, (size_t)taille, "%s", defaut ? defaut : "");
    }
    free(texte);
    return (int)strlen(retour);
}

long WritePrivateProfileStringA(const char *section, const char *cle, const char *valeur,
                                const char *fichier)
{
    char local[4096];
    char *texte = lire_fichier(fichier);
    const char *fin_section, *ligne;
    int trouvee = 0;
    FILE *f;
    if (!texte) texte = calloc(1, 1);
    ligne = chercher(texte, section, cle, &fin_section, &trouvee);
    chemin_local(fichier, local, sizeof local);
    f = fopen(local, "wb");
    if (!f) { free(texte); return 0; }
    if (ligne && trouvee) {
        /* Remplace la ligne de la clé */
        fwrite(texte, 1, (size_t)(ligne - texte), f);
        fprintf(f, "%s=%s\r\n", cle, valeur);
        fputs(fin_section, f);
    } else if (ligne) {
        /* Ajoute la clé à la fin de la section */
        fwrite(texte, 1, (size_t)(fin_section - texte), f);
        if (fin_section > texte && fin_section[-1] != '\n') fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", cle, valeur);
        fputs(fin_section, f);
    } else {
        /* Ajoute la section à la fin du fichier */
        size_t n = strlen(texte);
        fputs(texte, f);
        if (n && texte[n - 1] != '\n') fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, cle, valeur);
    }
    fclose(f);
    free(texte);
    return 1;
}

/* ---------- user32 : clavier, souris et fenêtres de l'écran X ---------- */

static Display *ecran(void)
{
    static Display *d;
    if (!d) d = XOpenDisplay(NULL);
    return d;
}

typedef struct { int left, top, right, bottom; } RECT;

/* Appuis vus depuis le dernier appel, par code de touche X et par bouton : un fil écoute les
 * événements bruts de XInput 2 sur tout l'écran */
static volatile unsigned char touches_vues[256], boutons_vus[8];

static void *ecouter(void *inutile)
{
    Display *d = XOpenDisplay(NULL);
    int code, evenement, erreur, majeure = 2, mineure = 0;
    unsigned char masque[XIMaskLen(XI_LASTEVENT)] = { 0 };
    XIEventMask choix = { XIAllMasterDevices, sizeof masque, masque };
    (void)inutile;
    if (!d || !XQueryExtension(d, "XInputExtension", &code, &evenement, &erreur)
        || XIQueryVersion(d, &majeure, &mineure) != Success) return NULL;
    XISetMask(masque, XI_RawKeyPress);
    XISetMask(masque, XI_RawButtonPress);
    XISelectEvents(d, DefaultRootWindow(d), &choix, 1);
    for (;;) {
        XEvent e;
        XNextEvent(d, &e);
        if (e.xcookie.type == GenericEvent && e.xcookie.extension == code && XGetEventData(d, &e.xcookie)) {
            XIRawEvent *brut = e.xcookie.data;
            if (e.xcookie.evtype == XI_RawKeyPress) touches_vues[brut->detail & 255] = 1;
            else boutons_vus[brut->detail & 7] = 1;
            XFreeEventData(d, &e.xcookie);
        }
    }
    return NULL;
}

static void lancer_ecoute(void)
{
    pthread_t fil;
    pthread_create(&fil, NULL, ecouter, NULL);
}

/* Bit de poids fort mis tant que la touche ou le bouton est enfoncé, bit de poids faible s'il a
 * été appuyé depuis le dernier appel, comme sous Windows */
short GetAsyncKeyState(int vk)
{
    static pthread_once_t une_fois = PTHREAD_ONCE_INIT;
    Display *d = ecran();
    KeySym symbole = 0;
    unsigned int masque = 0, bouton = 0;
    short etat = 0;
    if (!d) return 0;
    pthread_once(&une_fois, lancer_ecoute);
    switch (vk) {
    case 0x01: masque = Button1Mask; bouton = 1; break;
    case 0x02: masque = Button3Mask; bouton = 3; break;
    case 0x04: masque = Button2Mask; bouton = 2; break;
    case 0x1B: symbole = XK_Escape; break;
    case 0x2C: symbole = XK_Print; break;
    default:
        if (vk >= 'A' && vk <= 'Z') symbole = XK_a + (vk - 'A');
        else if (vk >= '0' && vk <= '9') symbole = XK_0 + (vk - '0');
    }
    if (masque) {
        Window racine, enfant;
        int rx, ry, x, y;
        unsigned int boutons = 0;
        XQueryPointer(d, DefaultRootWindow(d), &racine, &enfant, &rx, &ry, &x, &y, &boutons);
        if (boutons & masque) etat = (short)0x8000;
        if (boutons_vus[bouton]) { etat |= 1; boutons_vus[bouton] = 0; }
    } else if (symbole) {
        char touches[32];
        KeyCode code = XKeysymToKeycode(d, symbole);
        XQueryKeymap(d, touches);
        if (code && (touches[code / 8] & (1 << (code % 8)))) etat = (short)0x8000;
        if (code && touches_vues[code]) { etat |= 1; touches_vues[code] = 0; }
    }
    return etat;
}

/* Une fenêtre de ce processus (la fenêtre de capture d'objet, transparente sous Windows), ou le
 * cadre qu'un gestionnaire de fenêtres a mis autour : le client X qui a créé la fenêtre ou l'une
 * de celles qu'elle contient est demandé à l'extension X-Resource */
static int fenetre_du_programme(Display *d, Window w)
{
    XResClientIdSpec demande = { w, XRES_CLIENT_ID_PID_MASK };
    XResClientIdValue *valeurs = NULL;
    Window racine, parent, *enfants = NULL;
    long n = 0, i;
    unsigned int m = 0, j;
    int resultat = 0;
    if (XResQueryClientIds(d, 1, &demande, &n, &valeurs) != Success) return 0;
    for (i = 0; i < n; i++)
        if (XResGetClientPid(&valeurs[i]) == getpid()) resultat = 1;
    XResClientIdsDestroy(n, valeurs);
    if (!resultat && XQueryTree(d, w, &racine, &parent, &enfants, &m))
        for (j = 0; j < m && !resultat; j++) resultat = fenetre_du_programme(d, enfants[j]);
    if (enfants) XFree(enfants);
    return resultat;
}

/* La fenêtre de premier niveau la plus haute qui contient le point, hors celles du programme */
void *WindowFromPoint(long long point)
{
    Display *d = ecran();
    Window racine, parent, *enfants = NULL, trouvee = 0;
    unsigned int n = 0, i;
    int x = (int)(point & 0xFFFFFFFF), y = (int)(point >> 32);
    if (!d || !XQueryTree(d, DefaultRootWindow(d), &racine, &parent, &enfants, &n)) return NULL;
    for (i = n; i-- > 0;) {
        XWindowAttributes a;
        if (!XGetWindowAttributes(d, enfants[i], &a) || a.map_state != IsViewable) continue;
        if (x < a.x || y < a.y || x >= a.x + a.width || y >= a.y + a.height) continue;
        if (fenetre_du_programme(d, enfants[i])) continue;
        trouvee = enfants[i];
        break;
    }
    if (enfants) XFree(enfants);
    return (void *)trouvee;
}

int GetWindowRect(void *hwnd, RECT *rect)
{
    Display *d = ecran();
    XWindowAttributes a;
    Window enfant;
    int x, y;
    if (!d || !hwnd || !XGetWindowAttributes(d, (Window)hwnd, &a)) return 0;
    XTranslateCoordinates(d, (Window)hwnd, DefaultRootWindow(d), 0, 0, &x, &y, &enfant);
    rect->left = x - a.border_width;
    rect->top = y - a.border_width;
    rect->right = x + a.width + a.border_width;
    rect->bottom = y + a.height + a.border_width;
    return 1;
}

/* ---------- shell32 : ouvrir un lien ---------- */

void *ShellExecuteA(void *hwnd, const char *operation, const char *fichier, const char *parametres,
                    const char *dossier, int affichage)
{
    (void)hwnd; (void)operation; (void)parametres; (void)dossier; (void)affichage;
    if (access("/usr/bin/xdg-open", X_OK) != 0) {
        printf("ShellExecuteA: %s\n", fichier);
        fflush(stdout);
    } else if (fork() == 0) {
        execl("/usr/bin/xdg-open", "xdg-open", fichier, (char *)NULL);
        _exit(127);
    }
    return (void *)42; /* plus de 32 : réussite, comme sous Windows */
}
