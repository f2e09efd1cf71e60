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

        ' CBool throws if the "Astuces" value is not a boolean string.
        If CBool(fnLireINI(vFichierConfig, "Config", "Astuces")) Then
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

End Class
