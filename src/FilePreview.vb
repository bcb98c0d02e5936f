Public Class FilePreview

    Private Sub FilePreview_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        txtPreview.Text = ""
        ' Restores the default of 50 for the next opening.
        txtRowCount.Text = 50
    End Sub

    Private Sub FilePreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshFile()
    End Sub

    Public Function RefreshFile()
        If Not CheckRowCount() Then
            MsgBox("Please specify a valid number of rows to display")

        ElseIf Not My.Forms.MainForm.FileExists(My.Forms.MainForm.ofdInputFile.FileName) Then
            MsgBox("Please select a valid input file and try again.")

        Else
            Dim sFilenameToRead = My.Forms.MainForm.ofdInputFile.FileName 'Name of file to load
            Dim iNumRowsToDisplay As Long = txtRowCount.Text     'Number of rows to show in preview box
            Dim iLineCount As Long = 0                           'Initialize line increment to 0
            Dim sCurrentLine As String = ""                      'Variable holder for lines as we read the file, then write it
            ' Controls stay disabled while reading because DoEvents below processes clicks, which
            ' could otherwise start a second refresh on file number 1.
            btRefreshPreview.Enabled = False
            txtRowCount.Enabled = False

            Application.DoEvents()

            pgPreviewStatus.Maximum = iNumRowsToDisplay          'Set progress bar length to the number of lines to read
            txtFileNameDisplay.Text = My.Forms.MainForm.ofdInputFile.SafeFileName
            txtPreview.Text = ""

            'Open file and read lines based on specified number of rows
            FileOpen(1, sFilenameToRead, OpenMode.Input, OpenAccess.Default)
            ' Finally closes file number 1 even when a read fails, so later opens of it still work.
            Try
                Do While Not EOF(1) And iLineCount < iNumRowsToDisplay
                    sCurrentLine = LineInput(1)
                    ' Set before incrementing, so Value runs from 0 to count-1 and stays within
                    ' Maximum.
                    pgPreviewStatus.Value = iLineCount 'Increment progress bar

                    'Add line numbers if required
                    If cbRowNumbers.Checked = True Then
                        txtPreview.AppendText((iLineCount + 1) & ":  " & sCurrentLine & vbNewLine)
                    Else
                        txtPreview.AppendText(sCurrentLine & vbNewLine)
                    End If

                    iLineCount = iLineCount + 1
                    ' Lets the text box and progress bar repaint between lines.
                    Application.DoEvents()

                Loop
            Finally
                'Close file
                FileClose(1)
            End Try
            ' Appending leaves the caret at the end, so move it back to the first line.
            txtPreview.SelectionStart = 0
            txtPreview.ScrollToCaret()

            pgPreviewStatus.Value = 0
            btRefreshPreview.Enabled = True
            txtRowCount.Enabled = True
        End If
    End Function

    ''' <summary>
    ''' IsNumeric also accepts decimal and signed values, so the count is also held to what the
    ''' progress bar's Maximum takes: 0 up to Integer.MaxValue.
    ''' </summary>
    Function CheckRowCount() As Boolean
        CheckRowCount = IsNumeric(txtRowCount.Text) AndAlso CDbl(txtRowCount.Text) >= 0 AndAlso CDbl(txtRowCount.Text) <= Integer.MaxValue
    End Function


    Private Sub btRefreshPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefreshPreview.Click
        RefreshFile()
    End Sub

End Class
