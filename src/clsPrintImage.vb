Imports System.Drawing.Printing

Public Class clsPrintImage
    Private vPrintImage As Image
    Private vPrintEntete As String
    Public vPrintDocument As Drawing.Printing.PrintDocument


    ''' <summary>
    ''' The document and its handler are created once and reused by every print and preview call.
    ''' </summary>
    Sub New()
        vPrintDocument = New Drawing.Printing.PrintDocument
        AddHandler vPrintDocument.PrintPage, AddressOf vPrintDocument_PrintPage
    End Sub

    Private Sub vPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim vPolice As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        e.Graphics.DrawString(vPrintEntete, vPolice, Brushes.Black, 10, 10)
        vPolice.Dispose()
        With e.Graphics
            .DrawImage(vPrintImage, 10, 30)
        End With

        ' The output is always a single page; nothing continues onto a next page.
        e.HasMorePages = False
    End Sub

    Private Sub fnAdapterImage()
        'on redimentionne l'image pour qu'elle ne depasse pas le format
        'par défaut de la page
        'ne recharge  pas l'image "inutile" si elle ne depasse pas le format
        If vPrintImage.Width < fnTailleDocument.X And vPrintImage.Height < fnTailleDocument.Y Then Exit Sub

        Dim vEchelle As Double

        ' The aspect ratio is kept at the smaller of the two scales, so the image fits both the
        ' width and the height of the area. For example, 765x990 and a 1000x500 image give 0.765,
        ' so 765x382 (CInt rounds 382.5 to even); a 100x2000 image gives 0.495, so 50x990.
        vEchelle = Math.Min(fnTailleDocument.X / vPrintImage.Width, fnTailleDocument.Y / vPrintImage.Height)
        vPrintImage = vPrintImage.GetThumbnailImage(CInt(vPrintImage.Width * vEchelle), CInt(vPrintImage.Height * vEchelle), Nothing, IntPtr.Zero)

    End Sub

    Private Function fnTailleDocument() As PointF
        'donne la zone d'impression
        Dim vPage As Printing.PageSettings
        vPage = vPrintDocument.DefaultPageSettings


        ' The printable area is 90% of the page bounds, so 850x1100 gives 765x990.
        Return New PointF(vPage.Bounds.Width - (vPage.Bounds.Width * 0.1), _
                           vPage.Bounds.Height - (vPage.Bounds.Height * 0.1))

    End Function


    Public Sub fnConfigurer()
        Dim Dlg As New PageSetupDialog
        Dim vPage As New PageSettings
        Dlg.PageSettings = vPage
        If Dlg.ShowDialog() = DialogResult.OK Then vPrintDocument.DefaultPageSettings = vPage

    End Sub


    Public Sub fnImprimerImage(ByVal vfnImage As Bitmap, ByVal vfnEntete As String)
        'imprime une image à la fenetre active
        ' A failure (no printer, no image) is reported to the user.
        On Error GoTo ErreurImpression

        Dim vDialogue As New PrintDialog

        vDialogue.Document = vPrintDocument
        Dim Reponse As DialogResult = vDialogue.ShowDialog
        ' The image is stored and scaled only after OK, so the scaling uses the settings chosen in
        ' the dialog.
        If Reponse = Windows.Forms.DialogResult.OK Then
            vPrintImage = vfnImage
            vPrintEntete = vfnEntete
            fnAdapterImage()
            vPrintDocument.Print()
        End If
        Exit Sub
ErreurImpression:
        MessageBox.Show("L'impression a échoué :" & vbLf & Err.Description, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub


    Public Sub fnApercu(ByVal vfnImage As Bitmap, _
                        ByVal vfnEntete As String)
        On Error GoTo ErreurApercu
        Dim Dlg As New PrintPreviewDialog


        Dlg.ShowIcon = False

        Dlg.Document = vPrintDocument
        vPrintImage = vfnImage
        vPrintEntete = vfnEntete
        fnAdapterImage()
        ' The preview swaps in its own print controller only over a plain one, so the document is
        ' given a plain one (a print leaves the printer's); the previous one is put back so that a
        ' later print still reaches the printer.
        Dim vControleur As PrintController = vPrintDocument.PrintController
        vPrintDocument.PrintController = New StandardPrintController
        Dlg.ShowDialog()
        vPrintDocument.PrintController = vControleur
        Dlg.Dispose()
        Exit Sub
ErreurApercu:
        MessageBox.Show("L'aperçu a échoué :" & vbLf & Err.Description, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub


End Class
