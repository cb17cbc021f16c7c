<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImageGrabber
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImageGrabber))
        Me.btnGrabImages = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.lblImageCount = New System.Windows.Forms.Label
        Me.lstImages = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'btnGrabImages
        '
        Me.btnGrabImages.Location = New System.Drawing.Point(12, 172)
        Me.btnGrabImages.Name = "btnGrabImages"
        Me.btnGrabImages.Size = New System.Drawing.Size(75, 23)
        Me.btnGrabImages.TabIndex = 0
        Me.btnGrabImages.Text = "Grab Images"
        Me.btnGrabImages.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(93, 172)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "Clear List"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblImageCount
        '
        Me.lblImageCount.AutoSize = True
        Me.lblImageCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblImageCount.Location = New System.Drawing.Point(730, 177)
        Me.lblImageCount.Name = "lblImageCount"
        Me.lblImageCount.Size = New System.Drawing.Size(72, 15)
        Me.lblImageCount.TabIndex = 2
        Me.lblImageCount.Text = "Image Count:"
        '
        'lstImages
        '
        Me.lstImages.FormattingEnabled = True
        Me.lstImages.Location = New System.Drawing.Point(12, 3)
        Me.lstImages.Name = "lstImages"
        Me.lstImages.Size = New System.Drawing.Size(835, 160)
        Me.lstImages.TabIndex = 3
        '
        'frmImageGrabber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 199)
        Me.Controls.Add(Me.lstImages)
        Me.Controls.Add(Me.lblImageCount)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnGrabImages)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImageGrabber"
        Me.Text = "Image Grabber"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnGrabImages As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblImageCount As System.Windows.Forms.Label
    Friend WithEvents lstImages As System.Windows.Forms.ListBox
End Class
