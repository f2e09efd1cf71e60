' Remplaçant des programmes externes que Snap Express lance depuis le dossier Plugins (e-mail,
' Visio, Word, Paint, pipette CoolPixBar) : le même programme, copié sous chacun de ces noms,
' ouvre une fenêtre à son nom avec ses arguments, montre Plugins/Capture.png s'il existe et note
' son lancement dans Plugins/plugins.log. Il ne juge aucune clé.
Module modPlugin

    Sub Main(ByVal vArguments As String())
        Dim vDossier As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location)
        Dim vLigne As String = IO.Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location) & " " & String.Join(" ", vArguments)
        IO.File.AppendAllText(IO.Path.Combine(vDossier, "plugins.log"), vLigne & Environment.NewLine)

        Dim vFenetre As New Form With {.Text = vLigne, .Size = New Size(640, 480)}
        Dim vImage As String = IO.Path.Combine(vDossier, "Capture.png")
        If IO.File.Exists(vImage) Then
            Dim vOctets As Byte() = IO.File.ReadAllBytes(vImage)
            vFenetre.Controls.Add(New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom, .Image = Image.FromStream(New IO.MemoryStream(vOctets))})
        End If
        Application.Run(vFenetre)
    End Sub

End Module
