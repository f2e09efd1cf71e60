Public Class fCapturerWeb

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' La page entière devient la capture, montrée, comptée et enregistrée comme les autres
        Me.Cursor = Cursors.WaitCursor
        vCaptureImage = New clsWebToImage().fnCapturerPage(TextBox1.Text)
        Me.Close()
        fnTerminerCapture()
    End Sub

End Class
