''' <summary>
''' Shows and saves the program's settings kept in Config.ini. fnReglages maps each control to a
''' "section|key" pair, and both loading and the OK button walk that same map, so a setting is read
''' and written in one place. Values are converted by control type: check boxes as "True" or
''' "False", numeric boxes as numbers, the image combo by its text, other combos by index and
''' everything else as text. Saving also applies the new capture delay and restarts keyboard polling
''' in fMain.
''' </summary>
Public Class fConfig

    ' Chaque contrôle et le réglage de Config.ini qu'il montre (section|clé)
    Private Function fnReglages() As Dictionary(Of Control, String)
        ' A new dictionary is built on each call. A control added here is loaded and saved as long
        ' as its type matches a case below.
        Return New Dictionary(Of Control, String) From {
            {NumericDelai, "Config|Delai"}, {CheckPointeur, "Config|Pointeur"}, {CheckSon, "Config|Son"},
            {NumericCompteurValeur, "Config|CompteurValeur"}, {NumericCompteurIncrement, "Config|CompteurIncrement"},
            {CheckSauverAuto, "Config|SauverAuto"}, {TextDossier, "Config|SauverDossier"}, {TextFichiers, "Config|Fichiers"},
            {ComboImages, "Config|Images"}, {CheckCopierAuto, "Config|CopierAuto"}, {CheckInterface, "Config|Interface"},
            {ComboClavier, "Config|Clavier"}, {CheckAstuces, "Config|Astuces"}, {ComboCouleur, "Config|Couleur"},
            {CheckLoupe, "Config|Loupe"}, {NumericX1, "Zone|X1"}, {NumericY1, "Zone|Y1"}, {NumericX2, "Zone|X2"},
            {NumericY2, "Zone|Y2"}, {NumericLargeur, "WEB|Largeur"}, {NumericHauteur, "WEB|Hauteur"},
            {TextServeur, "FTP|Serveur"}, {TextDossierFTP, "FTP|Dossier"}, {TextUtilisateur, "FTP|Utilisateur"},
            {TextMotDePasse, "FTP|MotDePasse"}}
    End Function

    Private Sub fConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each vReglage In fnReglages()
            ' Splitting "FTP|Serveur" gives section "FTP" and key "Serveur".
            Dim vCle = vReglage.Value.Split("|"c)
            Dim vValeur As String = fnLireINI(vFichierConfig, vCle(0), vCle(1))
            ' Select Case True takes the first case that holds, so ComboImages must come before
            ' the general ComboBox case or it would be read by index.
            Select Case True
                ' Only the exact text "True" checks the box; any other value, empty included,
                ' leaves it unchecked.
                Case TypeOf vReglage.Key Is CheckBox : CType(vReglage.Key, CheckBox).Checked = (vValeur = "True")
                ' Val turns empty or non-numeric text into 0; a number outside the control's
                ' Minimum to Maximum range makes the Value setter throw.
                Case TypeOf vReglage.Key Is NumericUpDown : CType(vReglage.Key, NumericUpDown).Value = Val(vValeur)
                ' Upper-casing lets a stored lower-case name match an item written in capitals.
                Case vReglage.Key Is ComboImages : ComboImages.SelectedItem = UCase(vValeur)
                ' These combos store the position of the chosen item, so their item order must
                ' stay as saved.
                Case TypeOf vReglage.Key Is ComboBox : CType(vReglage.Key, ComboBox).SelectedIndex = Val(vValeur)
                Case Else : vReglage.Key.Text = vValeur
            End Select
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For Each vReglage In fnReglages()
            Dim vCle = vReglage.Value.Split("|"c)
            Dim vValeur As String
            Select Case True
                ' Boolean.ToString writes "True" or "False", the text the load step compares
                ' against.
                Case TypeOf vReglage.Key Is CheckBox : vValeur = CType(vReglage.Key, CheckBox).Checked.ToString()
                Case TypeOf vReglage.Key Is NumericUpDown : vValeur = CType(vReglage.Key, NumericUpDown).Value.ToString()
                ' The text is saved as shown and upper-cased again on load.
                Case vReglage.Key Is ComboImages : vValeur = ComboImages.Text
                Case TypeOf vReglage.Key Is ComboBox : vValeur = CType(vReglage.Key, ComboBox).SelectedIndex.ToString()
                Case Else : vValeur = vReglage.Key.Text
            End Select
            fnEcrireINI(vFichierConfig, vCle(0), vCle(1), vValeur)
        Next
        ' Le délai compte dès la prochaine capture, lu comme dans fMain_Load
        If NumericDelai.Value > 0 Then fMain.TimerCapture.Interval = NumericDelai.Value * 1000
        ' La touche Impr. écran est de nouveau surveillée selon le réglage Clavier
        fMain.TimerClavier.Enabled = True
        ' Setting DialogResult closes the dialog opened with ShowDialog in Button7_Click.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ButtonDossier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDossier.Click
        ' The browser opens on the folder already typed; a cancel leaves the text as it was.
        Using vDialogue As New FolderBrowserDialog With {.SelectedPath = TextDossier.Text}
            If vDialogue.ShowDialog() = DialogResult.OK Then TextDossier.Text = vDialogue.SelectedPath
        End Using
    End Sub

End Class
