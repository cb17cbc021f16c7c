' The tests share the program's default form instances, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens pages that the tests write in the main window, as a user does: the address box, then Go.
''' </summary>
Friend Module Pages
    Friend Const First As String = "<html><head><title>First page</title></head><body><p>Hello <b>world</b></p>" &
        "<a href=""http://localhost/one"">Link one</a> <a name=""top"">no link</a> <a href=""second.html"">Link two</a>" &
        "<img src=""one.png""><img src=""two.png"" alt=""two""></body></html>"
    Friend Const Second As String = "<html><head><title>Second page</title></head><body>Second</body></html>"

    Friend Function Open(ByVal name As String, ByVal html As String) As frmMain
        Dim page As String = Path.Combine(Path.GetTempPath(), name)
        File.WriteAllText(page, html)
        Return Go(page)
    End Function

    Friend Function Go(ByVal address As String) As frmMain
        MyProject.Forms.frmMain.Show()
        MyProject.Forms.frmMain.txtAddress.Text = address
        MyProject.Forms.frmMain.btnGo.PerformClick()
        Return MyProject.Forms.frmMain
    End Function
End Module
