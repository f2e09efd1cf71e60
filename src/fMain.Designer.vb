Partial Class fMain
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.Ribbon1 = New Elegant.Ui.Ribbon
        Me.ApplicationMenu1 = New Elegant.Ui.ApplicationMenu
        Me.Menu1 = New Elegant.Ui.Button
        Me.Separator11 = New Elegant.Ui.Separator
        Me.Menu2 = New Elegant.Ui.Button
        Me.Menu3 = New Elegant.Ui.Button
        Me.Separator12 = New Elegant.Ui.Separator
        Me.Menu10 = New Elegant.Ui.Button
        Me.Menu11 = New Elegant.Ui.Button
        Me.Menu12 = New Elegant.Ui.Button
        Me.Separator8 = New Elegant.Ui.Separator
        Me.Menu4 = New Elegant.Ui.Button
        Me.Menu5 = New Elegant.Ui.Button
        Me.Menu6 = New Elegant.Ui.Button
        Me.Menu7 = New Elegant.Ui.Button
        Me.Separator9 = New Elegant.Ui.Separator
        Me.Menu8 = New Elegant.Ui.Button
        Me.Menu9 = New Elegant.Ui.Button
        Me.RibbonTabPage1 = New Elegant.Ui.RibbonTabPage
        Me.RibbonGroup1 = New Elegant.Ui.RibbonGroup
        Me.Button1 = New Elegant.Ui.Button
        Me.Separator1 = New Elegant.Ui.Separator
        Me.Button2 = New Elegant.Ui.Button
        Me.Button3 = New Elegant.Ui.Button
        Me.Button4 = New Elegant.Ui.Button
        Me.Button5 = New Elegant.Ui.Button
        Me.Button6 = New Elegant.Ui.Button
        Me.Separator4 = New Elegant.Ui.Separator
        Me.Button7 = New Elegant.Ui.Button
        Me.RibbonGroup2 = New Elegant.Ui.RibbonGroup
        Me.Button8 = New Elegant.Ui.Button
        Me.Button9 = New Elegant.Ui.Button
        Me.Button10 = New Elegant.Ui.Button
        Me.RibbonGroup3 = New Elegant.Ui.RibbonGroup
        Me.Button11 = New Elegant.Ui.Button
        Me.Button12 = New Elegant.Ui.Button
        Me.Button13 = New Elegant.Ui.Button
        Me.RibbonTabPage2 = New Elegant.Ui.RibbonTabPage
        Me.RibbonGroup4 = New Elegant.Ui.RibbonGroup
        Me.Button15 = New Elegant.Ui.Button
        Me.Separator2 = New Elegant.Ui.Separator
        Me.DropDown1 = New Elegant.Ui.DropDown
        Me.PopupMenu1 = New Elegant.Ui.PopupMenu
        Me.Button22 = New Elegant.Ui.Button
        Me.Button23 = New Elegant.Ui.Button
        Me.Separator6 = New Elegant.Ui.Separator
        Me.Button24 = New Elegant.Ui.Button
        Me.Button25 = New Elegant.Ui.Button
        Me.DropDown2 = New Elegant.Ui.DropDown
        Me.PopupMenu2 = New Elegant.Ui.PopupMenu
        Me.Button26 = New Elegant.Ui.Button
        Me.Separator7 = New Elegant.Ui.Separator
        Me.Button27 = New Elegant.Ui.Button
        Me.Button28 = New Elegant.Ui.Button
        Me.Button16 = New Elegant.Ui.Button
        Me.Separator3 = New Elegant.Ui.Separator
        Me.DropDown3 = New Elegant.Ui.DropDown
        Me.PopupMenu3 = New Elegant.Ui.PopupMenu
        Me.Button36 = New Elegant.Ui.Button
        Me.Button37 = New Elegant.Ui.Button
        Me.Button38 = New Elegant.Ui.Button
        Me.Button39 = New Elegant.Ui.Button
        Me.Button40 = New Elegant.Ui.Button
        Me.Button42 = New Elegant.Ui.Button
        Me.Button43 = New Elegant.Ui.Button
        Me.DropDown4 = New Elegant.Ui.DropDown
        Me.PopupMenu4 = New Elegant.Ui.PopupMenu
        Me.ToggleButton1 = New Elegant.Ui.ToggleButton
        Me.ToggleButton2 = New Elegant.Ui.ToggleButton
        Me.ToggleButton3 = New Elegant.Ui.ToggleButton
        Me.ToggleButton4 = New Elegant.Ui.ToggleButton
        Me.ToggleButton5 = New Elegant.Ui.ToggleButton
        Me.ToggleButton6 = New Elegant.Ui.ToggleButton
        Me.Separator10 = New Elegant.Ui.Separator
        Me.Button17 = New Elegant.Ui.Button
        Me.Button18 = New Elegant.Ui.Button
        Me.Button19 = New Elegant.Ui.Button
        Me.Separator5 = New Elegant.Ui.Separator
        Me.Button20 = New Elegant.Ui.Button
        Me.Button44 = New Elegant.Ui.Button
        Me.Button21 = New Elegant.Ui.Button
        Me.Button35 = New Elegant.Ui.Button
        Me.RibbonGroup5 = New Elegant.Ui.RibbonGroup
        Me.Button14 = New Elegant.Ui.Button
        Me.Button29 = New Elegant.Ui.Button
        Me.TimerCapture = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClavier = New System.Windows.Forms.Timer(Me.components)
        Me.FormFrameSkinner1 = New Elegant.Ui.FormFrameSkinner
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuNotifyIcon1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        CType(Me.Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonTabPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonTabPage1.SuspendLayout()
        CType(Me.RibbonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonGroup1.SuspendLayout()
        CType(Me.RibbonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonGroup2.SuspendLayout()
        CType(Me.RibbonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonGroup3.SuspendLayout()
        CType(Me.RibbonTabPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonTabPage2.SuspendLayout()
        CType(Me.RibbonGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonGroup4.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonGroup5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ribbon1
        '
        Me.Ribbon1.ApplicationButtonAccessibleDescription = Nothing
        Me.Ribbon1.ApplicationButtonAccessibleName = Nothing
        Me.Ribbon1.ApplicationButtonAnimationEnabled = False
        Me.Ribbon1.ApplicationButtonPopup = Me.ApplicationMenu1
        Me.Ribbon1.ApplicationButtonStyle = Elegant.Ui.RibbonApplicationButtonStyle.Windows7
        Me.Ribbon1.ApplicationButtonText = "Fichier"
        Me.Ribbon1.CurrentTabPage = Me.RibbonTabPage1
        Me.Ribbon1.CustomTitleBarEnabled = False
        Me.Ribbon1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Ribbon1.HelpButtonAccessibleDescription = Nothing
        Me.Ribbon1.HelpButtonAccessibleName = Nothing
        Me.Ribbon1.Id = "f2af75a3-bbae-4e02-b2a5-5fab5824209d"
        Me.Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon1.MinimizeButtonAccessibleDescription = Nothing
        Me.Ribbon1.MinimizeButtonAccessibleName = Nothing
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.QuickAccessToolbarCustomizationDialogEnabled = False
        Me.Ribbon1.QuickAccessToolbarCustomizationEnabled = False
        Me.Ribbon1.QuickAccessToolbarPlacementMode = Elegant.Ui.QuickAccessToolbarPlacementMode.Below
        Me.Ribbon1.Size = New System.Drawing.Size(892, 139)
        Me.Ribbon1.TabIndex = 0
        Me.Ribbon1.TabPages.AddRange(New Elegant.Ui.RibbonTabPage() {Me.RibbonTabPage1, Me.RibbonTabPage2})
        Me.Ribbon1.Text = "Snap Express"
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.ContentMinimumHeight = 0
        Me.ApplicationMenu1.ExitButtonAccessibleDescription = Nothing
        Me.ApplicationMenu1.ExitButtonAccessibleName = Nothing
        Me.ApplicationMenu1.ExitButtonCommandName = Nothing
        Me.ApplicationMenu1.ExitButtonText = ""
        Me.ApplicationMenu1.ExitButtonVisible = False
        Me.ApplicationMenu1.Items.AddRange(New System.Windows.Forms.Control() {Me.Menu1, Me.Separator11, Me.Menu2, Me.Menu3, Me.Separator12, Me.Menu10, Me.Menu11, Me.Menu12, Me.Separator8, Me.Menu4, Me.Menu5, Me.Menu6, Me.Menu7, Me.Separator9, Me.Menu8, Me.Menu9})
        Me.ApplicationMenu1.OptionsButtonAccessibleDescription = Nothing
        Me.ApplicationMenu1.OptionsButtonAccessibleName = Nothing
        Me.ApplicationMenu1.OptionsButtonCommandName = Nothing
        Me.ApplicationMenu1.OptionsButtonVisible = False
        Me.ApplicationMenu1.PlacementMode = Elegant.Ui.PopupPlacementMode.Bottom
        Me.ApplicationMenu1.Size = New System.Drawing.Size(100, 100)
        '
        'Menu1
        '
        Me.Menu1.Id = "b32d6c7a-9803-4df6-a51f-e5449b27bb71"
        Me.Menu1.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu1.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu1.Location = New System.Drawing.Point(0, 0)
        Me.Menu1.Name = "Menu1"
        Me.Menu1.Size = New System.Drawing.Size(201, 22)
        Me.Menu1.TabIndex = 2
        Me.Menu1.Text = "Ouvrir une image"
        '
        'Separator11
        '
        Me.Separator11.Id = "762e3bf4-da9a-4ad9-84aa-1396b45d3b79"
        Me.Separator11.Location = New System.Drawing.Point(0, 22)
        Me.Separator11.Name = "Separator11"
        Me.Separator11.Orientation = Elegant.Ui.SeparatorOrientation.Horizontal
        Me.Separator11.Size = New System.Drawing.Size(201, 5)
        Me.Separator11.TabIndex = 15
        Me.Separator11.Text = "Separator11"
        '
        'Menu2
        '
        Me.Menu2.Enabled = False
        Me.Menu2.Id = "aef9388a-9e57-49c0-90a8-ca6f6337829b"
        Me.Menu2.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu2.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu2.Location = New System.Drawing.Point(0, 27)
        Me.Menu2.Name = "Menu2"
        Me.Menu2.Size = New System.Drawing.Size(201, 22)
        Me.Menu2.TabIndex = 3
        Me.Menu2.Text = "Enregistrer sous..."
        '
        'Menu3
        '
        Me.Menu3.Enabled = False
        Me.Menu3.Id = "c6f7b8c5-9f84-4833-9afd-9b7bf4e7871d"
        Me.Menu3.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu3.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu3.Location = New System.Drawing.Point(0, 49)
        Me.Menu3.Name = "Menu3"
        Me.Menu3.Size = New System.Drawing.Size(201, 22)
        Me.Menu3.TabIndex = 4
        Me.Menu3.Text = "Copier dans le presse-papiers"
        '
        'Separator12
        '
        Me.Separator12.Id = "fe15385e-d044-4651-aaa8-caa1fbd3f2b7"
        Me.Separator12.Location = New System.Drawing.Point(0, 71)
        Me.Separator12.Name = "Separator12"
        Me.Separator12.Orientation = Elegant.Ui.SeparatorOrientation.Horizontal
        Me.Separator12.Size = New System.Drawing.Size(201, 5)
        Me.Separator12.TabIndex = 17
        Me.Separator12.Text = "Separator12"
        '
        'Menu10
        '
        Me.Menu10.Enabled = False
        Me.Menu10.Id = "1d611664-bc3e-4d38-860b-c3f8314238a3"
        Me.Menu10.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu10.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu10.Location = New System.Drawing.Point(0, 76)
        Me.Menu10.Name = "Menu10"
        Me.Menu10.Size = New System.Drawing.Size(201, 22)
        Me.Menu10.TabIndex = 16
        Me.Menu10.Text = "Imprimer"
        '
        'Menu11
        '
        Me.Menu11.Enabled = False
        Me.Menu11.Id = "01bf5f51-4e3f-487a-a8b1-84bf3c96942c"
        Me.Menu11.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu11.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu11.Location = New System.Drawing.Point(0, 98)
        Me.Menu11.Name = "Menu11"
        Me.Menu11.Size = New System.Drawing.Size(201, 22)
        Me.Menu11.TabIndex = 18
        Me.Menu11.Text = "Aperçu avant impression"
        '
        'Menu12
        '
        Me.Menu12.Enabled = False
        Me.Menu12.Id = "b9dd7655-bc70-4b8b-b894-4e9203dd0ee7"
        Me.Menu12.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu12.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu12.Location = New System.Drawing.Point(0, 120)
        Me.Menu12.Name = "Menu12"
        Me.Menu12.Size = New System.Drawing.Size(201, 22)
        Me.Menu12.TabIndex = 19
        Me.Menu12.Text = "Mise en page"
        '
        'Separator8
        '
        Me.Separator8.Id = "2b72e844-99de-434f-a47d-15463c651b09"
        Me.Separator8.Location = New System.Drawing.Point(0, 142)
        Me.Separator8.Name = "Separator8"
        Me.Separator8.Orientation = Elegant.Ui.SeparatorOrientation.Horizontal
        Me.Separator8.Size = New System.Drawing.Size(201, 5)
        Me.Separator8.TabIndex = 5
        Me.Separator8.Text = "Separator8"
        '
        'Menu4
        '
        Me.Menu4.Enabled = False
        Me.Menu4.Id = "b771dc93-d95c-4229-b633-0a9882a50bc4"
        Me.Menu4.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu4.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu4.Location = New System.Drawing.Point(0, 147)
        Me.Menu4.Name = "Menu4"
        Me.Menu4.Size = New System.Drawing.Size(201, 22)
        Me.Menu4.TabIndex = 6
        Me.Menu4.Text = "Envoyer via e-mail"
        '
        'Menu5
        '
        Me.Menu5.Enabled = False
        Me.Menu5.Id = "0d4a73f1-bba8-403f-9b98-7f895071ff17"
        Me.Menu5.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu5.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu5.Location = New System.Drawing.Point(0, 169)
        Me.Menu5.Name = "Menu5"
        Me.Menu5.Size = New System.Drawing.Size(201, 22)
        Me.Menu5.TabIndex = 7
        Me.Menu5.Text = "Insérer dans Visio"
        '
        'Menu6
        '
        Me.Menu6.Enabled = False
        Me.Menu6.Id = "a6e82d37-dce5-4a97-a8f2-9c54f5099460"
        Me.Menu6.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu6.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu6.Location = New System.Drawing.Point(0, 191)
        Me.Menu6.Name = "Menu6"
        Me.Menu6.Size = New System.Drawing.Size(201, 22)
        Me.Menu6.TabIndex = 8
        Me.Menu6.Text = "Insérer dans Word"
        '
        'Menu7
        '
        Me.Menu7.Enabled = False
        Me.Menu7.Id = "207e0627-350a-47f3-a9f7-738940a28f55"
        Me.Menu7.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu7.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu7.Location = New System.Drawing.Point(0, 213)
        Me.Menu7.Name = "Menu7"
        Me.Menu7.Size = New System.Drawing.Size(201, 22)
        Me.Menu7.TabIndex = 9
        Me.Menu7.Text = "Modifier avec Paint"
        '
        'Separator9
        '
        Me.Separator9.Id = "b4a4b72d-6bd2-4063-aa43-33e57f3fa74a"
        Me.Separator9.Location = New System.Drawing.Point(0, 235)
        Me.Separator9.Name = "Separator9"
        Me.Separator9.Orientation = Elegant.Ui.SeparatorOrientation.Horizontal
        Me.Separator9.Size = New System.Drawing.Size(201, 5)
        Me.Separator9.TabIndex = 10
        Me.Separator9.Text = "Separator9"
        '
        'Menu8
        '
        Me.Menu8.Id = "1885b27c-98da-4eed-aa09-01acfa59fe2b"
        Me.Menu8.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu8.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu8.Location = New System.Drawing.Point(0, 240)
        Me.Menu8.Name = "Menu8"
        Me.Menu8.Size = New System.Drawing.Size(201, 22)
        Me.Menu8.TabIndex = 12
        Me.Menu8.Text = "A propos de ce logiciel"
        '
        'Menu9
        '
        Me.Menu9.Id = "19195e0f-dbbc-4ffc-9b69-947abb5e4d55"
        Me.Menu9.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Menu9.LargeImages.Images"), System.Drawing.Image))})
        Me.Menu9.Location = New System.Drawing.Point(0, 262)
        Me.Menu9.Name = "Menu9"
        Me.Menu9.Size = New System.Drawing.Size(201, 22)
        Me.Menu9.TabIndex = 14
        Me.Menu9.Text = "Quitter le programme"
        '
        'RibbonTabPage1
        '
        Me.RibbonTabPage1.Controls.Add(Me.RibbonGroup1)
        Me.RibbonTabPage1.Controls.Add(Me.RibbonGroup2)
        Me.RibbonTabPage1.Controls.Add(Me.RibbonGroup3)
        Me.RibbonTabPage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonTabPage1.Id = "56c54351-08d7-4dce-9392-ff9c94ab368d"
        Me.RibbonTabPage1.KeyTip = Nothing
        Me.RibbonTabPage1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonTabPage1.Name = "RibbonTabPage1"
        Me.RibbonTabPage1.Size = New System.Drawing.Size(892, 95)
        Me.RibbonTabPage1.TabIndex = 0
        Me.RibbonTabPage1.Text = "Capturer"
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Controls.Add(Me.Button1)
        Me.RibbonGroup1.Controls.Add(Me.Separator1)
        Me.RibbonGroup1.Controls.Add(Me.Button2)
        Me.RibbonGroup1.Controls.Add(Me.Button3)
        Me.RibbonGroup1.Controls.Add(Me.Button4)
        Me.RibbonGroup1.Controls.Add(Me.Button5)
        Me.RibbonGroup1.Controls.Add(Me.Button6)
        Me.RibbonGroup1.Controls.Add(Me.Separator4)
        Me.RibbonGroup1.Controls.Add(Me.Button7)
        Me.RibbonGroup1.DialogLauncherButtonEnabled = False
        Me.RibbonGroup1.DialogLauncherButtonVisible = False
        Me.RibbonGroup1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.RibbonGroup1.Id = "4bce33a5-430e-41ba-820e-dc1499d53aeb"
        Me.RibbonGroup1.Location = New System.Drawing.Point(4, 3)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.Size = New System.Drawing.Size(431, 88)
        Me.RibbonGroup1.TabIndex = 0
        Me.RibbonGroup1.Text = "Outils de capture"
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Id = "f8740166-122b-4c01-ad0d-58998e162090"
        Me.Button1.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button1.LargeImages.Images"), System.Drawing.Image))})
        Me.Button1.Location = New System.Drawing.Point(4, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 66)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Répéter la capture"
        '
        'Separator1
        '
        Me.Separator1.Id = "a5aa9b2f-c21a-4988-8566-2252a31d8aa3"
        Me.Separator1.Location = New System.Drawing.Point(60, 7)
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Size = New System.Drawing.Size(2, 54)
        Me.Separator1.TabIndex = 1
        Me.Separator1.Text = "Separator1"
        '
        'Button2
        '
        Me.Button2.Id = "adbbb92c-172c-414b-bc8d-49e8dbdfd9fc"
        Me.Button2.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button2.Location = New System.Drawing.Point(66, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(125, 22)
        Me.Button2.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button2.SmallImages.Images"), System.Drawing.Image))})
        Me.Button2.TabIndex = 10
        Me.Button2.Tag = "1"
        Me.Button2.Text = "Capturer tout l'écran"
        '
        'Button3
        '
        Me.Button3.Id = "e8306625-b171-4418-9281-f3830b182b46"
        Me.Button3.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button3.Location = New System.Drawing.Point(66, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(122, 22)
        Me.Button3.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button3.SmallImages.Images"), System.Drawing.Image))})
        Me.Button3.TabIndex = 12
        Me.Button3.Tag = "2"
        Me.Button3.Text = "Capturer une région"
        '
        'Button4
        '
        Me.Button4.Id = "a9889ac6-ceed-4039-8cc5-1b0537febe5f"
        Me.Button4.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button4.Location = New System.Drawing.Point(66, 46)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(150, 22)
        Me.Button4.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button4.SmallImages.Images"), System.Drawing.Image))})
        Me.Button4.TabIndex = 13
        Me.Button4.Tag = "3"
        Me.Button4.Text = "Capturer une zone définie"
        '
        'Button5
        '
        Me.Button5.Id = "9b9bbad9-b530-4e90-943e-54f73740b1d9"
        Me.Button5.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button5.Location = New System.Drawing.Point(218, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(111, 22)
        Me.Button5.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button5.SmallImages.Images"), System.Drawing.Image))})
        Me.Button5.TabIndex = 14
        Me.Button5.Tag = "4"
        Me.Button5.Text = "Capturer un objet"
        '
        'Button6
        '
        Me.Button6.Id = "d77c5c0a-2b45-4975-9037-dbc2ee39307b"
        Me.Button6.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button6.Location = New System.Drawing.Point(218, 24)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(131, 22)
        Me.Button6.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button6.SmallImages.Images"), System.Drawing.Image))})
        Me.Button6.TabIndex = 15
        Me.Button6.Tag = "6"
        Me.Button6.Text = "Capturer écran partiel"
        '
        'Separator4
        '
        Me.Separator4.Id = "d183e05b-083c-4955-af04-69f9bb563ace"
        Me.Separator4.Location = New System.Drawing.Point(353, 7)
        Me.Separator4.Name = "Separator4"
        Me.Separator4.Size = New System.Drawing.Size(2, 54)
        Me.Separator4.TabIndex = 17
        Me.Separator4.Text = "Separator4"
        '
        'Button7
        '
        Me.Button7.Id = "4b2bcf91-85f5-46cf-9dec-200d27d8e1f0"
        Me.Button7.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button7.LargeImages.Images"), System.Drawing.Image))})
        Me.Button7.Location = New System.Drawing.Point(359, 2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(67, 66)
        Me.Button7.TabIndex = 16
        Me.Button7.Text = "Options et configuration"
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.Controls.Add(Me.Button8)
        Me.RibbonGroup2.Controls.Add(Me.Button9)
        Me.RibbonGroup2.Controls.Add(Me.Button10)
        Me.RibbonGroup2.DialogLauncherButtonEnabled = False
        Me.RibbonGroup2.DialogLauncherButtonVisible = False
        Me.RibbonGroup2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.RibbonGroup2.Id = "e19958db-cf83-49c2-bda1-897bac9aed14"
        Me.RibbonGroup2.Location = New System.Drawing.Point(437, 3)
        Me.RibbonGroup2.Name = "RibbonGroup2"
        Me.RibbonGroup2.Size = New System.Drawing.Size(168, 88)
        Me.RibbonGroup2.TabIndex = 1
        Me.RibbonGroup2.Text = "Outils avancés"
        '
        'Button8
        '
        Me.Button8.Id = "aa572c05-5f52-4a9e-ae50-0d9e947b6344"
        Me.Button8.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button8.Location = New System.Drawing.Point(4, 2)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(113, 22)
        Me.Button8.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button8.SmallImages.Images"), System.Drawing.Image))})
        Me.Button8.TabIndex = 16
        Me.Button8.Tag = "7"
        Me.Button8.Text = "Capturer vers FTP"
        '
        'Button9
        '
        Me.Button9.Id = "76caa256-6083-45d1-84b1-a8ada928eee3"
        Me.Button9.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button9.Location = New System.Drawing.Point(4, 24)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(159, 22)
        Me.Button9.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button9.SmallImages.Images"), System.Drawing.Image))})
        Me.Button9.TabIndex = 17
        Me.Button9.Text = "Capturer une page Internet"
        '
        'Button10
        '
        Me.Button10.Id = "545abde0-1f61-435e-95c2-39674d0ac8dd"
        Me.Button10.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button10.Location = New System.Drawing.Point(4, 46)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(127, 22)
        Me.Button10.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button10.SmallImages.Images"), System.Drawing.Image))})
        Me.Button10.TabIndex = 18
        Me.Button10.Text = "Capturer une couleur"
        '
        'RibbonGroup3
        '
        Me.RibbonGroup3.Controls.Add(Me.Button11)
        Me.RibbonGroup3.Controls.Add(Me.Button12)
        Me.RibbonGroup3.Controls.Add(Me.Button13)
        Me.RibbonGroup3.DialogLauncherButtonEnabled = False
        Me.RibbonGroup3.DialogLauncherButtonVisible = False
        Me.RibbonGroup3.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.RibbonGroup3.Id = "cfe5b3e4-2552-43ab-818e-2bc2953afe46"
        Me.RibbonGroup3.Location = New System.Drawing.Point(607, 3)
        Me.RibbonGroup3.Name = "RibbonGroup3"
        Me.RibbonGroup3.Size = New System.Drawing.Size(139, 88)
        Me.RibbonGroup3.TabIndex = 2
        Me.RibbonGroup3.Text = "Règles et mesures"
        '
        'Button11
        '
        Me.Button11.Id = "35d12576-3758-401b-94b5-e2a0c00bbcbb"
        Me.Button11.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button11.Location = New System.Drawing.Point(4, 2)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(130, 22)
        Me.Button11.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button11.SmallImages.Images"), System.Drawing.Image))})
        Me.Button11.TabIndex = 19
        Me.Button11.Tag = "5"
        Me.Button11.Text = "Mesurer des éléments"
        '
        'Button12
        '
        Me.Button12.Id = "ad069d6b-d808-43d8-9606-cdbee94a87be"
        Me.Button12.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button12.Location = New System.Drawing.Point(4, 24)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(108, 22)
        Me.Button12.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button12.SmallImages.Images"), System.Drawing.Image))})
        Me.Button12.TabIndex = 20
        Me.Button12.Text = "Règle horizontale"
        '
        'Button13
        '
        Me.Button13.Id = "9494c6ac-9dfd-455e-a140-27b645e96a83"
        Me.Button13.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button13.Location = New System.Drawing.Point(4, 46)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(96, 22)
        Me.Button13.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button13.SmallImages.Images"), System.Drawing.Image))})
        Me.Button13.TabIndex = 21
        Me.Button13.Text = "Règle verticale"
        '
        'RibbonTabPage2
        '
        Me.RibbonTabPage2.Controls.Add(Me.RibbonGroup4)
        Me.RibbonTabPage2.Controls.Add(Me.RibbonGroup5)
        Me.RibbonTabPage2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonTabPage2.Enabled = False
        Me.RibbonTabPage2.Id = "a3bd3786-3f35-4242-bf78-ae059db9ac5c"
        Me.RibbonTabPage2.KeyTip = Nothing
        Me.RibbonTabPage2.Location = New System.Drawing.Point(0, 0)
        Me.RibbonTabPage2.Name = "RibbonTabPage2"
        Me.RibbonTabPage2.Size = New System.Drawing.Size(892, 95)
        Me.RibbonTabPage2.TabIndex = 0
        Me.RibbonTabPage2.Text = "Edition"
        '
        'RibbonGroup4
        '
        Me.RibbonGroup4.Controls.Add(Me.Button15)
        Me.RibbonGroup4.Controls.Add(Me.Separator2)
        Me.RibbonGroup4.Controls.Add(Me.DropDown1)
        Me.RibbonGroup4.Controls.Add(Me.DropDown2)
        Me.RibbonGroup4.Controls.Add(Me.Button16)
        Me.RibbonGroup4.Controls.Add(Me.Separator3)
        Me.RibbonGroup4.Controls.Add(Me.DropDown3)
        Me.RibbonGroup4.Controls.Add(Me.DropDown4)
        Me.RibbonGroup4.Controls.Add(Me.Separator10)
        Me.RibbonGroup4.Controls.Add(Me.Button17)
        Me.RibbonGroup4.Controls.Add(Me.Button18)
        Me.RibbonGroup4.Controls.Add(Me.Button19)
        Me.RibbonGroup4.Controls.Add(Me.Separator5)
        Me.RibbonGroup4.Controls.Add(Me.Button20)
        Me.RibbonGroup4.Controls.Add(Me.Button44)
        Me.RibbonGroup4.Controls.Add(Me.Button21)
        Me.RibbonGroup4.Controls.Add(Me.Button35)
        Me.RibbonGroup4.DialogLauncherButtonEnabled = False
        Me.RibbonGroup4.DialogLauncherButtonVisible = False
        Me.RibbonGroup4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.RibbonGroup4.Id = "28898016-e005-41f2-8ad6-87dec57d762f"
        Me.RibbonGroup4.Location = New System.Drawing.Point(4, 3)
        Me.RibbonGroup4.Name = "RibbonGroup4"
        Me.RibbonGroup4.Size = New System.Drawing.Size(530, 0)
        Me.RibbonGroup4.TabIndex = 0
        Me.RibbonGroup4.Text = "Outils d'édition"
        '
        'Button15
        '
        Me.Button15.Enabled = False
        Me.Button15.Id = "b19a2091-6a3f-471f-b666-7d4f2ff94e0a"
        Me.Button15.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button15.LargeImages.Images"), System.Drawing.Image))})
        Me.Button15.Location = New System.Drawing.Point(214, 2)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(45, 0)
        Me.Button15.TabIndex = 0
        Me.Button15.Text = "Annuler"
        '
        'Separator2
        '
        Me.Separator2.Id = "f1c7311b-e3d8-4bdb-8cd3-eded9a31335e"
        Me.Separator2.Location = New System.Drawing.Point(216, 7)
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Size = New System.Drawing.Size(2, -34)
        Me.Separator2.TabIndex = 11
        Me.Separator2.Text = "Separator2"
        '
        'DropDown1
        '
        Me.DropDown1.Id = "59964594-e393-46d2-865a-91b184c9d097"
        Me.DropDown1.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.DropDown1.Location = New System.Drawing.Point(214, -20)
        Me.DropDown1.Name = "DropDown1"
        Me.DropDown1.Popup = Me.PopupMenu1
        Me.DropDown1.Size = New System.Drawing.Size(50, 0)
        Me.DropDown1.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("DropDown1.SmallImages.Images"), System.Drawing.Image))})
        Me.DropDown1.TabIndex = 12
        Me.DropDown1.Text = "Pivoter"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.Items.AddRange(New System.Windows.Forms.Control() {Me.Button22, Me.Button23, Me.Separator6, Me.Button24, Me.Button25})
        Me.PopupMenu1.PlacementMode = Elegant.Ui.PopupPlacementMode.Bottom
        Me.PopupMenu1.Size = New System.Drawing.Size(100, 100)
        '
        'Button22
        '
        Me.Button22.Id = "728a9e6a-7f5c-4c7d-988f-83e4c19f5ecd"
        Me.Button22.Location = New System.Drawing.Point(2, 2)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(166, 21)
        Me.Button22.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button22.SmallImages.Images"), System.Drawing.Image))})
        Me.Button22.TabIndex = 2
        Me.Button22.Text = "Pivoter vers la gauche"
        '
        'Button23
        '
        Me.Button23.Id = "4e01d0b9-a12f-4a9f-8f7e-21dd5fc940cd"
        Me.Button23.Location = New System.Drawing.Point(2, 23)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(166, 21)
        Me.Button23.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button23.SmallImages.Images"), System.Drawing.Image))})
        Me.Button23.TabIndex = 3
        Me.Button23.Text = "Pivoter vers la doite"
        '
        'Separator6
        '
        Me.Separator6.Id = "150d8d74-d777-460a-9cda-492f6ee317a9"
        Me.Separator6.Location = New System.Drawing.Point(2, 44)
        Me.Separator6.Name = "Separator6"
        Me.Separator6.Orientation = Elegant.Ui.SeparatorOrientation.Horizontal
        Me.Separator6.Size = New System.Drawing.Size(166, 5)
        Me.Separator6.TabIndex = 4
        Me.Separator6.Text = "Separator6"
        '
        'Button24
        '
        Me.Button24.Id = "b70787a7-e8b1-4ac9-a0bd-7e70da310854"
        Me.Button24.Location = New System.Drawing.Point(2, 49)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(166, 21)
        Me.Button24.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button24.SmallImages.Images"), System.Drawing.Image))})
        Me.Button24.TabIndex = 5
        Me.Button24.Text = "Symétrie horizontale"
        '
        'Button25
        '
        Me.Button25.Id = "86a027c3-5b0f-4203-b7bb-da302517c001"
        Me.Button25.Location = New System.Drawing.Point(2, 70)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(166, 21)
        Me.Button25.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button25.SmallImages.Images"), System.Drawing.Image))})
        Me.Button25.TabIndex = 6
        Me.Button25.Text = "Symétrie verticale"
        '
        'DropDown2
        '
        Me.DropDown2.Id = "455264cd-dac1-452c-944c-68b701751c04"
        Me.DropDown2.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.DropDown2.Location = New System.Drawing.Point(214, -20)
        Me.DropDown2.Name = "DropDown2"
        Me.DropDown2.Popup = Me.PopupMenu2
        Me.DropDown2.Size = New System.Drawing.Size(61, 0)
        Me.DropDown2.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("DropDown2.SmallImages.Images"), System.Drawing.Image))})
        Me.DropDown2.TabIndex = 13
        Me.DropDown2.Text = "Recadrer"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.Items.AddRange(New System.Windows.Forms.Control() {Me.Button26, Me.Separator7, Me.Button27, Me.Button28})
        Me.PopupMenu2.PlacementMode = Elegant.Ui.PopupPlacementMode.Bottom
        Me.PopupMenu2.Size = New System.Drawing.Size(100, 100)
        '
        'Button26
        '
        Me.Button26.Id = "fa162bfd-2377-4753-95bf-63d81ac9ac7b"
        Me.Button26.Location = New System.Drawing.Point(2, 2)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(183, 21)
        Me.Button26.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button26.SmallImages.Images"), System.Drawing.Image))})
        Me.Button26.TabIndex = 2
        Me.Button26.Text = "Recadrer la sélection"
        '
        'Separator7
        '
        Me.Separator7.Id = "358932fd-223a-42a6-aad5-63d073d0f251"
        Me.Separator7.Location = New System.Drawing.Point(2, 23)
        Me.Separator7.Name = "Separator7"
        Me.Separator7.Orientation = Elegant.Ui.SeparatorOrientation.Horizontal
        Me.Separator7.Size = New System.Drawing.Size(183, 5)
        Me.Separator7.TabIndex = 3
        Me.Separator7.Text = "Separator7"
        '
        'Button27
        '
        Me.Button27.Id = "cc195b89-7796-41fd-9ef5-ae8b98c7acc3"
        Me.Button27.Location = New System.Drawing.Point(2, 28)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(183, 21)
        Me.Button27.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button27.SmallImages.Images"), System.Drawing.Image))})
        Me.Button27.TabIndex = 4
        Me.Button27.Text = "Recadrer horizontalement"
        '
        'Button28
        '
        Me.Button28.Id = "257507b1-b314-4672-a1e5-adb40c6bc1ee"
        Me.Button28.Location = New System.Drawing.Point(2, 49)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(183, 21)
        Me.Button28.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button28.SmallImages.Images"), System.Drawing.Image))})
        Me.Button28.TabIndex = 5
        Me.Button28.Text = "Recadrer verticalement"
        '
        'Button16
        '
        Me.Button16.Id = "e22737e0-51a0-4b94-a096-89aebb46f9ed"
        Me.Button16.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button16.Location = New System.Drawing.Point(214, -20)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(85, 0)
        Me.Button16.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button16.SmallImages.Images"), System.Drawing.Image))})
        Me.Button16.TabIndex = 14
        Me.Button16.Tag = "1"
        Me.Button16.Text = "Redimensionner"
        '
        'Separator3
        '
        Me.Separator3.Id = "a753b827-330a-46b1-8294-fb8d212f41ce"
        Me.Separator3.Location = New System.Drawing.Point(216, -15)
        Me.Separator3.Name = "Separator3"
        Me.Separator3.Size = New System.Drawing.Size(2, -34)
        Me.Separator3.TabIndex = 15
        Me.Separator3.Text = "Separator3"
        '
        'DropDown3
        '
        Me.DropDown3.Id = "51fd6e67-949c-4d13-8860-11e4c6660e27"
        Me.DropDown3.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", Global.Snap_Express.My.Resources.Resources.couleur_5)})
        Me.DropDown3.Location = New System.Drawing.Point(214, -42)
        Me.DropDown3.Name = "DropDown3"
        Me.DropDown3.Popup = Me.PopupMenu3
        Me.DropDown3.Size = New System.Drawing.Size(53, 0)
        Me.DropDown3.TabIndex = 24
        Me.DropDown3.Tag = "Black"
        Me.DropDown3.Text = "Couleur"
        '
        'PopupMenu3
        '
        Me.PopupMenu3.Items.AddRange(New System.Windows.Forms.Control() {Me.Button36, Me.Button37, Me.Button38, Me.Button39, Me.Button40, Me.Button42, Me.Button43})
        Me.PopupMenu3.PlacementMode = Elegant.Ui.PopupPlacementMode.Bottom
        Me.PopupMenu3.Size = New System.Drawing.Size(100, 100)
        '
        'Button36
        '
        Me.Button36.Id = "f3f6bed3-bda1-456c-b0c1-e608861dde5d"
        Me.Button36.Location = New System.Drawing.Point(2, 2)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(138, 21)
        Me.Button36.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button36.SmallImages.Images"), System.Drawing.Image))})
        Me.Button36.TabIndex = 2
        Me.Button36.Tag = ""
        Me.Button36.Text = "Bleu"
        '
        'Button37
        '
        Me.Button37.Id = "0df9d207-3fce-4d0b-a852-9f80382a5966"
        Me.Button37.Location = New System.Drawing.Point(2, 23)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(138, 21)
        Me.Button37.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button37.SmallImages.Images"), System.Drawing.Image))})
        Me.Button37.TabIndex = 3
        Me.Button37.Tag = ""
        Me.Button37.Text = "Gris"
        '
        'Button38
        '
        Me.Button38.Id = "fb0043ff-4652-4da3-ba25-90b1d667f8e6"
        Me.Button38.Location = New System.Drawing.Point(2, 44)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(138, 21)
        Me.Button38.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button38.SmallImages.Images"), System.Drawing.Image))})
        Me.Button38.TabIndex = 4
        Me.Button38.Tag = ""
        Me.Button38.Text = "Jaune"
        '
        'Button39
        '
        Me.Button39.Id = "9d7cf137-ecb4-45da-b4e1-285059998ca8"
        Me.Button39.Location = New System.Drawing.Point(2, 65)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(138, 21)
        Me.Button39.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button39.SmallImages.Images"), System.Drawing.Image))})
        Me.Button39.TabIndex = 5
        Me.Button39.Tag = ""
        Me.Button39.Text = "Rouge"
        '
        'Button40
        '
        Me.Button40.Id = "2dc777fe-76ae-468b-9fce-595b9cdda948"
        Me.Button40.Location = New System.Drawing.Point(2, 86)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(138, 21)
        Me.Button40.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button40.SmallImages.Images"), System.Drawing.Image))})
        Me.Button40.TabIndex = 6
        Me.Button40.Tag = ""
        Me.Button40.Text = "Vert"
        '
        'Button42
        '
        Me.Button42.Id = "a4410486-a215-484c-89ae-b5bcb8392a44"
        Me.Button42.Location = New System.Drawing.Point(2, 107)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(138, 21)
        Me.Button42.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button42.SmallImages.Images"), System.Drawing.Image))})
        Me.Button42.TabIndex = 7
        Me.Button42.Text = "Noir"
        '
        'Button43
        '
        Me.Button43.Id = "6c1413bd-ad11-4245-9e72-bec9fe32ddd2"
        Me.Button43.Location = New System.Drawing.Point(2, 128)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(138, 21)
        Me.Button43.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button43.SmallImages.Images"), System.Drawing.Image))})
        Me.Button43.TabIndex = 8
        Me.Button43.Text = "Blanc"
        '
        'DropDown4
        '
        Me.DropDown4.Id = "526e1755-c8bb-460e-b36b-301befd7866d"
        Me.DropDown4.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("DropDown4.LargeImages.Images"), System.Drawing.Image))})
        Me.DropDown4.Location = New System.Drawing.Point(214, -42)
        Me.DropDown4.Name = "DropDown4"
        Me.DropDown4.Popup = Me.PopupMenu4
        Me.DropDown4.Size = New System.Drawing.Size(42, 0)
        Me.DropDown4.TabIndex = 27
        Me.DropDown4.Tag = "3"
        Me.DropDown4.Text = "Taille"
        '
        'PopupMenu4
        '
        Me.PopupMenu4.Items.AddRange(New System.Windows.Forms.Control() {Me.ToggleButton1, Me.ToggleButton2, Me.ToggleButton3, Me.ToggleButton4, Me.ToggleButton5, Me.ToggleButton6})
        Me.PopupMenu4.PlacementMode = Elegant.Ui.PopupPlacementMode.Bottom
        Me.PopupMenu4.Size = New System.Drawing.Size(100, 100)
        '
        'ToggleButton1
        '
        Me.ToggleButton1.Id = "ebde56fa-47b4-4b4d-83a4-3f45b2210af9"
        Me.ToggleButton1.Location = New System.Drawing.Point(2, 2)
        Me.ToggleButton1.Name = "ToggleButton1"
        Me.ToggleButton1.RadioGroupName = "TailleTraits"
        Me.ToggleButton1.Size = New System.Drawing.Size(138, 21)
        Me.ToggleButton1.TabIndex = 2
        Me.ToggleButton1.Tag = "1"
        Me.ToggleButton1.Text = "Taille 1"
        '
        'ToggleButton2
        '
        Me.ToggleButton2.Id = "32030872-0d5d-462d-91c1-4a88fe114cf6"
        Me.ToggleButton2.Location = New System.Drawing.Point(2, 23)
        Me.ToggleButton2.Name = "ToggleButton2"
        Me.ToggleButton2.RadioGroupName = "TailleTraits"
        Me.ToggleButton2.Size = New System.Drawing.Size(138, 21)
        Me.ToggleButton2.TabIndex = 3
        Me.ToggleButton2.Tag = "2"
        Me.ToggleButton2.Text = "Taille 2"
        '
        'ToggleButton3
        '
        Me.ToggleButton3.Id = "0938812f-26ae-4033-a0cd-5763f5292c23"
        Me.ToggleButton3.Location = New System.Drawing.Point(2, 44)
        Me.ToggleButton3.Name = "ToggleButton3"
        Me.ToggleButton3.Pressed = True
        Me.ToggleButton3.RadioGroupName = "TailleTraits"
        Me.ToggleButton3.Size = New System.Drawing.Size(138, 21)
        Me.ToggleButton3.TabIndex = 4
        Me.ToggleButton3.Tag = "3"
        Me.ToggleButton3.Text = "Taille 3"
        '
        'ToggleButton4
        '
        Me.ToggleButton4.Id = "d6380ece-7255-4313-88e0-259e9ce07f3e"
        Me.ToggleButton4.Location = New System.Drawing.Point(2, 65)
        Me.ToggleButton4.Name = "ToggleButton4"
        Me.ToggleButton4.RadioGroupName = "TailleTraits"
        Me.ToggleButton4.Size = New System.Drawing.Size(138, 21)
        Me.ToggleButton4.TabIndex = 5
        Me.ToggleButton4.Tag = "4"
        Me.ToggleButton4.Text = "Taille 4"
        '
        'ToggleButton5
        '
        Me.ToggleButton5.Id = "194adf25-e2db-46cf-af10-3d5fe84fa926"
        Me.ToggleButton5.Location = New System.Drawing.Point(2, 86)
        Me.ToggleButton5.Name = "ToggleButton5"
        Me.ToggleButton5.RadioGroupName = "TailleTraits"
        Me.ToggleButton5.Size = New System.Drawing.Size(138, 21)
        Me.ToggleButton5.TabIndex = 6
        Me.ToggleButton5.Tag = "5"
        Me.ToggleButton5.Text = "Taille 5"
        '
        'ToggleButton6
        '
        Me.ToggleButton6.Id = "f2ce01b9-dfea-4ef7-a4a0-619bdb4eb853"
        Me.ToggleButton6.Location = New System.Drawing.Point(2, 107)
        Me.ToggleButton6.Name = "ToggleButton6"
        Me.ToggleButton6.RadioGroupName = "TailleTraits"
        Me.ToggleButton6.Size = New System.Drawing.Size(138, 21)
        Me.ToggleButton6.TabIndex = 7
        Me.ToggleButton6.Tag = "6"
        Me.ToggleButton6.Text = "Taille 6"
        '
        'Separator10
        '
        Me.Separator10.Id = "906267ea-df52-4a11-977b-7baf4db4275d"
        Me.Separator10.Location = New System.Drawing.Point(216, -37)
        Me.Separator10.Name = "Separator10"
        Me.Separator10.Size = New System.Drawing.Size(2, -34)
        Me.Separator10.TabIndex = 26
        Me.Separator10.Text = "Separator10"
        '
        'Button17
        '
        Me.Button17.Id = "5e5c8e97-4112-4cbd-9a30-e1d206b37ec7"
        Me.Button17.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button17.Location = New System.Drawing.Point(214, -64)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(50, 0)
        Me.Button17.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button17.SmallImages.Images"), System.Drawing.Image))})
        Me.Button17.TabIndex = 17
        Me.Button17.Tag = "1"
        Me.Button17.Text = "Surligner"
        '
        'Button18
        '
        Me.Button18.Id = "91a8517d-ca6a-4888-9a33-723c2efa7a4c"
        Me.Button18.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button18.Location = New System.Drawing.Point(214, -64)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(58, 0)
        Me.Button18.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button18.SmallImages.Images"), System.Drawing.Image))})
        Me.Button18.TabIndex = 18
        Me.Button18.Tag = "1"
        Me.Button18.Text = "Rectangle"
        '
        'Button19
        '
        Me.Button19.Id = "2e3d6be9-5bcb-4d45-a00d-b532c8b62165"
        Me.Button19.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button19.Location = New System.Drawing.Point(214, -64)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(39, 0)
        Me.Button19.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button19.SmallImages.Images"), System.Drawing.Image))})
        Me.Button19.TabIndex = 19
        Me.Button19.Tag = "1"
        Me.Button19.Text = "Ellipse"
        '
        'Separator5
        '
        Me.Separator5.Id = "415c329c-4eb3-4161-9f10-2028ea8db717"
        Me.Separator5.Location = New System.Drawing.Point(216, -59)
        Me.Separator5.Name = "Separator5"
        Me.Separator5.Size = New System.Drawing.Size(2, -34)
        Me.Separator5.TabIndex = 20
        Me.Separator5.Text = "Separator5"
        '
        'Button20
        '
        Me.Button20.Id = "d1be1907-915d-4ba1-bf1b-007a45b6b051"
        Me.Button20.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button20.Location = New System.Drawing.Point(214, -86)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(64, 0)
        Me.Button20.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button20.SmallImages.Images"), System.Drawing.Image))})
        Me.Button20.TabIndex = 21
        Me.Button20.Tag = "1"
        Me.Button20.Text = "Surbrillance"
        '
        'Button44
        '
        Me.Button44.Id = "9aa13170-0acf-4a3e-93d2-43bac6f2d2e0"
        Me.Button44.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button44.Location = New System.Drawing.Point(214, -86)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(101, 0)
        Me.Button44.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button44.SmallImages.Images"), System.Drawing.Image))})
        Me.Button44.TabIndex = 28
        Me.Button44.Tag = "1"
        Me.Button44.Text = "Insérer une bordure"
        '
        'Button21
        '
        Me.Button21.Id = "cb1b4c5d-d15d-4dc3-9675-5a3bdce99aa6"
        Me.Button21.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button21.Location = New System.Drawing.Point(214, -86)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(82, 0)
        Me.Button21.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button21.SmallImages.Images"), System.Drawing.Image))})
        Me.Button21.TabIndex = 22
        Me.Button21.Tag = "1"
        Me.Button21.Text = "Insérer un texte"
        '
        'Button35
        '
        Me.Button35.Id = "c563d569-138e-4e66-96fd-b501795cceae"
        Me.Button35.InformativenessMaximumLevel = "Elegant.Ui.RibbonGroupButtonInformativenessLevel:SmallImageWithText"
        Me.Button35.Location = New System.Drawing.Point(214, -86)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(43, 0)
        Me.Button35.SmallImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button35.SmallImages.Images"), System.Drawing.Image))})
        Me.Button35.TabIndex = 25
        Me.Button35.Tag = "1"
        Me.Button35.Text = "Effacer"
        '
        'RibbonGroup5
        '
        Me.RibbonGroup5.Controls.Add(Me.Button14)
        Me.RibbonGroup5.Controls.Add(Me.Button29)
        Me.RibbonGroup5.DialogLauncherButtonEnabled = False
        Me.RibbonGroup5.DialogLauncherButtonVisible = False
        Me.RibbonGroup5.Enabled = False
        Me.RibbonGroup5.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.RibbonGroup5.Id = "dc6cf173-704e-48e2-b223-6dcb0361f445"
        Me.RibbonGroup5.Location = New System.Drawing.Point(536, 3)
        Me.RibbonGroup5.Name = "RibbonGroup5"
        Me.RibbonGroup5.Size = New System.Drawing.Size(101, 0)
        Me.RibbonGroup5.TabIndex = 1
        Me.RibbonGroup5.Text = "Insertion de texte"
        '
        'Button14
        '
        Me.Button14.Id = "f3830325-5c21-49f6-8538-518d5ca6c932"
        Me.Button14.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button14.LargeImages.Images"), System.Drawing.Image))})
        Me.Button14.Location = New System.Drawing.Point(4, 2)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(78, 0)
        Me.Button14.TabIndex = 0
        Me.Button14.Text = "Insérer le texte"
        '
        'Button29
        '
        Me.Button29.Id = "b96846a3-d42f-45a6-939f-3aed360231e1"
        Me.Button29.LargeImages.Images.AddRange(New Elegant.Ui.ControlImage() {New Elegant.Ui.ControlImage("Normal", CType(resources.GetObject("Button29.LargeImages.Images"), System.Drawing.Image))})
        Me.Button29.Location = New System.Drawing.Point(84, 2)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(45, 0)
        Me.Button29.TabIndex = 1
        Me.Button29.Text = "Annuler"
        '
        'TimerCapture
        '
        Me.TimerCapture.Interval = 500
        '
        'TimerClavier
        '
        Me.TimerClavier.Enabled = True
        Me.TimerClavier.Interval = 500
        '
        'FormFrameSkinner1
        '
        Me.FormFrameSkinner1.Form = Me
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.MenuNotifyIcon1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Snap Express"
        Me.NotifyIcon1.Visible = True
        '
        'MenuNotifyIcon1
        '
        Me.MenuNotifyIcon1.Name = "MenuNotifyIcon1"
        Me.MenuNotifyIcon1.Size = New System.Drawing.Size(153, 26)
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 648)
        Me.Controls.Add(Me.Ribbon1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(900, 675)
        Me.Name = "fMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Snap Express"
        CType(Me.Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonTabPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonTabPage1.ResumeLayout(False)
        Me.RibbonTabPage1.PerformLayout()
        CType(Me.RibbonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonGroup1.ResumeLayout(False)
        Me.RibbonGroup1.PerformLayout()
        CType(Me.RibbonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonGroup2.ResumeLayout(False)
        Me.RibbonGroup2.PerformLayout()
        CType(Me.RibbonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonGroup3.ResumeLayout(False)
        Me.RibbonGroup3.PerformLayout()
        CType(Me.RibbonTabPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonTabPage2.ResumeLayout(False)
        Me.RibbonTabPage2.PerformLayout()
        CType(Me.RibbonGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonGroup4.ResumeLayout(False)
        Me.RibbonGroup4.PerformLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonGroup5.ResumeLayout(False)
        Me.RibbonGroup5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
