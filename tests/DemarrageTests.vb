''' <summary>
''' Checks how the program starts, how it hides instead of closing, and how often the update check
''' asks the server. Startup is run through My.MyApplication as the framework would run it.
''' LiveUpdate is driven by the age of a witness file in modLiveUpdate's folder.
''' </summary>
Public Class DemarrageTests

    <Fact>
    Public Sub LeProgrammeOuvreSaFenetrePrincipaleAvecSonRuban()
        fnUI(Sub()
                 fnConfig()
                 ' The application class is created through its non-public constructor (True
                 ' allows it), then asked to build its main form.
                 Dim vApplication = Activator.CreateInstance(GetType(fMain).Assembly.GetType("Snap_Express.My.MyApplication"), True)
                 fnAppeler(vApplication, "OnCreateMainForm")
                 Dim vFenetre As fMain = fnAppeler(vApplication, "MainForm")
                 vFenetre.Show()
                 ' The main form built at startup is the same instance as the one in My.Forms.
                 Assert.Same(Programme.Forms.fMain, vFenetre)
                 Assert.Equal({"Capturer", "Edition"}, vFenetre.Ribbon1.TabPages.Select(Function(vPage) vPage.Text))
                 Assert.Equal("Fichier", vFenetre.Ribbon1.ApplicationButtonText)
                 Assert.True(vFenetre.NotifyIcon1.Visible)
                 ' Startup writes the default file-name pattern to the INI file.
                 Assert.Equal("Capture_[cc]", fnLireINI(vFichierConfig, "Config", "Fichiers"))
                 Assert.Equal(1000, vFenetre.TimerCapture.Interval)
             End Sub)
    End Sub

    <Fact>
    Public Sub FermerCacheLaFenetreQueLaZoneDeNotificationRemontre()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 vFenetre.Close()
                 Assert.False(vFenetre.Visible)
                 ' Closing only hides the window; it is not disposed.
                 Assert.False(vFenetre.IsDisposed)
                 ' Tray entry 0 shows the hidden window again.
                 vFenetre.MenuNotifyIcon1.Items(0).PerformClick()
                 Assert.True(vFenetre.Visible)
                 Assert.Equal("Quitter le programme", vFenetre.MenuNotifyIcon1.Items(13).Text)
                 ' Une fin de session n'est pas retenue
                 Dim vFin As New FormClosingEventArgs(CloseReason.WindowsShutDown, False)
                 ' The override is called directly with a shutdown reason, so no real session end
                 ' is needed.
                 fnAppeler(vFenetre, "OnFormClosing", vFin)
                 Assert.False(vFin.Cancel)
             End Sub)
    End Sub

    <Fact>
    Public Sub LaMiseAJourDemandeAuServeurAuPlusToutesLesCinqHeures()
        fnUI(Sub()
                 fnPrincipale()
                 ' The private static field holding the update folder is read through reflection.
                 ' The witness file name ends with the version given to fnLiveUpdate.
                 Dim vDossier As String = GetType(fMain).Assembly.GetType("Snap_Express.modLiveUpdate").GetField("vLiveUpdateDossier", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
                 Dim vTemoin As String = vDossier & "LiveUpdate-109"
                 Dim vQuestion As Form = Nothing
                 ' Any message box is answered No and recorded, so a question from the server
                 ' shows up as a non-null value.
                 Dim vMinuterie = fnQuandVisible("MessageBoxForm", Sub(f)
                                                                       vQuestion = f
                                                                       f.DialogResult = DialogResult.No
                                                                   End Sub)
                 ' Témoin récent : le serveur n'est pas demandé
                 fnLiveUpdate(109)
                 IO.File.SetLastWriteTime(vTemoin, Date.Now)
                 ' The witness file was just touched, so this call must not reach the server.
                 fnLiveUpdate(109)
                 Assert.Null(vQuestion)
                 Assert.True(IO.File.Exists(vTemoin))
                 ' Témoin de plus de 5 heures : le serveur répond que la version n'est plus à jour
                 IO.File.SetLastWriteTime(vTemoin, Date.Now.AddHours(-6))
                 ' A witness file six hours old is past the five-hour limit, so the server is
                 ' asked and the witness is removed.
                 fnLiveUpdate(109)
                 vMinuterie.Dispose()
                 Assert.NotNull(vQuestion)
                 Assert.False(IO.File.Exists(vTemoin))
             End Sub)
    End Sub

End Class
