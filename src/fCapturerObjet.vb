Partial Public Class fCapturerObjet

#Region "Initialisation"
    Private Declare Function WindowFromPoint Lib "user32" (ByVal Point As System.Drawing.Point) As IntPtr
    Private Declare Function GetWindowRect Lib "user32" (ByVal hwnd As IntPtr, ByRef lpRect As Rectangle) As Integer
    Private Declare Function GetAsyncKeyState Lib "user32" Alias "GetAsyncKeyState" (ByVal vKey As Integer) As Short

    Public Sub New()
        InitializeComponent()
        AddHandler TimerMain.Tick, AddressOf TimerMain_Tick
    End Sub
#End Region

#Region "Chargement du formulaire"
    Private Sub fCapturerObjet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Modifier la couleur des reperes d'outil standards
        Shape1.BorderColor = fnCouleurReperes(fnLireINI(vFichierConfig, "Config", "Couleur"))
    End Sub
#End Region

#Region "Afficher astuces et lancer la capture"
    Private Sub fCapturerObjet_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If fnLireINI(vFichierConfig, "Config", "Astuces") <> "False" Then
            ' This call is modal, so tracking starts only after the tips dialog closes.
            fAstuces2.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            fAstuces2.Dispose()
        End If

        'Démarrer la capture
        TimerMain.Enabled = True
        Shape1.Visible = True
    End Sub
#End Region

#Region "Suivre la fenêtre sous le pointeur"
    Private Sub TimerMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If GetAsyncKeyState(Keys.Escape) Then
            fnAnnulerCapture()
            Dispose()
            Exit Sub
        End If

        ' GetWindowRect remplit gauche, haut, droite, bas ; la capture reste dans l'écran
        Dim vRect As Rectangle
        GetWindowRect(WindowFromPoint(MousePosition), vRect)
        Dim vFenetre As Rectangle = Rectangle.Intersect(Rectangle.FromLTRB(vRect.X, vRect.Y, vRect.Width, vRect.Height), SystemInformation.VirtualScreen)
        Shape1.Location = PointToClient(vFenetre.Location)
        Shape1.Size = vFenetre.Size

        ' Le clic traverse la fenêtre transparente sous Windows : le bouton est lu directement. Le
        ' premier passage oublie les clics faits avant le suivi (ruban, menu, astuces)
        Static vSuiviCommence As Boolean
        If GetAsyncKeyState(Keys.LButton) <> 0 AndAlso vSuiviCommence AndAlso Not vFenetre.IsEmpty Then
            TimerMain.Enabled = False
            Hide()
            Application.DoEvents()
            ' Les fenêtres découvertes ont le temps de se redessiner avant la copie de l'écran
            Threading.Thread.Sleep(100)
            vDerniereCapture = vFenetre
            vCaptureImage = fnCapturerRegion(vFenetre)
            Dispose()
            fnTerminerCapture()
        End If
        vSuiviCommence = True

    End Sub
#End Region

End Class
