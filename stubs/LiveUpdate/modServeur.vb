' Remplaçant du serveur de mise à jour (introuvable ici), que le programme joint par le réglage
' http_proxy : LiveUpdate.exe PORT VERSION [LIEN] écoute sur 127.0.0.1:PORT et répond
' "###OUT OF DATE### LIEN" quand la vVersion demandée est plus ancienne que VERSION, sinon une
' ligne sans ce marqueur.
Imports System.Net
Imports System.Net.Sockets

Module modServeur

    Sub Main(ByVal vArguments As String())
        Dim vPort As Integer = CInt(vArguments(0))
        Dim vVersion As New Version(vArguments(1))
        Dim vLien As String = If(vArguments.Length > 2, vArguments(2), "http://127.0.0.1:" & vPort & "/telechargement")
        Dim vEcoute As New TcpListener(IPAddress.Loopback, vPort)
        vEcoute.Start()
        Console.WriteLine("Serveur de mise à jour sur 127.0.0.1:" & vPort & ", version " & vVersion.ToString())
        Do
            Using vClient As TcpClient = vEcoute.AcceptTcpClient()
                Dim vFlux = vClient.GetStream()
                Dim vLecteur As New IO.StreamReader(vFlux)
                Dim vRequete As String = vLecteur.ReadLine()
                Console.WriteLine(vRequete)
                Do While vLecteur.ReadLine() <> ""
                Loop
                Dim vReponse As String = "A jour"
                Dim vDemandee As Version = Nothing
                ' La version demandée : ses chiffres et ses points, sans suffixe (1.2.0-beta donne 1.2.0)
                Dim vChiffres = Text.RegularExpressions.Regex.Match(vRequete, "vVersion=([0-9.]+)")
                If vChiffres.Success AndAlso Version.TryParse(vChiffres.Groups(1).Value.TrimEnd("."c), vDemandee) AndAlso vDemandee < vVersion Then
                    vReponse = "###OUT OF DATE### " & vLien
                End If
                Dim vOctets = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: " & vReponse.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & vReponse)
                vFlux.Write(vOctets, 0, vOctets.Length)
            End Using
        Loop
    End Sub

End Module
