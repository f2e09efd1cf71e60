' Aide des tests : tout ce qui touche aux fenêtres passe par un seul fil, comme dans le programme,
' avec un Config.ini de test dans un dossier temporaire.
Imports System.Collections.Concurrent
Imports System.Threading

Public Module Outils

    Private ReadOnly vTravaux As New BlockingCollection(Of Action)
    Private vFil As Thread
    Public ReadOnly vDossierTest As String = IO.Path.Combine(IO.Path.GetTempPath(), "snapexpress-tests")

    ' Exécute vfnTravail sur le fil des fenêtres et rend son exception s'il en lève une
    Public Sub fnUI(ByVal vfnTravail As Action)
        If vFil Is Nothing Then
            vFil = New Thread(Sub()
                                  For Each vTravail In vTravaux.GetConsumingEnumerable()
                                      vTravail()
                                  Next
                              End Sub) With {.IsBackground = True}
            vFil.SetApartmentState(ApartmentState.STA)
            vFil.Start()
        End If
        Dim vErreur As Exception = Nothing
        Dim vFini As New ManualResetEventSlim
        vTravaux.Add(Sub()
                         Try
                             vfnTravail()
                         Catch vEx As Exception
                             vErreur = vEx
                         End Try
                         vFini.Set()
                     End Sub)
        vFini.Wait()
        If vErreur IsNot Nothing Then Throw New Exception(vErreur.ToString())
    End Sub

    ' Laisse tourner les minuteries et les messages jusqu'à vfnFin, au plus vfnSecondes
    Public Function fnAttendre(ByVal vfnFin As Func(Of Boolean), Optional ByVal vfnSecondes As Double = 10) As Boolean
        Dim vLimite = Date.Now.AddSeconds(vfnSecondes)
        Do Until vfnFin()
            If Date.Now > vLimite Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ' Appelle un membre non public (procédure ou propriété) du programme ou de Windows Forms
    Public Function fnAppeler(ByVal vfnObjet As Object, ByVal vfnNom As String, ParamArray ByVal vfnArguments() As Object) As Object
        Const vAcces = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Dim vType As Type = vfnObjet.GetType()
        Do
            Dim vMethode = vType.GetMethods(vAcces).FirstOrDefault(Function(m) m.Name = vfnNom AndAlso m.GetParameters().Length = vfnArguments.Length)
            If vMethode IsNot Nothing Then Return vMethode.Invoke(vfnObjet, vfnArguments)
            Dim vPropriete = vType.GetProperty(vfnNom, vAcces)
            If vPropriete IsNot Nothing Then Return vPropriete.GetValue(vfnObjet)
            vType = vType.BaseType
        Loop
    End Function

    ' Un Config.ini neuf, copié de celui du programme, avec les valeurs données (section|clé)
    Public Sub fnConfig(ParamArray ByVal vfnValeurs() As String)
        IO.Directory.CreateDirectory(vDossierTest)
        vFichierConfig = IO.Path.Combine(vDossierTest, "Config.ini")
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(fMain).Assembly.Location), "Config.ini"), vFichierConfig, True)
        For Each vValeur In {"Config|Astuces|False", "Config|Delai|1"}.Concat(vfnValeurs)
            Dim vParties = vValeur.Split("|"c)
            fnEcrireINI(vFichierConfig, vParties(0), vParties(1), vParties(2))
        Next
    End Sub

End Module
