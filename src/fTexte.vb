Public Class fTexte

    ' Fermée sans valider ni annuler depuis le ruban : l'insertion est abandonnée
    Private Sub fTexte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        fMain.RibbonGroup5.Enabled = False
    End Sub

End Class
