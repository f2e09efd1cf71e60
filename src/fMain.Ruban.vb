' Event handlers for the main window's ribbon and menu commands, almost all of which act on the
' image in the child window fMain_sub and its Picture1. Opening a file runs through one handler,
' while saving is split in two: Menu2 only sets up and shows the save dialog, and the file is
' written in the dialog's FileOk handler. Drawing color and size choices are not applied here;
' they are stored in the Tag of DropDown3 and DropDown4. Printing goes through vObjPrint and
' sending to other programs through fnEnvoyerVers, with the window title doubling as the image's
' file path.
Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    Private Sub Menu1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu1.Click
        'Déclarations des variables
        Dim objFichier As New OpenFileDialog
        ' A file that cannot be read is reported; it goes into the history only once loaded.
        On Error GoTo ErreurOuverture
        'Dialog Max pour les fichiers PNG
        With objFichier
            ' Clearing the name first means a cancelled dialog leaves it empty, which the length
            ' test below relies on, since the ShowDialog result itself is not checked.
            .FileName = ""
            .Title = "Ouvrir une image"
            .Filter = "Fichier PNG|*.png"
            .ShowDialog()
            If Len(.FileName) = 0 Then Exit Sub
            ' The previous child window is disposed before the new file is loaded into fMain_sub;
            ' the title and MDI parent are set before fnOuvrirImage runs.
            fMain_sub.Dispose()
            fMain_sub.Text = .FileName
            fMain_sub.MdiParent = Me 'Afficher dans cette fenetre
            fMain_sub.fnOuvrirImage(.FileName)
            fnFichierHistorique(.FileName)
            fMain_sub.Show()
            ' Scrolling is turned on only after Show, once the panel is displayed inside this
            ' window.
            fMain_sub.Panel1.AutoScroll = True
        End With
        Exit Sub
