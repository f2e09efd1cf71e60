<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fConfig
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupCapture = New System.Windows.Forms.GroupBox()
        Me.GroupEnregistrement = New System.Windows.Forms.GroupBox()
        Me.GroupZone = New System.Windows.Forms.GroupBox()
        Me.GroupWeb = New System.Windows.Forms.GroupBox()
        Me.GroupFTP = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericDelai = New System.Windows.Forms.NumericUpDown()
        Me.CheckPointeur = New System.Windows.Forms.CheckBox()
        Me.CheckLoupe = New System.Windows.Forms.CheckBox()
        Me.CheckAstuces = New System.Windows.Forms.CheckBox()
        Me.CheckSon = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboCouleur = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboClavier = New System.Windows.Forms.ComboBox()
        Me.CheckSauverAuto = New System.Windows.Forms.CheckBox()
        Me.TextDossier = New System.Windows.Forms.TextBox()
        Me.ButtonDossier = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextFichiers = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboImages = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericCompteurValeur = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericCompteurIncrement = New System.Windows.Forms.NumericUpDown()
        Me.CheckCopierAuto = New System.Windows.Forms.CheckBox()
        Me.CheckInterface = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericX1 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericY1 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericX2 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericY2 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericLargeur = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericHauteur = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextServeur = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextDossierFTP = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextUtilisateur = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextMotDePasse = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupCapture.SuspendLayout()
        Me.GroupEnregistrement.SuspendLayout()
        Me.GroupZone.SuspendLayout()
        Me.GroupWeb.SuspendLayout()
        Me.GroupFTP.SuspendLayout()
        CType(Me.NumericDelai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericCompteurValeur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericCompteurIncrement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericY2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupCapture
        '
        Me.GroupCapture.Controls.Add(Me.Label1)
        Me.GroupCapture.Controls.Add(Me.NumericDelai)
        Me.GroupCapture.Controls.Add(Me.CheckPointeur)
        Me.GroupCapture.Controls.Add(Me.CheckLoupe)
        Me.GroupCapture.Controls.Add(Me.CheckAstuces)
        Me.GroupCapture.Controls.Add(Me.CheckSon)
        Me.GroupCapture.Controls.Add(Me.Label2)
        Me.GroupCapture.Controls.Add(Me.ComboCouleur)
        Me.GroupCapture.Controls.Add(Me.Label3)
        Me.GroupCapture.Controls.Add(Me.ComboClavier)
        Me.GroupCapture.Location = New Point(12, 8)
        Me.GroupCapture.Size = New Size(330, 250)
        Me.GroupCapture.Text = "Capture"
        Me.GroupCapture.Name = "GroupCapture"
        Me.GroupCapture.TabIndex = 0
        '
        'GroupEnregistrement
        '
        Me.GroupEnregistrement.Controls.Add(Me.CheckSauverAuto)
        Me.GroupEnregistrement.Controls.Add(Me.TextDossier)
        Me.GroupEnregistrement.Controls.Add(Me.ButtonDossier)
        Me.GroupEnregistrement.Controls.Add(Me.Label4)
        Me.GroupEnregistrement.Controls.Add(Me.TextFichiers)
        Me.GroupEnregistrement.Controls.Add(Me.Label5)
        Me.GroupEnregistrement.Controls.Add(Me.Label6)
        Me.GroupEnregistrement.Controls.Add(Me.ComboImages)
        Me.GroupEnregistrement.Controls.Add(Me.Label7)
        Me.GroupEnregistrement.Controls.Add(Me.NumericCompteurValeur)
        Me.GroupEnregistrement.Controls.Add(Me.Label8)
        Me.GroupEnregistrement.Controls.Add(Me.NumericCompteurIncrement)
        Me.GroupEnregistrement.Controls.Add(Me.CheckCopierAuto)
        Me.GroupEnregistrement.Controls.Add(Me.CheckInterface)
        Me.GroupEnregistrement.Location = New Point(352, 8)
        Me.GroupEnregistrement.Size = New Size(330, 250)
        Me.GroupEnregistrement.Text = "Après la capture"
        Me.GroupEnregistrement.Name = "GroupEnregistrement"
        Me.GroupEnregistrement.TabIndex = 1
        '
        'GroupZone
        '
        Me.GroupZone.Controls.Add(Me.Label9)
        Me.GroupZone.Controls.Add(Me.NumericX1)
        Me.GroupZone.Controls.Add(Me.Label10)
        Me.GroupZone.Controls.Add(Me.NumericY1)
        Me.GroupZone.Controls.Add(Me.Label11)
        Me.GroupZone.Controls.Add(Me.NumericX2)
        Me.GroupZone.Controls.Add(Me.Label12)
        Me.GroupZone.Controls.Add(Me.NumericY2)
        Me.GroupZone.Location = New Point(12, 264)
        Me.GroupZone.Size = New Size(215, 100)
        Me.GroupZone.Text = "Zone définie"
        Me.GroupZone.Name = "GroupZone"
        Me.GroupZone.TabIndex = 2
        '
        'GroupWeb
        '
        Me.GroupWeb.Controls.Add(Me.Label13)
        Me.GroupWeb.Controls.Add(Me.NumericLargeur)
        Me.GroupWeb.Controls.Add(Me.Label14)
        Me.GroupWeb.Controls.Add(Me.NumericHauteur)
        Me.GroupWeb.Location = New Point(233, 264)
        Me.GroupWeb.Size = New Size(150, 100)
        Me.GroupWeb.Text = "Page Internet"
        Me.GroupWeb.Name = "GroupWeb"
        Me.GroupWeb.TabIndex = 3
        '
        'GroupFTP
        '
        Me.GroupFTP.Controls.Add(Me.Label15)
        Me.GroupFTP.Controls.Add(Me.TextServeur)
        Me.GroupFTP.Controls.Add(Me.Label16)
        Me.GroupFTP.Controls.Add(Me.TextDossierFTP)
        Me.GroupFTP.Controls.Add(Me.Label17)
        Me.GroupFTP.Controls.Add(Me.TextUtilisateur)
        Me.GroupFTP.Controls.Add(Me.Label18)
        Me.GroupFTP.Controls.Add(Me.TextMotDePasse)
        Me.GroupFTP.Location = New Point(389, 264)
        Me.GroupFTP.Size = New Size(293, 128)
        Me.GroupFTP.Text = "Serveur FTP"
        Me.GroupFTP.Name = "GroupFTP"
        Me.GroupFTP.TabIndex = 4
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(10, 24)
        Me.Label1.Text = "Délai avant la capture (secondes) :"
        '
        'NumericDelai
        '
        Me.NumericDelai.Location = New Point(250, 20)
        Me.NumericDelai.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.NumericDelai.Size = New Size(60, 21)
        Me.NumericDelai.Name = "NumericDelai"
        Me.NumericDelai.TabIndex = 6
        '
        'CheckPointeur
        '
        Me.CheckPointeur.AutoSize = True
        Me.CheckPointeur.Location = New Point(12, 50)
        Me.CheckPointeur.Text = "Capturer le pointeur de la souris"
        Me.CheckPointeur.Name = "CheckPointeur"
        Me.CheckPointeur.TabIndex = 7
        '
        'CheckLoupe
        '
        Me.CheckLoupe.AutoSize = True
        Me.CheckLoupe.Location = New Point(12, 74)
        Me.CheckLoupe.Text = "Afficher la loupe et les mesures"
        Me.CheckLoupe.Name = "CheckLoupe"
        Me.CheckLoupe.TabIndex = 8
        '
        'CheckAstuces
        '
        Me.CheckAstuces.AutoSize = True
        Me.CheckAstuces.Location = New Point(12, 98)
        Me.CheckAstuces.Text = "Afficher les astuces"
        Me.CheckAstuces.Name = "CheckAstuces"
        Me.CheckAstuces.TabIndex = 9
        '
        'CheckSon
        '
        Me.CheckSon.AutoSize = True
        Me.CheckSon.Location = New Point(12, 122)
        Me.CheckSon.Text = "Jouer un son après la capture"
        Me.CheckSon.Name = "CheckSon"
        Me.CheckSon.TabIndex = 10
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(10, 152)
        Me.Label2.Text = "Couleur des repères :"
        '
        'ComboCouleur
        '
        Me.ComboCouleur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCouleur.Location = New Point(170, 148)
        Me.ComboCouleur.Size = New Size(140, 21)
        Me.ComboCouleur.Items.AddRange(New Object() {"Bleu", "Argent", "Jaune", "Rouge", "Vert", "Noir", "Blanc"})
        Me.ComboCouleur.Name = "ComboCouleur"
        Me.ComboCouleur.TabIndex = 12
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(10, 182)
        Me.Label3.Text = "Touche Impr. écran :"
        '
        'ComboClavier
        '
        Me.ComboClavier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboClavier.Location = New Point(130, 178)
        Me.ComboClavier.Size = New Size(180, 21)
        Me.ComboClavier.Items.AddRange(New Object() {"Aucune action", "Répéter la capture", "Capturer tout l'écran", "Capturer une région", "Capturer une zone définie", "Capturer un objet", "Capturer écran partiel", "Capturer vers FTP", "Capturer une page Internet", "Capturer une couleur", "Mesurer des éléments"})
        Me.ComboClavier.Name = "ComboClavier"
        Me.ComboClavier.TabIndex = 14
        '
        'CheckSauverAuto
        '
        Me.CheckSauverAuto.AutoSize = True
        Me.CheckSauverAuto.Location = New Point(12, 22)
        Me.CheckSauverAuto.Text = "Enregistrer automatiquement dans :"
        Me.CheckSauverAuto.Name = "CheckSauverAuto"
        Me.CheckSauverAuto.TabIndex = 15
        '
        'TextDossier
        '
        Me.TextDossier.Location = New Point(12, 46)
        Me.TextDossier.Size = New Size(270, 21)
        Me.TextDossier.Name = "TextDossier"
        Me.TextDossier.TabIndex = 16
        '
        'ButtonDossier
        '
        Me.ButtonDossier.Location = New Point(288, 45)
        Me.ButtonDossier.Size = New Size(30, 23)
        Me.ButtonDossier.Text = "..."
        Me.ButtonDossier.Name = "ButtonDossier"
        Me.ButtonDossier.TabIndex = 17
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(10, 80)
        Me.Label4.Text = "Nom des fichiers :"
        '
        'TextFichiers
        '
        Me.TextFichiers.Location = New Point(130, 76)
        Me.TextFichiers.Size = New Size(188, 21)
        Me.TextFichiers.Name = "TextFichiers"
        Me.TextFichiers.TabIndex = 19
        Me.Label5.AutoSize = True
        Me.Label5.Location = New Point(10, 102)
        Me.Label5.Text = "[cc] compteur, [aa] [mm] [jj] date, [h] [m] [s] heure"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New Point(10, 128)
        Me.Label6.Text = "Format des images :"
        '
        'ComboImages
        '
        Me.ComboImages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboImages.Location = New Point(130, 124)
        Me.ComboImages.Size = New Size(80, 21)
        Me.ComboImages.Items.AddRange(New Object() {"PNG", "JPG", "TIFF", "GIF", "BMP", "EMF", "WMF"})
        Me.ComboImages.Name = "ComboImages"
        Me.ComboImages.TabIndex = 22
        Me.Label7.AutoSize = True
        Me.Label7.Location = New Point(10, 156)
        Me.Label7.Text = "Compteur : départ"
        '
        'NumericCompteurValeur
        '
        Me.NumericCompteurValeur.Location = New Point(130, 152)
        Me.NumericCompteurValeur.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericCompteurValeur.Size = New Size(70, 21)
        Me.NumericCompteurValeur.Name = "NumericCompteurValeur"
        Me.NumericCompteurValeur.TabIndex = 24
        Me.Label8.AutoSize = True
        Me.Label8.Location = New Point(208, 156)
        Me.Label8.Text = "pas"
        '
        'NumericCompteurIncrement
        '
        Me.NumericCompteurIncrement.Location = New Point(240, 152)
        Me.NumericCompteurIncrement.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericCompteurIncrement.Size = New Size(70, 21)
        Me.NumericCompteurIncrement.Name = "NumericCompteurIncrement"
        Me.NumericCompteurIncrement.TabIndex = 26
        '
        'CheckCopierAuto
        '
        Me.CheckCopierAuto.AutoSize = True
        Me.CheckCopierAuto.Location = New Point(12, 182)
        Me.CheckCopierAuto.Text = "Copier dans le presse-papiers"
        Me.CheckCopierAuto.Name = "CheckCopierAuto"
        Me.CheckCopierAuto.TabIndex = 27
        '
        'CheckInterface
        '
        Me.CheckInterface.AutoSize = True
        Me.CheckInterface.Location = New Point(12, 206)
        Me.CheckInterface.Text = "Réduire la fenêtre principale"
        Me.CheckInterface.Name = "CheckInterface"
        Me.CheckInterface.TabIndex = 28
        Me.Label9.AutoSize = True
        Me.Label9.Location = New Point(10, 24)
        Me.Label9.Text = "X :"
        '
        'NumericX1
        '
        Me.NumericX1.Location = New Point(40, 20)
        Me.NumericX1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericX1.Size = New Size(60, 21)
        Me.NumericX1.Name = "NumericX1"
        Me.NumericX1.TabIndex = 30
        Me.Label10.AutoSize = True
        Me.Label10.Location = New Point(110, 24)
        Me.Label10.Text = "Y :"
        '
        'NumericY1
        '
        Me.NumericY1.Location = New Point(140, 20)
        Me.NumericY1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericY1.Size = New Size(60, 21)
        Me.NumericY1.Name = "NumericY1"
        Me.NumericY1.TabIndex = 32
        Me.Label11.AutoSize = True
        Me.Label11.Location = New Point(10, 60)
        Me.Label11.Text = "L :"
        '
        'NumericX2
        '
        Me.NumericX2.Location = New Point(40, 56)
        Me.NumericX2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericX2.Size = New Size(60, 21)
        Me.NumericX2.Name = "NumericX2"
        Me.NumericX2.TabIndex = 34
        Me.Label12.AutoSize = True
        Me.Label12.Location = New Point(110, 60)
        Me.Label12.Text = "H :"
        '
        'NumericY2
        '
        Me.NumericY2.Location = New Point(140, 56)
        Me.NumericY2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericY2.Size = New Size(60, 21)
        Me.NumericY2.Name = "NumericY2"
        Me.NumericY2.TabIndex = 36
        Me.Label13.AutoSize = True
        Me.Label13.Location = New Point(10, 24)
        Me.Label13.Text = "Largeur :"
        '
        'NumericLargeur
        '
        Me.NumericLargeur.Location = New Point(75, 20)
        Me.NumericLargeur.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericLargeur.Size = New Size(60, 21)
        Me.NumericLargeur.Name = "NumericLargeur"
        Me.NumericLargeur.TabIndex = 38
        Me.Label14.AutoSize = True
        Me.Label14.Location = New Point(10, 60)
        Me.Label14.Text = "Hauteur :"
        '
        'NumericHauteur
        '
        Me.NumericHauteur.Location = New Point(75, 56)
        Me.NumericHauteur.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericHauteur.Size = New Size(60, 21)
        Me.NumericHauteur.Name = "NumericHauteur"
        Me.NumericHauteur.TabIndex = 40
        Me.Label15.AutoSize = True
        Me.Label15.Location = New Point(10, 24)
        Me.Label15.Text = "Serveur :"
        '
        'TextServeur
        '
        Me.TextServeur.Location = New Point(100, 20)
        Me.TextServeur.Size = New Size(180, 21)
        Me.TextServeur.Name = "TextServeur"
        Me.TextServeur.TabIndex = 42
        Me.Label16.AutoSize = True
        Me.Label16.Location = New Point(10, 50)
        Me.Label16.Text = "Dossier :"
        '
        'TextDossierFTP
        '
        Me.TextDossierFTP.Location = New Point(100, 46)
        Me.TextDossierFTP.Size = New Size(180, 21)
        Me.TextDossierFTP.Name = "TextDossierFTP"
        Me.TextDossierFTP.TabIndex = 44
        Me.Label17.AutoSize = True
        Me.Label17.Location = New Point(10, 76)
        Me.Label17.Text = "Utilisateur :"
        '
        'TextUtilisateur
        '
        Me.TextUtilisateur.Location = New Point(100, 72)
        Me.TextUtilisateur.Size = New Size(180, 21)
        Me.TextUtilisateur.Name = "TextUtilisateur"
        Me.TextUtilisateur.TabIndex = 46
        Me.Label18.AutoSize = True
        Me.Label18.Location = New Point(10, 102)
        Me.Label18.Text = "Mot de passe :"
        '
        'TextMotDePasse
        '
        Me.TextMotDePasse.Location = New Point(100, 98)
        Me.TextMotDePasse.Size = New Size(180, 21)
        Me.TextMotDePasse.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextMotDePasse.Name = "TextMotDePasse"
        Me.TextMotDePasse.TabIndex = 48
        '
        'Button1
        '
        Me.Button1.Location = New Point(12, 370)
        Me.Button1.Size = New Size(90, 23)
        Me.Button1.Text = "OK"
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 49
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New Point(108, 370)
        Me.Button2.Size = New Size(90, 23)
        Me.Button2.Text = "Annuler"
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 50
        '
        'fConfig
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(694, 404)
        Me.Controls.Add(Me.GroupCapture)
        Me.Controls.Add(Me.GroupEnregistrement)
        Me.Controls.Add(Me.GroupZone)
        Me.Controls.Add(Me.GroupWeb)
        Me.Controls.Add(Me.GroupFTP)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options et configuration"
        Me.GroupCapture.ResumeLayout(False)
        Me.GroupCapture.PerformLayout()
        Me.GroupEnregistrement.ResumeLayout(False)
        Me.GroupEnregistrement.PerformLayout()
        Me.GroupZone.ResumeLayout(False)
        Me.GroupZone.PerformLayout()
        Me.GroupWeb.ResumeLayout(False)
        Me.GroupWeb.PerformLayout()
        Me.GroupFTP.ResumeLayout(False)
        Me.GroupFTP.PerformLayout()
        CType(Me.NumericDelai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericCompteurValeur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericCompteurIncrement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericY2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupCapture As System.Windows.Forms.GroupBox
    Friend WithEvents GroupEnregistrement As System.Windows.Forms.GroupBox
    Friend WithEvents GroupZone As System.Windows.Forms.GroupBox
    Friend WithEvents GroupWeb As System.Windows.Forms.GroupBox
    Friend WithEvents GroupFTP As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericDelai As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckPointeur As System.Windows.Forms.CheckBox
    Friend WithEvents CheckLoupe As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAstuces As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSon As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboCouleur As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboClavier As System.Windows.Forms.ComboBox
    Friend WithEvents CheckSauverAuto As System.Windows.Forms.CheckBox
    Friend WithEvents TextDossier As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDossier As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextFichiers As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboImages As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericCompteurValeur As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericCompteurIncrement As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckCopierAuto As System.Windows.Forms.CheckBox
    Friend WithEvents CheckInterface As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericX1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericY1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericX2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericY2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericLargeur As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NumericHauteur As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextServeur As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextDossierFTP As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextUtilisateur As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextMotDePasse As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
