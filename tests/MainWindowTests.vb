''' <summary>
''' Tests the main window through its controls: the address and caption after navigation, the page
''' shown for an address that cannot be opened, Back and Forward, and favourites loaded at start,
''' added and saved. Setting the default frmMain to Nothing makes the next access build a new
''' window, which runs frmMain_Load again and starts with a fresh history.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' The tests write or delete this file to control what frmMain_Load finds.
    ''' </summary>
    Private ReadOnly savedFile As String = Path.Combine(Application.StartupPath, "theFavouritesSaved.xml")

    <Fact>
    Public Sub GoOpensThePageAndTheAddressAndTitleFollow()
        Dim main As frmMain = Open("first.html", First)
        Assert.Equal(New Uri(Path.Combine(Path.GetTempPath(), "first.html")).AbsoluteUri, main.txtAddress.Text)
        Assert.Equal("First page", main.Text)
    End Sub

    <Fact>
    Public Sub AnAddressThatCannotBeOpenedShowsAPageSayingWhy()
        Dim missing As String = Path.Combine(Path.GetTempPath(), "missing.html")
        Dim main As frmMain = Go(missing)
        ' The failure page's title is "Cannot open " followed by the address, and its body holds
        ' the error message, which names the file.
        Assert.Equal("Cannot open " & New Uri(missing).AbsoluteUri, main.Text)
        Assert.Contains("missing.html", main.wb.Document.Body.InnerText)
    End Sub

    <Fact>
    Public Sub BackAndForwardReturnToEachPage()
        Open("first.html", First)
        Dim main As frmMain = Open("second.html", Second)
        main.btnBack.PerformClick()
        Assert.Equal("First page", main.Text)
        Assert.EndsWith("first.html", main.txtAddress.Text)
        main.btnForward.PerformClick()
        Assert.Equal("Second page", main.Text)
        Assert.EndsWith("second.html", main.txtAddress.Text)
    End Sub

    <Fact>
    Public Sub BackAndForwardWithNoPageThereLeaveTheOpenPageToTheGrabbers()
        ' A new window means First is the only page in the history, so Back and Forward have
        ' nowhere to go. The open page must still be readable afterwards.
        MyProject.Forms.frmMain = Nothing
        Dim main As frmMain = Open("first.html", First)
        main.btnBack.PerformClick()
        Assert.Equal("First page", main.wb.Document.Title)
        main.btnForward.PerformClick()
        Assert.Equal(2, main.wb.Document.Links.Count)
    End Sub

    <Fact>
    Public Sub SavedFavouritesFillTheMenuAtStartAndOpenTheirPage()
        Dim saved As New Favourite()
        saved.DoAddFavourite(New Favourite("Saved page", Path.Combine(Path.GetTempPath(), "second.html")))
        Assert.True(saved.DoSaveFavourites())
        MyProject.Forms.frmMain = Nothing
        MyProject.Forms.frmMain.Show()
        ' The saved favourite comes after the menu's first item, at index 1.
        Dim item As ToolStripItem = MyProject.Forms.frmMain.mnuFavourites.DropDownItems(1)
        Assert.Equal("Saved page", item.Text)
        item.PerformClick()
        Assert.Equal("Second page", MyProject.Forms.frmMain.Text)
    End Sub

    <Fact>
    Public Sub AnUnreadableFavouritesFileLeavesTheMenuEmptyAndIsSavedOver()
        File.WriteAllText(savedFile, "not xml")
        MyProject.Forms.frmMain = Nothing
        MyProject.Forms.frmMain.Show()
        ' Nothing was loaded from the unreadable file, so only the menu's own first item remains.
        Assert.Equal(1, MyProject.Forms.frmMain.mnuFavourites.DropDownItems.Count)
        Assert.True(New Favourite().DoSaveFavourites())
    End Sub

    <Fact>
    Public Sub AddToFavouritesSavesTheOpenPage()
        File.Delete(savedFile)
        MyProject.Forms.frmMain = Nothing
        Dim main As frmMain = Open("first.html", First)
        main.mnuAddFavourite.PerformClick()
        ' The file is deleted first, so the page just added is the only saved favourite.
        Dim saved As Favourite = Favourite.DoLoadFavourites().TheFavouriteCollection.Single()
        Assert.Equal("First page", saved.TheUrlDescription)
        Assert.Equal(main.txtAddress.Text, saved.TheURL)
        Assert.Equal("First page", main.mnuFavourites.DropDownItems(1).Text)
    End Sub
End Class
