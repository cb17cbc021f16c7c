Public Class frmImageGrabber
    ''' <summary>
    ''' Each entry is the image tag's full outer HTML, not only its source address.
    ''' </summary>
    Private Sub btnGrabImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabImages.Click
        'variables
        Dim toDimage As Integer = 0
        Dim toDCount As Integer = 0
        toDCount = frmMain.wb.Document.Images.Count

        lstImages.Items.Clear()

        ' The label shows the page's image count, set before the list is filled.
        lblImageCount.Text = "Image Link Count: " & toDCount.ToString

        For toDimage = 0 To toDCount - 1
            lstImages.Items.Add(frmMain.wb.Document.Images.Item(toDimage).OuterHtml)
        Next

        toDimage = 0
        toDCount = 0
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        lstImages.Items.Clear()
    End Sub
End Class
