' Runs the screen-capture flow and keeps its state in module fields. fnPreparerCapture stores the
' mode, closes the tool windows, hides the main window and starts TimerCapture. fnExecuterCapture
' then either captures at once or freezes the screen in vCaptureImage and shows a full-screen
' framing form, whose frame fnCapturerCadre crops out. fnTerminerCapture finishes a capture: it
' advances the counter, builds the file name, optionally saves and copies the image, shows it, and
' lists the file in vObjHistorique. The other functions map INI settings to image formats, list
' indexes and colors.
Imports SnapExpressLib

Module modMain

    Public vObjPrint As New clsPrintImage
    Public vObjHistorique As New Elegant.Ui.RecentDocumentsControl
    Private vObjCapture As New clsSnapExpress("YOUR_LICENSE_KEY")
    ''' <summary>
    ''' The values 0 to 7 are the cases handled by fnExecuterCapture.
    ''' </summary>
    Public vCaptureMode As Integer = 0
    Public vCaptureImage As Bitmap
    Public vDerniereCapture As Rectangle
    Public vCompteurCapture As Long = -1
    ''' <summary>
    ''' Added to the frame coordinates only when cropping the frozen screen image; vDerniereCapture
    ''' is kept without it.
    ''' </summary>
    Public vDecalageEcran As Integer = 150

    Public Function fnCapturerEcran() As Bitmap
        Dim vCurseur As Boolean = True
        ' The cursor is left out only when Pointeur is exactly False; a missing key or any other
        ' text keeps it in.
        If fnLireINI(vFichierConfig, "Config", "Pointeur") = "False" Then
            vCurseur = False
        End If

        Return vObjCapture.CaptureScreenMargin(vCurseur)
    End Function

    Public Function fnCapturerRegion(ByVal vfnRect As Rectangle) As Bitmap
        Dim vCurseur As Boolean = True
        ' Same Pointeur rule as in fnCapturerEcran.
        If fnLireINI(vFichierConfig, "Config", "Pointeur") = "False" Then
            vCurseur = False
        End If

        Return vObjCapture.CaptureRegion(vfnRect, vCurseur)
    End Function

    ''' <summary>
    ''' Takes the part of the frozen screen under a capture frame, both edge pixels included as the
    ''' L and H labels count them, and keeps the frame as the last capture.
    ''' </summary>
    Public Sub fnCapturerCadre(ByVal vfnCadre As Rectangle)
        ' With the default offset of 150, a frame at 10,20 of width 99 and height 49 is kept as
        ' 10,20,100,50 and cut from 160,170 in the frozen image. Clone throws if that rectangle
        ' reaches outside the image.
        vDerniereCapture = New Rectangle(vfnCadre.X, vfnCadre.Y, vfnCadre.Width + 1, vfnCadre.Height + 1)
        vCaptureImage = vCaptureImage.Clone(New Rectangle(vDerniereCapture.X + vDecalageEcran, vDerniereCapture.Y + vDecalageEcran, vDerniereCapture.Width, vDerniereCapture.Height), Imaging.PixelFormat.DontCare)
    End Sub

    Public Sub fnPreparerCapture(ByVal vfnMode As Integer)
        vCaptureMode = vfnMode
        ' Nettoyer
        fRegleH.Dispose()
        ' These are default form instances, so disposing them closes them, and a later use creates
        ' a new instance.
        fRegleV.Dispose()
        fConfig.Dispose()
        fDimensionner.Dispose()
        fTexte.Dispose()
        ' Capturer
        fMain.Hide()
        ' DoEvents lets the screen repaint without the main window. The capture itself waits for
        ' TimerCapture, and the keyboard timer stays off until fnAnnulerCapture.
        Application.DoEvents()
        fMain.TimerClavier.Enabled = False
        fMain.TimerCapture.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the capture chosen in fnPreparerCapture once the main window is hidden. The modes that
    ''' frame a part of the screen freeze it first in vCaptureImage and end in their own form.
    ''' </summary>
    Public Sub fnExecuterCapture()
        Select Case vCaptureMode
            Case 0 ' Répéter la dernière capture
                ' Captures vDerniereCapture again from the live screen; before any capture it is
                ' still the empty default rectangle.
                vCaptureImage = fnCapturerRegion(vDerniereCapture)
                fnTerminerCapture()
            Case 1 ' Tout l'écran
                vDerniereCapture = SystemInformation.VirtualScreen
                vCaptureImage = fnCapturerRegion(vDerniereCapture)
                fnTerminerCapture()
            Case 2, 5, 7 ' Région, mesure, région envoyée par FTP
                vCaptureImage = fnCapturerEcran()
                ' Mode 5 measures without producing a capture and mode 7 marks the result for FTP.
                ' Both flags are set before the form is shown.
                fCapturer.vRealiserCapture = (vCaptureMode <> 5)
                fCapturer.vModeCapturerFTP = (vCaptureMode = 7)
                fnAfficherPleinEcran(fCapturer)
            Case 3 ' Zone définie
                vCaptureImage = fnCapturerEcran()
                fnAfficherPleinEcran(fCapturerZone)
            Case 4 ' Objet
                ' No frozen image is taken here, unlike in the other framing modes.
                fnAfficherPleinEcran(fCapturerObjet)
            Case 6 ' Ecran partiel : sans la barre des tâches
                ' WorkingArea belongs to the primary screen only, so any other monitors are left
                ' out.
                vDerniereCapture = Screen.PrimaryScreen.WorkingArea
                vCaptureImage = fnCapturerRegion(vDerniereCapture)
                fnTerminerCapture()
        End Select
    End Sub

    ''' <summary>
    ''' The capture forms cover the whole virtual screen, so form coordinates are screen
    ''' coordinates. Their Maximized state needs a window manager to take effect, so the bounds are
    ''' set here as well.
    ''' </summary>
    Private Sub fnAfficherPleinEcran(ByVal vfnFenetre As Form)
        vfnFenetre.WindowState = FormWindowState.Normal
        vfnFenetre.StartPosition = FormStartPosition.Manual
        vfnFenetre.Bounds = SystemInformation.VirtualScreen
        vfnFenetre.Show()
    End Sub

    Public Sub fnTerminerCapture()
        Dim vNomFichier As String = ""

        ' fnAnnulerCapture also serves this path: it turns the keyboard timer back on and shows
        ' the main window before the result is handled.
        fMain.Button1.Enabled = True

        ' Annuler la capture d'écran
        Call fnAnnulerCapture()

        If fnLireINI(vFichierConfig, "Config", "Son") = "True" Then
            My.Computer.Audio.Play(My.Resources.Capture, AudioPlayMode.Background)
        End If

        ' A counter of -1 counts as not started and is loaded from CompteurValeur (0 or more).
        ' Later captures add CompteurIncrement, so start 5 and step 2 give 5, 7, 9. An empty or
        ' non-numeric value fails the conversion to Long.
        If vCompteurCapture = -1 Then
            vCompteurCapture = fnLireINI(vFichierConfig, "Config", "CompteurValeur")
        Else
            vCompteurCapture = vCompteurCapture + fnLireINI(vFichierConfig, "Config", "CompteurIncrement")
        End If

        ' The counter must be updated before this point, because fnFormatNomFichier writes
        ' vCompteurCapture into [cc].
        If fnLireINI(vFichierConfig, "Config", "SauverAuto") = "True" Then
            Dim vDossier = fnLireINI(vFichierConfig, "Config", "SauverDossier")
            ' The extension is the lower-cased Images setting, and fnFormatImage picks the encoder
            ' from it; an extension that function does not list gives Nothing.
            Dim vFichier = fnFormatNomFichier(fnLireINI(vFichierConfig, "Config", "Fichiers")) & "." & LCase(fnLireINI(vFichierConfig, "Config", "Images"))
            vNomFichier = IO.Path.Combine(vDossier, vFichier)
            ' The image is saved only into an existing folder, but the path is added to the
            ' history even when nothing was written.
            If IO.Directory.Exists(vDossier) Then
                vCaptureImage.Save(vNomFichier, fnFormatImage(IO.Path.GetExtension(vNomFichier)))
            End If
            Call fnFichierHistorique(vNomFichier)
        Else
            ' Without auto-save, the name serves only as the child window's title.
            vNomFichier = fnFormatNomFichier(fnLireINI(vFichierConfig, "Config", "Fichiers")) & "." & LCase(fnLireINI(vFichierConfig, "Config", "Images"))
        End If

        If fnLireINI(vFichierConfig, "Config", "CopierAuto") = "True" Then
            Clipboard.SetImage(vCaptureImage)
        End If

        ' Affichage dans de la fenêtre principale
        fMain_sub.Dispose()
        ' Disposing the default instance makes the next use create a fresh child window, so each
        ' capture opens in a new one.
        fMain_sub.Text = vNomFichier
        fMain_sub.MdiParent = fMain
        fMain_sub.Picture1.Image = vCaptureImage
        ' When Interface is True, the main window comes back minimized.
        If fnLireINI(vFichierConfig, "Config", "Interface") = "True" Then
            fMain.WindowState = FormWindowState.Minimized
        End If
        fMain.Show()
        fMain.Refresh()
        fMain_sub.Show()
        fMain_sub.Panel1.AutoScroll = True
    End Sub

    Public Sub fnAnnulerCapture()
        fMain.TimerClavier.Enabled = True
        fMain.Show()
    End Sub

    Public Function fnFormatImage(ByVal vfnExtention As String) As Imaging.ImageFormat
        ' Lower-casing makes the match case-insensitive; an empty or unlisted extension returns
        ' Nothing.
        vfnExtention = LCase(vfnExtention)
        Select Case vfnExtention
            Case ".png"
                Return Imaging.ImageFormat.Png
            Case ".jpg"
                Return Imaging.ImageFormat.Jpeg
            Case ".jpeg"
                Return Imaging.ImageFormat.Jpeg
            Case ".tiff"
                Return Imaging.ImageFormat.Tiff
            Case ".tif"
                Return Imaging.ImageFormat.Tiff
            Case ".gif"
                Return Imaging.ImageFormat.Gif
            Case ".bmp"
                Return Imaging.ImageFormat.Bmp
            Case ".emf"
                Return Imaging.ImageFormat.Emf
            Case ".wmf"
                Return Imaging.ImageFormat.Wmf
        End Select
        Return Nothing
    End Function

    Public Function fnFormatImageIndex(ByVal vfnExtention As String) As Integer
        ' Unlike fnFormatImage, only these spellings match. JPEG or TIF, like any unknown value,
        ' gives 1, the same as PNG.
        vfnExtention = UCase(vfnExtention)
        Select Case vfnExtention
            Case "PNG"
                Return 1
            Case "JPG"
                Return 2
            Case "TIFF"
                Return 3
            Case "GIF"
                Return 4
            Case "BMP"
                Return 5
            Case "EMF"
                Return 6
            Case "WMF"
                Return 7
        End Select
        Return 1
    End Function

    Public Function fnCouleurReperes(ByVal vfnIndex As String) As System.Drawing.Color
        Dim vfnColor As System.Drawing.Color
        ' Only the strings 0 to 6 match; anything else returns the default Color, which is
        ' Color.Empty.
        Select Case vfnIndex
            Case "0"
                Return System.Drawing.Color.Blue
            Case "1"
                Return System.Drawing.Color.Silver
            Case "2"
                Return System.Drawing.Color.Yellow
            Case "3"
                Return System.Drawing.Color.Red
            Case "4"
                Return System.Drawing.Color.Green
            Case "5"
                Return System.Drawing.Color.Black
            Case "6"
                Return System.Drawing.Color.White
        End Select
        Return vfnColor
    End Function

    Public Function fnFormatNomFichier(ByVal vfnFormat As String) As String
        ' Tokens are replaced in place: with counter 12, Img[cc]_[h][m] at 14:05 gives Img12_1405.
        ' [mm] is the month and [m] the minutes; neither token contains the other, so their order
        ' does not matter.
        vfnFormat = Replace(vfnFormat, "[cc]", vCompteurCapture)
        vfnFormat = Replace(vfnFormat, "[aa]", Format(Now, "yyyy"))
        vfnFormat = Replace(vfnFormat, "[mm]", Format(Now, "MM"))
        vfnFormat = Replace(vfnFormat, "[jj]", Format(Now, "dd"))
        vfnFormat = Replace(vfnFormat, "[h]", Format(Now, "HH"))
        vfnFormat = Replace(vfnFormat, "[m]", Format(Now, "mm"))
        vfnFormat = Replace(vfnFormat, "[s]", Format(Now, "ss"))
        Return vfnFormat
    End Function

    ''' <summary>
    ''' Every call overwrites the same Plugins/Capture.png. On Error Resume Next covers only the
    ''' Shell call, so a failing Save still raises.
    ''' </summary>
    Public Sub fnEnvoyerVers(ByVal vfnPlugin As String, ByVal vfnImage As Image)
        Dim vFichier As String = IO.Path.Combine(Application.StartupPath, "Plugins", "Capture.png")
        vfnImage.Save(vFichier, System.Drawing.Imaging.ImageFormat.Png)
        On Error Resume Next
        ' The plugin path is resolved against the current directory and the image path against
        ' StartupPath; the two agree when the program runs from its own folder. The quotes keep a
        ' path with spaces as one argument.
        Shell("""" & IO.Path.GetFullPath(IO.Path.Combine("Plugins", vfnPlugin)) & """ YOUR_PLUGIN_KEY")
    End Sub

    Public Sub fnRedimensionnerImage(ByVal vfnPictureBox As PictureBox, ByVal vfnLargeur As Long, ByVal vfnHauteur As Long)
        Dim vBitmap As Bitmap = New Bitmap(vfnPictureBox.Image)
        ' GetThumbnailImage stretches the image to exactly the given width and height, without
        ' keeping the aspect ratio. The copy is then disposed and the new image replaces the one
        ' shown.
        Dim vImage As Image = vBitmap.GetThumbnailImage(vfnLargeur, vfnHauteur, Nothing, IntPtr.Zero)
        vBitmap.Dispose()
        vfnPictureBox.Image = vImage
    End Sub

    Public Sub fnEtatInfosBlocageAxes(ByVal vfnLabelA As Label, ByVal vfnLabelB As Label, ByVal vfnBlocage As Boolean)
        Dim vColor As Color
        If vfnBlocage = True Then
            vColor = Color.LightGray
        Else
            vColor = Color.Black
        End If
        ' Grey marks a locked axis. Only label A is compared, and both labels are set together
        ' whenever its color differs.
        If vfnLabelA.ForeColor <> vColor Then
            vfnLabelA.ForeColor = vColor
            vfnLabelB.ForeColor = vColor
        End If
    End Sub

    Public Sub fnFichierHistorique(ByVal vfnFichier As String)
        ' Matching is exact, so a path already listed is neither added again nor moved.
        For vCpt As Integer = 0 To vObjHistorique.Items.Count - 1
            If vObjHistorique.Items(vCpt) = vfnFichier Then
                Exit Sub
            End If
        Next
        vObjHistorique.Items.Add(vfnFichier)
        ' Max 10
        If vObjHistorique.Items.Count > 10 Then
            vObjHistorique.Items.Remove(vObjHistorique.Items(0))
        End If
    End Sub

End Module
