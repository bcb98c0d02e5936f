Imports System.IO

Public Class MainForm

    Const szLogFileName = "FlatFileModifier.log"
    Public bAnalysisCancel As Boolean = False
    Public bAnalysisComplete As Boolean = False
    ''' <summary>
    ''' The assembly full name has the form "Name, Version=a.b.c.d, Culture=...,
    ''' PublicKeyToken=...". The second comma-separated part, with "Version=" removed and spaces
    ''' trimmed, leaves "a.b.c.d".
    ''' </summary>
    Private CurrentVersion As String = Trim(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(",")(1).Replace("Version=", ""))
    Private CopyrightInfo As String = My.Application.Info.Copyright
    Private Sub TermsOfUseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TermsOfUseToolStripMenuItem.Click
        Dim szTerms As String
        szTerms = "The Flat File Modifier utility provided by Fenmenix Dorrevio may be freely distributed, provided that no charge is levied." & vbCrLf & vbCrLf & _
                  "This application is provided as is without any guarantees or warranty." & vbCrLf & vbCrLf & _
                  "Although Fenmenix Dorrevio has attempted to find and correct any bugs in the free software application, he is not responsible for any damage or losses of any kind caused by the use or misuse of the application." & vbCrLf & vbCrLf & _
                  "Fenmenix Dorrevio is under no obligation to provide support, service, corrections, or upgrades to the Flat File Modifier application."
        MsgBox(szTerms)
    End Sub
    ''' <summary>
    ''' The exit menu has been clicked, close the application
    ''' </summary>
    Private Sub menuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExit.Click
        ' End stops the process at once and FormClosing does not run, so ExitApplication hides the
        ' tray icon through ShutdownApplication first.
        ExitApplication()
    End Sub
    Private Sub btBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBrowse.Click
        BrowseForFile()
    End Sub
    Private Sub txtInputFile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInputFile.KeyPress
        ' Test for ENTER key pressed
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            If ManualFileLocationRefresh() = False Then
                MsgBox("The file specified is not valid, please specify the fully qualified path of the file, or use the browse button to locate the file.")
            Else
                ' As after browsing, a valid file rereads its first lines into the header preview.
                RefreshHeaderPreview()
            End If
        End If
    End Sub
    Private Sub txtInputFile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInputFile.LostFocus
    End Sub
    ''' <summary>
    ''' The view log file menu has been clicked, attempt to view the log file
    ''' </summary>
    Private Sub LogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogFileToolStripMenuItem.Click
        ViewLogFile()
    End Sub
    Private Sub btAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnalyze.Click
        AnalyzeFile()
    End Sub
    Private Sub btAnaysisCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnaysisCancel.Click
        ' Only the loops that call DoEvents can see this flag change. The high performance loops
        ' never do.
        bAnalysisCancel = True
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub
    Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ShutdownApplication()

    End Sub
    Private Sub MainForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub
#Region "Simple Modification / Removal"
    Private Sub cbSimpleAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSimpleAction.SelectedIndexChanged
        ' These strings must match the combo box items and the Case labels in SimpleModify
        ' exactly.
        If cbSimpleAction.Text = "Replace (Single-Pass)" Then
            txtSimpleReplaceWith.Enabled = True
            lblSimpleReplaceWith.Enabled = True
        ElseIf cbSimpleAction.Text = "Replace (Multi-Pass)" Then
            txtSimpleReplaceWith.Enabled = True
            lblSimpleReplaceWith.Enabled = True
        ElseIf cbSimpleAction.Text = "Remove Row" Then
            txtSimpleReplaceWith.Enabled = False
            lblSimpleReplaceWith.Enabled = False
        ElseIf cbSimpleAction.Text = "Keep Only Row" Then
            txtSimpleReplaceWith.Enabled = False
            lblSimpleReplaceWith.Enabled = False
        End If
    End Sub
#End Region
    Private Sub btSimpleExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpleExecute.Click

        ' The indexes follow the order the tabs were added: Simple, Advanced, then Header.
        ' Reordering the tabs changes which action runs.
        Select Case TabControl1.SelectedIndex
            Case 0
                SimpleModify()
            Case 1
                AdvancedModify()
            Case 2
                RemoveHeader()
        End Select
    End Sub
    Private Sub btAdvancedAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdvancedAdd.Click
        AddAdvancedCriteria.ShowDialog()
    End Sub
    Private Sub lbAdvancedFind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAdvancedFind.SelectedIndexChanged
        ' The two lists are parallel: item i of Find pairs with item i of Replace. Every add,
        ' delete, move and import must change both lists at the same index, or the pairs drift
        ' apart.
        lbAdvancedReplace.SelectedIndex = lbAdvancedFind.SelectedIndex
    End Sub
    Private Sub lbAdvancedReplace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAdvancedReplace.SelectedIndexChanged
        lbAdvancedFind.SelectedIndex = lbAdvancedReplace.SelectedIndex
    End Sub
    Private Sub btAdvancedDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdvancedDelete.Click
        Dim selIndex As Integer
        selIndex = lbAdvancedFind.SelectedIndex
        If selIndex <> -1 Then
            ' Remove from both lists at the same index so the find/replace pairs stay aligned.
            lbAdvancedFind.Items.RemoveAt(selIndex)
            lbAdvancedReplace.Items.RemoveAt(selIndex)
        End If
    End Sub
    Private Sub btAdvancedUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdvancedUp.Click
        Dim intNewPosition, intOldPosition As Integer
        Dim strFind, strReplace As String

        If lbAdvancedFind.SelectedIndex > 0 Then
            intNewPosition = lbAdvancedFind.SelectedIndex - 1
            intOldPosition = lbAdvancedFind.SelectedIndex

            strFind = lbAdvancedFind.SelectedItem
            strReplace = lbAdvancedReplace.SelectedItem

            ' Insert a copy one place above the selection, then remove the original, which the
            ' insert has pushed to index old+1. For items A,B,C with C selected, inserting C at 1
            ' gives A,C,B,C, and removing index 3 leaves A,C,B.
            lbAdvancedFind.Items.Insert(intNewPosition, strFind)
            lbAdvancedReplace.Items.Insert(intNewPosition, strReplace)

            lbAdvancedFind.Items.RemoveAt(intOldPosition + 1)
            lbAdvancedReplace.Items.RemoveAt(intOldPosition + 1)

            ' Setting the Find selection also moves the Replace selection, through the Find list's
            ' SelectedIndexChanged handler.
            lbAdvancedFind.SelectedIndex = intNewPosition

        End If
    End Sub
    Private Sub btAdvancedDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdvancedDown.Click
        Dim intNewPosition, intOldPosition As Integer
        Dim strFind, strReplace As String

        ' Nothing moves when the last item is selected or when nothing is selected.
        If lbAdvancedFind.SelectedIndex < lbAdvancedFind.Items.Count - 1 And lbAdvancedFind.SelectedIndex <> -1 Then
            ' The copy goes in after the next item, so the target index is two past the selection.
            ' The original keeps its index and is removed, which shifts the copy back by one. For
            ' items A,B,C with A selected, inserting A at 2 gives A,B,A,C, removing index 0 leaves
            ' B,A,C, and the selection becomes index 1.
            intNewPosition = lbAdvancedFind.SelectedIndex + 2
            intOldPosition = lbAdvancedFind.SelectedIndex

            strFind = lbAdvancedFind.SelectedItem
            strReplace = lbAdvancedReplace.SelectedItem

            lbAdvancedFind.Items.Insert(intNewPosition, strFind)
            lbAdvancedReplace.Items.Insert(intNewPosition, strReplace)

            lbAdvancedFind.Items.RemoveAt(intOldPosition)
            lbAdvancedReplace.Items.RemoveAt(intOldPosition)

            lbAdvancedFind.SelectedIndex = intNewPosition - 1

        End If
    End Sub
    Private Sub cbAdvancedAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAdvancedAction.SelectedIndexChanged
        ' Same strings as the Advanced action combo items and the Case labels in AdvancedModify.
        If cbAdvancedAction.Text = "Replace (Single-Pass)" Then
            gbAdvancedReplace.Enabled = True
        ElseIf cbAdvancedAction.Text = "Replace (Multi-Pass)" Then
            gbAdvancedReplace.Enabled = True
        ElseIf cbAdvancedAction.Text = "Remove Row" Then
            gbAdvancedReplace.Enabled = False
        ElseIf cbAdvancedAction.Text = "Keep Only Row" Then
            gbAdvancedReplace.Enabled = False
        End If
    End Sub
    Private Sub btAdvancedImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdvancedImport.Click
        AdvancedImport()
    End Sub
    Private Sub btAdvancedExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdvancedExport.Click
        AdvancedExport()
    End Sub
    Private Sub btPreviewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPreviewFile.Click
        PreviewFileContent()
    End Sub
    Private Sub cbHighPerformance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHighPerformance.CheckedChanged
        If cbHighPerformance.Checked Then
            MsgBox("By selecting this option, this application will give priority to the running process and will cause the GUI to become unresponsive.  Canceling the process will not be an option.", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCopyrightInfo.Text = CopyrightInfo
    End Sub
    Private Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        DisplayAbout()
    End Sub
    Private Sub PreviewFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewFileToolStripMenuItem.Click
        PreviewFileContent()
    End Sub
    Private Sub txtReplaceHeader_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceHeader.TextChanged
        ' Each keystroke rereads the file for the preview. Without a valid file, the browse dialog
        ' opens at once.
        If ManualFileLocationRefresh() Then
            RefreshHeaderPreview()
        Else

            BrowseForFile()

            If ManualFileLocationRefresh() Then
                RefreshHeaderPreview()
            Else
                MsgBox("You must select a file to preview.")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Also fires when the maximum set by RefreshHeaderPreview forces the value down.
    ''' </summary>
    Private Sub nudHeaderRows_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudHeaderRows.ValueChanged
        If ManualFileLocationRefresh() Then
            RefreshHeaderPreview()
        Else
            BrowseForFile()
            If ManualFileLocationRefresh() Then
                RefreshHeaderPreview()
            Else
                MsgBox("You must select a file to preview.")
            End If
        End If
    End Sub