ErreurOuverture:
        MessageBox.Show("L'image n'a pas pu être ouverte :" & vbLf & Err.Description, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    Private Sub Menu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu2.Click
        With SaveFileDialog1
            ' The child window's title holds the path of the open or last saved file, so it is
            ' offered as the default name.
            .FileName = fMain_sub.Text
            .Title = "Enregistrer sous..."
            .Filter = "Image PNG|*.png|Image JPG|*.jpg|Image TIFF|*.tiff|Image GIF|*.gif|Image BMP|*.bmp|Image EMF|*.emf|Image WMF|*.wmf"
            ' FilterIndex is 1-based over the filter list below, so fnFormatImageIndex must map
            ' the configured format to a position from 1 (PNG) to 7 (WMF).
            .FilterIndex = fnFormatImageIndex(fnLireINI(vFichierConfig, "Config", "Images"))
            .ShowDialog()
            ' Nothing is written here; the save happens in SaveFileDialog1_FileOk, which the
            ' dialog raises before closing.
            If Len(.FileName) = 0 Then Exit Sub
        End With
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' If the save fails, the user is told and the dialog stays open; the name goes into the
        ' history and the title only once the file is written.
        On Error GoTo ErreurEnregistrement
        ' The format comes from the chosen name's extension, dot included: for "capture.jpg",
        ' Path.GetExtension gives ".jpg", which fnFormatImage turns into the image format passed
        ' to Save.
        fMain_sub.Picture1.Image.Save(SaveFileDialog1.FileName, fnFormatImage(Path.GetExtension(SaveFileDialog1.FileName)))
        fnFichierHistorique(SaveFileDialog1.FileName)
        fMain_sub.Text = SaveFileDialog1.FileName
        Exit Sub
ErreurEnregistrement:
        MessageBox.Show("L'image n'a pas pu être enregistrée :" & vbLf & Err.Description, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ' Cancelling the FileOk event keeps the dialog open so the user can pick another name or
        ' format.
        e.Cancel = True
    End Sub

    Private Sub Menu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu3.Click
        'Copier dans le presse papier
        On Error Resume Next
        ' Any clipboard error, including the ArgumentNullException from SetImage when Picture1 has
        ' no image, is silently ignored.
        Clipboard.SetImage(fMain_sub.Picture1.Image)
    End Sub

    Private Sub Menu10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu10.Click
        ' The window title, which holds the file path, is passed along with the image to the print
        ' helper.
        vObjPrint.fnImprimerImage(fMain_sub.Picture1.Image, fMain_sub.Text)
    End Sub

    Private Sub Menu11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu11.Click
        ' Same arguments as printing, but for the preview.
        vObjPrint.fnApercu(fMain_sub.Picture1.Image, fMain_sub.Text)
    End Sub

    Private Sub Menu12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu12.Click
        ' Takes no image, so it can be called whether or not an image is open.
        vObjPrint.fnConfigurer()
    End Sub

    ''' <summary>
    ''' Each of these four handlers passes only a program name and the current image to
    ''' fnEnvoyerVers.
    ''' </summary>
    Private Sub Menu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu4.Click
        'Envoyer sous Outlook
        fnEnvoyerVers("Email.exe", fMain_sub.Picture1.Image)
    End Sub

    Private Sub Menu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu5.Click
        'Envoyer sous Visio
        fnEnvoyerVers("Visio.exe", fMain_sub.Picture1.Image)
    End Sub

    Private Sub Menu6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu6.Click
        'Envoyer sous Word
        fnEnvoyerVers("Word.exe", fMain_sub.Picture1.Image)
    End Sub
    Private Sub Menu7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu7.Click
        'Envoyer sous Paint
        fnEnvoyerVers("Paint.exe", fMain_sub.Picture1.Image)
    End Sub

    Private Sub Menu8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu8.Click
        'Apropos
        Apropos.Show()
    End Sub

    ''' <summary>
    ''' The shared objects are disposed by hand because End stops the process at once, without
    ''' raising the forms' closing events.
    ''' </summary>
    Private Sub Menu9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu9.Click
        'Quitter
        vObjHistorique.Dispose()
        Ribbon1.Dispose()
        NotifyIcon1.Dispose()
        End
    End Sub
    ''' <summary>
    ''' The Enabled test lets the handler be a no-op while capture is disabled, even if the event is
    ''' raised by code.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Preparer la capture
        If Button1.Enabled = False Then Exit Sub
        fnPreparerCapture(0)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        'Options dans la barre de menus
        fConfig.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here once
        ' the modal dialog returns.
        fConfig.Dispose()

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        'Captures pour le web
        fCapturerWeb.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        'Video
        On Error Resume Next
        ' The full path is built from the relative Plugins folder and the current directory, then
        ' quoted so spaces survive; if the program is missing or fails to start, the error is
        ' ignored.
        Shell("""" & IO.Path.GetFullPath(IO.Path.Combine("Plugins", "CoolPixBar.exe")) & """ -noupdate", AppWinStyle.NormalFocus)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        'Regrille Horizontale
        fRegleV.Dispose()
        fRegleH.Show()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        'Regrille Verticale
        fRegleH.Dispose()
        fRegleV.Show()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        'Annuler 
        'Pour les filtres et effets
        fMain_sub.fnAnnuler()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        'Pivoter l'image vers la gauche
        fMain_sub.fnPivoter(RotateFlipType.Rotate270FlipNone, fMain_sub.Picture1.Height, fMain_sub.Picture1.Width)
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        'Pivoter l'image vers la droite
        fMain_sub.fnPivoter(RotateFlipType.Rotate90FlipNone, fMain_sub.Picture1.Height, fMain_sub.Picture1.Width)
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        'Retournement Vertical
        fMain_sub.fnPivoter(RotateFlipType.RotateNoneFlipX, fMain_sub.Picture1.Height, fMain_sub.Picture1.Width)
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        'Retournement Horizontal
        fMain_sub.fnPivoter(RotateFlipType.Rotate180FlipX, fMain_sub.Picture1.Height, fMain_sub.Picture1.Width)
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        'Recadrer
        fMain_sub.fnRecadrerSelection()
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        'Recadrer horizontalement
        fMain_sub.fnRecadrerHorizontalement()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        'Recadrer verticalement
        fMain_sub.fnRecadrerVerticalement()
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        'Dimensionner
        fDimensionner.ShowDialog()
        fDimensionner.Dispose()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        'Couleur Bleu
        DropDown3.LargeImages.SetImage(Elegant.Ui.ButtonState.Normal, My.Resources.couleur_0)
        DropDown3.Tag = "Blue"
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        'Couleur Argent
        DropDown3.LargeImages.SetImage(Elegant.Ui.ButtonState.Normal, My.Resources.couleur_1)
        DropDown3.Tag = "Silver"
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        'Couleur Jaune
        DropDown3.LargeImages.SetImage(Elegant.Ui.ButtonState.Normal, My.Resources.couleur_2)
        DropDown3.Tag = "Yellow"
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        'Couleur Rouge
        DropDown3.LargeImages.SetImage(Elegant.Ui.ButtonState.Normal, My.Resources.couleur_3)
        DropDown3.Tag = "Red"
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        'Couleur Vert
        DropDown3.LargeImages.SetImage(Elegant.Ui.ButtonState.Normal, My.Resources.couleur_4)
        DropDown3.Tag = "Green"
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        'Couleur Noir
        DropDown3.LargeImages.SetImage(Elegant.Ui.ButtonState.Normal, My.Resources.couleur_5)
        DropDown3.Tag = "Black"
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        'Couleur Blanc
        DropDown3.LargeImages.SetImage(Elegant.Ui.ButtonState.Normal, My.Resources.couleur_6)
        DropDown3.Tag = "White"
    End Sub

    ''' <summary>
    ''' With no Handles clause, this runs only for controls attached to it with AddHandler; it
    ''' copies the clicked item's Tag, read late-bound, into DropDown4.Tag as the chosen size.
    ''' </summary>
    Private Sub fnChoixTaille(ByVal sender As Object, ByVal e As System.EventArgs)
        'Choix Dimensions
        DropDown4.Tag = sender.Tag
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        'Surligner
        fMain_sub.fnSurligner()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        'Rectangle
        fMain_sub.fnRectangle()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        'Ellipse
        fMain_sub.fnEllipse()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        'Surbrilliance
        fMain_sub.fnSurbrillance()
    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        'Bordure
        fMain_sub.fnBordure()
    End Sub

    ''' <summary>
    ''' Starts inserting text; Button14 confirms the insertion and Button29 cancels it.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        'Inserer un texte
        fMain_sub.fnInsererTexte()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        'Inserer un texte
        fMain_sub.fnInsererTexteValider()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        'Inserer un texte
        fMain_sub.fnInsererTexteAnnuler()
    End Sub

    ''' <summary>
    ''' Clearing is delegated entirely to fMain_sub.fnEffacer; nothing is checked here first.
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        'Effacer
        fMain_sub.fnEffacer()
    End Sub

End Class
