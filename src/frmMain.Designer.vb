<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msMain = New System.Windows.Forms.MenuStrip
        Me.mnuFavourites = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddFavourite = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLinkGrabber = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImageGrabber = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSourceGrabber = New System.Windows.Forms.ToolStripMenuItem
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.btnBack = New System.Windows.Forms.ToolStripButton
        Me.btnForward = New System.Windows.Forms.ToolStripButton
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnStop = New System.Windows.Forms.ToolStripButton
        Me.btnSearch = New System.Windows.Forms.ToolStripButton
        Me.txtAddress = New System.Windows.Forms.ToolStripTextBox
        Me.btnGo = New System.Windows.Forms.ToolStripButton
        Me.wb = New System.Windows.Forms.WebBrowser
        Me.msMain.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMain
        '
        Me.msMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFavourites, Me.mnuTools})
        Me.msMain.Name = "msMain"
        '
        'mnuFavourites
        '
        Me.mnuFavourites.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddFavourite})
        Me.mnuFavourites.Name = "mnuFavourites"
        Me.mnuFavourites.Text = "Favourites"
        '
        'mnuAddFavourite
        '
        Me.mnuAddFavourite.Name = "mnuAddFavourite"
        Me.mnuAddFavourite.Text = "Add to Favourites"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLinkGrabber, Me.mnuImageGrabber, Me.mnuSourceGrabber})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Text = "Tools"
        '
        'mnuLinkGrabber
        '
        Me.mnuLinkGrabber.Name = "mnuLinkGrabber"
        Me.mnuLinkGrabber.Text = "Link Grabber"
        '
        'mnuImageGrabber
        '
        Me.mnuImageGrabber.Name = "mnuImageGrabber"
        Me.mnuImageGrabber.Text = "Image Grabber"
        '
        'mnuSourceGrabber
        '
        Me.mnuSourceGrabber.Name = "mnuSourceGrabber"
        Me.mnuSourceGrabber.Text = "Source Grabber"
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBack, Me.btnForward, Me.btnRefresh, Me.btnStop, Me.btnSearch, Me.txtAddress, Me.btnGo})
        Me.tsMain.Name = "tsMain"
        '
        'btnBack
        '
        Me.btnBack.Image = Global.NETflow.My.Resources.Resources.backup
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Text = "Back"
        '
        'btnForward
        '
        Me.btnForward.Image = Global.NETflow.My.Resources.Resources.nextup
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Text = "Forward"
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = Global.NETflow.My.Resources.Resources.sync
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Text = "Refresh"
        '
        'btnStop
        '
        Me.btnStop.Image = Global.NETflow.My.Resources.Resources._error
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Text = "Stop"
        '
        'btnSearch
        '
        Me.btnSearch.Image = Global.NETflow.My.Resources.Resources.scsearch
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Text = "Search"
        '
        'txtAddress
        '
        Me.txtAddress.Name = "txtAddress"
        'Mono lays the box out at its text box's preferred width, which is the minimum width
        Me.txtAddress.TextBox.MinimumSize = New System.Drawing.Size(400, 0)
        '
        'btnGo
        '
        Me.btnGo.Image = Global.NETflow.My.Resources.Resources.but1_up
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Text = "Go"
        '
        'wb
        '
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.Name = "wb"
        Me.wb.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.wb)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.msMain)
        Me.MainMenuStrip = Me.msMain
        Me.Name = "frmMain"
        Me.Text = "NETflow"
        Me.msMain.ResumeLayout(False)
        Me.msMain.PerformLayout()
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFavourites As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddFavourite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLinkGrabber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImageGrabber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSourceGrabber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents btnBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtAddress As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnGo As System.Windows.Forms.ToolStripButton
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
End Class
