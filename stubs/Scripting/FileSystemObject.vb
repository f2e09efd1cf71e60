' Remplaçant de l'objet COM Scripting.FileSystemObject (pas de COM ici) : une classe du programme
' portant ce ProgId, que CreateObject fabrique, avec les seuls membres que modLiveUpdate appelle,
' sur le vrai fichier.
<Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    ' vfnMode : 1 lecture, 2 écriture ; vfnCreer crée le fichier manquant
    Public Function OpenTextFile(ByVal vfnChemin As String, ByVal vfnMode As Integer, ByVal vfnCreer As Boolean) As TextStream
        If vfnCreer AndAlso Not IO.File.Exists(vfnChemin) Then IO.File.WriteAllText(vfnChemin, "")
        Return New TextStream(vfnChemin, vfnMode)
    End Function

    Public Class TextStream

        Private vChemin As String
        Private vEcriture As IO.StreamWriter

        Friend Sub New(ByVal vfnChemin As String, ByVal vfnMode As Integer)
            vChemin = vfnChemin
            If vfnMode = 2 Then vEcriture = New IO.StreamWriter(vfnChemin, False)
        End Sub

        Public Sub WriteLine(ByVal vfnTexte As Object)
            vEcriture.WriteLine(vfnTexte)
        End Sub

        Public Function ReadAll() As String
            Return IO.File.ReadAllText(vChemin)
        End Function

        Public Sub Close()
            If vEcriture IsNot Nothing Then vEcriture.Close()
        End Sub

    End Class

End Class
