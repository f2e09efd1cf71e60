''' <summary>
''' A vertical ruler window that follows the mouse. TimerMain polls the cursor and moves a marker
''' line and a pixel label to the cursor's height above the window top. Escape, polled through
''' GetAsyncKeyState, disposes the form. For dragging, MouseDown stores the cursor's offset from the
''' window corner, stops TimerMain and starts TimerDeplacer, which keeps that offset fixed as the
''' cursor moves; MouseUp swaps the timers back.
''' </summary>
Public Class fRegleV
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short
    'Variables Locales
    Private vPosition(1) As Integer



    Private Sub fRegleV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = New Size(85, 751)
        ' Me.Height already holds the new size set above, so the bottom line lands on the last
        ' pixel row.
        LineShape2.Y1 = Me.Height - 1
        LineShape2.Y2 = Me.Height - 1
    End Sub

    Private Sub fRegleV_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Affiche les astuces au lancement
        If fnLireINI(vFichierConfig, "Config", "Astuces") <> "False" Then
            fAstuces3.ShowDialog()
            fAstuces3.Dispose()
        End If

        TimerMain.Enabled = True
    End Sub


    Private Sub TimerMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick


        ' Any nonzero result counts as pressed.
        If GetAsyncKeyState(Keys.Escape) Then
            Me.Dispose()
            Exit Sub
        End If

        Dim vPositionY = Control.MousePosition.Y - Me.Top
        If vPositionY < 0 Then vPositionY = 0
        ' For example, a window top of 200 and a cursor at y 350 give 150, clamped to 0 through
        ' Me.Height.
        If vPositionY > Me.Height Then vPositionY = Me.Height

        If LineShape1.Y1 <> vPositionY Then
            LineShape1.Y1 = vPositionY
            LineShape1.Y2 = vPositionY
            Label1.Top = vPositionY + 5
            Label1.Text = vPositionY & " px"
        End If

    End Sub

    Private Sub TimerDeplacer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDeplacer.Tick
        ' Subtracting the offset stored at MouseDown keeps the grab point under the cursor.
        If Me.Left <> Control.MousePosition.X - vPosition(0) Then Me.Left = Control.MousePosition.X - vPosition(0)
        If Me.Top <> Control.MousePosition.Y - vPosition(1) Then Me.Top = Control.MousePosition.Y - vPosition(1)
    End Sub

    Private Sub fRegleV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        'Stockage de la postion de la souris par rapport à la bordure supérieure de la fenetre
        vPosition(0) = Control.MousePosition.X - Me.Left
        vPosition(1) = Control.MousePosition.Y - Me.Top

        'Lancement de la temporisation de sensibilité du déplacement
        TimerDeplacer.Enabled = True
        TimerMain.Enabled = False

    End Sub

    Private Sub fRegleV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        'Interruption du déplacement
        TimerDeplacer.Enabled = False
        TimerMain.Enabled = True
    End Sub


End Class
