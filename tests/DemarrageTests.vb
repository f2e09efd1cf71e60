Public Class DemarrageTests

    <Fact>
    Public Sub LeProgrammeOuvreSaFenetrePrincipaleAvecSonRuban()
        fnUI(Sub()
                 fnConfig()
                 Dim vApplication = Activator.CreateInstance(GetType(fMain).Assembly.GetType("Snap_Express.My.MyApplication"), True)
                 fnAppeler(vApplication, "OnCreateMainForm")
                 Dim vFenetre As fMain = fnAppeler(vApplication, "MainForm")
                 vFenetre.Show()
                 Assert.Same(Programme.Forms.fMain, vFenetre)
                 Assert.Equal({"Capturer", "Edition"}, vFenetre.Ribbon1.TabPages.Select(Function(vPage) vPage.Text))
                 Assert.Equal("Fichier", vFenetre.Ribbon1.ApplicationButtonText)
                 Assert.True(vFenetre.NotifyIcon1.Visible)
                 Assert.Equal("Capture_[cc]", fnLireINI(vFichierConfig, "Config", "Fichiers"))
                 Assert.Equal(1000, vFenetre.TimerCapture.Interval)
             End Sub)
    End Sub

End Class
