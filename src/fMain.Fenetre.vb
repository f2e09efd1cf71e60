' Main window of the capture tool, which sends every request to the capture routines through
' shared handlers. At load it reads its settings from the configuration file, wires the capture
' and size buttons to shared handlers, and builds a tray menu. The tray menu repeats the main
' commands, and its capture entries carry numeric tags, so buttons and tray entries both reach
' fnPreparerCapture through fnMenuChoixCapture. TimerClavier polls a key and starts the capture
' chosen by the Clavier setting. TimerCapture fires fnExecuterCapture once when it elapses. The
' recent-files list reopens an image in a child window.
Partial Public Class fMain
    Inherits Form

    Public Sub New()

        ' Runs before InitializeComponent, so the theme is loaded before any control is created.
        Elegant.Ui.SkinManager.LoadEmbeddedTheme(CType(6, Elegant.Ui.EmbeddedTheme), CType(17, Elegant.Ui.Product))

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub


    Private Sub fMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failing step, such as a missing setting, is skipped and the rest of the wiring still
        ' runs.
        On Error Resume Next
        Call modLiveUpdate.fnLiveUpdate(109)
        ' The Delai setting is in seconds, so a value of 3 gives 3000 ms. If the read fails, the
        ' interval keeps its designer value.
        TimerCapture.Interval = fnLireINI(vFichierConfig, "Config", "Delai") * 1000
        vObjHistorique.Caption = "Fichiers récents"
        ApplicationMenu1.RightPaneControl = vObjHistorique
        AddHandler vObjHistorique.ItemClick, AddressOf fnMenuChoixHistorique
        Call fnNotifyIcon1()
        ' The capture buttons share one handler, which picks the capture mode from each button's
        ' Tag.
        AddHandler Button2.Click, AddressOf fnMenuChoixCapture
        AddHandler Button3.Click, AddressOf fnMenuChoixCapture
        AddHandler Button4.Click, AddressOf fnMenuChoixCapture
        AddHandler Button5.Click, AddressOf fnMenuChoixCapture
        AddHandler Button6.Click, AddressOf fnMenuChoixCapture
        AddHandler Button8.Click, AddressOf fnMenuChoixCapture
        AddHandler Button11.Click, AddressOf fnMenuChoixCapture
        AddHandler ToggleButton1.PressedChanged, AddressOf fnChoixTaille
        AddHandler ToggleButton2.PressedChanged, AddressOf fnChoixTaille
        AddHandler ToggleButton3.PressedChanged, AddressOf fnChoixTaille
        AddHandler ToggleButton4.PressedChanged, AddressOf fnChoixTaille
        AddHandler ToggleButton5.PressedChanged, AddressOf fnChoixTaille
        AddHandler ToggleButton6.PressedChanged, AddressOf fnChoixTaille
    End Sub

    Private Sub fMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by the user only hides the window and the tool keeps running in the tray. The
        ' first tray entry or a double-click on the icon shows it again. Any other closing (session
        ' end, application exit) goes through.
        e.Cancel = (e.CloseReason = CloseReason.UserClosing)
        If e.Cancel Then Me.Hide()

    End Sub

    Private Sub TimerClavier_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClavier.Tick
        On Error Resume Next
        If fnLireINI(vFichierConfig, "Config", "Clavier") = 0 Then TimerClavier.Enabled = False
        ' A nonzero result means the key is down or was pressed since the last poll. It is checked
        ' on every tick.
        If GetAsyncKeyState(44) Then
            ' The setting is read again on each tick. Values 2 to 7 and 10 map to capture modes,
            ' so setting 10 gives mode 5 and setting 6 gives mode 6. Values 1, 8 and 9 call button
            ' handlers directly.
            Select Case fnLireINI(vFichierConfig, "Config", "Clavier")
                Case 1 : Call Button1_Click(sender, e)
                Case 2 : Call fnPreparerCapture(1)
                Case 3 : Call fnPreparerCapture(2)
                Case 4 : Call fnPreparerCapture(3)
                Case 5 : Call fnPreparerCapture(4)
                Case 6 : Call fnPreparerCapture(6)
                Case 7 : Call fnPreparerCapture(7)
                Case 8 : Call Button9_Click(sender, e)
                Case 9 : Call Button10_Click(sender, e)
                Case 10 : Call fnPreparerCapture(5)
            End Select
        End If
    End Sub

    Private Sub TimerCapture_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCapture.Tick
        ' The timer is switched off first, so each time it is armed it runs the capture once.
        TimerCapture.Enabled = False
        Call fnExecuterCapture()
    End Sub

    Public Sub fnMenuChoixCapture(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Tag is read late-bound. An empty Tag does nothing, and otherwise the text is converted,
        ' so a Tag of "7" gives fnPreparerCapture(7).
        Select Case sender.Tag
            Case Is = "" : Exit Sub
            Case Else : Call fnPreparerCapture(CInt(sender.Tag))
        End Select
    End Sub

    Private Sub MenuNotifyIcon1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuNotifyIcon1.Opening
        ' Item 1 is the tray copy of Button1 and takes on its enabled state each time the menu
        ' opens.
        MenuNotifyIcon1.Items(1).Enabled = Button1.Enabled
    End Sub

    Private Sub fnNotifyIcon1()
        ' Handlers below are attached by position. Separators take slots 2, 8 and 12, so inserting
        ' an entry shifts every index used later.
        With MenuNotifyIcon1.Items
            'entête
            .Add("Afficher Snap Express", My.Resources.SysTray_1).Font = New Font(Me.Font, FontStyle.Bold)
            .Add(Button1.Text, My.Resources.SysTray_2)
            .Add("-")
            '1ère version
            .Add(Button2.Text, Button2.DefaultSmallImage).Tag = "1"
            .Add(Button3.Text, Button3.DefaultSmallImage).Tag = "2"
            .Add(Button4.Text, Button4.DefaultSmallImage).Tag = "3"
            .Add(Button5.Text, Button5.DefaultSmallImage).Tag = "4"
            .Add(Button6.Text, Button6.DefaultSmallImage).Tag = "6"
            .Add("-")
            '2ème version
            .Add(Button8.Text, Button8.DefaultSmallImage).Tag = "7"
            ' These two entries have no Tag and get their own click handlers instead of the shared
            ' one.
            .Add(Button9.Text, Button9.DefaultSmallImage)
            .Add(Button10.Text, Button10.DefaultSmallImage)
            .Add("-")
            .Add(Menu9.Text, Menu9.DefaultLargeImage)
            AddHandler .Item(0).Click, AddressOf NotifyIcon1_DoubleClick
            AddHandler .Item(1).Click, AddressOf Button1_Click
            AddHandler .Item(3).Click, AddressOf fnMenuChoixCapture
            AddHandler .Item(4).Click, AddressOf fnMenuChoixCapture
            AddHandler .Item(5).Click, AddressOf fnMenuChoixCapture
            AddHandler .Item(6).Click, AddressOf fnMenuChoixCapture
            AddHandler .Item(7).Click, AddressOf fnMenuChoixCapture
            AddHandler .Item(9).Click, AddressOf fnMenuChoixCapture
            AddHandler .Item(10).Click, AddressOf Button9_Click
            AddHandler .Item(11).Click, AddressOf Button10_Click
            AddHandler .Item(13).Click, AddressOf Menu9_Click

        End With
    End Sub
    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        Me.Show()
    End Sub
    ' Sub : Recochage historique
    Public Sub fnMenuChoixHistorique(ByVal sender As Object, ByVal e As Elegant.Ui.RecentDocumentsControlItemClickEventArgs)

        ' The current child window is disposed before it is set up with the chosen file.
        fMain_sub.Dispose()
        fMain_sub.Text = e.Item
        ' Setting MdiParent makes the image open inside this window.
        fMain_sub.MdiParent = Me
        fMain_sub.fnOuvrirImage(e.Item)
        fMain_sub.Show()
        fMain_sub.Panel1.AutoScroll = True
    End Sub
End Class
