''' <summary>
''' Renders a web page to a bitmap. fnCapturerPage stores the URL in a field, runs CreateImage on a
''' separate STA thread as the WebBrowser control requires, and blocks on Join until that thread
''' ends. CreateImage navigates and pumps messages while WebBrowser_DocumentCompleted sizes the
''' browser and draws it into vImage, which fnCapturerPage then returns.
''' </summary>
Public Class clsWebToImage

    Private vAdresseURL As String
    Private vImage As Bitmap

    Function fnCapturerPage(ByVal vfnURL As String) As Bitmap
        vAdresseURL = vfnURL
        Dim vThread As New System.Threading.Thread(AddressOf CreateImage)
        vThread.SetApartmentState(System.Threading.ApartmentState.STA)
        vThread.Start()
        vThread.Join()
        Return vImage
    End Function

    Private Sub CreateImage()
        Dim vWebBrowser As New WebBrowser
        vWebBrowser.ScrollBarsEnabled = False
        vWebBrowser.Navigate(vAdresseURL)
        AddHandler vWebBrowser.DocumentCompleted, New WebBrowserDocumentCompletedEventHandler( _
           AddressOf WebBrowser_DocumentCompleted)
        ' DocumentCompleted is raised only while messages are pumped here, so the handler added
        ' after Navigate still receives it.
        While vWebBrowser.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While
        ' If the page text contains errorCodeAlign, the recursive call captures about:blank with a
        ' new browser, and that image replaces this one in vImage.
        If InStr(vWebBrowser.DocumentText, "errorCodeAlign") > 1 Then
            vAdresseURL = "about:blank"
            CreateImage()
        End If
        vWebBrowser.Dispose()
    End Sub

    Private Sub WebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        Dim vWebBrowser As WebBrowser = CType(sender, WebBrowser)
        Dim vW As Integer = fnLireINI(vFichierConfig, "WEB", "Largeur")
        Dim vH As Integer = fnLireINI(vFichierConfig, "WEB", "Hauteur")
        Dim vDocW As Integer = vWebBrowser.Document.Body.ScrollRectangle.Width
        Dim vDocH As Integer = vWebBrowser.Document.Body.ScrollRectangle.Height
        ' With Largeur 1024 and Hauteur 768, an 800x600 page is drawn at 1024x768. A 1200x600 page
        ' stays 1200x600, because the height is raised only when the width was.
        If vDocW < vW Then
            vDocW = vW
            If vDocH < vH Then
                vDocH = vH
            End If
        End If
        With vWebBrowser
            .ClientSize = New Size(vDocW, vDocH)
            .ScrollBarsEnabled = False
            vImage = New Bitmap(vDocW, vDocH)
            vWebBrowser.BringToFront()
            vWebBrowser.DrawToBitmap(vImage, vWebBrowser.Bounds)
        End With
    End Sub

End Class