#Region "Application Maintenance Functions"
    ''' <summary>
    ''' Properly shuts down the application no matter where in the program it is.  Used to ensure
    ''' that all objects are disposed of proper and an unclean unload warning is not 
    ''' generated.
    ''' </summary>
    ''' <remarks>Added v3.0.0 - #1</remarks>
    Function ExitApplication()
        ShutdownApplication()
        'End the application
        End
    End Function
    ''' <summary>
    ''' Hides the notification icon from the Windows System Tray
    ''' </summary>
    ''' <remarks>Added v3.0.0 - #2</remarks>
    Function ShutdownApplication()
        ' Hides the tray icon on close so it does not stay in the notification area after the
        ' process ends.
        NotifyIcon1.Visible = False
    End Function
    Function BrowseForFile()
        ' Prompt the user for a file to process
        ofdInputFile.ShowDialog()

        ' The dialog keeps its previous name on cancel. "*.*" remains only when no file has been
        ' picked yet.
        If ofdInputFile.FileName <> "*.*" Then
            ' Store the file location in the textbox
            txtInputFile.Text = ofdInputFile.FileName
        End If
        'Attempt to find the file the user manually specified in the textbox
        If ManualFileLocationRefresh() = True Then
            ' A valid file immediately rereads its first lines into the header preview.
            RefreshHeaderPreview()
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the text box holds a path other than the placeholder and that file
    ''' exists. On success it syncs the dialog's FileName and clears bAnalysisComplete, so the next
    ''' modification reanalyzes. On failure it restores the box to the last dialog file or the
    ''' placeholder.
    ''' </summary>
    Function ManualFileLocationRefresh() As Boolean
        'Attempts to find the file the user has manually input into the textbox control

        'Check to see if the user has manually entered a file into the textbox control
        If txtInputFile.Text <> "Please select a file" Then
            'If the file exists, inform the system of this new location
            If FileExists(txtInputFile.Text) = True Then
                'Inform the system for the next search where the file is located
                ofdInputFile.FileName = txtInputFile.Text
                'Set the flag that this file has not yet been analyzed
                ManualFileLocationRefresh = True
                bAnalysisComplete = False
            Else
                'If the user has clicked the browse button to specify a file but cancels, exit
                If ofdInputFile.FileName = "*.*" Then
                    ' "*.*" is the dialog's initial name, so it means no file was ever chosen.
                    txtInputFile.Text = "Please select a file"
                    System.Windows.Forms.Application.DoEvents()
                Else
                    ' Put back the last file that was accepted, dropping the invalid text the user
                    ' typed.
                    txtInputFile.Text = ofdInputFile.FileName
                    System.Windows.Forms.Application.DoEvents()
                End If
                ManualFileLocationRefresh = False

            End If

        Else
            'The default text is there, return false
            ManualFileLocationRefresh = False
        End If
    End Function
    Function FolderExists(ByVal FolderPath As String) As Boolean
        ' Any error from DirectoryInfo, such as a malformed path, makes the result False.
        On Error GoTo Err_Exists
        'Tests for the existance of a folder, returns true or false if it exists or not

        Dim fiFolder As New DirectoryInfo(FolderPath)
        FolderExists = fiFolder.Exists

Exit_Exists:
        Exit Function
