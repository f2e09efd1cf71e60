''' <summary>
''' Drives Snap Express the way a user would, through ribbon buttons, capture windows, keys sent
''' with xdotool and the option dialog, and then checks what the capture left behind. The checks
''' cover the image in fMain_sub.Picture1, the rectangle kept in vDerniereCapture, the files written
''' and the INI values. Each test runs inside fnUI and opens the main window with fnPrincipale,
''' optionally with "section|key|value" settings. Captures are awaited through fnCapturer, which
''' keys on vCompteurCapture. A test that must not capture reads that counter itself and compares it
''' afterwards.
''' </summary>
Public Class CaptureTests

    ' Clique le bouton du ruban et attend la fin de la capture (le compteur avance)
    Private Shared Function fnCapturer(ByVal vfnAction As Action) As Image
        ' The counter is read before the action so the wait below can tell a new capture from an
        ' earlier one.
        Dim vAvant As Long = vCompteurCapture
        vfnAction()
        ' Asserting on the wait makes a capture that never finishes fail the test, rather than
        ' returning the image left by a previous test.
        Assert.True(fnAttendre(Function() vCompteurCapture <> vAvant))
        Return Programme.Forms.fMain_sub.Picture1.Image
    End Function

    <Fact>
    Public Sub ToutLEcran()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 Cursor.Position = Point.Empty
                 Using fnFenetreTemoin(New Rectangle(900, 500, 100, 80))
                     Dim vImage As Bitmap = fnCapturer(AddressOf vFenetre.Button2.PerformClick)
                     ' A full-screen capture spans the virtual screen, that is, every monitor
                     ' together.
                     Assert.Equal(SystemInformation.VirtualScreen.Size, vImage.Size)
                     ' (950, 540) lies inside the witness window, which covers x 900–999 and y
                     ' 500–579.
                     Assert.Equal(vCouleurTemoin, vImage.GetPixel(950, 540))
                 End Using
                 ' After a capture, Button1 (repeat last capture) is enabled and the main window
                 ' is visible again.
                 Assert.True(vFenetre.Button1.Enabled)
                 Assert.True(vFenetre.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub UneRegionCadreeParDeuxClics()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 Cursor.Position = Point.Empty
                 Using fnFenetreTemoin(New Rectangle(200, 200, 50, 40))
                     Dim vImage As Bitmap = fnCapturer(Sub()
                                                           vFenetre.Button3.PerformClick()
                                                           Assert.True(fnAttendre(Function() Programme.Forms.fCapturer.Visible))
                                                           Dim vCapture = Programme.Forms.fCapturer
                                                           ' The first corner is at (100, 120). With the second
                                                           ' at (300, 270), bounds are inclusive: 300 − 100 + 1
                                                           ' = 201 wide and 270 − 120 + 1 = 151 high.
                                                           fnCliquer(vCapture, 100, 120)
                                                           ' Y tenue bloque l'axe une fois ; un appui le débloque
                                                           fnTenirTouche("y", vCapture.Label2)
                                                           fnXdotool("key y")
                                                           ' Label2 turning back to black is the sign that the
                                                           ' axis is free, so the second click can change both
                                                           ' coordinates.
                                                           Assert.True(fnAttendre(Function() vCapture.Label2.ForeColor = Color.Black))
                                                           fnCliquer(vCapture, 300, 270)
                                                       End Sub)
                     Assert.Equal(New Size(201, 151), vImage.Size)
                     ' Image pixel (120, 100) is screen point (220, 220), which lies inside the
                     ' witness window at 200–249 by 200–239.
                     Assert.Equal(vCouleurTemoin, vImage.GetPixel(120, 100))
                 End Using
                 Assert.Equal(New Rectangle(100, 120, 201, 151), vDerniereCapture)
             End Sub)
    End Sub

    <Fact>
    Public Sub UneZoneDefinieDeplaceeParSaPoignee()
        fnUI(Sub()
                 ' The zone runs from (100, 100) to (400, 300), which gives 401 × 301 with
                 ' inclusive bounds.
                 Dim vFenetre = fnPrincipale("Zone|X1|100", "Zone|Y1|100", "Zone|X2|400", "Zone|Y2|300")
                 Dim vImage = fnCapturer(Sub()
                                             vFenetre.Button4.PerformClick()
                                             Assert.True(fnAttendre(Function() Programme.Forms.fCapturerZone.objDeplacer.Visible))
                                             Dim vZone = Programme.Forms.fCapturerZone
                                             ' With X held, the drag from (300, 250) to (350, 280)
                                             ' moves the shape only vertically, by 30: Top goes
                                             ' 100 → 130 and Left stays at 100.
                                             fnTenirTouche("x", vZone.Label1)
                                             Cursor.Position = New Point(300, 250)
                                             ' The handle's mouse-down is invoked directly; the
                                             ' following move uses only the real pointer position.
                                             fnAppeler(vZone.objDeplacer, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                                             Cursor.Position = New Point(350, 280)
                                             Assert.True(fnAttendre(Function() vZone.Shape1.Top = 130))
                                             Assert.Equal(100, vZone.Shape1.Left)
                                             fnAppeler(vZone.objDeplacer, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                                             ' Clicking the zone window takes the capture of the
                                             ' moved zone.
                                             fnAppeler(vZone, "OnClick", EventArgs.Empty)
                                         End Sub)
                 ' The capture keeps the zone's size, shifted 30 pixels down.
                 Assert.Equal(New Rectangle(100, 130, 401, 301), vDerniereCapture)
                 Assert.Equal(New Size(401, 301), vImage.Size)
             End Sub)
    End Sub

    <Fact>
    Public Sub LaFenetreSousLePointeur()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 ' The clock window sits at (600, 300) with a 200 × 150 client area.
                 Dim vHorloge = Process.Start("xclock", "-geometry 200x150+600+300")
                 ' The condition is never true, so this waits out the whole limit and gives the
                 ' clock time to appear.
                 fnAttendre(Function() False, 1)
                 ' Le clic sur le ruban qui lance la capture n'est pas celui qui la prend
                 Dim vBouton = vFenetre.Button5.PointToScreen(New Point(vFenetre.Button5.Width \ 2, vFenetre.Button5.Height \ 2))
                 Dim vImage As Bitmap = fnCapturer(Sub()
                                                       ' A real click at the button's centre, made with
                                                       ' xdotool and not PerformClick.
                                                       fnXdotool("mousemove " & vBouton.X & " " & vBouton.Y & " click 1")
                                                       Assert.True(fnAttendre(Function() Programme.Forms.fCapturerObjet.Visible))
                                                       ' (700, 375) is inside the clock, which covers
                                                       ' 600–800 by 300–450.
                                                       fnXdotool("mousemove 700 375")
                                                       ' 202 is the clock's 200-pixel width plus a
                                                       ' one-pixel border on each side, so the window under
                                                       ' the pointer has been framed.
                                                       Assert.True(fnAttendre(Function() Programme.Forms.fCapturerObjet.Shape1.Width = 202))
                                                       fnXdotool("click 1")
                                                   End Sub)
                 vHorloge.Kill()
                 ' Le rectangle de la fenêtre comprend sa bordure d'un pixel
                 Assert.Equal(New Rectangle(600, 300, 202, 152), vDerniereCapture)
                 Assert.Equal(New Size(202, 152), vImage.Size)
                 ' Le fond de l'horloge, pas la fenêtre de capture
                 Assert.Equal(Color.FromArgb(255, 255, 255), vImage.GetPixel(30, 30))
             End Sub)
    End Sub

    <Fact>
    Public Sub LEcranPartielSansLaBarreDesTaches()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 ' The partial-screen capture is sized to the primary screen's working area.
                 Assert.Equal(Screen.PrimaryScreen.WorkingArea.Size, fnCapturer(AddressOf vFenetre.Button6.PerformClick).Size)
             End Sub)
    End Sub

    <Fact>
    Public Sub UneRegionEnvoyeeAuServeurFtp()
        fnUI(Sub()
                 ' The FTP settings point at a local server on port 2121.
                 Dim vFenetre = fnPrincipale("FTP|Serveur|127.0.0.1:2121", "FTP|Utilisateur|snap", "FTP|MotDePasse|express")
                 fnCapturer(Sub()
                                vFenetre.Button8.PerformClick()
                                Assert.True(fnAttendre(Function() Programme.Forms.fCapturer.Visible))
                                Dim vCapture = Programme.Forms.fCapturer
                                fnCliquer(vCapture, 10, 10)
                                ' Corners (10, 10) and (59, 39) give 50 × 30 with inclusive
                                ' bounds.
                                fnCliquer(vCapture, 59, 39)
                            End Sub)
                 ' The uploaded file is named Capture_ followed by the current counter and is read
                 ' from the folder named by FTP_DOSSIER.
                 Dim vFichier = IO.Path.Combine(Environment.GetEnvironmentVariable("FTP_DOSSIER"), "Capture_" & vCompteurCapture & ".png")
                 Using vEnvoyee = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(vFichier)))
                     Assert.Equal(New Size(50, 30), vEnvoyee.Size)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub RepeterLaDerniereCapture()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 ' The last-capture rectangle is set directly and Button1 is enabled by hand, so
                 ' repeating captures exactly 30 × 40.
                 vDerniereCapture = New Rectangle(10, 20, 30, 40)
                 vFenetre.Button1.Enabled = True
                 Assert.Equal(New Size(30, 40), fnCapturer(AddressOf vFenetre.Button1.PerformClick).Size)
             End Sub)
    End Sub

    <Fact>
    Public Sub MesurerSansCapturerPuisEchapAnnule()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 Dim vAvant As Long = vCompteurCapture
                 vFenetre.Button11.PerformClick()
                 Assert.True(fnAttendre(Function() Programme.Forms.fCapturer.Visible))
                 Dim vMesure = Programme.Forms.fCapturer
                 fnCliquer(vMesure, 100, 100)
                 Cursor.Position = New Point(199, 149)
                 ' From (100, 100) to the pointer at (199, 149) the labels read 199 − 100 + 1 =
                 ' 100 and 149 − 100 + 1 = 50.
                 Assert.True(fnAttendre(Function() vMesure.Label3.Text = "L : 100" And vMesure.Label4.Text = "H : 50"))
                 fnCliquer(vMesure, 199, 149)
                 ' The second click hides the frame, but the measuring window stays open and no
                 ' capture is taken.
                 Assert.False(vMesure.Shape1.Visible)
                 Assert.True(vMesure.Visible)
                 ' Escape is pressed and held until the window is disposed, then released.
                 fnXdotool("keydown Escape")
                 Assert.True(fnAttendre(Function() vMesure.IsDisposed))
                 fnXdotool("keyup Escape")
                 ' The counter has not moved, so measuring produced no capture.
                 Assert.Equal(vAvant, vCompteurCapture)
                 Assert.True(vFenetre.Visible)
             End Sub)
    End Sub

    ' L'adresse laissée telle que le champ l'offre ("http://") ne peut pas être chargée : page blanche
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub UnePageInternetALaTailleDeLaSectionWeb(ByVal vfnPage As Boolean)
        ' The page case types the file URL into the field; the other case leaves the field as it
        ' is offered.
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale("WEB|Largeur|800", "WEB|Hauteur|600")
                 Dim vPage = IO.Path.Combine(vDossierTest, "page.html")
                 ' The page is a 300 × 200 red block at the top left of a white body with no
                 ' margin.
                 IO.File.WriteAllText(vPage, "<html><body style='margin:0;background:#fff'><div style='width:300px;height:200px;background:#c00'></div></body></html>")
                 vFenetre.Button9.PerformClick()
                 If vfnPage Then Programme.Forms.fCapturerWeb.TextBox1.Text = New Uri(vPage).AbsoluteUri
                 Dim vImage As Bitmap = fnCapturer(AddressOf Programme.Forms.fCapturerWeb.Button1.PerformClick)
                 Assert.Equal(New Size(800, 600), vImage.Size)
                 ' (150, 100) falls inside the red block when the page loads, and stays white when
                 ' it does not.
                 Assert.Equal(If(vfnPage, Color.FromArgb(204, 0, 0), Color.FromArgb(255, 255, 255)), vImage.GetPixel(150, 100))
                 ' x = 400 is past the block's 300-pixel width, so it is white in both cases.
                 Assert.Equal(Color.FromArgb(255, 255, 255), vImage.GetPixel(400, 100))
             End Sub)
    End Sub

    <Fact>
    Public Sub LaPipetteEstLanceeSansMiseAJour()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 Dim vJournal = IO.Path.Combine(fnDossierPlugins(), "plugins.log")
                 vFenetre.Button10.PerformClick()
                 ' The log file appearing shows that the plugin started; the wait allows up to 30.
                 Assert.True(fnAttendre(Function() IO.File.Exists(vJournal), 30))
                 fnTerminerPlugin("Plugins/CoolPixBar")
                 ' The log line is the plugin's file name followed by its arguments, so the
                 ' program passed only -noupdate.
                 Assert.Equal("CoolPixBar.exe -noupdate", IO.File.ReadAllText(vJournal).Trim())
             End Sub)
    End Sub

    ' Une clé Astuces vide (ou absente) montre les astuces
    <Theory>
    <InlineData(12, "False")>
    <InlineData(13, "")>
    Public Sub LaRegleSuitLePointeurEtEchapLaFerme(ByVal vfnBouton As Integer, ByVal vfnAstuces As String)
        fnUI(Sub()
                 ' An empty value writes the Astuces key with nothing after the last bar.
                 Dim vFenetre = fnPrincipale("Config|Astuces|" & vfnAstuces)
                 Dim vAstuces As Boolean = False
                 ' The helper answers fAstuces3 when it shows, notes that the tips appeared and
                 ' closes them so the ruler can open.
                 Dim vMinuterie = fnQuandVisible("fAstuces3", Sub(f)
                                                                  vAstuces = True
                                                                  f.Close()
                                                              End Sub)
                 ' The click handler is called by name through reflection with the form as sender.
                 fnAppeler(vFenetre, "Button" & vfnBouton & "_Click", vFenetre, EventArgs.Empty)
                 vMinuterie.Dispose()
                 ' Tips appear only for the empty key, not for "False".
                 Assert.Equal(vfnAstuces = "", vAstuces)
                 Dim vRegle As Form = If(vfnBouton = 12, CType(Programme.Forms.fRegleH, Form), Programme.Forms.fRegleV)
                 Assert.True(fnAttendre(Function() vRegle.Visible))
                 ' The pointer is put 40 right and 60 down from the ruler's corner. The horizontal
                 ' ruler reads the 40, the vertical one the 60.
                 Cursor.Position = New Point(vRegle.Left + 40, vRegle.Top + 60)
                 Dim vTexte As String = If(vfnBouton = 12, "40 px", "60 px")
                 Assert.True(fnAttendre(Function() vRegle.Controls("Label1").Text = vTexte))
                 fnXdotool("keydown Escape")
                 Assert.True(fnAttendre(Function() vRegle.IsDisposed))
                 fnXdotool("keyup Escape")
             End Sub)
    End Sub

    <Fact>
    Public Sub LesOptionsSontEnregistreesEtUtilisees()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 Dim vCouleurLue As Integer = -1
                 ' The dialog is handled as soon as it shows, before Button7's click returns.
                 fnQuandVisible("fConfig", Sub(f)
                                               Dim vConfig As fConfig = f
                                               vCouleurLue = vConfig.ComboCouleur.SelectedIndex
                                               vConfig.ComboCouleur.SelectedIndex = 0
                                               vConfig.TextFichiers.Text = "Ecran_[cc]"
                                               vConfig.NumericDelai.Value = 2
                                               vConfig.Button1.PerformClick()
                                           End Sub)
                 vFenetre.Button7.PerformClick()
                 ' 3 is the colour index the dialog loaded on opening.
                 Assert.Equal(3, vCouleurLue)
                 ' Saving wrote the new colour index 0 to the INI file.
                 Assert.Equal("0", fnLireINI(vFichierConfig, "Config", "Couleur"))
                 ' A delay of 2 becomes a timer interval of 2000, on the scale of the 1000 checked
                 ' at startup.
                 Assert.Equal(2000, vFenetre.TimerCapture.Interval)
                 fnCapturer(AddressOf vFenetre.Button2.PerformClick)
                 ' [cc] in the file-name pattern is replaced by the capture counter.
                 Assert.Equal("Ecran_" & vCompteurCapture & ".png", Programme.Forms.fMain_sub.Text)
                 ' Sets the timer back to the 1000 seen at startup.
                 vFenetre.TimerCapture.Interval = 1000
                 ' Annuler ne change rien
                 fnQuandVisible("fConfig", Sub(f)
                                               ' Index 5 is chosen and then cancelled with Button2.
                                               CType(f, fConfig).ComboCouleur.SelectedIndex = 5
                                               CType(f, fConfig).Button2.PerformClick()
                                           End Sub)
                 vFenetre.Button7.PerformClick()
                 Assert.Equal("0", fnLireINI(vFichierConfig, "Config", "Couleur"))
             End Sub)
    End Sub

    <Fact>
    Public Sub ApresLaCaptureCompteurNomEnregistrementEtPressePapiers()
        fnUI(Sub()
                 Dim vDossier = IO.Path.Combine(vDossierTest, "auto")
                 IO.Directory.CreateDirectory(vDossier)
                 ' The counter starts at 0 with an increment of 2. Auto-save writes JPG into the
                 ' test folder, and auto-copy and sound are on.
                 Dim vFenetre = fnPrincipale("Config|CompteurValeur|0", "Config|CompteurIncrement|2", "Config|SauverAuto|True",
                                             "Config|SauverDossier|" & vDossier, "Config|CopierAuto|True", "Config|Son|True", "Config|Images|JPG")
                 ' The shared counter is set to −1 so this test is not affected by earlier
                 ' captures.
                 vCompteurCapture = -1
                 ' Text is put on the clipboard first, so an image found there afterwards can only
                 ' come from the capture.
                 Clipboard.SetText("Snap Express")
                 fnCapturer(AddressOf vFenetre.Button6.PerformClick)
                 fnCapturer(AddressOf vFenetre.Button6.PerformClick)
                 ' Un départ à 0 avance aussi
                 Assert.Equal(IO.Path.Combine(vDossier, "Capture_2.jpg"), Programme.Forms.fMain_sub.Text)
                 ' The first capture was saved as Capture_0, so the counter is applied before it
                 ' advances.
                 Assert.True(IO.File.Exists(IO.Path.Combine(vDossier, "Capture_0.jpg")))
                 ' Le fichier est écrit au format du réglage Images
                 Assert.Equal({&HFF, &HD8}, IO.File.ReadAllBytes(IO.Path.Combine(vDossier, "Capture_2.jpg")).Take(2).Select(Function(b) CInt(b)))
                 ' Saved files are added to the history list.
                 Assert.Contains(IO.Path.Combine(vDossier, "Capture_0.jpg"), vObjHistorique.Items)
                 Assert.True(Clipboard.ContainsImage())
             End Sub)
    End Sub

    <Fact>
    public Sub LaToucheImprEcranLanceLaCaptureChoisie()
        fnUI(Sub()
                 ' With Clavier set to 2, the Print key takes a full-screen capture, as the
                 ' virtual-screen size below shows.
                 Dim vFenetre = fnPrincipale("Config|Clavier|2")
                 ' The key is pressed inside the capture action and released only once the capture
                 ' is done.
                 Dim vImage = fnCapturer(Sub() fnXdotool("keydown Print"))
                 fnXdotool("keyup Print")
                 Assert.Equal(SystemInformation.VirtualScreen.Size, vImage.Size)
             End Sub)
    End Sub

    <Fact>
    Public Sub LeMenuDeLaZoneDeNotificationFaitCommeLeRuban()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 Dim vEntrees = vFenetre.MenuNotifyIcon1.Items
                 ' Tray entries 3, 4, 5, 6, 7 and 9 carry the tags "1", "2", "3", "4", "6" and
                 ' "7"; no entry in this list has "5".
                 Assert.Equal({"1", "2", "3", "4", "6", "7"}, {3, 4, 5, 6, 7, 9}.Select(Function(i) CStr(vEntrees(i).Tag)))
                 ' The tray entries reuse the ribbon buttons' captions.
                 Assert.Equal({vFenetre.Button2.Text, vFenetre.Button8.Text, vFenetre.Button9.Text}, {vEntrees(3).Text, vEntrees(9).Text, vEntrees(10).Text})
                 ' Tray entry 3 captures the size of the primary screen's bounds.
                 Assert.Equal(Screen.PrimaryScreen.Bounds.Size, fnCapturer(AddressOf vEntrees(3).PerformClick).Size)
             End Sub)
    End Sub

End Class
