' Checks a server for a newer version at most once every five hours per log ID. A marker file
' named after the ID, in the user's application data folder, holds the time of the last check.
' Once that file is five or more hours old, it is deleted and the server's reply is fetched.
' fnLireReponse reads the reply back; if it starts with the out-of-date marker, the link that
' follows can be opened before the program ends.
Imports Microsoft.VisualBasic.FileIO.FileSystem

Module modLiveUpdate

    Private vLiveUpdateDossier As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PELVONOR Concept\"
    Public Declare Function ShellExecuteA Lib "shell32.dll" (ByVal hWnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As IntPtr

    Public Sub fnLiveUpdate(ByVal vfnLogID As Long)
        ' Any failure, such as a failed download, moves on to the next statement, so the check
        ' ends quietly without a message.
        On Error Resume Next

        If IO.Directory.Exists(vLiveUpdateDossier) = False Then
            IO.Directory.CreateDirectory(vLiveUpdateDossier)
        End If

        If IO.File.Exists(vLiveUpdateDossier & "LiveUpdate-" & vfnLogID) = False Then
            Dim vObjFiles = CreateObject("Scripting.FileSystemObject")
            Dim vFichier = vObjFiles.OpenTextFile(vLiveUpdateDossier & "LiveUpdate-" & vfnLogID, 2, True)
            vFichier.Writeline(Now)
            vFichier.close
        End If

        ' FileDateTime gives the marker's last write time. A marker created just now gives 0 and
        ' ends the call, so the first server check comes on a later call.
        Dim vDiff = DateDiff(DateInterval.Hour, FileDateTime(vLiveUpdateDossier & "LiveUpdate-" & vfnLogID), Now)

        If vDiff < 5 Then 'Nb heures
            Exit Sub
        End If

        ' Deleting the marker restarts the five-hour wait, because the next call writes a new one
        ' stamped with Now.
        IO.File.Delete(vLiveUpdateDossier & "LiveUpdate-" & vfnLogID)

        Dim vCheminFichierTemp As String = IO.Path.GetTempFileName
        ' No progress UI, a 30000 ms (30 s) timeout, and the temp file is overwritten. The reply
        ' comes over https, so the link in it is the server's own.
        My.Computer.Network.DownloadFile("https://www.galrimex.com/live_update.php?vID=" & vfnLogID & "&vVersion=" & Application.ProductVersion, vCheminFichierTemp, Nothing, Nothing, False, 30000, True, FileIO.UICancelOption.ThrowException)
        Dim vLiveUpdate = fnLireReponse(vCheminFichierTemp)

        If Mid(vLiveUpdate, 1, 17) = "###OUT OF DATE###" Then 'Version plus à jour
            If MessageBox.Show("Une nouvelle version de " & UCase(Application.ProductName) & " est disponible !" & vbLf & vbLf & "Souhaitez-vous télécharger la mise à jour du logiciel ?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, _
              MessageBoxOptions.DefaultDesktopOnly) = DialogResult.Yes Then
                ' The link is the text after the 17-character marker. Only an absolute http or
                ' https address is opened, and End then stops the program at once.
                Dim vLien As String = Mid(vLiveUpdate, 18).Trim()
                Dim vUriLien As Uri = Nothing
                If Uri.TryCreate(vLien, UriKind.Absolute, vUriLien) AndAlso _
                  (vUriLien.Scheme = Uri.UriSchemeHttp OrElse vUriLien.Scheme = Uri.UriSchemeHttps) Then
                    ShellExecuteA(Nothing, "open", vUriLien.AbsoluteUri, "", "", 3)
                    End
                End If
            End If
        End If

    End Sub

    Private Function fnLireReponse(ByVal vfnChemin As String) As String
        On Error Resume Next
        Dim vObjFiles = CreateObject("Scripting.FileSystemObject")
        ' Mode 1 opens the file for reading. The temp file is deleted once read, and on an error
        ' the returned text stays empty.
        Dim vFichier = vObjFiles.OpenTextFile(vfnChemin, 1, True)
        Dim vTxt = vFichier.ReadAll
        vFichier.close
        IO.File.Delete(vfnChemin)
        Return vTxt
    End Function

End Module
