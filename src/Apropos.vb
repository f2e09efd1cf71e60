Public Class Apropos

    Private Sub Apropos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = Application.ProductName & " " & Application.ProductVersion
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Ouverte sans ShowDialog : le bouton la ferme lui-même
        Me.Close()
    End Sub

End Class
