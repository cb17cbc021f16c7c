<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSourceGrabber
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSourceGrabber))
        Me.chkSelectionOnly = New System.Windows.Forms.CheckBox
        Me.btnCopy = New System.Windows.Forms.Button
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.rbCode = New System.Windows.Forms.RadioButton
        Me.rbText = New System.Windows.Forms.RadioButton
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnGrabSource = New System.Windows.Forms.Button
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'chkSelectionOnly
        '
        Me.chkSelectionOnly.AutoSize = True
        Me.chkSelectionOnly.Checked = True
        Me.chkSelectionOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectionOnly.Location = New System.Drawing.Point(315, 453)
        Me.chkSelectionOnly.Name = "chkSelectionOnly"
        Me.chkSelectionOnly.Size = New System.Drawing.Size(94, 17)
        Me.chkSelectionOnly.TabIndex = 19
        Me.chkSelectionOnly.Text = "Selection Only"
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Location = New System.Drawing.Point(209, 445)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(77, 25)
        Me.btnCopy.TabIndex = 18
        Me.btnCopy.Text = "Clipboard Copy"
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Location = New System.Drawing.Point(583, 453)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(102, 17)
        Me.rbAll.TabIndex = 17
        Me.rbAll.Text = "Grab 'ALL Code'"
        '
        'rbCode
        '
        Me.rbCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbCode.AutoSize = True
        Me.rbCode.Checked = True
        Me.rbCode.Location = New System.Drawing.Point(460, 453)
        Me.rbCode.Name = "rbCode"
        Me.rbCode.Size = New System.Drawing.Size(117, 17)
        Me.rbCode.TabIndex = 16
        Me.rbCode.TabStop = True
        Me.rbCode.Text = "Grab Source 'Code'"
        '
        'rbText
        '
        Me.rbText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbText.AutoSize = True
        Me.rbText.Location = New System.Drawing.Point(691, 453)
        Me.rbText.Name = "rbText"
        Me.rbText.Size = New System.Drawing.Size(98, 17)
        Me.rbText.TabIndex = 15
        Me.rbText.Text = "Grab 'ALL Text'"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(108, 445)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 25)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save Source"
        '
        'btnGrabSource
        '
        Me.btnGrabSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGrabSource.Location = New System.Drawing.Point(12, 445)
        Me.btnGrabSource.Name = "btnGrabSource"
        Me.btnGrabSource.Size = New System.Drawing.Size(70, 25)
        Me.btnGrabSource.TabIndex = 13
        Me.btnGrabSource.Text = "Grab"
        '
        'txtSource
        '
        Me.txtSource.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSource.Location = New System.Drawing.Point(12, 12)
        Me.txtSource.Multiline = True
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSource.Size = New System.Drawing.Size(782, 427)
        Me.txtSource.TabIndex = 12
        Me.txtSource.WordWrap = False
        '
        'frmSourceGrabber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 474)
        Me.Controls.Add(Me.chkSelectionOnly)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.rbCode)
        Me.Controls.Add(Me.rbText)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnGrabSource)
        Me.Controls.Add(Me.txtSource)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSourceGrabber"
        Me.Text = "Source Code Grabber"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSelectionOnly As System.Windows.Forms.CheckBox
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbText As System.Windows.Forms.RadioButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnGrabSource As System.Windows.Forms.Button
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
End Class
