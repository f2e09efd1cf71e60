' Remplaçant du moteur de WebBrowser : sous Mono ce contrôle n'a pas de moteur et son ReadyState
' ne quitte jamais Uninitialized. Placé dans l'espace de noms du programme, il passe avant celui
' de Windows Forms pour clsWebToImage, avec les seuls membres qu'elle appelle. La page est
' dessinée par chromium sans fenêtre (--screenshot) ; sa taille est celle de son contenu, hors
' du fond uni qui reste à droite et en bas.
Public Class WebBrowser
    Implements IDisposable

    Private Shared ReadOnly vTailleFenetre As New Size(1280, 2048)
    Private vProcessus As Process
    Private vDossier As String
    Private vAdresse As Uri
    Private vImage As Bitmap
    Private vEtat As WebBrowserReadyState = WebBrowserReadyState.Uninitialized

    Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler
    Public Property ScrollBarsEnabled As Boolean
    Public Property ClientSize As Size
    Public ReadOnly Property DocumentText As String = ""
    Public ReadOnly Property Document As New Page

    Public ReadOnly Property Bounds As Rectangle
        Get
            Return New Rectangle(Point.Empty, ClientSize)
        End Get
    End Property

    Public Sub Navigate(ByVal vfnAdresse As String)
        vDossier = IO.Path.Combine(IO.Path.GetTempPath(), "webbrowser-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(vDossier)
        vEtat = WebBrowserReadyState.Loading
        ' Une adresse qui ne peut pas être chargée donne une page d'erreur, comme le contrôle
        If Not Uri.TryCreate(vfnAdresse, UriKind.Absolute, vAdresse) Then
            _DocumentText = "<html><body><div id=""errorCodeAlign"">La page ne peut pas être affichée</div></body></html>"
            Exit Sub
        End If
        Dim vArguments As String = "--headless --no-sandbox --disable-gpu --disable-quic --no-first-run --disable-background-networking --disable-component-update --disable-sync --hide-scrollbars" &
            " --user-data-dir=""" & vDossier & """ --window-size=" & vTailleFenetre.Width & "," & vTailleFenetre.Height &
            " --screenshot=""" & IO.Path.Combine(vDossier, "page.png") & """ """ & vAdresse.AbsoluteUri & """"
        Try
            vProcessus = Process.Start(New ProcessStartInfo("chromium", vArguments) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
            vProcessus.StandardError.ReadToEndAsync()
            vProcessus.StandardOutput.ReadToEndAsync()
        Catch
            vProcessus = Nothing
        End Try
    End Sub

    ' La page est prête quand chromium a fini : DocumentCompleted est levé avant Complete
    Public ReadOnly Property ReadyState As WebBrowserReadyState
        Get
            If vEtat = WebBrowserReadyState.Loading AndAlso (vProcessus Is Nothing OrElse vProcessus.HasExited) Then
                Dim vFichier As String = IO.Path.Combine(vDossier, "page.png")
                If IO.File.Exists(vFichier) Then
                    vImage = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(vFichier)))
                    Document.Body.ScrollRectangle = New Rectangle(Point.Empty, fnTailleContenu(vImage))
                End If
                vEtat = WebBrowserReadyState.Interactive
                RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(vAdresse))
                vEtat = WebBrowserReadyState.Complete
            End If
            Return vEtat
        End Get
    End Property

    ' Le contenu s'arrête où commence le fond uni (la couleur du coin bas droit)
    Private Shared Function fnTailleContenu(ByVal vfnImage As Bitmap) As Size
        Dim vDonnees = vfnImage.LockBits(New Rectangle(Point.Empty, vfnImage.Size), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim vPixels(vfnImage.Width * vfnImage.Height - 1) As Integer
        Runtime.InteropServices.Marshal.Copy(vDonnees.Scan0, vPixels, 0, vPixels.Length)
        vfnImage.UnlockBits(vDonnees)
        Dim vFond As Integer = vPixels(vPixels.Length - 1)
        Dim vLargeur As Integer = 0, vHauteur As Integer = 0
        For vIndex As Integer = 0 To vPixels.Length - 1
            If vPixels(vIndex) <> vFond Then
                vLargeur = Math.Max(vLargeur, vIndex Mod vfnImage.Width + 1)
                vHauteur = vIndex \ vfnImage.Width + 1
            End If
        Next
        Return New Size(Math.Max(vLargeur, 1), Math.Max(vHauteur, 1))
    End Function

    Public Sub BringToFront()
    End Sub

    Public Sub DrawToBitmap(ByVal vfnImage As Bitmap, ByVal vfnZone As Rectangle)
        Using G As Graphics = Graphics.FromImage(vfnImage)
            G.Clear(Color.White)
            If vImage IsNot Nothing Then G.DrawImage(vImage, vfnZone, vfnZone, GraphicsUnit.Pixel)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If vImage IsNot Nothing Then vImage.Dispose()
        Try
            If vDossier IsNot Nothing Then IO.Directory.Delete(vDossier, True)
        Catch
        End Try
    End Sub

    Public Class Page
        Public ReadOnly Property Body As New Element
    End Class

    Public Class Element
        Public Property ScrollRectangle As Rectangle
    End Class

End Class
