<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddAdvancedCriteria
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddAdvancedCriteria))
        Me.btAddCriteriaCancel = New System.Windows.Forms.Button
        Me.btAddCriteriaAdd = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtAddFind = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtAddReplace = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btAddCriteriaCancel
        '
        Me.btAddCriteriaCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btAddCriteriaCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddCriteriaCancel.ForeColor = System.Drawing.Color.Black
        Me.btAddCriteriaCancel.Location = New System.Drawing.Point(301, 68)
        Me.btAddCriteriaCancel.Name = "btAddCriteriaCancel"
        Me.btAddCriteriaCancel.Size = New System.Drawing.Size(56, 23)
        Me.btAddCriteriaCancel.TabIndex = 4
        Me.btAddCriteriaCancel.TabStop = False
        Me.btAddCriteriaCancel.Text = "Done"
        Me.btAddCriteriaCancel.UseVisualStyleBackColor = False
        '
        'btAddCriteriaAdd
        '
        Me.btAddCriteriaAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btAddCriteriaAdd.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btAddCriteriaAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddCriteriaAdd.ForeColor = System.Drawing.Color.White
        Me.btAddCriteriaAdd.Location = New System.Drawing.Point(239, 68)
        Me.btAddCriteriaAdd.Name = "btAddCriteriaAdd"
        Me.btAddCriteriaAdd.Size = New System.Drawing.Size(56, 23)
        Me.btAddCriteriaAdd.TabIndex = 3
        Me.btAddCriteriaAdd.TabStop = False
        Me.btAddCriteriaAdd.Text = "Add"
        Me.btAddCriteriaAdd.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtAddFind)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(169, 49)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Find"
        '
        'txtAddFind
        '
        Me.txtAddFind.Location = New System.Drawing.Point(7, 20)
        Me.txtAddFind.Name = "txtAddFind"
        Me.txtAddFind.Size = New System.Drawing.Size(156, 20)
        Me.txtAddFind.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtAddReplace)
        Me.GroupBox2.Location = New System.Drawing.Point(188, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(169, 49)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Replace (Optional)"
        '
        'txtAddReplace
        '
        Me.txtAddReplace.Location = New System.Drawing.Point(6, 19)
        Me.txtAddReplace.Name = "txtAddReplace"
        Me.txtAddReplace.Size = New System.Drawing.Size(156, 20)
        Me.txtAddReplace.TabIndex = 2
        '
        'AddAdvancedCriteria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 105)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btAddCriteriaCancel)
        Me.Controls.Add(Me.btAddCriteriaAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AddAdvancedCriteria"
        Me.Text = "Add Advanced Criteria"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btAddCriteriaCancel As System.Windows.Forms.Button
    Friend WithEvents btAddCriteriaAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddFind As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddReplace As System.Windows.Forms.TextBox
End Class
