' Remplaçant du serveur de mise à jour (introuvable ici), que le programme joint par le réglage
' http_proxy : LiveUpdate.exe PORT VERSION CERTIFICAT [LIEN] écoute sur 127.0.0.1:PORT et répond
' "###OUT OF DATE### LIEN" quand la vVersion demandée est plus ancienne que VERSION, sinon une
' ligne sans ce marqueur. Il ne répond qu'en https : la demande arrive par CONNECT, et la suite est
' chiffrée avec le certificat (fichier PFX sans mot de passe) au nom du serveur.
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates

Module modServeur

    Sub Main(ByVal vArguments As String())
        Dim vPort As Integer = CInt(vArguments(0))
        Dim vVersion As New Version(vArguments(1))
        Dim vCertificat As New X509Certificate2(vArguments(2), "")
        Dim vLien As String = If(vArguments.Length > 3, vArguments(3), "http://127.0.0.1:" & vPort & "/telechargement")
        Dim vEcoute As New TcpListener(IPAddress.Loopback, vPort)
        vEcoute.Start()
        Console.WriteLine("Serveur de mise à jour sur 127.0.0.1:" & vPort & ", version " & vVersion.ToString())
        Do
            Using vClient As TcpClient = vEcoute.AcceptTcpClient()
                Dim vFlux As IO.Stream = vClient.GetStream()
                Dim vRequete As String = fnLireDemande(vFlux)
                If vRequete.StartsWith("CONNECT ") Then
                    Dim vEtabli = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                    vFlux.Write(vEtabli, 0, vEtabli.Length)
                    Dim vChiffre As New Security.SslStream(vFlux)
                    vChiffre.AuthenticateAsServer(vCertificat)
                    vFlux = vChiffre
                    vRequete = fnLireDemande(vFlux)
                End If
                Dim vReponse As String = "A jour"
                Dim vDemandee As Version = Nothing
                ' La version demandée : ses chiffres et ses points, sans suffixe (1.2.0-beta donne 1.2.0)
                Dim vChiffres = Text.RegularExpressions.Regex.Match(vRequete, "vVersion=([0-9.]+)")
                If TypeOf vFlux Is Security.SslStream AndAlso vChiffres.Success AndAlso Version.TryParse(vChiffres.Groups(1).Value.TrimEnd("."c), vDemandee) AndAlso vDemandee < vVersion Then
                    vReponse = "###OUT OF DATE### " & vLien
                End If
                Dim vOctets = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: " & vReponse.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & vReponse)
                vFlux.Write(vOctets, 0, vOctets.Length)
            End Using
        Loop
    End Sub

    ' La ligne de la demande, notée, après laquelle les en-têtes sont passés
    Private Function fnLireDemande(ByVal vfnFlux As IO.Stream) As String
        Dim vLecteur As New IO.StreamReader(vfnFlux)
        Dim vRequete As String = vLecteur.ReadLine()
        Console.WriteLine(vRequete)
        Do While vLecteur.ReadLine() <> ""
        Loop
        Return vRequete
    End Function

End Module
