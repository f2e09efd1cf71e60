Module modINI

    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias _
    "WritePrivateProfileStringA" (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) _
    As Long
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias _
    "GetPrivateProfileStringA" (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, ByVal lpDefault As String, _
    ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As _
    Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Used both as the StringBuilder capacity and as nSize, so the two always match. Longer values
    ''' come back cut.
    ''' </summary>
    Private Const MAX_ENTRY As Integer = 32768
    ' Vous pouvez changer cette valeur
    ' pour faire pointer la variable "vFichierConfig" sur un autre fichier de conf
    Public vFichierConfig As String = Application.StartupPath & "\Config.ini"

    Private Declare Function GetPrivateProfileSectionNames Lib "kernel32.dll" _
    Alias "GetPrivateProfileSectionNamesA" _
    (ByVal lpszReturnBuffer() As Byte, ByVal nSize As Integer, _
    ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' A missing file, section or key returns "" because valNull is passed as the default. Any
    ''' exception from the call also returns "". Callers testing for "True" or "False" therefore see
    ''' neither.
    ''' </summary>
    Public Function fnLireINI(ByVal vfnFichier As String, _
   ByVal vfnEntete As String, ByVal vfnVariable As String) As String
        ' Lit une valeur dans un INI
        ' arguments : vfnFichier : nom du fichier INI
        '               vfnEntete : Entête
        '               vfnVariable : nom de la variable
        ' retour : chaîne de caractère ayant pour valeur :
        '           contenu de la variable, ou une chaîne vide si l'entête n'existe pas,
        '           ou si la variable n'existe pas

        Dim vValRetour As String
        Dim valNull As String = ""
        Dim LpRetour As New System.Text.StringBuilder(MAX_ENTRY)
        Try
            GetPrivateProfileString(vfnEntete, _
                vfnVariable, valNull, LpRetour, MAX_ENTRY, vfnFichier)
            vValRetour = LpRetour.ToString
        Catch
            vValRetour = valNull
        End Try
        Return vValRetour
    End Function

    Public Sub fnEcrireINI(ByVal vfnFichier As String, ByVal vfnEntete As String, _
           ByVal vfnVariable As String, ByVal vfnValeur As String)
        ' écrit une valeur dans un INI
        ' arguments : vfnFichier : fichier INI
        ' vfnEntete : Entête
        ' vfnVariable : nom de la variable à modifier ou ajouter
        ' vfnValeur  : valeur à écrire
        WritePrivateProfileString(vfnEntete, vfnVariable, vfnValeur, vfnFichier)
    End Sub
End Module
