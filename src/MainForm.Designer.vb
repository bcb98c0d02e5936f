<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.btSimpleExecute = New System.Windows.Forms.Button
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.LogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TermsOfUseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.KnownIssuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btPreviewFile = New System.Windows.Forms.Button
        Me.btBrowse = New System.Windows.Forms.Button
        Me.txtInputFile = New System.Windows.Forms.TextBox
        Me.btAnalyze = New System.Windows.Forms.Button
        Me.pgProgressStatus = New System.Windows.Forms.ProgressBar
        Me.ofdInputFile = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtInfoModifiedDate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtInfoRowCount = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtInfoFileSize = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtInfoFileName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btAnaysisCancel = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cbLoadAndPreview = New System.Windows.Forms.CheckBox
        Me.cbHighPerformance = New System.Windows.Forms.CheckBox
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.sfdAdvancedExport = New System.Windows.Forms.SaveFileDialog
        Me.ofdAdvancedImport = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCopyrightInfo = New System.Windows.Forms.TextBox
        Me.tabHeader = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtReplaceHeader = New System.Windows.Forms.TextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.txtHeaderPreview = New System.Windows.Forms.RichTextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.nudHeaderRows = New System.Windows.Forms.NumericUpDown
        Me.tabAdvanced = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.btAdvancedExport = New System.Windows.Forms.Button
        Me.btAdvancedImport = New System.Windows.Forms.Button
        Me.btAdvancedAdd = New System.Windows.Forms.Button
        Me.btAdvancedDelete = New System.Windows.Forms.Button
        Me.btAdvancedDown = New System.Windows.Forms.Button
        Me.btAdvancedUp = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cbAdvancedAction = New System.Windows.Forms.ComboBox
        Me.gbAdvancedReplace = New System.Windows.Forms.GroupBox
        Me.lbAdvancedReplace = New System.Windows.Forms.ListBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lbAdvancedFind = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tabSimple = New System.Windows.Forms.TabPage
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtSimpleReplaceWith = New System.Windows.Forms.TextBox
        Me.lblSimpleReplaceWith = New System.Windows.Forms.Label
        Me.cbSimpleAction = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtSimpleFind = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.MainMenuStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabHeader.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.nudHeaderRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAdvanced.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.gbAdvancedReplace.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tabSimple.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btSimpleExecute
        '
        Me.btSimpleExecute.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btSimpleExecute.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btSimpleExecute.FlatAppearance.BorderSize = 2
        Me.btSimpleExecute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpleExecute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSimpleExecute.ForeColor = System.Drawing.Color.White
        Me.btSimpleExecute.Location = New System.Drawing.Point(567, 377)
        Me.btSimpleExecute.Name = "btSimpleExecute"
        Me.btSimpleExecute.Size = New System.Drawing.Size(93, 23)
        Me.btSimpleExecute.TabIndex = 10
        Me.btSimpleExecute.Text = "Execute"
        Me.btSimpleExecute.UseVisualStyleBackColor = False
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.HelpToolStripMenuItem, Me.DonateToolStripMenuItem})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.Name = "MainMenuStrip"
        Me.MainMenuStrip.Size = New System.Drawing.Size(678, 24)
        Me.MainMenuStrip.TabIndex = 1
        Me.MainMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'menuExit
        '
        Me.menuExit.Name = "menuExit"
        Me.menuExit.Size = New System.Drawing.Size(92, 22)
        Me.menuExit.Text = "Exit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewFileToolStripMenuItem, Me.ToolStripSeparator1, Me.LogFileToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'PreviewFileToolStripMenuItem
        '
        Me.PreviewFileToolStripMenuItem.Name = "PreviewFileToolStripMenuItem"
        Me.PreviewFileToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.PreviewFileToolStripMenuItem.Text = "Preview File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(133, 6)
        '
        'LogFileToolStripMenuItem
        '
        Me.LogFileToolStripMenuItem.Name = "LogFileToolStripMenuItem"
        Me.LogFileToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.LogFileToolStripMenuItem.Text = "Log File"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.TermsOfUseToolStripMenuItem, Me.ToolStripSeparator2, Me.KnownIssuesToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'TermsOfUseToolStripMenuItem
        '
        Me.TermsOfUseToolStripMenuItem.Name = "TermsOfUseToolStripMenuItem"
        Me.TermsOfUseToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.TermsOfUseToolStripMenuItem.Text = "Terms of Use"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(142, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'KnownIssuesToolStripMenuItem
        '
        Me.KnownIssuesToolStripMenuItem.Name = "KnownIssuesToolStripMenuItem"
        Me.KnownIssuesToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.KnownIssuesToolStripMenuItem.Text = "Known Issues"
        Me.KnownIssuesToolStripMenuItem.Visible = False
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.Image = CType(resources.GetObject("DonateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.DonateToolStripMenuItem.Text = "Donate"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btPreviewFile)
        Me.GroupBox1.Controls.Add(Me.btBrowse)
        Me.GroupBox1.Controls.Add(Me.txtInputFile)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(654, 49)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Input File"
        '
        'btPreviewFile
        '
        Me.btPreviewFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btPreviewFile.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btPreviewFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPreviewFile.ForeColor = System.Drawing.Color.White
        Me.btPreviewFile.Location = New System.Drawing.Point(572, 18)
        Me.btPreviewFile.Name = "btPreviewFile"
        Me.btPreviewFile.Size = New System.Drawing.Size(76, 23)
        Me.btPreviewFile.TabIndex = 11
        Me.btPreviewFile.Text = "Preview File"
        Me.btPreviewFile.UseVisualStyleBackColor = False
        '
        'btBrowse
        '
        Me.btBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.btBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBrowse.ForeColor = System.Drawing.Color.Black
        Me.btBrowse.Location = New System.Drawing.Point(505, 18)
        Me.btBrowse.Name = "btBrowse"
        Me.btBrowse.Size = New System.Drawing.Size(61, 23)
        Me.btBrowse.TabIndex = 1
        Me.btBrowse.Text = "Browse..."
        Me.btBrowse.UseVisualStyleBackColor = False
        '
        'txtInputFile
        '
        Me.txtInputFile.Location = New System.Drawing.Point(7, 20)
        Me.txtInputFile.Name = "txtInputFile"
        Me.txtInputFile.Size = New System.Drawing.Size(492, 20)
        Me.txtInputFile.TabIndex = 0
        Me.txtInputFile.Text = "Please select a file"
        '
        'btAnalyze
        '
        Me.btAnalyze.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btAnalyze.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btAnalyze.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAnalyze.ForeColor = System.Drawing.Color.White
        Me.btAnalyze.Location = New System.Drawing.Point(505, 377)
        Me.btAnalyze.Name = "btAnalyze"
        Me.btAnalyze.Size = New System.Drawing.Size(56, 23)
        Me.btAnalyze.TabIndex = 2
        Me.btAnalyze.Text = "Analyze"
        Me.btAnalyze.UseVisualStyleBackColor = False
        '
        'pgProgressStatus
        '
        Me.pgProgressStatus.BackColor = System.Drawing.Color.White
        Me.pgProgressStatus.Location = New System.Drawing.Point(0, 406)
        Me.pgProgressStatus.MarqueeAnimationSpeed = 25
        Me.pgProgressStatus.Name = "pgProgressStatus"
        Me.pgProgressStatus.Size = New System.Drawing.Size(678, 13)
        Me.pgProgressStatus.Step = 1
        Me.pgProgressStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgProgressStatus.TabIndex = 3
        Me.pgProgressStatus.UseWaitCursor = True
        '
        'ofdInputFile
        '
        Me.ofdInputFile.FileName = "*.*"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtInfoModifiedDate)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtInfoRowCount)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtInfoFileSize)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtInfoFileName)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(258, 154)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "File Statistics"
        '
        'txtInfoModifiedDate
        '
        Me.txtInfoModifiedDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInfoModifiedDate.Location = New System.Drawing.Point(69, 72)
        Me.txtInfoModifiedDate.Name = "txtInfoModifiedDate"
        Me.txtInfoModifiedDate.ReadOnly = True
        Me.txtInfoModifiedDate.Size = New System.Drawing.Size(183, 20)
        Me.txtInfoModifiedDate.TabIndex = 9
        Me.txtInfoModifiedDate.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Modified:"
        '
        'txtInfoRowCount
        '
        Me.txtInfoRowCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInfoRowCount.Location = New System.Drawing.Point(69, 98)
        Me.txtInfoRowCount.Name = "txtInfoRowCount"
        Me.txtInfoRowCount.ReadOnly = True
        Me.txtInfoRowCount.Size = New System.Drawing.Size(183, 20)
        Me.txtInfoRowCount.TabIndex = 7
        Me.txtInfoRowCount.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Row Count:"
        '
        'txtInfoFileSize
        '
        Me.txtInfoFileSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInfoFileSize.Location = New System.Drawing.Point(69, 46)
        Me.txtInfoFileSize.Name = "txtInfoFileSize"
        Me.txtInfoFileSize.ReadOnly = True
        Me.txtInfoFileSize.Size = New System.Drawing.Size(183, 20)
        Me.txtInfoFileSize.TabIndex = 5
        Me.txtInfoFileSize.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "File Size:"
        '
        'txtInfoFileName
        '
        Me.txtInfoFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInfoFileName.Location = New System.Drawing.Point(69, 20)
        Me.txtInfoFileName.Name = "txtInfoFileName"
        Me.txtInfoFileName.ReadOnly = True
        Me.txtInfoFileName.Size = New System.Drawing.Size(183, 20)
        Me.txtInfoFileName.TabIndex = 3
        Me.txtInfoFileName.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File Name:"
        '
        'btAnaysisCancel
        '
        Me.btAnaysisCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btAnaysisCancel.Enabled = False
        Me.btAnaysisCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAnaysisCancel.ForeColor = System.Drawing.Color.Black
        Me.btAnaysisCancel.Location = New System.Drawing.Point(443, 377)
        Me.btAnaysisCancel.Name = "btAnaysisCancel"
        Me.btAnaysisCancel.Size = New System.Drawing.Size(56, 23)
        Me.btAnaysisCancel.TabIndex = 2
        Me.btAnaysisCancel.Text = "Cancel"
        Me.btAnaysisCancel.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtStatus)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 359)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(258, 41)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Status"
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.SystemColors.Control
        Me.txtStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStatus.Location = New System.Drawing.Point(9, 20)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(243, 13)
        Me.txtStatus.TabIndex = 0
        Me.txtStatus.Text = "Ready"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbLoadAndPreview)
        Me.GroupBox5.Controls.Add(Me.cbHighPerformance)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 242)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(258, 111)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Runtime Options"
        '
        'cbLoadAndPreview
        '
        Me.cbLoadAndPreview.AutoSize = True
        Me.cbLoadAndPreview.Checked = True
        Me.cbLoadAndPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbLoadAndPreview.Location = New System.Drawing.Point(9, 43)
        Me.cbLoadAndPreview.Name = "cbLoadAndPreview"
        Me.cbLoadAndPreview.Size = New System.Drawing.Size(193, 17)
        Me.cbLoadAndPreview.TabIndex = 1
        Me.cbLoadAndPreview.Text = "Preview New File After Modification"
        Me.ToolTip1.SetToolTip(Me.cbLoadAndPreview, "This option will automatically launch the preview window containing the new file " & _
                "generated by the application.")
        Me.cbLoadAndPreview.UseVisualStyleBackColor = True
        '
        'cbHighPerformance
        '
        Me.cbHighPerformance.AutoSize = True
        Me.cbHighPerformance.Location = New System.Drawing.Point(9, 20)
        Me.cbHighPerformance.Name = "cbHighPerformance"
        Me.cbHighPerformance.Size = New System.Drawing.Size(141, 17)
        Me.cbHighPerformance.TabIndex = 0
        Me.cbHighPerformance.Text = "High Performance Mode"
        Me.cbHighPerformance.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Flat File Modifier"
        Me.NotifyIcon1.Visible = True
        '
        'ofdAdvancedImport
        '
        Me.ofdAdvancedImport.FileName = "OpenFileDialog1"
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = False
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'txtCopyrightInfo
        '
        Me.txtCopyrightInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCopyrightInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCopyrightInfo.Enabled = False
        Me.txtCopyrightInfo.Location = New System.Drawing.Point(256, 5)
        Me.txtCopyrightInfo.Name = "txtCopyrightInfo"
        Me.txtCopyrightInfo.Size = New System.Drawing.Size(409, 13)
        Me.txtCopyrightInfo.TabIndex = 11
        Me.txtCopyrightInfo.Text = "Copyright Info"
        Me.txtCopyrightInfo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabHeader
        '
        Me.tabHeader.Controls.Add(Me.GroupBox12)
        Me.tabHeader.Controls.Add(Me.GroupBox11)
        Me.tabHeader.Controls.Add(Me.GroupBox10)
        Me.tabHeader.Location = New System.Drawing.Point(4, 22)
        Me.tabHeader.Name = "tabHeader"
        Me.tabHeader.Size = New System.Drawing.Size(382, 263)
        Me.tabHeader.TabIndex = 2
        Me.tabHeader.Text = "Add / Remove Header"
        Me.tabHeader.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtReplaceHeader)
        Me.GroupBox12.Location = New System.Drawing.Point(116, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(260, 67)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Add Header"
        '
        'txtReplaceHeader
        '
        Me.txtReplaceHeader.AcceptsReturn = True
        Me.txtReplaceHeader.AcceptsTab = True
        Me.txtReplaceHeader.Location = New System.Drawing.Point(6, 20)
        Me.txtReplaceHeader.Multiline = True
        Me.txtReplaceHeader.Name = "txtReplaceHeader"
        Me.txtReplaceHeader.Size = New System.Drawing.Size(248, 40)
        Me.txtReplaceHeader.TabIndex = 1
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtHeaderPreview)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 79)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(370, 177)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Quick Preview"
        '
        'txtHeaderPreview
        '
        Me.txtHeaderPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHeaderPreview.Location = New System.Drawing.Point(7, 19)
        Me.txtHeaderPreview.Name = "txtHeaderPreview"
        Me.txtHeaderPreview.ReadOnly = True
        Me.txtHeaderPreview.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Horizontal
        Me.txtHeaderPreview.Size = New System.Drawing.Size(357, 151)
        Me.txtHeaderPreview.TabIndex = 0
        Me.txtHeaderPreview.TabStop = False
        Me.txtHeaderPreview.Text = ""
        Me.txtHeaderPreview.WordWrap = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.nudHeaderRows)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(103, 46)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Rows to Remove"
        '
        'nudHeaderRows
        '
        Me.nudHeaderRows.Location = New System.Drawing.Point(7, 19)
        Me.nudHeaderRows.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudHeaderRows.Name = "nudHeaderRows"
        Me.nudHeaderRows.Size = New System.Drawing.Size(90, 20)
        Me.nudHeaderRows.TabIndex = 1
        '
        'tabAdvanced
        '
        Me.tabAdvanced.Controls.Add(Me.GroupBox8)
        Me.tabAdvanced.Controls.Add(Me.btAdvancedAdd)
        Me.tabAdvanced.Controls.Add(Me.btAdvancedDelete)
        Me.tabAdvanced.Controls.Add(Me.btAdvancedDown)
        Me.tabAdvanced.Controls.Add(Me.btAdvancedUp)
        Me.tabAdvanced.Controls.Add(Me.GroupBox9)
        Me.tabAdvanced.Controls.Add(Me.gbAdvancedReplace)
        Me.tabAdvanced.Controls.Add(Me.GroupBox7)
        Me.tabAdvanced.Controls.Add(Me.Label5)
        Me.tabAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.tabAdvanced.Name = "tabAdvanced"
        Me.tabAdvanced.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAdvanced.Size = New System.Drawing.Size(382, 263)
        Me.tabAdvanced.TabIndex = 1
        Me.tabAdvanced.Text = "Advanced Find"
        Me.tabAdvanced.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btAdvancedExport)
        Me.GroupBox8.Controls.Add(Me.btAdvancedImport)
        Me.GroupBox8.Location = New System.Drawing.Point(213, 211)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(160, 46)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Import / Export List"
        '
        'btAdvancedExport
        '
        Me.btAdvancedExport.BackColor = System.Drawing.SystemColors.Control
        Me.btAdvancedExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAdvancedExport.ForeColor = System.Drawing.Color.Black
        Me.btAdvancedExport.Location = New System.Drawing.Point(83, 17)
        Me.btAdvancedExport.Name = "btAdvancedExport"
        Me.btAdvancedExport.Size = New System.Drawing.Size(71, 23)
        Me.btAdvancedExport.TabIndex = 10
        Me.btAdvancedExport.Text = "Export"
        Me.btAdvancedExport.UseVisualStyleBackColor = False
        '
        'btAdvancedImport
        '
        Me.btAdvancedImport.BackColor = System.Drawing.SystemColors.Control
        Me.btAdvancedImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAdvancedImport.ForeColor = System.Drawing.Color.Black
        Me.btAdvancedImport.Location = New System.Drawing.Point(6, 17)
        Me.btAdvancedImport.Name = "btAdvancedImport"
        Me.btAdvancedImport.Size = New System.Drawing.Size(71, 23)
        Me.btAdvancedImport.TabIndex = 9
        Me.btAdvancedImport.Text = "Import"
        Me.btAdvancedImport.UseVisualStyleBackColor = False
        '
        'btAdvancedAdd
        '
        Me.btAdvancedAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btAdvancedAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAdvancedAdd.ForeColor = System.Drawing.Color.Black
        Me.btAdvancedAdd.Location = New System.Drawing.Point(161, 146)
        Me.btAdvancedAdd.Name = "btAdvancedAdd"
        Me.btAdvancedAdd.Size = New System.Drawing.Size(58, 23)
        Me.btAdvancedAdd.TabIndex = 7
        Me.btAdvancedAdd.Text = "Add..."
        Me.btAdvancedAdd.UseVisualStyleBackColor = False
        '
        'btAdvancedDelete
        '
        Me.btAdvancedDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btAdvancedDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAdvancedDelete.ForeColor = System.Drawing.Color.Black
        Me.btAdvancedDelete.Location = New System.Drawing.Point(161, 175)
        Me.btAdvancedDelete.Name = "btAdvancedDelete"
        Me.btAdvancedDelete.Size = New System.Drawing.Size(58, 23)
        Me.btAdvancedDelete.TabIndex = 6
        Me.btAdvancedDelete.Text = "Delete"
        Me.btAdvancedDelete.UseVisualStyleBackColor = False
        '
        'btAdvancedDown
        '
        Me.btAdvancedDown.BackColor = System.Drawing.SystemColors.Control
        Me.btAdvancedDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAdvancedDown.ForeColor = System.Drawing.Color.Black
        Me.btAdvancedDown.Image = CType(resources.GetObject("btAdvancedDown.Image"), System.Drawing.Image)
        Me.btAdvancedDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAdvancedDown.Location = New System.Drawing.Point(161, 54)
        Me.btAdvancedDown.Name = "btAdvancedDown"
        Me.btAdvancedDown.Size = New System.Drawing.Size(58, 23)
        Me.btAdvancedDown.TabIndex = 5
        Me.btAdvancedDown.Text = "    Down"
        Me.btAdvancedDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAdvancedDown.UseVisualStyleBackColor = False
        '
        'btAdvancedUp
        '
        Me.btAdvancedUp.BackColor = System.Drawing.SystemColors.Control
        Me.btAdvancedUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAdvancedUp.ForeColor = System.Drawing.Color.Black
        Me.btAdvancedUp.Image = CType(resources.GetObject("btAdvancedUp.Image"), System.Drawing.Image)
        Me.btAdvancedUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAdvancedUp.Location = New System.Drawing.Point(161, 25)
        Me.btAdvancedUp.Name = "btAdvancedUp"
        Me.btAdvancedUp.Size = New System.Drawing.Size(58, 23)
        Me.btAdvancedUp.TabIndex = 4
        Me.btAdvancedUp.Text = "   Up"
        Me.btAdvancedUp.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cbAdvancedAction)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 210)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(200, 47)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Action"
        '
        'cbAdvancedAction
        '
        Me.cbAdvancedAction.BackColor = System.Drawing.Color.White
        Me.cbAdvancedAction.Items.AddRange(New Object() {"Replace (Single-Pass)", "Replace (Multi-Pass)", "Remove Row", "Keep Only Row"})
        Me.cbAdvancedAction.Location = New System.Drawing.Point(7, 19)
        Me.cbAdvancedAction.Name = "cbAdvancedAction"
        Me.cbAdvancedAction.Size = New System.Drawing.Size(187, 21)
        Me.cbAdvancedAction.TabIndex = 0
        Me.cbAdvancedAction.Text = "Replace (Single-Pass)"
        '
        'gbAdvancedReplace
        '
        Me.gbAdvancedReplace.Controls.Add(Me.lbAdvancedReplace)
        Me.gbAdvancedReplace.Location = New System.Drawing.Point(225, 6)
        Me.gbAdvancedReplace.Name = "gbAdvancedReplace"
        Me.gbAdvancedReplace.Size = New System.Drawing.Size(148, 197)
        Me.gbAdvancedReplace.TabIndex = 2
        Me.gbAdvancedReplace.TabStop = False
        Me.gbAdvancedReplace.Text = "Replace"
        '
        'lbAdvancedReplace
        '
        Me.lbAdvancedReplace.FormattingEnabled = True
        Me.lbAdvancedReplace.Location = New System.Drawing.Point(7, 18)
        Me.lbAdvancedReplace.Name = "lbAdvancedReplace"
        Me.lbAdvancedReplace.Size = New System.Drawing.Size(135, 173)
        Me.lbAdvancedReplace.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lbAdvancedFind)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(148, 197)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Find"
        '
        'lbAdvancedFind
        '
        Me.lbAdvancedFind.FormattingEnabled = True
        Me.lbAdvancedFind.Location = New System.Drawing.Point(7, 18)
        Me.lbAdvancedFind.Name = "lbAdvancedFind"
        Me.lbAdvancedFind.Size = New System.Drawing.Size(135, 173)
        Me.lbAdvancedFind.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 0
        '
        'tabSimple
        '
        Me.tabSimple.Controls.Add(Me.TextBox2)
        Me.tabSimple.Controls.Add(Me.GroupBox6)
        Me.tabSimple.Controls.Add(Me.GroupBox2)
        Me.tabSimple.Location = New System.Drawing.Point(4, 22)
        Me.tabSimple.Name = "tabSimple"
        Me.tabSimple.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSimple.Size = New System.Drawing.Size(382, 263)
        Me.tabSimple.TabIndex = 0
        Me.tabSimple.Text = "Simple Find"
        Me.tabSimple.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(38, 171)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(243, 62)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = "Warning:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This mode will give priority to the running process and will cause th" & _
            "e GUI to become unresponsive.  Cancelling the process will not be an option."
        Me.TextBox2.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtSimpleReplaceWith)
        Me.GroupBox6.Controls.Add(Me.lblSimpleReplaceWith)
        Me.GroupBox6.Controls.Add(Me.cbSimpleAction)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 60)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(200, 92)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Action"
        '
        'txtSimpleReplaceWith
        '
        Me.txtSimpleReplaceWith.Location = New System.Drawing.Point(9, 63)
        Me.txtSimpleReplaceWith.Name = "txtSimpleReplaceWith"
        Me.txtSimpleReplaceWith.Size = New System.Drawing.Size(185, 20)
        Me.txtSimpleReplaceWith.TabIndex = 2
        '
        'lblSimpleReplaceWith
        '
        Me.lblSimpleReplaceWith.AutoSize = True
        Me.lblSimpleReplaceWith.Location = New System.Drawing.Point(6, 47)
        Me.lblSimpleReplaceWith.Name = "lblSimpleReplaceWith"
        Me.lblSimpleReplaceWith.Size = New System.Drawing.Size(75, 13)
        Me.lblSimpleReplaceWith.TabIndex = 1
        Me.lblSimpleReplaceWith.Text = "Replace With:"
        '
        'cbSimpleAction
        '
        Me.cbSimpleAction.BackColor = System.Drawing.Color.White
        Me.cbSimpleAction.Items.AddRange(New Object() {"Replace (Single-Pass)", "Replace (Multi-Pass)", "Remove Row", "Keep Only Row"})
        Me.cbSimpleAction.Location = New System.Drawing.Point(7, 19)
        Me.cbSimpleAction.Name = "cbSimpleAction"
        Me.cbSimpleAction.Size = New System.Drawing.Size(187, 21)
        Me.cbSimpleAction.TabIndex = 0
        Me.cbSimpleAction.Text = "Replace (Single-Pass)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtSimpleFind)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 48)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Find String"
        '
        'txtSimpleFind
        '
        Me.txtSimpleFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSimpleFind.Location = New System.Drawing.Point(7, 20)
        Me.txtSimpleFind.Name = "txtSimpleFind"
        Me.txtSimpleFind.Size = New System.Drawing.Size(187, 20)
        Me.txtSimpleFind.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabSimple)
        Me.TabControl1.Controls.Add(Me.tabAdvanced)
        Me.TabControl1.Controls.Add(Me.tabHeader)
        Me.TabControl1.Location = New System.Drawing.Point(276, 82)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(390, 289)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 419)
        Me.Controls.Add(Me.txtCopyrightInfo)
        Me.Controls.Add(Me.btAnaysisCancel)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btSimpleExecute)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.pgProgressStatus)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.Controls.Add(Me.btAnalyze)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Tag = ""
        Me.Text = "Flat File Modifier"
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabHeader.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.nudHeaderRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAdvanced.ResumeLayout(False)
        Me.tabAdvanced.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.gbAdvancedReplace.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.tabSimple.ResumeLayout(False)
        Me.tabSimple.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btBrowse As System.Windows.Forms.Button
    Friend WithEvents txtInputFile As System.Windows.Forms.TextBox
    Friend WithEvents menuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofdInputFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btAnalyze As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInfoRowCount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInfoFileSize As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInfoFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtInfoModifiedDate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btAnaysisCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cbHighPerformance As System.Windows.Forms.CheckBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents btSimpleExecute As System.Windows.Forms.Button
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sfdAdvancedExport As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofdAdvancedImport As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btPreviewFile As System.Windows.Forms.Button
    Friend WithEvents cbLoadAndPreview As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCopyrightInfo As System.Windows.Forms.TextBox
    Friend WithEvents PreviewFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TermsOfUseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents pgProgressStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KnownIssuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabHeader As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReplaceHeader As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHeaderPreview As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents tabAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents btAdvancedExport As System.Windows.Forms.Button
    Friend WithEvents btAdvancedImport As System.Windows.Forms.Button
    Friend WithEvents btAdvancedAdd As System.Windows.Forms.Button
    Friend WithEvents btAdvancedDelete As System.Windows.Forms.Button
    Friend WithEvents btAdvancedDown As System.Windows.Forms.Button
    Friend WithEvents btAdvancedUp As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Private WithEvents cbAdvancedAction As System.Windows.Forms.ComboBox
    Friend WithEvents gbAdvancedReplace As System.Windows.Forms.GroupBox
    Friend WithEvents lbAdvancedReplace As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents lbAdvancedFind As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tabSimple As System.Windows.Forms.TabPage
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSimpleReplaceWith As System.Windows.Forms.TextBox
    Friend WithEvents lblSimpleReplaceWith As System.Windows.Forms.Label
    Private WithEvents cbSimpleAction As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSimpleFind As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents nudHeaderRows As System.Windows.Forms.NumericUpDown
End Class
