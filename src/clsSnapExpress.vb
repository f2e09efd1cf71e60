' Bibliothèque de capture de Snap Express : l'écran ou une région, avec ou sans le pointeur
Namespace Global.SnapExpressLib

    Public Class clsSnapExpress

        Private vCle As String

        Public Sub New(ByVal vfnCle As String)
            vCle = vfnCle
        End Sub

        ' Tout l'écran virtuel, entouré d'une marge de vDecalageEcran pixels sur chaque bord
        Public Function CaptureScreenMargin(ByVal vfnCurseur As Boolean) As Bitmap
            Dim vMarge As Integer = Snap_Express.vDecalageEcran
            Dim vEcran As Rectangle = SystemInformation.VirtualScreen
            Dim vImage As New Bitmap(vEcran.Width + 2 * vMarge, vEcran.Height + 2 * vMarge)
            Using G As Graphics = Graphics.FromImage(vImage)
                G.CopyFromScreen(vEcran.Location, New Point(vMarge, vMarge), vEcran.Size)
                If vfnCurseur Then fnDessinerCurseur(G, vEcran.X - vMarge, vEcran.Y - vMarge)
            End Using
            Return vImage
        End Function

        Public Function CaptureRegion(ByVal vfnRect As Rectangle, ByVal vfnCurseur As Boolean) As Bitmap
            Dim vImage As New Bitmap(vfnRect.Width, vfnRect.Height)
            Using G As Graphics = Graphics.FromImage(vImage)
                G.CopyFromScreen(vfnRect.Location, Point.Empty, vfnRect.Size)
                If vfnCurseur Then fnDessinerCurseur(G, vfnRect.X, vfnRect.Y)
            End Using
            Return vImage
        End Function

        ' Le pointeur à sa place, l'image commençant au point d'écran (vfnX, vfnY)
        Private Sub fnDessinerCurseur(ByVal G As Graphics, ByVal vfnX As Integer, ByVal vfnY As Integer)
            Dim vPosition As Point = Cursor.Position
            Dim vPointe As Point = Cursors.Default.HotSpot
            Cursors.Default.Draw(G, New Rectangle(vPosition.X - vfnX - vPointe.X, vPosition.Y - vfnY - vPointe.Y, Cursors.Default.Size.Width, Cursors.Default.Size.Height))
        End Sub

    End Class

End Namespace
