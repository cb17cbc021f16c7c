Imports System.Text

Public Class frmLinkGrabber

    'Used to grab the links from the current open page

    Private Sub btnGrabLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabLinks.Click
        Dim NumLinks As Integer = frmMain.wb.Document.Links.Count

        ' When unchecked, new links are appended to the existing entries, so the count label
        ' covers the whole list, not only this page.
        If chkClear.Checked = True Then
            lstLinks.Items.Clear()
            lblLinkCount.Text = "Link Count: 0"
        End If

        If rbAddress.Checked = True Then
            For grabLink As Integer = 0 To NumLinks - 1
                ' Each entry is the anchor's full outer HTML.
                lstLinks.Items.Add(frmMain.wb.Document.Links(grabLink).OuterHtml)
                lblLinkCount.Text = "Link Count: " & lstLinks.Items.Count.ToString
            Next
        ElseIf rbText.Checked = True Then
            For grabLink As Integer = 0 To NumLinks - 1
                ' Each entry is the link's text.
                lstLinks.Items.Add(frmMain.wb.Document.Links(grabLink).InnerText)
                lblLinkCount.Text = "Link Count: " & lstLinks.Items.Count.ToString
            Next
        End If

    End Sub

    ''' <summary>
    ''' Each copied entry ends with a line break, and the result replaces the clipboard's text;
    ''' with nothing to copy, the clipboard is left as it is.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim copyLinks As StringBuilder = New StringBuilder()
        Dim copyLink As Integer = 0
        Dim NumLink As Integer

        If chkSelectionOnly.Checked = True Then
            NumLink = lstLinks.SelectedItems.Count
            For copyLink = 0 To NumLink - 1
                copyLinks.AppendLine(lstLinks.SelectedItems.Item(copyLink).ToString)
            Next
            If copyLinks.Length > 0 Then Clipboard.SetText(copyLinks.ToString)
            copyLink = 0 'reset the counter
            NumLink = 0 'reset the counter display
            copyLinks = Nothing 'empty the stringbuilder object
        Else
            ' This is the last index, so the loop is inclusive; an empty list gives -1 and the
            ' loop body never runs.
            NumLink = lstLinks.Items.Count - 1
            For copyLink = 0 To NumLink
                copyLinks.AppendLine(lstLinks.Items.Item(copyLink).ToString)
            Next
            If copyLinks.Length > 0 Then Clipboard.SetText(copyLinks.ToString)
            copyLink = 0
            NumLink = 0
            copyLinks = Nothing
        End If

    End Sub
End Class
