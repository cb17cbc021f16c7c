<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLinkGrabber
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLinkGrabber))
        Me.chkSelectionOnly = New System.Windows.Forms.CheckBox()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.chkClear = New System.Windows.Forms.CheckBox()
        Me.rbAddress = New System.Windows.Forms.RadioButton()
        Me.rbText = New System.Windows.Forms.RadioButton()
        Me.lblLinkCount = New System.Windows.Forms.Label()
        Me.btnGrabLinks = New System.Windows.Forms.Button()
        Me.lstLinks = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'chkSelectionOnly
        '
        Me.chkSelectionOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSelectionOnly.AutoSize = True
        Me.chkSelectionOnly.Checked = True
        Me.chkSelectionOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectionOnly.Location = New System.Drawing.Point(321, 259)
        Me.chkSelectionOnly.Name = "chkSelectionOnly"
        Me.chkSelectionOnly.Size = New System.Drawing.Size(94, 17)
        Me.chkSelectionOnly.TabIndex = 20
        Me.chkSelectionOnly.Text = "Selection Only"
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Location = New System.Drawing.Point(247, 256)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(68, 23)
        Me.btnCopy.TabIndex = 19
        Me.btnCopy.Text = "Clipboard Copy"
        '
        'chkClear
        '
        Me.chkClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkClear.AutoSize = True
        Me.chkClear.Checked = True
        Me.chkClear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClear.Location = New System.Drawing.Point(93, 259)
        Me.chkClear.Name = "chkClear"
        Me.chkClear.Size = New System.Drawing.Size(110, 17)
        Me.chkClear.TabIndex = 18
        Me.chkClear.Text = "Clear List on Grab"
        '
        'rbAddress
        '
        Me.rbAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbAddress.AutoSize = True
        Me.rbAddress.Checked = True
        Me.rbAddress.Location = New System.Drawing.Point(462, 259)
        Me.rbAddress.Name = "rbAddress"
        Me.rbAddress.Size = New System.Drawing.Size(121, 17)
        Me.rbAddress.TabIndex = 17
        Me.rbAddress.TabStop = True
        Me.rbAddress.Text = "Grab Links 'Address'"
        '
        'rbText
        '
        Me.rbText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbText.AutoSize = True
        Me.rbText.Location = New System.Drawing.Point(589, 259)
        Me.rbText.Name = "rbText"
        Me.rbText.Size = New System.Drawing.Size(104, 17)
        Me.rbText.TabIndex = 16
        Me.rbText.Text = "Grab Links 'Text'"
        '
        'lblLinkCount
        '
        Me.lblLinkCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLinkCount.AutoSize = True
        Me.lblLinkCount.BackColor = System.Drawing.Color.Transparent
        Me.lblLinkCount.Location = New System.Drawing.Point(764, 263)
        Me.lblLinkCount.Name = "lblLinkCount"
        Me.lblLinkCount.Size = New System.Drawing.Size(61, 13)
        Me.lblLinkCount.TabIndex = 15
        Me.lblLinkCount.Text = "Link Count:"
        '
        'btnGrabLinks
        '
        Me.btnGrabLinks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGrabLinks.Location = New System.Drawing.Point(12, 253)
        Me.btnGrabLinks.Name = "btnGrabLinks"
        Me.btnGrabLinks.Size = New System.Drawing.Size(75, 23)
        Me.btnGrabLinks.TabIndex = 14
        Me.btnGrabLinks.Text = "Grab Links"
        '
        'lstLinks
        '
        Me.lstLinks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLinks.FormattingEnabled = True
        Me.lstLinks.Location = New System.Drawing.Point(2, 12)
        Me.lstLinks.Name = "lstLinks"
        Me.lstLinks.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstLinks.Size = New System.Drawing.Size(887, 238)
        Me.lstLinks.TabIndex = 13
        '
        'frmLinkGrabber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 282)
        Me.Controls.Add(Me.chkSelectionOnly)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.chkClear)
        Me.Controls.Add(Me.rbAddress)
        Me.Controls.Add(Me.rbText)
        Me.Controls.Add(Me.lblLinkCount)
        Me.Controls.Add(Me.btnGrabLinks)
        Me.Controls.Add(Me.lstLinks)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLinkGrabber"
        Me.Text = "Link Grabber"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSelectionOnly As System.Windows.Forms.CheckBox
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents chkClear As System.Windows.Forms.CheckBox
    Friend WithEvents rbAddress As System.Windows.Forms.RadioButton
    Friend WithEvents rbText As System.Windows.Forms.RadioButton
    Friend WithEvents lblLinkCount As System.Windows.Forms.Label
    Friend WithEvents btnGrabLinks As System.Windows.Forms.Button
    Friend WithEvents lstLinks As System.Windows.Forms.ListBox
End Class
