''' <summary>
''' Tests the link, image and source grabbers by clicking their buttons, then checks the lists,
''' counts, source box and clipboard against the First page. Each test opens First in the shared
''' main window, then works on the grabber's default instance, so option and list state carries over
''' from test to test. Tests clear or set back what they depend on.
''' </summary>
Public Class GrabberTests

    ''' <summary>
    ''' The grabber is opened from the Tools menu, as a user opens it. The default instance it shows
    ''' is the one returned.
    ''' </summary>
    Private Shared Function OpenLinkGrabber() As frmLinkGrabber
        Open("first.html", First).mnuLinkGrabber.PerformClick()
        Return MyProject.Forms.frmLinkGrabber
    End Function

    <Fact>
    Public Sub LinkGrabberListsEachAnchorAndAppendsWhenNotClearing()
        Dim grabber As frmLinkGrabber = OpenLinkGrabber()
        grabber.rbAddress.Checked = True
        grabber.btnGrabLinks.PerformClick()
        ' Only anchors that have an href are listed. The name="top" anchor is left out, so there
        ' are 2 links, not 3.
        Assert.Equal({"<a href=""http://localhost/one"">Link one</a>", "<a href=""second.html"">Link two</a>"}, grabber.lstLinks.Items.Cast(Of String)())
        Assert.Equal("Link Count: 2", grabber.lblLinkCount.Text)
        grabber.chkClear.Checked = False
        ' With clearing off, a second grab appends the same two links: 2 + 2 = 4.
        grabber.btnGrabLinks.PerformClick()
        Assert.Equal("Link Count: 4", grabber.lblLinkCount.Text)
        ' Clearing is switched back on because later tests share this form.
        grabber.chkClear.Checked = True
    End Sub

    <Fact>
    Public Sub LinkGrabberListsTheLinkTextsInTextMode()
        Dim grabber As frmLinkGrabber = OpenLinkGrabber()
        grabber.rbText.Checked = True
        grabber.btnGrabLinks.PerformClick()
        Assert.Equal({"Link one", "Link two"}, grabber.lstLinks.Items.Cast(Of String)())
        Assert.Equal("Link Count: 2", grabber.lblLinkCount.Text)
    End Sub

    <Fact>
    Public Sub LinkGrabberCopiesOnlyTheSelectionAndNothingWhenThereIsNone()
        Dim grabber As frmLinkGrabber = OpenLinkGrabber()
        ' With an empty list, and later with Selection Only and nothing selected, Copy must leave
        ' the clipboard holding "kept".
        grabber.lstLinks.Items.Clear()
        Clipboard.SetText("kept")
        grabber.chkSelectionOnly.Checked = False
        grabber.btnCopy.PerformClick()
        grabber.rbText.Checked = True
        grabber.btnGrabLinks.PerformClick()
        grabber.chkSelectionOnly.Checked = True
        grabber.btnCopy.PerformClick()
        Assert.Equal("kept", Clipboard.GetText())
        ' Index 1 is "Link two". The copied text ends each item with a newline.
        grabber.lstLinks.SetSelected(1, True)
        grabber.btnCopy.PerformClick()
        Assert.Equal("Link two" & Environment.NewLine, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ImageGrabberListsEachImageTagAndClears()
        Open("first.html", First).mnuImageGrabber.PerformClick()
        Dim grabber As frmImageGrabber = MyProject.Forms.frmImageGrabber
        grabber.btnGrabImages.PerformClick()
        Assert.Equal({"<img src=""one.png"">", "<img src=""two.png"" alt=""two"">"}, grabber.lstImages.Items.Cast(Of String)())
        Assert.Equal("Image Link Count: 2", grabber.lblImageCount.Text)
        grabber.btnClear.PerformClick()
        Assert.Empty(grabber.lstImages.Items)
    End Sub

    <Fact>
    Public Sub SourceGrabberTakesTheCodeAllCodeAndText()
        Dim main As frmMain = Open("first.html", First)
        main.mnuSourceGrabber.PerformClick()
        Dim grabber As frmSourceGrabber = MyProject.Forms.frmSourceGrabber
        grabber.txtSource.Clear()
        grabber.chkSelectionOnly.Checked = False
        grabber.btnCopy.PerformClick()
        grabber.rbCode.Checked = True
        grabber.btnGrabSource.PerformClick()
        grabber.btnGrabSource.PerformClick()
        ' Grabbing in code mode appends to the box rather than replacing it, so two grabs give the
        ' page twice.
        Assert.Equal(First & First, grabber.txtSource.Text)
        grabber.rbAll.Checked = True
        grabber.btnGrabSource.PerformClick()
        ' In All mode the outer HTML of each element follows in document order: html (the whole
        ' page), then head, then title, then body.
        Assert.StartsWith(First & "<head><title>First page</title></head><title>First page</title><body>", grabber.txtSource.Text)
        grabber.rbText.Checked = True
        grabber.btnGrabSource.PerformClick()
        ' In text mode the title and body text run together with no separator between them.
        Assert.StartsWith("First pageHello world", grabber.txtSource.Text)
        grabber.btnCopy.PerformClick()
        Assert.Equal(grabber.txtSource.Text, Clipboard.GetText())
    End Sub
End Class
