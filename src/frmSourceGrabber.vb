' Fills txtSource with markup or text read from frmMain.wb, then lets the user save that text to a
' file or copy it to the clipboard. The save and copy handlers use whatever txtSource holds at
' that moment, so they act on the last grab plus any edits made since.
#Region " Imports "

Imports System.IO
Imports System.Text

#End Region

''' <summary>
''' A class to retrieve Internet Explorer's document source and view and save it on-screen.
''' </summary>
Public Class frmSourceGrabber

    Private Sub btnGrabSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabSource.Click
        Dim intCount As Integer
        Dim count As Integer
        Dim strSource As New StringBuilder
        If rbCode.Checked Then
            ' AppendText adds to the existing text, so repeated grabs in this mode pile up, while
            ' the other two modes replace the text.
            Me.txtSource.AppendText(frmMain.wb.DocumentText)
        ElseIf rbAll.Checked Then
            intCount = frmMain.wb.Document.All.Count
            ' Each element's OuterHtml already contains its children, so nested markup appears
            ' again for every descendant in Document.All.
            For count = 0 To intCount - 1
                strSource.Append(frmMain.wb.Document.All(count).OuterHtml)
            Next
            Me.txtSource.Text = strSource.ToString
        Else
            intCount = frmMain.wb.Document.All.Count
            For count = 0 To 1
                strSource.Append(frmMain.wb.Document.All(count).OuterText)
            Next
            Me.txtSource.Text = strSource.ToString
        End If
        strSource = Nothing
        intCount = Nothing
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim fsvSource As New SaveFileDialog
        fsvSource.Filter = "HTML Files (*.htm, *.html)|*.htm;*.html|Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If fsvSource.ShowDialog() = DialogResult.OK Then
            ' False makes the writer overwrite an existing file instead of appending.
            Dim src As New StreamWriter(fsvSource.FileName, False)
            src.Write(Me.txtSource.Text)
            src.Flush()
            src.Close()
            src = Nothing
        End If
        fsvSource.Dispose()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        If chkSelectionOnly.Checked Then
            Me.txtSource.Copy()
        Else
            ' SetText throws on empty text, so an empty box leaves the clipboard as it is.
            If Me.txtSource.TextLength > 0 Then Clipboard.SetText(Me.txtSource.Text, TextDataFormat.Text)
        End If
    End Sub

End Class
