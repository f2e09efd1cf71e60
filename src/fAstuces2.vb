' Astuces de la capture d'objet (fCapturerObjet)
Public Class fAstuces2
    Inherits fAstuces1

    Public Sub New()
        Label1.Text = "Placez le pointeur sur la fenêtre ou l'objet à capturer : il est encadré. Cliquez pour le capturer." & vbCrLf & vbCrLf & "Echap annule la capture."
    End Sub

End Class
