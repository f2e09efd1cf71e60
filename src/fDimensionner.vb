''' <summary>
''' Resizes the image shown in fMain_sub: it opens on the current width and height, and confirming
''' keeps the old image for undo before resizing.
''' </summary>
Public Class fDimensionner

    Private Sub fDimensionner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' La taille actuelle de l'image
        NumericLargeur.Value = fMain_sub.Picture1.Image.Width
        NumericHauteur.Value = fMain_sub.Picture1.Image.Height
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' L'image d'avant est gardée pour Annuler
        fMain_sub.fnConserver()
        fnRedimensionnerImage(fMain_sub.Picture1, NumericLargeur.Value, NumericHauteur.Value)
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
