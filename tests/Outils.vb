' Aide des tests : tout ce qui touche aux fenêtres passe par un seul fil, comme dans le programme,
' avec un Config.ini de test dans un dossier temporaire.
Imports System.Collections.Concurrent
Imports System.Threading

Public Module Outils

    Private ReadOnly vTravaux As New BlockingCollection(Of Action)
    Private vFil As Thread
    Public ReadOnly vDossierTest As String = IO.Path.Combine(IO.Path.GetTempPath(), "snapexpress-tests")

    ' Exécute vfnTravail sur le fil des fenêtres et rend son exception s'il en lève une
    Public Sub fnUI(ByVal vfnTravail As Action)
        If vFil Is Nothing Then
            vFil = New Thread(Sub()
                                  For Each vTravail In vTravaux.GetConsumingEnumerable()
                                      vTravail()
                                  Next
                              End Sub) With {.IsBackground = True}
            vFil.SetApartmentState(ApartmentState.STA)
            vFil.Start()
        End If
        Dim vErreur As Exception = Nothing
        Dim vFini As New ManualResetEventSlim
        vTravaux.Add(Sub()
                         Try
                             vfnTravail()
                         Catch vEx As Exception
                             vErreur = vEx
                         End Try
                         vFini.Set()
                     End Sub)
        vFini.Wait()
        If vErreur IsNot Nothing Then Throw New Exception(vErreur.ToString())
    End Sub

    ' Sous Mono, armer une minuterie écrit un octet de réveil que DoEvents ne relit qu'un à un : la
    ' boucle d'attente des tests vide le reste, comme le ferait la boucle de messages du programme
    Private Sub fnViderReveil()
        Dim vReveil As Net.Sockets.Socket = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("wake_receive", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        If vReveil IsNot Nothing AndAlso vReveil.Available > 0 Then vReveil.Receive(New Byte(vReveil.Available - 1) {})
    End Sub

    ' Laisse tourner les minuteries et les messages jusqu'à vfnFin, au plus vfnSecondes
    Public Function fnAttendre(ByVal vfnFin As Func(Of Boolean), Optional ByVal vfnSecondes As Double = 10) As Boolean
        Dim vLimite = Date.Now.AddSeconds(vfnSecondes)
        Do Until vfnFin()
            If Date.Now > vLimite Then Return False
            Application.DoEvents()
            fnViderReveil()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ' Appelle un membre non public (procédure ou propriété) du programme ou de Windows Forms
    Public Function fnAppeler(ByVal vfnObjet As Object, ByVal vfnNom As String, ParamArray ByVal vfnArguments() As Object) As Object
        Const vAcces = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Dim vType As Type = vfnObjet.GetType()
        Do
            Dim vMethode = vType.GetMethods(vAcces).FirstOrDefault(Function(m) m.Name = vfnNom AndAlso m.GetParameters().Length = vfnArguments.Length)
            If vMethode IsNot Nothing Then Return vMethode.Invoke(vfnObjet, vfnArguments)
            Dim vPropriete = vType.GetProperty(vfnNom, vAcces)
            If vPropriete IsNot Nothing Then Return vPropriete.GetValue(vfnObjet)
            vType = vType.BaseType
        Loop
    End Function

    ' La fenêtre principale, affichée, avec un Config.ini de test
    Public Function fnPrincipale(ParamArray ByVal vfnValeurs() As String) As fMain
        fnConfig(vfnValeurs)
        Programme.Forms.fMain.Show()
        Return Programme.Forms.fMain
    End Function

    ' Une image blanche avec un carré noir de 10 px en haut à gauche, ouverte comme un fichier récent
    Public Function fnImage(ByVal vfnLargeur As Integer, ByVal vfnHauteur As Integer) As fMain_sub
        Dim vFichier As String = IO.Path.Combine(vDossierTest, "image.png")
        Using vImage As New Bitmap(vfnLargeur, vfnHauteur), G As Graphics = Graphics.FromImage(vImage)
            G.Clear(Color.White)
            G.FillRectangle(Brushes.Black, 0, 0, 10, 10)
            vImage.Save(vFichier)
        End Using
        Programme.Forms.fMain.fnMenuChoixHistorique(Nothing, New Elegant.Ui.RecentDocumentsControlItemClickEventArgs(vFichier))
        Return Programme.Forms.fMain_sub
    End Function

    ' Glisse la souris, bouton gauche enfoncé, sur l'image de (x1, y1) à (x2, y2)
    Public Sub fnSelection(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Dim vImage = Programme.Forms.fMain_sub.Picture1
        fnAppeler(vImage, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x1, y1, 0))
        fnAppeler(vImage, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x2, y2, 0))
        fnAppeler(vImage, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x2, y2, 0))
    End Sub

    Public Function fnPixel(ByVal x As Integer, ByVal y As Integer) As Color
        Return CType(Programme.Forms.fMain_sub.Picture1.Image, Bitmap).GetPixel(x, y)
    End Function

    ' Le programme lance ses plugins depuis le dossier courant et écrit Capture.png à côté de son
    ' exécutable : sous l'hôte des tests, ce dossier-là reçoit un lien vers les plugins construits
    Public Function fnDossierPlugins() As String
        Dim vLien As String = IO.Path.Combine(Application.StartupPath, "Plugins")
        Dim vPlugins As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(fMain).Assembly.Location), "Plugins")
        Process.Start("ln", "-sfn """ & vPlugins & """ """ & vLien & """").WaitForExit()
        Environment.CurrentDirectory = Application.StartupPath
        IO.File.Delete(IO.Path.Combine(vPlugins, "plugins.log"))
        Return vLien
    End Function

    ' Termine le plugin que le programme a lancé : le processus enfant de celui des tests dont la
    ' ligne de commande porte ce nom
    Public Sub fnTerminerPlugin(ByVal vfnPlugin As String)
        Dim vParent As String = Process.GetCurrentProcess().Id.ToString()
        For Each vDossier In IO.Directory.GetDirectories("/proc").Where(Function(d) IsNumeric(IO.Path.GetFileName(d)))
            Try
                Dim vStat As String = IO.File.ReadAllText(vDossier & "/stat")
                If vStat.Substring(vStat.LastIndexOf(")") + 2).Split(" "c)(1) = vParent AndAlso IO.File.ReadAllText(vDossier & "/cmdline").Contains(vfnPlugin) Then
                    Process.GetProcessById(CInt(IO.Path.GetFileName(vDossier))).Kill()
                End If
            Catch ' processus terminé entre-temps
            End Try
        Next
    End Sub

    ' Une fenêtre de couleur connue à cet endroit de l'écran, que les captures doivent montrer
    Public ReadOnly vCouleurTemoin As Color = Color.FromArgb(0, 128, 255)
    Public Function fnFenetreTemoin(ByVal vfnZone As Rectangle) As Form
        Dim vTemoin As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual, .Bounds = vfnZone, .BackColor = vCouleurTemoin}
        vTemoin.Show()
        fnAttendre(Function() False, 0.3)
        Return vTemoin
    End Function

    ' Touches et boutons réels de l'écran X
    Public Sub fnXdotool(ByVal vfnArguments As String)
        Process.Start(New ProcessStartInfo("xdotool", vfnArguments) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ' Touche X ou Y tenue plusieurs tours de minuterie : le blocage de l'axe bascule une seule fois,
    ' son libellé reste grisé
    Public Sub fnTenirTouche(ByVal vfnTouche As String, ByVal vfnLibelle As Label)
        fnXdotool("keydown " & vfnTouche)
        Assert.True(fnAttendre(Function() vfnLibelle.ForeColor = Color.LightGray))
        Assert.False(fnAttendre(Function() vfnLibelle.ForeColor <> Color.LightGray, 0.5))
        fnXdotool("keyup " & vfnTouche)
    End Sub

    ' Le pointeur va au point d'écran, la minuterie de la fenêtre le lit, puis on clique
    Public Sub fnCliquer(ByVal vfnFenetre As Form, ByVal x As Integer, ByVal y As Integer)
        Cursor.Position = New Point(x, y)
        fnAttendre(Function() False, 0.4)
        fnAppeler(vfnFenetre, "OnClick", EventArgs.Empty)
    End Sub

    ' Agit sur la première fenêtre de ce type ou de ce titre qui devient visible, même sous un dialogue modal
    Public Function fnQuandVisible(ByVal vfnType As String, ByVal vfnAction As Action(Of Form)) As System.Windows.Forms.Timer
        Dim vMinuterie As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler vMinuterie.Tick, Sub()
                                        Dim vFenetre = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) (f.GetType().Name = vfnType Or f.Text = vfnType) AndAlso f.Visible)
                                        If vFenetre Is Nothing Then Exit Sub
                                        vMinuterie.Stop()
                                        Try
                                            vfnAction(vFenetre)
                                        Catch
                                            vFenetre.Close()
                                            Throw
                                        End Try
                                    End Sub
        vMinuterie.Start()
        Return vMinuterie
    End Function

    ' Le dialogue de fichier qui s'ouvre (titre vfnTitre) reçoit ce nom et est validé
    Public Sub fnDialogueFichier(ByVal vfnTitre As String, ByVal vfnChemin As String)
        fnQuandVisible(vfnTitre, Sub(f)
                                     fnControles(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = vfnChemin
                                     f.AcceptButton.PerformClick()
                                 End Sub)
    End Sub

    ' La fenêtre et tous ses contrôles, à toute profondeur
    Public Function fnControles(ByVal vfnFenetre As Control) As List(Of Control)
        Dim vControles As New List(Of Control) From {vfnFenetre}
        Dim vCpt As Integer = 0
        While vCpt < vControles.Count
            vControles.AddRange(vControles(vCpt).Controls.Cast(Of Control))
            vCpt += 1
        End While
        Return vControles
    End Function

    ' Un Config.ini neuf, copié de celui du programme, avec les valeurs données (section|clé)
    Public Sub fnConfig(ParamArray ByVal vfnValeurs() As String)
        IO.Directory.CreateDirectory(vDossierTest)
        vFichierConfig = IO.Path.Combine(vDossierTest, "Config.ini")
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(fMain).Assembly.Location), "Config.ini"), vFichierConfig, True)
        For Each vValeur In {"Config|Astuces|False", "Config|Delai|1"}.Concat(vfnValeurs)
            Dim vParties = vValeur.Split("|"c)
            fnEcrireINI(vFichierConfig, vParties(0), vParties(1), vParties(2))
        Next
    End Sub

End Module
