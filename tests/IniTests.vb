''' <summary>
''' Checks the INI helpers: a missing file, section or key reads as an empty string, and rewriting a
''' key replaces its value.
''' </summary>
Public Class IniTests

    <Fact>
    Public Sub LesReglagesSeLisentEtSEcriventDansLeFichierIni()
        IO.Directory.CreateDirectory(vDossierTest)
        Dim vFichier As String = vDossierTest & "\Regles.ini"
        IO.File.Delete(vFichier)
        Assert.Equal("", fnLireINI(vFichier, "Config", "Son"))
        fnEcrireINI(vFichier, "Config", "Son", "True")
        fnEcrireINI(vFichier, "Zone", "X1", "10")
        fnEcrireINI(vFichier, "Config", "Loupe", "False")
        fnEcrireINI(vFichier, "Config", "Son", "False")
        Assert.Equal("False", fnLireINI(vFichier, "Config", "Son"))
        Assert.Equal("False", fnLireINI(vFichier, "Config", "Loupe"))
        Assert.Equal("10", fnLireINI(vFichier, "Zone", "X1"))
        Assert.Equal("", fnLireINI(vFichier, "Zone", "Y1"))
        Assert.Equal("", fnLireINI(vFichier, "WEB", "X1"))
        ' Exactly three key lines prove the second write of Son replaced the first.
        Assert.Equal(3, IO.File.ReadAllLines(vFichier.Replace("\", "/")).Count(Function(l) l.Contains("=")))
    End Sub

End Class
