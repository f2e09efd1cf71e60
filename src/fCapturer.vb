Public Class fCapturer
    Inherits System.Windows.Forms.Form

    Public vRealiserCapture As Boolean = True
    Public vModeCapturerFTP As Boolean = False
    ''' <summary>
    ''' Items 0 and 1 hold the cursor in image coordinates (screen plus vDecalageEcran); items 2 and
    ''' 3 are read as the selection start in screen coordinates.
    ''' </summary>
    Dim vPositionXY(3) As Integer
    Dim vBloquerX As Boolean = False
    Dim vBloquerY As Boolean = False

    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

    Public Sub New()

        InitializeComponent()
        AddHandler Me.Click, AddressOf fCapturer_Click

    End Sub

    Private Sub fCapturer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Image coordinates are screen coordinates shifted by vDecalageEcran, so this crops that
        ' margin off the stored capture.
        Me.BackgroundImage = vCaptureImage.Clone(New Rectangle(vDecalageEcran, vDecalageEcran, SystemInformation.VirtualScreen.Width, SystemInformation.VirtualScreen.Height), System.Drawing.Imaging.PixelFormat.DontCare)

    End Sub

    Private Sub fCapturer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If fnLireINI(vFichierConfig, "Config", "Astuces") <> "False" Then

            fAstuces1.ShowDialog()
            fAstuces1.Dispose()

        End If

        ' Started only after the modal tips dialog closes, so keys pressed there are not polled.
        TimerMain.Enabled = True
        Shape1.BorderColor = fnCouleurReperes((fnLireINI(vFichierConfig, "Config", "Couleur")))
        Panel1.Visible = (fnLireINI(vFichierConfig, "Config", "Loupe") <> "False")

    End Sub

    Private Sub TimerMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick

        If GetAsyncKeyState(Keys.Escape) Then

            fnAnnulerCapture()
            ' Exit at once, since the controls below are disposed.
            Dispose()

            Exit Sub

        End If

        ' Bit de poids faible : un appui depuis le dernier appel, donc une bascule par appui même si la
        ' touche reste enfoncée
        If GetAsyncKeyState(Keys.X) And 1 Then

            If vBloquerX Then
                vBloquerX = False
            Else
                vBloquerX = True
            End If

        End If

        If GetAsyncKeyState(Keys.Y) And 1 Then

            If vBloquerY Then
                vBloquerY = False
            Else
                vBloquerY = True
            End If

        End If

        fnEtatInfosBlocageAxes(Label1, Label3, vBloquerX)
        fnEtatInfosBlocageAxes(Label2, Label4, vBloquerY)

        If vPositionXY(0) = MousePosition.X And vPositionXY(1) = MousePosition.Y Then Exit Sub

        If Not vBloquerX Then vPositionXY(0) = MousePosition.X + vDecalageEcran
        If Not vBloquerY Then vPositionXY(1) = MousePosition.Y + vDecalageEcran

        ' The 28 x 28 area centred on the cursor is stretched into the 160 px loupe. It reaches 14
        ' px past the cursor, so Clone fails unless vCaptureImage extends that far beyond the
        ' screen.
        ' The previous loupe image, its pen and its Graphics are freed once replaced or used.
        Dim vAncienne As Image = objLoupe.Image
        objLoupe.Image = vCaptureImage.Clone(New Rectangle(vPositionXY(0) - 14, vPositionXY(1) - 14, 28, 28), System.Drawing.Imaging.PixelFormat.DontCare)
        If vAncienne IsNot Nothing Then vAncienne.Dispose()

        Dim G As Graphics = Graphics.FromImage(objLoupe.Image)
        Dim vCrayon As New Pen(Shape1.BorderColor)
        G.DrawLine(vCrayon, 14, 0, 14, objLoupe.Height)
        G.DrawLine(vCrayon, 0, 14, objLoupe.Width, 14)
        vCrayon.Dispose()
        G.Dispose()

        Label1.Text = "X : " & vPositionXY(0) - vDecalageEcran
        Label2.Text = "Y : " & vPositionXY(1) - vDecalageEcran

        If Shape1.Visible Then

            ' The +1 counts both edge pixels, in either direction: start 10, cursor 19 or 1 gives 10.
            Label3.Text = "L : " & Math.Abs((vPositionXY(0) - vDecalageEcran) - vPositionXY(2)) + 1
            Label4.Text = "H : " & Math.Abs((vPositionXY(1) - vDecalageEcran) - vPositionXY(3)) + 1

            fnRectangleSelection()

        End If

    End Sub

    Public Sub fnRectangleSelection()

        Dim vCadre(3) As Integer
        vCadre(0) = vPositionXY(2)
        vCadre(1) = vPositionXY(3)
        vCadre(2) = (vPositionXY(0) - vDecalageEcran) - vPositionXY(2)
        vCadre(3) = (vPositionXY(1) - vDecalageEcran) - vPositionXY(3)

        ' Dragging left or up makes the cursor the top-left corner: start 100, cursor 40 gives
        ' Left 40, Width 60.
        If vCadre(2) < 0 Then

            vCadre(0) = vPositionXY(0) - vDecalageEcran
            vCadre(2) = Math.Abs(vCadre(2))

        End If

        If vCadre(3) < 0 Then

            vCadre(1) = vPositionXY(1) - vDecalageEcran
            vCadre(3) = Math.Abs(vCadre(3))

        End If

        Shape1.Left = vCadre(0)
        Shape1.Top = vCadre(1)
        Shape1.Width = vCadre(2)
        Shape1.Height = vCadre(3)

    End Sub

    ''' <summary>
    ''' The first click starts the frame at the cursor; the second takes the framed part of the
    ''' frozen screen. In measure mode the second click only ends the frame.
    ''' </summary>
    Private Sub fCapturer_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not Shape1.Visible Then
            vPositionXY(2) = vPositionXY(0) - vDecalageEcran
            vPositionXY(3) = vPositionXY(1) - vDecalageEcran
            fnRectangleSelection()
            Shape1.Visible = True
            Exit Sub
        End If

        If Not vRealiserCapture Then
            Shape1.Visible = False
            Exit Sub
        End If

        TimerMain.Enabled = False
        fnCapturerCadre(New Rectangle(Shape1.Location, Shape1.Size))
        Me.Close()
        fnTerminerCapture()
        If vModeCapturerFTP Then fnEnvoyerFTP()

    End Sub

    ''' <summary>
    ''' Sends the capture as PNG to the server and folder of the [FTP] section, named with the
    ''' file name pattern as fnTerminerCapture names it.
    ''' </summary>
    Private Sub fnEnvoyerFTP()

        Dim vNom As String = fnFormatNomFichier(fnLireINI(vFichierConfig, "Config", "Fichiers")) & ".png"
        Dim vDossier As String = fnLireINI(vFichierConfig, "FTP", "Dossier")
        Dim vAdresse As String = "ftp://" & fnLireINI(vFichierConfig, "FTP", "Serveur") & "/" & If(vDossier = "", "", vDossier & "/") & vNom
        Try
            Dim vRequete As Net.FtpWebRequest = CType(Net.WebRequest.Create(vAdresse), Net.FtpWebRequest)
            vRequete.Method = Net.WebRequestMethods.Ftp.UploadFile
            vRequete.Credentials = New Net.NetworkCredential(fnLireINI(vFichierConfig, "FTP", "Utilisateur"), fnLireINI(vFichierConfig, "FTP", "MotDePasse"))
            Dim vFlux As New IO.MemoryStream
            vCaptureImage.Save(vFlux, System.Drawing.Imaging.ImageFormat.Png)
            Using vEnvoi As IO.Stream = vRequete.GetRequestStream()
                vEnvoi.Write(vFlux.ToArray(), 0, CInt(vFlux.Length))
            End Using
            vRequete.GetResponse().Close()
        Catch vErreur As Exception
            MessageBox.Show("L'envoi vers le serveur FTP a échoué :" & vbLf & vErreur.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' The panel swaps corners to get out from under the cursor; Left = 15 tells which corner it is
    ''' in.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter

        ' The panel and the loupe inside it may both report the same entry; once the panel has
        ' moved away, the second report finds the cursor off it and leaves it there.
        If Not Panel1.Bounds.Contains(PointToClient(MousePosition)) Then Exit Sub

        If Panel1.Left = 15 Then

            Panel1.Left = SystemInformation.VirtualScreen.Width - Panel1.Width - 15
            Panel1.Top = SystemInformation.VirtualScreen.Height - Panel1.Height - 15

        Else

            Panel1.Left = 15
            Panel1.Top = 15

        End If

    End Sub

    ''' <summary>
    ''' The loupe covers most of the panel, so the cursor can enter it without raising the panel's
    ''' event.
    ''' </summary>
    Private Sub objLoupe_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles objLoupe.MouseEnter

        Panel1_MouseEnter(sender, e)

    End Sub

End Class
