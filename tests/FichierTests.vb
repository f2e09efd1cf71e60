''' <summary>
''' Exercises the file menu end to end: opening, saving under another format, copying, page setup,
''' preview and printing, plugin launch, the about box and the recent-files list. Modal dialogs are
''' answered by timers that fnQuandVisible or fnDialogueFichier arm before the click that opens
''' them, since PerformClick blocks until the dialog closes. Results are read from shared state: the
''' sub window's title and image, vObjHistorique's items and vObjPrint's document.
''' </summary>
Public Class FichierTests

    ''' <summary>
    ''' A blank 70×40 PNG, a size distinct from fnImage's 100×60, so a successful open shows in the
    ''' image size.
    ''' </summary>
    Private Shared Function fnFichierImage(ByVal vfnNom As String) As String
        Dim vFichier As String = IO.Path.Combine(vDossierTest, vfnNom)
        Using vImage As New Bitmap(70, 40)
            vImage.Save(vFichier, Imaging.ImageFormat.Png)
        End Using
        Return vFichier
    End Function

    <Fact>
    Public Sub OuvrirUneImage()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 Dim vFichier = fnFichierImage("ouverte.png")
                 fnDialogueFichier("Ouvrir une image", vFichier)
                 vFenetre.Menu1.PerformClick()
                 ' The sub window's title becomes the full path of the opened file.
                 Assert.Equal(vFichier, Programme.Forms.fMain_sub.Text)
                 Assert.Equal(New Size(70, 40), Programme.Forms.fMain_sub.Picture1.Image.Size)
                 Assert.Contains(vFichier, vObjHistorique.Items)
                 Assert.True(vFenetre.Menu2.Enabled And vFenetre.RibbonTabPage2.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub EnregistrerSousAuFormatDeLExtension()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 60)
                 Dim vFichier = IO.Path.Combine(vDossierTest, "enregistree.jpg")
                 ' Deleted first so the header check below reads only what this save writes.
                 IO.File.Delete(vFichier)
                 ' Dans un dossier absent : l'échec est dit et le dialogue, resté ouvert, reçoit un autre nom
                 Dim vAbsent = IO.Path.Combine(vDossierTest, "absent", "enregistree.jpg")
                 Dim vMessage As Boolean = False
                 fnDialogueFichier("Enregistrer sous...", vAbsent)
                 fnQuandVisible("MessageBoxForm", Sub(f)
                                                      vMessage = True
                                                      f.Close()
                                                      ' The first handler's timer stops after one use, so
                                                      ' the message handler re-arms a new one for the
                                                      ' dialog that stays open.
                                                      fnDialogueFichier("Enregistrer sous...", vFichier)
                                                  End Sub)
                 vFenetre.Menu2.PerformClick()
                 Assert.True(vMessage)
                 Assert.DoesNotContain(vAbsent, vObjHistorique.Items)
                 ' FF D8 is the JPEG start-of-image marker, so the format follows the .jpg
                 ' extension.
                 Assert.Equal({&HFF, &HD8}, IO.File.ReadAllBytes(vFichier).Take(2).Select(Function(b) CInt(b)))
                 Assert.Equal(vFichier, Programme.Forms.fMain_sub.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub CopierDansLePressePapiers()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 60)
                 ' Text is placed first so ContainsImage passes only if Menu3 replaced it.
                 Clipboard.SetText("Snap Express")
                 vFenetre.Menu3.PerformClick()
                 Assert.True(Clipboard.ContainsImage())
             End Sub)
    End Sub

    <Fact>
    Public Sub MiseEnPageApercuEtImpressionEnPdf()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 2000)
                 fnQuandVisible("DialogForm", Sub(f)
                                                  ' Mnemonic ampersands are stripped before matching
                                                  ' the radio button's label.
                                                  fnControles(f).OfType(Of RadioButton).First(Function(r) r.Text.Replace("&", "") = "Landscape").Checked = True
                                                  f.AcceptButton.PerformClick()
                                              End Sub)
                 vFenetre.Menu12.PerformClick()
                 Assert.True(vObjPrint.vPrintDocument.DefaultPageSettings.Landscape)
                 Dim vApercu As Form = Nothing
                 fnQuandVisible("PrintPreviewDialog", Sub(f)
                                                          vApercu = f
                                                          f.Close()
                                                      End Sub)
                 vFenetre.Menu11.PerformClick()
                 ' Capturing the form in the handler proves the preview opened even though it is
                 ' closed at once.
                 Assert.NotNull(vApercu)
                 ' Une image haute et étroite est réduite à la hauteur de la page
                 Dim vImprimee As Image = GetType(clsPrintImage).GetField("vPrintImage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(vObjPrint)
                 ' Allows 90% of the page height plus one pixel; a page bounds height of 850 caps
                 ' the image at 766.
                 Assert.True(vImprimee.Height <= vObjPrint.vPrintDocument.DefaultPageSettings.Bounds.Height * 0.9 + 1)
                 Dim vPdf = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
                 Dim vAvant = If(IO.Directory.Exists(vPdf), IO.Directory.GetFiles(vPdf).Length, 0)
                 fnQuandVisible("DialogForm", Sub(f) f.AcceptButton.PerformClick())
                 vFenetre.Menu10.PerformClick()
                 ' Counts files in the PDF folder of the user profile before printing and waits up
                 ' to 60 seconds for one more.
                 Assert.True(fnAttendre(Function() IO.Directory.Exists(vPdf) AndAlso IO.Directory.GetFiles(vPdf).Length > vAvant, 60))
                 ' Un aperçu après une impression montre la page et ne l'imprime pas
                 Dim vEnApercu As Boolean
                 ' Records whether the controller used for the preview is a preview controller
                 ' rather than the printing one used just before.
                 AddHandler vObjPrint.vPrintDocument.EndPrint, Sub(s, e) vEnApercu = vObjPrint.vPrintDocument.PrintController.IsPreview
                 fnQuandVisible("PrintPreviewDialog", Sub(f) f.Close())
                 vFenetre.Menu11.PerformClick()
                 Assert.True(vEnApercu)
             End Sub)
    End Sub

    <Fact>
    Public Sub EnvoyerVersUnPluginEcritCaptureEtLeLance()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 60)
                 Dim vPlugins = fnDossierPlugins()
                 Dim vJournal = IO.Path.Combine(vPlugins, "plugins.log")
                 vFenetre.Menu4.PerformClick()
                 Assert.True(fnAttendre(Function() IO.File.Exists(vJournal), 30))
                 ' The launched plugin process is killed so it does not outlive the test.
                 fnTerminerPlugin("Plugins/Email")
                 ' The log holds the command line the plugin received.
                 Assert.Equal("Email.exe YOUR_PLUGIN_KEY", IO.File.ReadAllText(vJournal).Trim())
                 Using vImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(IO.Path.Combine(vPlugins, "Capture.png"))))
                     Assert.Equal(New Size(100, 60), vImage.Size)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub AProposMontreLeNomEtLaVersion()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 vFenetre.Menu8.PerformClick()
                 Dim vApropos = Programme.Forms.Apropos
                 Assert.True(vApropos.Visible)
                 Assert.Equal(Application.ProductName & " " & Application.ProductVersion, vApropos.Label1.Text)
                 vApropos.Button1.PerformClick()
                 Assert.True(vApropos.IsDisposed)
             End Sub)
    End Sub

    <Fact>
    Public Sub LesFichiersRecentsGardentLesDixDerniersEtSeRouvrent()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 vObjHistorique.Items.Clear()
                 For vCpt As Integer = 1 To 12
                     fnFichierHistorique("f" & vCpt & ".png")
                 Next
                 fnFichierHistorique("f12.png")
                 ' Twelve names then a repeat of the last leave f3 to f12: the list keeps ten and
                 ' does not duplicate the newest.
                 Assert.Equal(Enumerable.Range(3, 10).Select(Function(i) "f" & i & ".png"), vObjHistorique.Items)
                 vObjHistorique.Items.Clear()
                 Dim vFichier = fnFichierImage("recente.png")
                 fnFichierHistorique(vFichier)
                 ' A left click sent through the list's protected OnMouseClick must reopen its
                 ' single entry.
                 fnAppeler(vObjHistorique, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, 31, 0))
                 Assert.Equal(vFichier, Programme.Forms.fMain_sub.Text)
                 Assert.Equal(New Size(70, 40), Programme.Forms.fMain_sub.Picture1.Image.Size)
             End Sub)
    End Sub

End Class
