''' <summary>
''' Lists the outer HTML of each image in the main form's browser document, replacing earlier
''' entries and showing the count; the clear button empties the list but leaves the count label as
''' it was.
''' </summary>
Public Class frmImageGrabber
    Private Sub btnGrabImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabImages.Click
        'variables
        Dim imageIndex As Integer = 0
        Dim imageCount As Integer = 0
        imageCount = frmMain.wb.Document.Images.Count

        lstImages.Items.Clear()

        lblImageCount.Text = "Image Link Count: " & imageCount.ToString

        For imageIndex = 0 To imageCount - 1
            lstImages.Items.Add(frmMain.wb.Document.Images.Item(imageIndex).OuterHtml)
        Next

        imageIndex = 0
        imageCount = 0
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        lstImages.Items.Clear()
    End Sub
End Class