Err_Exists:
        FolderExists = False
    End Function
    Function FileExists(ByVal FilePath As String) As Boolean
        'Tests for the existance of a file, returns true or false if it exists or not

        If System.IO.File.Exists(FilePath) Then
            FileExists = True
        Else
            FileExists = False
        End If

    End Function
    ''' <summary>
    ''' Enters an event into the file modifier log file, prefixed with the
    ''' current date and time.
    ''' </summary>
    ''' <param name="stEvent">Contains the error or event message</param><remarks>Added v3.0.0 - #3</remarks>
    Function AddLogEvent(ByRef stEvent As String, ByVal ErrorLevel As Integer)
        On Error GoTo LogErr
        Dim ErrorFile As Integer

        ' FreeFile picks an unused number, so the log does not clash with the fixed file numbers
        ' 1, 2, 50 and 51.
        ErrorFile = FreeFile()
        ' The log name is relative, so it resolves against the current working directory. Append
        ' mode creates the file if it is missing.
        FileOpen(ErrorFile, szLogFileName, OpenMode.Append)
        PrintLine(ErrorFile, Now & " - " & stEvent)
        FileClose(ErrorFile)
        GoTo FinishLog
LogErr:
        ' Logging errors are shown to the user but not raised, so a failed log write never stops
        ' the caller.
        MsgBox(Err.Description())
FinishLog:
        Application.DoEvents()
    End Function
    ''' <summary>
    ''' Launches the log file in the default text editor in Windows
    ''' </summary>
    ''' <remarks>Added v3.0.0 - #4</remarks>
    Function ViewLogFile()
        On Error GoTo LogErr
        ' The same relative name as AddLogEvent is opened with its associated program. Any failure
        ' is reported as a missing log.
        Process.Start(szLogFileName)
        Exit Function
LogErr:
        MsgBox("Log file does not exist")

    End Function
#End Region
#Region "File Analysis / Statistics"
    Function ValidateAnalysisPrerequisites() As Boolean
        'Perform checks to make sure everything is ready to analyze the file
        If ManualFileLocationRefresh() = False Then
            ValidateAnalysisPrerequisites = False
        Else
            ValidateAnalysisPrerequisites = True
        End If
    End Function
    Function AnalyzeFile()
        ' The count starts at 1 for the line read before the loops, then adds one for each further
        ' line. A 3-line file gives 1 + 2 = 3. An empty file has no line for that first read and
        ' counts 0.
        Dim lngRowCount As Long
        Dim decFileSizeString As String
        Dim FInfo As FileInfo
        Dim szFilePath As String
        'Make sure everything is ready to analyze the file
        If ManualFileLocationRefresh() = False Then
            MsgBox("The file specified is not valid, please specify the fully qualified path of the file, or use the browse button to locate the file.")
        Else
            'Disable the form while this function runs
            DisableFormControls()
            'Reset the analysis flag
            bAnalysisCancel = False
            'Turn on the cancel button for this analysis
            btAnaysisCancel.Enabled = True
            'Clear out previous analysis data if necessary
            ClearAnalysisData()
            'Turn on the progress bar to show user that the file is being analyzed
            pgProgressStatus.Style = ProgressBarStyle.Marquee
            'Get the file path the user has specified
            szFilePath = ofdInputFile.FileName()
            'Set the reader to 1 to skip the header line
            lngRowCount = 1
            'Grab the file information
            FInfo = New FileInfo(szFilePath)

            UpdateStatus("Analyzing File, Please Wait")
            'Open the file
            FileOpen(1, szFilePath, OpenMode.Input)
            'Then skip the first header row
            If EOF(1) Then lngRowCount = 0 Else LineInput(1)
            'If high performance mode is enabled, don't call the doevents
            'function allowing all processor power to be utilized for the 
            'analysis.  This increases performance dramatically.  DoEvents is disabled until
            'the file is completely analyzed.  If this option is turned off
            'the processor is allowed to yield so the UI can be updated
            'as the file is analyzed
            If cbHighPerformance.Checked Then
                ' With no DoEvents, the Cancel click handler cannot run and the flag stays False
                ' until the end of the file.
                While EOF(1) = False And bAnalysisCancel = False
                    ' Increment the line counter
                    lngRowCount = lngRowCount + 1
                    'Skip to the next row
                    LineInput(1)
                End While
            Else
                Do While EOF(1) = False And bAnalysisCancel = False
                    lngRowCount = lngRowCount + 1
                    'Allow the processor to yeild and update the UI
                    System.Windows.Forms.Application.DoEvents()
                    'Skip to the next row
                    LineInput(1)


                Loop
            End If

            'Close the file
            FileClose(1)

            ' After a cancel the statistics stay cleared, but the partial count still becomes the
            ' progress maximum below.
            If bAnalysisCancel = False Then
                'Display the row count
                txtInfoRowCount.Text = Format(lngRowCount, "#,##0")
                'Display the file name
                txtInfoFileName.Text = FInfo.Name()

                ' The thresholds are 1000, not 1024, so the shown number stays under 1000 in each
                ' unit. 1,500 bytes gives 1500 / 1024 = 1.465 KB. "#.###" has no leading zero, so
                ' 1,000 bytes shows as ".977 KB".
                If FInfo.Length < 1000 Then
                    decFileSizeString = FInfo.Length & " B"
                ElseIf FInfo.Length / 1024 < 1000 Then
                    decFileSizeString = Format((FInfo.Length / 1024), "#.###") & " KB"
                ElseIf FInfo.Length / 1024 / 1024 < 1000 Then
                    decFileSizeString = Format((FInfo.Length / 1024 / 1024), "#.###") & " MB"
                Else
                    decFileSizeString = Format((FInfo.Length / 1024 / 1024 / 1024), "#.###") & " GB"
                End If

                txtInfoFileSize.Text = decFileSizeString

                txtInfoModifiedDate.Text = FInfo.LastWriteTime()

            End If
            'Analysis is finished
            'Turn the analysis cancel button off now that the analysis is finished or cancelled
            btAnaysisCancel.Enabled = False
            UpdateStatus("Ready")
            ' The flag is set even after a cancel. The progress maximum set next is the row count,
            ' which the modify loops rely on to keep their Value assignments in range.
            bAnalysisComplete = True

            'Set the progress bar to a status bar that shows the percentage done of the process
            pgProgressStatus.Style = ProgressBarStyle.Continuous
            'Set the total line count for the status bar
            pgProgressStatus.Maximum = lngRowCount
            'Re-enable all of the form components
            EnableFormControls()

        End If
    End Function
    ''' <summary>
    ''' Simply appends the contents of FileContents specified
    ''' into any file specified by FilePath.  If the file specified
    ''' by FilePath does not exist, then it will automatically be
    ''' created.
    ''' </summary>
    ''' <param name="FilePath">Fully qualified file name</param>
    ''' <param name="FileContent">The content to be written into the file</param>
    ''' <remarks>Added v3.0.0 - #5</remarks>
    Function AppendToFile(ByVal FilePath As String, ByVal FileContent As String)
        Dim intOutputFile As Integer
        intOutputFile = FreeFile()

        ' CreateFile only numbers the name when the file exists, so here it keeps this exact path.
        If FileExists(FilePath) = False Then
            'File does not exist, create it using CreateFile so that we don't get duplicate files
            'Require user to go through a manual process to create duplicate files
            CreateFile(FilePath, "")
        End If

        FileOpen(intOutputFile, FilePath, OpenMode.Append)
        PrintLine(intOutputFile, FileContent)
        FileClose(intOutputFile)

    End Function
    ''' <summary>
    ''' Creates a new file with the name FileName.  If a file with that name
    ''' already exists, the next available numbered file name is used instead.
    ''' </summary>
    ''' <param name="FileName">Fully qualified file name</param>
    ''' <param name="FileContents">Any file contents to append to the file immediately after creation, if no file contents exist, appends nothing</param>
    ''' <returns></returns>
    ''' <remarks>Added v3.0.0 - #6</remarks>
    Function CreateFile(ByVal FileName As String, ByVal FileContents As String) As Boolean
        On Error GoTo CreateErr
        ' The name may change to the next numbered name if the file already exists.
        FileName = GetNextFileName(FileName)

        Dim fileWriter As New StreamWriter(FileName, True)
        fileWriter.BaseStream.Seek(0, SeekOrigin.End)
        ' The contents are always followed by a line break, so empty contents still write one
        ' blank line.
        fileWriter.Write(FileContents & vbNewLine)
        fileWriter.Close()
        Me.AddLogEvent("INFO: Created File - " & FileName, 3)

Exit_CreateFile:
        Exit Function
