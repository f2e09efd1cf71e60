' Astuces des règles (fRegleH, fRegleV)
Public Class fAstuces3
    Inherits fAstuces1

    ''' <summary>
    ''' Only Label1's text differs from fAstuces1: the ruler tips replace it.
    ''' </summary>
    Public Sub New()
        Label1.Text = "Faites glisser la règle pour la déplacer : le trait rouge suit le pointeur et donne sa distance au bord de la règle." & vbCrLf & vbCrLf & "Echap ferme la règle."
    End Sub

End Class
