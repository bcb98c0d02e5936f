<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilePreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FilePreview))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbRowNumbers = New System.Windows.Forms.CheckBox
        Me.btRefreshPreview = New System.Windows.Forms.Button
        Me.txtRowCount = New System.Windows.Forms.TextBox
        Me.txtFileNameDisplay = New System.Windows.Forms.TextBox
        Me.pgPreviewStatus = New System.Windows.Forms.ProgressBar
        Me.txtPreview = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbRowNumbers)
        Me.GroupBox1.Controls.Add(Me.btRefreshPreview)
        Me.GroupBox1.Controls.Add(Me.txtRowCount)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(226, 47)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lines to Display"
        '
        'cbRowNumbers
        '
        Me.cbRowNumbers.AutoSize = True
        Me.cbRowNumbers.Checked = True
        Me.cbRowNumbers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRowNumbers.Location = New System.Drawing.Point(63, 22)
        Me.cbRowNumbers.Name = "cbRowNumbers"
        Me.cbRowNumbers.Size = New System.Drawing.Size(93, 17)
        Me.cbRowNumbers.TabIndex = 13
        Me.cbRowNumbers.Text = "Row Numbers"
        Me.cbRowNumbers.UseVisualStyleBackColor = True
        '
        'btRefreshPreview
        '
        Me.btRefreshPreview.BackColor = System.Drawing.SystemColors.Control
        Me.btRefreshPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefreshPreview.ForeColor = System.Drawing.Color.Black
        Me.btRefreshPreview.Location = New System.Drawing.Point(162, 18)
        Me.btRefreshPreview.Name = "btRefreshPreview"
        Me.btRefreshPreview.Size = New System.Drawing.Size(57, 23)
        Me.btRefreshPreview.TabIndex = 12
        Me.btRefreshPreview.Text = "Refresh"
        Me.btRefreshPreview.UseVisualStyleBackColor = False
        '
        'txtRowCount
        '
        Me.txtRowCount.Location = New System.Drawing.Point(7, 20)
        Me.txtRowCount.Name = "txtRowCount"
        Me.txtRowCount.Size = New System.Drawing.Size(50, 20)
        Me.txtRowCount.TabIndex = 0
        Me.txtRowCount.Text = "50"
        '
        'txtFileNameDisplay
        '
        Me.txtFileNameDisplay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileNameDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.txtFileNameDisplay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFileNameDisplay.Enabled = False
        Me.txtFileNameDisplay.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNameDisplay.Location = New System.Drawing.Point(245, 39)
        Me.txtFileNameDisplay.Name = "txtFileNameDisplay"
        Me.txtFileNameDisplay.Size = New System.Drawing.Size(465, 22)
        Me.txtFileNameDisplay.TabIndex = 2
        Me.txtFileNameDisplay.Text = "FileName"
        Me.txtFileNameDisplay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pgPreviewStatus
        '
        Me.pgPreviewStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgPreviewStatus.Location = New System.Drawing.Point(0, 361)
        Me.pgPreviewStatus.Name = "pgPreviewStatus"
        Me.pgPreviewStatus.Size = New System.Drawing.Size(721, 14)
        Me.pgPreviewStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgPreviewStatus.TabIndex = 3
        '
        'txtPreview
        '
        Me.txtPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPreview.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreview.Location = New System.Drawing.Point(13, 67)
        Me.txtPreview.Multiline = True
        Me.txtPreview.Name = "txtPreview"
        Me.txtPreview.ReadOnly = True
        Me.txtPreview.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreview.Size = New System.Drawing.Size(697, 289)
        Me.txtPreview.TabIndex = 5
        Me.txtPreview.WordWrap = False
        '
        'FilePreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 376)
        Me.Controls.Add(Me.txtPreview)
        Me.Controls.Add(Me.pgPreviewStatus)
        Me.Controls.Add(Me.txtFileNameDisplay)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FilePreview"
        Me.Text = "File Preview"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRowCount As System.Windows.Forms.TextBox
    Friend WithEvents btRefreshPreview As System.Windows.Forms.Button
    Friend WithEvents txtFileNameDisplay As System.Windows.Forms.TextBox
    Friend WithEvents pgPreviewStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents txtPreview As System.Windows.Forms.TextBox
    Friend WithEvents cbRowNumbers As System.Windows.Forms.CheckBox
End Class