' Any failure ends the function here with no message and no log entry.
CreateErr:

    End Function
    ''' <summary>
    ''' Looks for the first available file name that does not presently exist.
    ''' If no file name exists, the file name given is returned.  If the filename
    ''' given does exist, every subsequent file name is checked until the next
    ''' available file name is found.
    ''' </summary>
    ''' <param name="FilePath">Fully qualified file name</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Function GetNextFileName(ByVal FilePath As String) As String
        Dim FileName, FileAppend, FileNameTemp, FilePathTemp As String
        Dim FileCount As Integer
        If FileExists(FilePath) = False Then
            GetNextFileName = FilePath
        Else
            FileName = System.IO.Path.GetFileName(FilePath)
            ' GetDirectoryName drops the trailing separator, so one is added back before the name
            ' is joined on.
            FilePathTemp = System.IO.Path.GetDirectoryName(FilePath) & "\"
            FileNameTemp = FileName
            FileCount = 1
            Do While FileExists(FilePathTemp & FileNameTemp)
                'Add file append to filename
                FileNameTemp = System.IO.Path.GetFileNameWithoutExtension(FileName) & "_" & FileCount & System.IO.Path.GetExtension(FileName)
                FileCount = FileCount + 1
            Loop
            GetNextFileName = FilePathTemp & FileNameTemp
        End If
    End Function
    ''' <summary>
    ''' The Cancel button is not in this list, so it stays usable while the form is disabled.
    ''' </summary>
    Function DisableFormControls()
        btBrowse.Enabled = False
        btAnalyze.Enabled = False
        txtInputFile.Enabled = False

        MainMenuStrip.Enabled = False

        TabControl1.Enabled = False
    End Function
    Function EnableFormControls()

        btBrowse.Enabled = True
        btAnalyze.Enabled = True
        txtInputFile.Enabled = True

        MainMenuStrip.Enabled = True

        TabControl1.Enabled = True
    End Function
    Function GetFilenameFromPath(ByVal strPath As String) As String
        Dim strFilename As String
        Dim intPathIndex As Integer
        intPathIndex = strPath.LastIndexOf("/")
        strFilename = strPath.Substring(intPathIndex + 1)

        GetFilenameFromPath = strFilename
    End Function
    Function UpdateStatus(ByVal szNewStatus)
        'Sets the status text box to whatever szNewStatus is
        'Allows an efficient way to update the status without
        'XXXX.Text = xxx everywhere

        txtStatus.Text = szNewStatus
        ' DoEvents lets the new status repaint before the long work that follows.
        Application.DoEvents()

    End Function
    ''' <summary>
    ''' Clears out the textboxes associated with the file statistics display
    ''' </summary>
    ''' <remarks></remarks>
    Function ClearAnalysisData()
        txtInfoFileName.Text = ""
        txtInfoFileSize.Text = ""
        txtInfoModifiedDate.Text = ""
        txtInfoRowCount.Text = ""
    End Function
    ''' <summary>
    ''' Given a fully qualified file name, returns the path where it
    ''' is located.  Returns a path with a backslash on the end
    ''' </summary>
    ''' <param name="strPath">The fully qualified file name</param>
    ''' <returns>String</returns>
    ''' <remarks>Added v3.0.0 - #8.</remarks>
    Function GetDirectoryFromPath(ByVal strPath As String) As String
        Dim strDirectory As String
        Dim intPathIndex As Integer
        intPathIndex = strPath.LastIndexOf("\")
        ' The result keeps the trailing backslash: "C:\d\in.csv" gives "C:\d\". A path with no
        ' backslash gives an empty string.
        strDirectory = strPath.Substring(0, intPathIndex + 1)

        GetDirectoryFromPath = strDirectory
    End Function
    ''' <summary>
    ''' Given a fully qualified filename, kills the file if
    ''' it exists
    ''' </summary>
    ''' <param name="szFilePath">The fully qualified file name</param>
    ''' <remarks>Added v3.0.0 - #9</remarks>
    Function KillFile(ByVal szFilePath As String)

        ' Kill raises an error when the file is missing, hence the existence check.
        If FileExists(szFilePath) = True Then
            Kill(szFilePath)
        End If

    End Function
    ''' <summary>
    ''' Ends a modification cancelled in its analysis or processing: the partial temp file is
    ''' deleted and the form enabled again, with nothing renamed, reported as modified or loaded.
    ''' </summary>
    Function DiscardCancelledModification(ByVal szTempOutputFilePath As String)
        KillFile(szTempOutputFilePath)
        UpdateStatus("Processing Cancelled")
        EnableFormControls()
        btAnaysisCancel.Enabled = False
    End Function
#End Region
#Region "Advanced Find List Management"
    Function AdvancedExport()
        Dim lngRow As Integer = 0
        sfdAdvancedExport.FileName = "*.txt"
        sfdAdvancedExport.ShowDialog()
        ' The name was preset to "*.txt". If it is still that, or empty, after the dialog, the
        ' user cancelled and nothing is written.
        If sfdAdvancedExport.FileName = "" Or sfdAdvancedExport.FileName = "*.txt" Then
        Else
            FileOpen(50, sfdAdvancedExport.FileName, OpenMode.Output)
            While lngRow < lbAdvancedFind.Items.Count
                ' Each pair is written as find:::replace on one line, the same form AdvancedImport
                ' splits on.
                PrintLine(50, lbAdvancedFind.Items(lngRow) & ":::" & lbAdvancedReplace.Items(lngRow))
                lngRow = lngRow + 1
            End While
            sfdAdvancedExport.FileName = "*.txt"
            MsgBox("Export Successful")
        End If
        FileClose(50)


    End Function
    Function AdvancedImport()
        Dim szImportLine As String
        Dim intDivider As Integer
        On Error GoTo ImportErr
        ofdAdvancedImport.FileName = "*.txt"
        ofdAdvancedImport.ShowDialog()
        ' Same cancel test as the export: an unchanged "*.txt" or empty name means no file was
        ' chosen.
        If ofdAdvancedImport.FileName = "" Or ofdAdvancedImport.FileName = "*.txt" Then
        Else
            ' Both lists are cleared first, so an import replaces the current criteria rather than
            ' adding to them.
            lbAdvancedFind.Items.Clear()
            lbAdvancedReplace.Items.Clear()
            FileOpen(51, ofdAdvancedImport.FileName, OpenMode.Input)
            While Not EOF(51)
                szImportLine = LineInput(51)
                intDivider = InStr(szImportLine, ":::")
                ' A line without ":::" gives a divider of 0 and a negative length here. That
                ' raises an error and jumps to ImportErr, leaving the lists with only the lines
                ' read so far. A line that starts with ":::" is refused the same way, as the Add
                ' dialog refuses an empty find: an empty find value makes String.Replace raise.
                If intDivider = 1 Then Err.Raise(5, , "Empty find value: " & szImportLine)
                lbAdvancedFind.Items.Add(szImportLine.Substring(0, intDivider - 1))
                ' InStr is 1-based and Substring is 0-based. For "abc:::xyz" the divider is at 4,
                ' so the find part is Substring(0, 3) = "abc". The replace part starts at index 6
                ' with length 9 - 6 = 3, giving "xyz". Only the first ":::" splits the line; any
                ' later one stays in the replace text.
                lbAdvancedReplace.Items.Add(szImportLine.Substring(intDivider + 2, szImportLine.Length - (intDivider + 2)))
            End While
            ofdAdvancedImport.FileName = "*.txt"
        End If
        GoTo Finish
ImportErr:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Import Error")
Finish:
        FileClose(51)
    End Function
#End Region
#Region "File Content Display"
    Function LoadAndPreviewNewFile(ByVal szNewFilePath As String)
        ' The new file becomes the input, so the next operation works on the output of this one.
        ' The refresh clears bAnalysisComplete and the old statistics are wiped.
        ofdInputFile.FileName = szNewFilePath
        txtInputFile.Text = szNewFilePath
        ManualFileLocationRefresh()
        ClearAnalysisData()
        If cbLoadAndPreview.Checked Then
            FilePreview.ShowDialog()
        End If
    End Function
    Function DisplayAbout()
        MsgBox("Flat File Modifier v" & CurrentVersion & vbNewLine & vbNewLine & _
        "Created by Fenmenix Dorrevio" & vbNewLine & vbNewLine & _
         CopyrightInfo)
    End Function
    Function PreviewFileContent()
        ' If no valid file is set, the user is sent to browse once before the preview is refused.
        If ManualFileLocationRefresh() Then
            FilePreview.ShowDialog()
        Else
            BrowseForFile()
            If ManualFileLocationRefresh() Then
                FilePreview.ShowDialog()
            Else
                MsgBox("You must select a file to preview.")
            End If
        End If

    End Function
#End Region
#Region "Add/Remove Header"
    Function RefreshHeaderPreview()
        Dim szFilePath As String = ofdInputFile.FileName
        Dim lngHeaderRows As Int64 = nudHeaderRows.Value
        Dim lngCurrentRow As Int64 = 0
        Dim strCurrentRow As String = ""
        Dim intMaximumLinesToDisplay As Integer = 11
        ' The count control stays disabled while file number 1 is open and DoEvents runs. This
        ' stops the user from starting a second refresh on the same file number.
        DisableHeaderModificationControls()
        txtHeaderPreview.Text = ""
        ' File number 1 is shared with AnalyzeFile and the modify functions. It must be closed
        ' before any of them opens it again.
        FileOpen(1, szFilePath, OpenMode.Input)

        ' lngCurrentRow ends as the number of lines read: 11 for a file of 11 or more lines, fewer
        ' for a shorter one. After the loop it becomes the maximum of the row count control, which
        ' also caps how many rows RemoveHeader can skip.
        While EOF(1) = False And lngCurrentRow < intMaximumLinesToDisplay
            strCurrentRow = LineInput(1)
            'Special handling to push the header into the first line
            'when the numeric control is set to 0 so that the 
            'header modification is immediately visible
            If nudHeaderRows.Value = 0 And lngCurrentRow = 0 And txtReplaceHeader.Text <> "" Then
                ' With zero rows to remove, the later header step would need row -1 and never
                ' matches. The new header is placed in front of the first row here instead.
                txtHeaderPreview.AppendText(txtReplaceHeader.Text & vbNewLine)
                txtHeaderPreview.SelectAll()
                txtHeaderPreview.SelectionBackColor = System.Drawing.Color.Green

            End If
            txtHeaderPreview.AppendText(strCurrentRow & vbNewLine)
            'Color in the removed header for better visibility
            If lngCurrentRow < lngHeaderRows Then
                ' The rows to remove are always the first rows read, so selecting all the text so
                ' far and painting it red marks exactly those rows.
                txtHeaderPreview.SelectAll()
                txtHeaderPreview.SelectionBackColor = System.Drawing.Color.Red
            End If
            'Color in the new header for better visibility
            If lngCurrentRow = lngHeaderRows - 1 And txtReplaceHeader.Text <> "" Then
                txtHeaderPreview.AppendText(txtReplaceHeader.Text & vbNewLine)
                ' RichTextBox stores each line break as one newline character, so the vbNewLine
                ' just appended counts as a single character. The selection therefore starts right
                ' after the removed rows and covers only the new header. With a header "ID,NAME"
                ' (7 characters) and 40 characters of text after the append, the selection starts
                ' at 40 - 7 - 1 = 32 and runs for 7 characters.
                txtHeaderPreview.SelectionStart = txtHeaderPreview.TextLength() - txtReplaceHeader.Text.Length - 1
                txtHeaderPreview.SelectionLength = txtReplaceHeader.Text.Length
                txtHeaderPreview.SelectionBackColor = System.Drawing.Color.Green

            End If
            lngCurrentRow = lngCurrentRow + 1
            System.Windows.Forms.Application.DoEvents()
        End While
        ' Closed before the maximum is set: lowering it below the value refreshes the preview again
        ' through nudHeaderRows_ValueChanged, which opens file number 1 anew.
        FileClose(1)
        'Set the maximum number of rows that can be removed so the user
        'cannot try to remove more headers than exist in the file
        nudHeaderRows.Maximum = lngCurrentRow
        'Scroll to the top of the file
        txtHeaderPreview.SelectionStart = 0
        txtHeaderPreview.ScrollToCaret()
        EnableHeaderModificationControls()
    End Function
    Function DisableHeaderModificationControls()
        nudHeaderRows.Enabled = False
    End Function
    Function EnableHeaderModificationControls()
        nudHeaderRows.Enabled = True
    End Function
#End Region
#Region "File Modification Functions"
    Function SimpleModify()
        Dim lngFindPosition As Integer
        Dim lngLineCount As Long
        Dim szFindString, szSourceLine, szModifiedLine As String
        Dim szOutputFilePath, szCurrentFilePath As String
        ' The extension with its dot, or "" when the file name has none. For "C:\d\in.csv" it is
        ' ".csv" and the base is the first 11 - 4 = 7 characters, "C:\d\in", so the output name is
        ' "C:\d\in_MOD.csv" before numbering; "C:\d\in" gives "C:\d\in_MOD".
        Dim szFileExtension As String
        Dim szReplaceString As String
        Dim szCurrentDirectory As String
        'Make sure everything is ready to analyze the file
        If ManualFileLocationRefresh() = False Then
            MsgBox("The file specified is not valid, please specify the fully qualified path of the file, or use the browse button to locate the file.")
            Exit Function
        End If
        'Check to make sure the prerequisites are there to modify the file
        If txtSimpleFind.Text = "" Then
            ' An empty find string must be refused. InStr returns 1 for it, so every row would
            ' count as a match, and String.Replace raises an error on an empty search value.
            MsgBox("Please enter a search string and try again.")
            Exit Function
        End If
        'Get the file path where the user has specified the file is
        szCurrentFilePath = ofdInputFile.FileName
        'Get the file extension so the proper file extension will be appended to the new file
        szFileExtension = System.IO.Path.GetExtension(szCurrentFilePath)

        'Get the current directory, this is where the new file will be created
        szCurrentDirectory = GetDirectoryFromPath(szCurrentFilePath)
        'Get the proper file name for the new file
        szOutputFilePath = GetNextFileName(szCurrentFilePath.Substring(0, szCurrentFilePath.Length - szFileExtension.Length) & "_MOD" & szFileExtension)
        'Use a temporary output file to ensure a proper file is output in case
        'something happens to the program before it is finished
        Dim szTempOutputFilePath As String = szCurrentDirectory & "FlatFileModifier.tmp"

        'Initialize variables
        szModifiedLine = ""
        lngLineCount = 1
        'Ensure the analysis cancel flag is set to false
        bAnalysisCancel = False

        'Get the string that will be replaced
        szFindString = txtSimpleFind.Text()

        'Get the string that will replace the replace string
        szReplaceString = txtSimpleReplaceWith.Text

        ' ManualFileLocationRefresh above always clears bAnalysisComplete on success, so the
        ' analysis runs before every modification. That refreshes the row count used as the
        ' progress maximum.
        If bAnalysisComplete = False Then
            AnalyzeFile()
        End If
        'Disable the form
        DisableFormControls()
        ' From here on, the fixed temp file in the input folder is deleted, recreated and opened
        ' for output. Output mode truncates it, so the blank line CreateFile writes is dropped.
        ' Only one run per folder can use this temp name at a time.
        UpdateStatus("Processing File")
        'Initialize the cancel procedure
        btAnaysisCancel.Enabled = True
        'Delete the temporary output file
        KillFile(szTempOutputFilePath)
        'Open the current file to read the stream of data
        FileOpen(1, szCurrentFilePath, OpenMode.Input)

        'Create an empty temporary file to ensure no empty file is output until the process is completed
        CreateFile(szTempOutputFilePath, "")

        'Open the temporary output file to append the data to it
        FileOpen(2, szTempOutputFilePath, OpenMode.Output)
        ' The progress Value goes from 1 up to the number of lines read, so it needs the maximum
        ' that AnalyzeFile set from the row count.
        If cbHighPerformance.Checked = False Then
            Select Case cbSimpleAction.Text
                Case "Replace (Single-Pass)"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Update the progress bar
                        pgProgressStatus.Value = lngLineCount
                        'Find the position of the string that will be replaced by the replace with string
                        lngFindPosition = InStr(szSourceLine, szFindString, CompareMethod.Binary)

                        ' Only the first occurrence is replaced. For "a-b-c" with find "-" and
                        ' replace "+", the position is 2. That gives "a" & "+" & Right(line, 5 -
                        ' (2 + 1 - 1)) = "a+b-c".
                        If lngFindPosition > 0 Then

                            'If the replace with string is found, perform the replacement
                            szModifiedLine = Mid(szSourceLine, 1, lngFindPosition - 1) & szReplaceString & Microsoft.VisualBasic.Right(szSourceLine, Len(szSourceLine) - (InStr(1, szSourceLine, szFindString, CompareMethod.Binary) + Len(szFindString) - 1))

                        Else
                            'If the replace with string is not found, output the original line
                            szModifiedLine = szSourceLine
                        End If
                        PrintLine(2, szModifiedLine)
                        'Increment line counter
                        lngLineCount = lngLineCount + 1
                        Application.DoEvents()
                    Loop
                Case "Replace (Multi-Pass)"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Update the progress bar
                        pgProgressStatus.Value = lngLineCount
                        'Replace every occurrence of the find string
                        szModifiedLine = szSourceLine.Replace(szFindString, szReplaceString)
                        ' String.Replace changes every occurrence in one scan and does not rescan
                        ' the inserted text. "a-b-c" becomes "a+b+c".
                        PrintLine(2, szModifiedLine)
                        'Increment line counter
                        lngLineCount = lngLineCount + 1
                        Application.DoEvents()
                    Loop
                Case "Remove Row"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Update the progress bar
                        pgProgressStatus.Value = lngLineCount
                        'Find the position of the string that will be replaced by the replace with string
                        lngFindPosition = InStr(szSourceLine, szFindString, CompareMethod.Binary)

                        ' Rows without the find string are written; rows that contain it are
                        ' dropped. Progress counts lines read, not lines written.
                        If lngFindPosition = 0 Then
                            PrintLine(2, szSourceLine)
                        End If
                        'Increment line counter
                        lngLineCount = lngLineCount + 1
                        Application.DoEvents()
                    Loop
                Case "Keep Only Row"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Update the progress bar
                        pgProgressStatus.Value = lngLineCount
                        'Find the position of the string that will be replaced by the replace with string
                        lngFindPosition = InStr(szSourceLine, szFindString, CompareMethod.Binary)

                        If lngFindPosition > 0 Then
                            PrintLine(2, szSourceLine)
                        End If
                        'Increment line counter
                        lngLineCount = lngLineCount + 1
                        Application.DoEvents()
                    Loop
            End Select
        Else
            Select Case cbSimpleAction.Text
                Case "Replace (Single-Pass)"
                    ' This branch has no DoEvents and no cancel check, so the Cancel click is not
                    ' handled until the whole file is written.
                    Do While EOF(1) = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)


                        'Find the position of the string that will be replaced by the replace with string
                        lngFindPosition = InStr(szSourceLine, szFindString, CompareMethod.Binary)

                        If lngFindPosition > 0 Then

                            'If the replace with string is found, perform the replacement
                            szModifiedLine = Mid(szSourceLine, 1, lngFindPosition - 1) & szReplaceString & Microsoft.VisualBasic.Right(szSourceLine, Len(szSourceLine) - (InStr(1, szSourceLine, szFindString, CompareMethod.Binary) + Len(szFindString) - 1))
                        Else
                            'If the replace with string is not found, output the original line
                            szModifiedLine = szSourceLine
                        End If
                        PrintLine(2, szModifiedLine)
                    Loop
                Case "Replace (Multi-Pass)"
                    Do While EOF(1) = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Replace every occurrence of the find string
                        szModifiedLine = szSourceLine.Replace(szFindString, szReplaceString)
                        PrintLine(2, szModifiedLine)
                    Loop
                Case "Remove Row"
                    Do While EOF(1) = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)


                        'Find the position of the string that will be replaced by the replace with string
                        lngFindPosition = InStr(szSourceLine, szFindString, CompareMethod.Binary)

                        If lngFindPosition = 0 Then
                            PrintLine(2, szSourceLine)
                        End If
                    Loop
                Case "Keep Only Row"
                    Do While EOF(1) = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)


                        'Find the position of the string that will be replaced by the replace with string
                        lngFindPosition = InStr(szSourceLine, szFindString, CompareMethod.Binary)

                        If lngFindPosition > 0 Then
                            PrintLine(2, szSourceLine)
                        End If

                    Loop
            End Select

        End If

        ' Both files must be closed before the temp file is renamed below. A run cancelled in its
        ' analysis or here holds only part of the file and is discarded.
        FileClose(1)
        FileClose(2)
        If bAnalysisCancel Then
            DiscardCancelledModification(szTempOutputFilePath)
            Exit Function
        End If

        'Rename the temporary output file to the output file so it will not be overwritten until it is finished
        Rename(szTempOutputFilePath, szOutputFilePath)

        MsgBox("File Sucessfully Modified." & vbNewLine & _
                "New Filename: " & szOutputFilePath)
        'Update the status
        UpdateStatus("Processing Complete")
        'Reactivate the form
        EnableFormControls()
        'Cancel the cancel procedure
        btAnaysisCancel.Enabled = False
        'Load and preview the new file
        LoadAndPreviewNewFile(szOutputFilePath)
    End Function
    Function AdvancedModify()
        Dim blnFound As Boolean
        Dim lngFindPosition As Integer
        Dim intPosition As Integer
        Dim lngLineCount As Long
        Dim szSourceLine, szModifiedLine As String
        Dim szOutputFilePath, szCurrentFilePath As String
        Dim szFileExtension As String
        Dim szCurrentDirectory As String
        'Make sure everything is ready to analyze the file
        If ManualFileLocationRefresh() = False Then
            MsgBox("The file specified is not valid, please specify the fully qualified path of the file, or use the browse button to locate the file.")
            Exit Function
        End If
        'Check to make sure the prerequisites are there to modify the file
        If lbAdvancedFind.Items.Count = 0 Then
            MsgBox("Please enter a search string and try again.")
            Exit Function
        End If
        'Get the file path where the user has specified the file is
        szCurrentFilePath = ofdInputFile.FileName
        'Get the file extension so the proper file extension will be appended to the new file
        szFileExtension = System.IO.Path.GetExtension(szCurrentFilePath)

        'Get the current directory, this is where the new file will be created
        szCurrentDirectory = GetDirectoryFromPath(szCurrentFilePath)
        'Get the proper file name for the new file
        szOutputFilePath = GetNextFileName(szCurrentFilePath.Substring(0, szCurrentFilePath.Length - szFileExtension.Length) & "_MOD" & szFileExtension)
        'Use a temporary output file to ensure a proper file is output in case
        'something happens to the program before it is finished
        Dim szTempOutputFilePath As String = szCurrentDirectory & "FlatFileModifier.tmp"

        'Initialize variables
        szModifiedLine = ""
        lngLineCount = 1
        'Ensure the analysis cancel flag is set to false
        bAnalysisCancel = False

        ' This always runs for the same reason as in SimpleModify: the refresh above cleared the
        ' flag.
        If bAnalysisComplete = False Then
            AnalyzeFile()
        End If
        'Disable the form
        DisableFormControls()
        UpdateStatus("Processing File")
        'Initialize the cancel procedure
        btAnaysisCancel.Enabled = True
        'Delete the temporary output file
        KillFile(szTempOutputFilePath)
        'Open the current file to read the stream of data
        FileOpen(1, szCurrentFilePath, OpenMode.Input)

        'Create an empty temporary file to ensure no empty file is output until the process is completed
        CreateFile(szTempOutputFilePath, "")

        'Open the temporary output file to append the data to it
        FileOpen(2, szTempOutputFilePath, OpenMode.Output)
        If cbHighPerformance.Checked = False Then
            Select Case cbAdvancedAction.Text
                Case "Replace (Single-Pass)"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Update the progress bar
                        pgProgressStatus.Value = lngLineCount
                        intPosition = 0
                        szModifiedLine = szSourceLine
                        ' The pairs are applied in list order, and each find sees the result of
                        ' the earlier replacements. With pairs a to b and then b to c, the line
                        ' "a" ends as "c". List order therefore matters.
                        While intPosition < lbAdvancedFind.Items.Count
                            'Find the position of the string that will be replaced by the replace with string
                            lngFindPosition = InStr(szModifiedLine, lbAdvancedFind.Items(intPosition), CompareMethod.Binary)

                            ' Single-pass replaces only the first occurrence of each find string,
                            ' after the earlier pairs have been applied.
                            If lngFindPosition > 0 Then

                                'If the replace with string is found, perform the replacement
                                szModifiedLine = Mid(szModifiedLine, 1, lngFindPosition - 1) & lbAdvancedReplace.Items(intPosition) & Microsoft.VisualBasic.Right(szModifiedLine, Len(szModifiedLine) - (InStr(1, szModifiedLine, lbAdvancedFind.Items(intPosition), CompareMethod.Binary) + Len(lbAdvancedFind.Items(intPosition)) - 1))

                            End If
                            intPosition = intPosition + 1
                        End While
                        PrintLine(2, szModifiedLine)
                        'Increment line counter
                        lngLineCount = lngLineCount + 1
                        Application.DoEvents()
                    Loop
                Case "Replace (Multi-Pass)"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Update the progress bar
                        pgProgressStatus.Value = lngLineCount
                        intPosition = 0
                        szModifiedLine = szSourceLine
                        ' Each pair replaces all of its occurrences before the next pair is
                        ' applied.
                        While intPosition < lbAdvancedFind.Items.Count
                            'Replace every occurrence of the find string
                            szModifiedLine = szModifiedLine.Replace(lbAdvancedFind.Items(intPosition), lbAdvancedReplace.Items(intPosition))
                            intPosition = intPosition + 1
                        End While
                        PrintLine(2, szModifiedLine)
                        'Increment line counter
                        lngLineCount = lngLineCount + 1
                        Application.DoEvents()
                    Loop
                Case "Remove Row"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)
                        'Update the progress bar
                        pgProgressStatus.Value = lngLineCount

                        'Find the position of the string that will be replaced by the replace with string
                        intPosition = 0
                        ' Here blnFound means that no find string matched. The row is dropped as
                        ' soon as any find string is present. An empty find entry matches every
                        ' row.
                        blnFound = True
                        While intPosition < lbAdvancedFind.Items.Count
                            lngFindPosition = InStr(szSourceLine, lbAdvancedFind.Items(intPosition), CompareMethod.Binary)
                            If lngFindPosition > 0 Then
                                blnFound = False
                                Exit While
                            End If
                            intPosition = intPosition + 1

                        End While
                        'Only write the row if all find criterion are not found
                        If blnFound Then
                            PrintLine(2, szSourceLine)
                        End If
                        'Increment line counter
                        lngLineCount = lngLineCount + 1
                        Application.DoEvents()
                    Loop
                Case "Keep Only Row"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Update the progress bar
                        pgProgressStatus.Value = lngLineCount

                        'Find the position of the string that will be replaced by the replace with string
                        intPosition = 0
                        ' Here blnFound means that every find string matched. The row is kept only
                        ' if all of them are present, and one miss ends the check early.
                        blnFound = True
                        While intPosition < lbAdvancedFind.Items.Count
                            lngFindPosition = InStr(szSourceLine, lbAdvancedFind.Items(intPosition), CompareMethod.Binary)
                            If lngFindPosition = 0 Then
                                blnFound = False
                                Exit While
                            End If
                            intPosition = intPosition + 1
                        End While
                        If blnFound Then
                            PrintLine(2, szSourceLine)
                        End If
                        'Increment line counter
                        lngLineCount = lngLineCount + 1
                        Application.DoEvents()
                    Loop
            End Select
        Else
            Select Case cbAdvancedAction.Text
                Case "Replace (Single-Pass)"
                    ' The cancel flag is checked, but nothing in this loop lets the Cancel click
                    ' run, so the flag keeps the value it had when the loop started.
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        intPosition = 0
                        szModifiedLine = szSourceLine
                        While intPosition < lbAdvancedFind.Items.Count
                            'Find the position of the string that will be replaced by the replace with string
                            lngFindPosition = InStr(szModifiedLine, lbAdvancedFind.Items(intPosition), CompareMethod.Binary)

                            If lngFindPosition > 0 Then

                                'If the replace with string is found, perform the replacement
                                szModifiedLine = Mid(szModifiedLine, 1, lngFindPosition - 1) & lbAdvancedReplace.Items(intPosition) & Microsoft.VisualBasic.Right(szModifiedLine, Len(szModifiedLine) - (InStr(1, szModifiedLine, lbAdvancedFind.Items(intPosition), CompareMethod.Binary) + Len(lbAdvancedFind.Items(intPosition)) - 1))
                            End If
                            intPosition = intPosition + 1
                        End While
                        PrintLine(2, szModifiedLine)
                    Loop
                Case "Replace (Multi-Pass)"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        intPosition = 0
                        szModifiedLine = szSourceLine
                        While intPosition < lbAdvancedFind.Items.Count
                            'Replace every occurrence of the find string
                            szModifiedLine = szModifiedLine.Replace(lbAdvancedFind.Items(intPosition), lbAdvancedReplace.Items(intPosition))
                            intPosition = intPosition + 1
                        End While
                        PrintLine(2, szModifiedLine)
                    Loop
                Case "Remove Row"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)

                        'Find the position of the string that will be replaced by the replace with string
                        intPosition = 0
                        blnFound = True
                        While intPosition < lbAdvancedFind.Items.Count
                            lngFindPosition = InStr(szSourceLine, lbAdvancedFind.Items(intPosition), CompareMethod.Binary)
                            If lngFindPosition > 0 Then
                                blnFound = False
                                Exit While
                            End If
                            intPosition = intPosition + 1

                        End While
                        'Only write the row if all find criterion are not found
                        If blnFound Then
                            PrintLine(2, szSourceLine)
                        End If

                    Loop
                Case "Keep Only Row"
                    Do While EOF(1) = False And bAnalysisCancel = False
                        'Read each line in the text file into a data stream
                        szSourceLine = LineInput(1)


                        'Find the position of the string that will be replaced by the replace with string
                        intPosition = 0
                        blnFound = True
                        While intPosition < lbAdvancedFind.Items.Count
                            lngFindPosition = InStr(szSourceLine, lbAdvancedFind.Items(intPosition), CompareMethod.Binary)
                            If lngFindPosition = 0 Then
                                blnFound = False
                                Exit While
                            End If
                            intPosition = intPosition + 1
                        End While
                        If blnFound Then
                            PrintLine(2, szSourceLine)
                        End If

                    Loop
            End Select
        End If

        FileClose(1)
        FileClose(2)
        If bAnalysisCancel Then
            DiscardCancelledModification(szTempOutputFilePath)
            Exit Function
        End If

        'Rename the temporary output file to the output file so it will not be overwritten until it is finished
        Rename(szTempOutputFilePath, szOutputFilePath)

        MsgBox("File Sucessfully Modified." & vbNewLine & _
                "New Filename: " & szOutputFilePath)
        'Update the status
        UpdateStatus("Processing Complete")
        'Reactivate the form
        EnableFormControls()
        'Cancel the cancel procedure
        btAnaysisCancel.Enabled = False
        'Load and preview the new file
        LoadAndPreviewNewFile(szOutputFilePath)

    End Function
    ''' <summary>
    ''' Removes the selected number of rows from the top of the file and writes
    ''' the new header in their place, if one is given.
    ''' </summary>
    ''' <remarks></remarks>
    Function RemoveHeader()
        Dim lngLineCount As Long
        Dim szSourceLine As String
        Dim szOutputFilePath, szCurrentFilePath As String
        Dim szFileExtension As String
        Dim szCurrentDirectory As String
        'Make sure everything is ready to analyze the file
        If ManualFileLocationRefresh() = False Then
            MsgBox("The file specified is not valid, please specify the fully qualified path of the file, or use the browse button to locate the file.")
            Exit Function
        End If
        'Get the file path where the user has specified the file is
        szCurrentFilePath = ofdInputFile.FileName
        'Get the file extension so the proper file extension will be appended to the new file
        szFileExtension = System.IO.Path.GetExtension(szCurrentFilePath)

        'Get the current directory, this is where the new file will be created
        szCurrentDirectory = GetDirectoryFromPath(szCurrentFilePath)
        'Get the proper file name for the new file
        szOutputFilePath = GetNextFileName(szCurrentFilePath.Substring(0, szCurrentFilePath.Length - szFileExtension.Length) & "_MOD" & szFileExtension)
        'Use a temporary output file to ensure a proper file is output in case
        'something happens to the program before it is finished
        Dim szTempOutputFilePath As String = szCurrentDirectory & "FlatFileModifier.tmp"

        'Initialize variables
        lngLineCount = 1
        'Ensure the analysis cancel flag is set to false
        bAnalysisCancel = False

        ' Always runs, because ManualFileLocationRefresh above cleared bAnalysisComplete.
        If bAnalysisComplete = False Then
            AnalyzeFile()
        End If
        'Disable the form
        DisableFormControls()
        UpdateStatus("Processing File")
        'Initialize the cancel procedure
        btAnaysisCancel.Enabled = True
        'Delete the temporary output file
        KillFile(szTempOutputFilePath)
        'Open the current file to read the stream of data
        FileOpen(1, szCurrentFilePath, OpenMode.Input)

        'Create an empty temporary file to ensure no empty file is output until the process is completed
        CreateFile(szTempOutputFilePath, "")

        'Open the temporary output file to append the data to it
        FileOpen(2, szTempOutputFilePath, OpenMode.Output)
        If cbHighPerformance.Checked = False Then
            'Order isn't important.  If for example 5 is selected, read the first 5 rows into the system cache and discard, then begin reading the file as normal.
            Do While EOF(1) = False And bAnalysisCancel = False And lngLineCount <= nudHeaderRows.Value

                ' The skip loop runs while lngLineCount <= the row count, with lngLineCount
                ' starting at 1, so it reads exactly that many lines. With 3 it reads at 1, 2 and
                ' 3 and stops at 4; with 0 nothing is skipped. If the file is shorter than the
                ' count, the skip ends at end of file and the output holds only the new header.
                szSourceLine = LineInput(1)
                'Increment line counter
                lngLineCount = lngLineCount + 1
                Application.DoEvents()
            Loop
            UpdateStatus("Rebuilding File")
            'Now add the new header into the output file if the header is set
            If txtReplaceHeader.Text <> "" Then
                ' The header is written after the skipped rows and before any kept row, so it
                ' becomes the first line. Line breaks typed in the multiline box are written as
                ' they stand.
                PrintLine(2, txtReplaceHeader.Text)
            End If

            'Continue reading and writing the file until the end of the file is reached
            While EOF(1) = False And bAnalysisCancel = False

                szSourceLine = LineInput(1)

                'Update the progress bar
                pgProgressStatus.Value = lngLineCount
                ' The progress Value continues from the skipped count, so it still runs from 1 up
                ' to the row count.
                PrintLine(2, szSourceLine)
                'Increment line counter
                lngLineCount = lngLineCount + 1
                Application.DoEvents()
            End While
        Else
            'Order isn't important. Use as high performance as possible if no progress bar updates are necessary
            'Read the first number of rows into the system cache but don't output them to the new file
            Do While EOF(1) = False And bAnalysisCancel = False And lngLineCount <= nudHeaderRows.Value
                szSourceLine = LineInput(1)
                'Increment line counter
                lngLineCount = lngLineCount + 1
            Loop
            'Now add the new header into the output file if the header is set
            If txtReplaceHeader.Text <> "" Then
                PrintLine(2, txtReplaceHeader.Text)
            End If

            ' With no DoEvents, the Cancel click cannot be handled during this loop.
            While EOF(1) = False And bAnalysisCancel = False
                szSourceLine = LineInput(1)
                'Output the remainder of the file in high performance mode with DoEvents disabled
                PrintLine(2, szSourceLine)

                lngLineCount = lngLineCount + 1

            End While


        End If

        FileClose(1)
        FileClose(2)
        If bAnalysisCancel Then
            DiscardCancelledModification(szTempOutputFilePath)
            Exit Function
        End If

        'Rename the temporary output file to the output file so it will not be overwritten until it is finished
        Rename(szTempOutputFilePath, szOutputFilePath)

        MsgBox("File Sucessfully Modified." & vbNewLine & _
                "New Filename: " & szOutputFilePath)
        'Update the status
        UpdateStatus("Processing Complete")
        'Reactivate the form
        EnableFormControls()
        'Cancel the cancel procedure
        btAnaysisCancel.Enabled = False
        'Load and preview the new file
        LoadAndPreviewNewFile(szOutputFilePath)

    End Function
#End Region

End Class
