''' <summary>
''' Shows a horizontal ruler that follows the pointer: TimerMain moves a vertical line and a pixel
''' label to the pointer's distance from the window's left edge, and closes the window on Escape.
''' Pressing the mouse swaps TimerMain for TimerDeplacer, which drags the window using the offset
''' kept in vPosition until the button is released.
''' </summary>
Public Class fRegleH
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short
    'Variables Locales
    Private vPosition(1) As Integer

    Private Sub fRegleH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = New Size(751, 85)
        ' Le trait de droite suit la largeur de la fenêtre
        LineShape2.X1 = Me.Width - 1
        LineShape2.X2 = Me.Width - 1
    End Sub

    Private Sub fRegleH_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Affiche les astuces au lancement
        If fnLireINI(vFichierConfig, "Config", "Astuces") <> "False" Then
            fAstuces3.ShowDialog()
            fAstuces3.Dispose()
        End If

        TimerMain.Enabled = True
    End Sub

    Private Sub TimerMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick
        ' The key is polled on each tick, and any nonzero Short counts as True.
        If GetAsyncKeyState(Keys.Escape) Then
            Me.Dispose()
            Exit Sub
        End If

        ' La distance du pointeur au bord gauche de la règle, bornée à sa largeur
        Dim vPositionX = Control.MousePosition.X - Me.Left
        ' Example: with Left at 100 and the pointer at X 900, the result of 800 is clamped to the
        ' 751-pixel width.
        If vPositionX < 0 Then vPositionX = 0
        If vPositionX > Me.Width Then vPositionX = Me.Width

        ' The line and label are only redrawn when the position changes.
        If LineShape1.X1 <> vPositionX Then
            LineShape1.X1 = vPositionX
            LineShape1.X2 = vPositionX
            Label1.Left = vPositionX + 5
            Label1.Text = vPositionX & " px"
        End If
    End Sub

    Private Sub TimerDeplacer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDeplacer.Tick
        If Me.Left <> Control.MousePosition.X - vPosition(0) Then Me.Left = Control.MousePosition.X - vPosition(0)
        If Me.Top <> Control.MousePosition.Y - vPosition(1) Then Me.Top = Control.MousePosition.Y - vPosition(1)
    End Sub

    Private Sub fRegleH_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        'Stockage de la postion de la souris par rapport au coin de la fenetre
        vPosition(0) = Control.MousePosition.X - Me.Left
        vPosition(1) = Control.MousePosition.Y - Me.Top
        TimerDeplacer.Enabled = True
        ' While dragging, the line and label stay where they were until release.
        TimerMain.Enabled = False
    End Sub

    Private Sub fRegleH_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        TimerDeplacer.Enabled = False
        TimerMain.Enabled = True
    End Sub

End Class
