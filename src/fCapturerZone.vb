''' <summary>
''' Lets the user pick a rectangle on a frozen screenshot and capture it. Load shows a clone of
''' vCaptureImage as the background, and Shown reads the frame's colour, position and size from the
''' INI file and starts TimerMain. TimerMain polls the keyboard, refreshes the coordinate labels and
''' keeps the move and resize handles on the frame. Pressing a handle stores the cursor's offset in
''' vPositionXY and starts TimerDeplacer or TimerTaille, which follow the cursor until mouse-up;
''' vBloquerX and vBloquerY lock an axis for both. Clicking the form captures the area under the
''' frame and closes.
''' </summary>
Public Class fCapturerZone

    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

    Private vPositionXY(1) As Integer

    Private vBloquerX As Boolean = False
    Private vBloquerY As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' fCapturerZone_Click has no Handles clause, so without this line clicking the form would
        ' never trigger the capture.
        AddHandler Me.Click, AddressOf fCapturerZone_Click
    End Sub

    Private Sub fCapturerZone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The clone is offset by vDecalageEcran on both axes and sized to the whole virtual
        ' screen.
        Me.BackgroundImage = vCaptureImage.Clone(New Rectangle(vDecalageEcran, vDecalageEcran, SystemInformation.VirtualScreen.Width, SystemInformation.VirtualScreen.Height), System.Drawing.Imaging.PixelFormat.Undefined)
    End Sub

    Private Sub fCapturerZone_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Affichage des astuces
        If fnLireINI(vFichierConfig, "Config", "Astuces") <> "False" Then
            ' Any value other than "False", including an empty one, shows the tips; the dialog is
            ' modal and is disposed once closed.
            fAstuces1.ShowDialog()
            fAstuces1.Dispose()
        End If

        TimerMain.Enabled = True
        Shape1.BorderColor = fnCouleurReperes(fnLireINI(vFichierConfig, "Config", "Couleur"))
        Shape1.Left = CInt(fnLireINI(vFichierConfig, "Zone", "X1"))
        Shape1.Top = CInt(fnLireINI(vFichierConfig, "Zone", "Y1"))
        ' X2 and Y2 are used directly as width and height, not as a second corner.
        Shape1.Width = CInt(fnLireINI(vFichierConfig, "Zone", "X2"))
        Shape1.Height = CInt(fnLireINI(vFichierConfig, "Zone", "Y2"))
        Shape1.Visible = True
        Panel1.Visible = (fnLireINI(vFichierConfig, "Config", "Loupe") <> "False")
    End Sub

    Private Sub TimerMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick
        ' Any nonzero result counts, so a press registered since the last poll also cancels.
        If GetAsyncKeyState(Keys.Escape) Then
            fnAnnulerCapture()
            Me.Dispose()
            Exit Sub
        End If

        ' Bit de poids faible : un appui depuis le dernier appel, donc une bascule par appui même si la
        ' touche reste enfoncée
        If GetAsyncKeyState(Keys.X) And 1 Then
            If vBloquerX = True Then
                vBloquerX = False
            Else
                vBloquerX = True
            End If
        End If

        If GetAsyncKeyState(Keys.Y) And 1 Then
            If vBloquerY = True Then
                vBloquerY = False
            Else
                vBloquerY = True
            End If
        End If

        ' Runs before the labels get their values, so the lock state is shown on every tick.
        Call fnEtatInfosBlocageAxes(Label1, Label3, vBloquerX)
        Call fnEtatInfosBlocageAxes(Label2, Label4, vBloquerY)

        Label1.Text = "X : " & Shape1.Left
        Label2.Text = "Y : " & Shape1.Top
        ' The displayed size is one more than the shape's Width and Height.
        Label3.Text = "L : " & (Shape1.Width + 1)
        Label4.Text = "H : " & (Shape1.Height + 1)

        ' While a drag is running the handles stay hidden and are not repositioned.
        If TimerDeplacer.Enabled = True Or TimerTaille.Enabled = True Then Exit Sub

        ' Centres the move handle on the frame, e.g. Left 100, Width 200, handle width 16 gives
        ' 100 + 100 - 8 = 192.
        objDeplacer.Left = CInt(Shape1.Left + Shape1.Width / 2 - objDeplacer.Width / 2)
        objDeplacer.Top = CInt(Shape1.Top + Shape1.Height / 2 - objDeplacer.Height / 2)
        If Not objDeplacer.Visible Then objDeplacer.Visible = True

        ' Puts the resize handle 3 pixels inside the bottom-right corner.
        objTaille.Left = Shape1.Left + Shape1.Width - 3
        objTaille.Top = Shape1.Top + Shape1.Height - 3
        If Not objTaille.Visible Then objTaille.Visible = True

    End Sub

    ' Déplacement
    Private Sub objDeplacer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles objDeplacer.MouseDown
        ' Keeps the grab point under the cursor: mouse at 150 with Left 100 stores 50, so moving
        ' the mouse to 180 puts Left at 130.
        vPositionXY(0) = MousePosition.X - Shape1.Left
        vPositionXY(1) = MousePosition.Y - Shape1.Top
        TimerDeplacer.Enabled = True
        objDeplacer.Visible = False
        objTaille.Visible = False
    End Sub

    Private Sub objDeplacer_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles objDeplacer.MouseUp
        TimerDeplacer.Enabled = False
    End Sub

    Private Sub TimerDeplacer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDeplacer.Tick
        Dim vDeplacerXY(1) As Integer
        If Not vDeplacerXY(0) = MousePosition.X - vPositionXY(0) Then vDeplacerXY(0) = MousePosition.X - vPositionXY(0)
        If Not vDeplacerXY(1) = MousePosition.Y - vPositionXY(1) Then vDeplacerXY(1) = MousePosition.Y - vPositionXY(1)

        If vDeplacerXY(0) < 0 Then vDeplacerXY(0) = 0
        If vDeplacerXY(1) < 0 Then vDeplacerXY(1) = 0

        ' Keeps the frame inside the form, e.g. form width 1920 and frame width 300 cap Left at
        ' 1620.
        If vDeplacerXY(0) + Shape1.Width > Me.Width Then vDeplacerXY(0) = Me.Width - Shape1.Width
        If vDeplacerXY(1) + Shape1.Height > Me.Height Then vDeplacerXY(1) = Me.Height - Shape1.Height

        ' On a locked axis the frame keeps its old position, and the computed value is dropped.
        If Not vBloquerX Then Shape1.Left = vDeplacerXY(0)
        If Not vBloquerY Then Shape1.Top = vDeplacerXY(1)
    End Sub

    ' Redimentionnement
    Private Sub objTaille_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles objTaille.MouseDown
        ' Stores the offset from the current size: mouse at 400 with Width 300 stores 100, so the
        ' mouse at 450 gives Width 350.
        vPositionXY(0) = MousePosition.X - Shape1.Width
        vPositionXY(1) = MousePosition.Y - Shape1.Height
        TimerTaille.Enabled = True
        objDeplacer.Visible = False
        objTaille.Visible = False
    End Sub

    Private Sub objTaille_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles objTaille.MouseUp
        TimerTaille.Enabled = False
    End Sub

    Private Sub TimerTaille_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTaille.Tick
        Dim vTailleXY(1) As Integer
        If Not vTailleXY(0) = MousePosition.X - vPositionXY(0) Then vTailleXY(0) = MousePosition.X - vPositionXY(0)
        If Not vTailleXY(1) = MousePosition.Y - vPositionXY(1) Then vTailleXY(1) = MousePosition.Y - vPositionXY(1)

        ' Sets a 20-pixel minimum on each side, even when the cursor goes left of or above the
        ' frame.
        If vTailleXY(0) < 20 Then vTailleXY(0) = 20
        If vTailleXY(1) < 20 Then vTailleXY(1) = 20

        If Not vBloquerX Then Shape1.Width = vTailleXY(0)
        If Not vBloquerY Then Shape1.Height = vTailleXY(1)
    End Sub

    ' Capture : la partie de l'écran figé sous le cadre
    Private Sub fCapturerZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Stops the polling so the labels and handles are not updated while the form closes.
        TimerMain.Enabled = False
        ' The rectangle uses the frame's form coordinates on the frozen image.
        Call fnCapturerCadre(New Rectangle(Shape1.Location, Shape1.Size))
        Me.Close()
        Call fnTerminerCapture()
    End Sub

    ' Loupe
    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        ' The magnifier jumps between the top-left corner and the bottom-right of the virtual
        ' screen, away from the cursor, with Left = 15 telling which corner it is in.
        If Panel1.Left = 15 Then
            Panel1.Left = SystemInformation.VirtualScreen.Width - Panel1.Width - 15
            Panel1.Top = SystemInformation.VirtualScreen.Height - Panel1.Height - 15
        Else
            Panel1.Left = 15
            Panel1.Top = 15
        End If
    End Sub

    Private Sub objLoupe_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Uses the same corner swap as the panel.
        Call Panel1_MouseEnter(sender, e)
    End Sub

End Class
