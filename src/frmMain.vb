''' <summary>
''' The browser window: the page in wb, the toolbar, and the Favourites and Tools menus.
''' The grabbers read the open page through this form's default instance.
''' </summary>
Public Class frmMain

    'Holds the saved favourites; a new one is added to it and the whole list is saved
    Private theFavourites As Favourite

    ''' <summary>
    ''' Whatever DoLoadFavourites gives is kept for the whole session. When it gives Nothing, an
    ''' empty Favourite takes its place, so mnuAddFavourite_Click has a list to add to. Each loaded
    ''' entry then gets its own menu item.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        theFavourites = Favourite.DoLoadFavourites()
        If theFavourites Is Nothing Then
            theFavourites = New Favourite()
        End If
        For Each fav As Favourite In theFavourites.TheFavouriteCollection
            AddFavouriteItem(fav)
        Next
    End Sub

    ''' <summary>
    ''' The item shows the description but keeps the whole Favourite in Tag, so mnuFavourite_Click
    ''' can navigate to the URL. New items go after those already in the menu.
    ''' </summary>
    Private Sub AddFavouriteItem(ByVal fav As Favourite)
        Dim item As ToolStripMenuItem = New ToolStripMenuItem(fav.TheUrlDescription)
        item.Tag = fav
        AddHandler item.Click, AddressOf mnuFavourite_Click
        mnuFavourites.DropDownItems.Add(item)
    End Sub

    Private Sub mnuFavourite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The sender must be an item built by AddFavouriteItem, because the casts fail for any
        ' other sender or any other Tag.
        wb.Navigate(CType(CType(sender, ToolStripMenuItem).Tag, Favourite).TheURL)
    End Sub

    ''' <summary>
    ''' The description is the open page's title and the URL is its current address. The item is
    ''' added to the menu even when saving fails.
    ''' </summary>
    Private Sub mnuAddFavourite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFavourite.Click
        Dim fav As Favourite = New Favourite(wb.Document.Title, wb.Url.ToString)
        theFavourites.DoAddFavourite(fav)
        ' DoSaveFavourites writes the whole list, not only the new entry.
        If theFavourites.DoSaveFavourites() = False Then
            MessageBox.Show("The favourites could not be saved.", "NETflow")
        End If
        AddFavouriteItem(fav)
    End Sub

    'The title is read from wb.Document: Mono's wb.DocumentTitle stays empty until that is read
    Private Sub wb_DocumentCompleted(ByVal sender As System.Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
        ' This runs after every load, including Back, Forward and favourites, so the address box
        ' and caption show the page actually open, not the text that was typed.
        txtAddress.Text = wb.Url.ToString
        Me.Text = wb.Document.Title
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        wb.GoBack()
    End Sub

    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        wb.GoForward()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        wb.Refresh()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        wb.Stop()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        wb.GoSearch()
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        wb.Navigate(txtAddress.Text)
    End Sub

    Private Sub txtAddress_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles txtAddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter goes through the Go button's handler, so both paths navigate the same
            ' way.
            btnGo.PerformClick()
        End If
    End Sub

    Private Sub mnuLinkGrabber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLinkGrabber.Click
        ' The default instance is shown, so repeated clicks reuse one grabber window.
        frmLinkGrabber.Show()
    End Sub

    Private Sub mnuImageGrabber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImageGrabber.Click
        frmImageGrabber.Show()
    End Sub

    Private Sub mnuSourceGrabber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSourceGrabber.Click
        frmSourceGrabber.Show()
    End Sub
End Class
