Imports System.Windows.Forms
Imports Xunit

Public Class InputAndStatisticsTests
    <Fact>
    Public Sub BrowseMakesFileTheInputAndRefreshesQuickPreview()
        Dim input = NewInput("r1", "r2")
        Ui.Run(Sub(main)
                   ' Only PickFile is queued, so any message box during Browse would fail the run
                   ' as unexpected.
                   Expect(PickFile(input))
                   main.btBrowse.PerformClick()
                   Assert.Equal(input, main.txtInputFile.Text)
                   ' Rows turns each line end into "|", so "r1|r2|" means exactly two lines.
                   Assert.Equal("r1|r2|", Rows(main.txtHeaderPreview.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub TypedPathIsTakenOnEnterOrRefusedAndBoxGoesBack()
        Dim input = NewInput("r1")
        ' ChrW(13) is the carriage return that Enter produces as a key press.
        Dim enter As New KeyPressEventArgs(ChrW(13))
        Ui.Run(Sub(main)
                   main.txtInputFile.Text = input & ".missing"
                   Expect(Ok())
                   Raise(main.txtInputFile, "OnKeyPress", enter)
                   ' No valid file has been taken yet, so the box falls back to this prompt text.
                   Assert.Equal("Please select a file", main.txtInputFile.Text)
                   main.txtInputFile.Text = input
                   Raise(main.txtInputFile, "OnKeyPress", enter)
                   Assert.Equal("r1|", Rows(main.txtHeaderPreview.Text))
                   ' Once a file has been accepted, a refused path puts the last accepted path
                   ' back in the box instead of the prompt.
                   main.txtInputFile.Text = input & ".missing"
                   Expect(Ok())
                   Raise(main.txtInputFile, "OnKeyPress", enter)
                   Assert.Equal(input, main.txtInputFile.Text)
               End Sub)
        Assert.Contains("The file specified is not valid", Messages(0))
    End Sub

    <Fact>
    Public Sub AnalyzeShowsNameSizeRowCountAndDate()
        Dim input = NewInput("a", "b", "c")
        Ui.Run(Sub(main)
                   main.txtInputFile.Text = input
                   main.btAnalyze.PerformClick()
                   Assert.Equal("in.csv", main.txtInfoFileName.Text)
                   ' Three one-letter lines with one-byte line ends make 6 bytes; sizes under a
                   ' kilobyte are shown in whole bytes with "B".
                   Assert.Equal("6 B", main.txtInfoFileSize.Text)
                   Assert.Equal("3", main.txtInfoRowCount.Text)
                   ' The date is expected in the same form as CStr of the file's last write time.
                   Assert.Equal(CStr(IO.File.GetLastWriteTime(input)), main.txtInfoModifiedDate.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnalyzeShowsKilobytesAndGroupedRowCount()
        Dim input = NewInput(Enumerable.Repeat("x", 1500).ToArray())
        Ui.Run(Sub(main)
                   main.txtInputFile.Text = input
                   main.btAnalyze.PerformClick()
                   ' 1500 rows of "x" plus a one-byte line end each make 3000 bytes, shown as 3000
                   ' / 1024 = 2.9296875 formatted "#.###", about 2.93 KB; Format keeps the test in
                   ' line with the current culture.
                   Assert.Equal(Format(3000 / 1024, "#.###") & " KB", main.txtInfoFileSize.Text)
                   ' The row count is grouped by thousands, such as "1,500" in a culture that
                   ' groups with commas.
                   Assert.Equal(Format(1500, "#,###"), main.txtInfoRowCount.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmptyFileIsAnalyzedAndModified()
        Dim input = NewInput()
        Ui.Run(Sub(main)
                   main.txtInputFile.Text = input
                   main.btAnalyze.PerformClick()
                   Assert.Equal("0 B", main.txtInfoFileSize.Text)
                   Assert.Equal("0", main.txtInfoRowCount.Text)
                   ' Analyze is enabled again after reading an empty file.
                   Assert.True(main.btAnalyze.Enabled)
                   main.cbLoadAndPreview.Checked = False
                   main.txtSimpleFind.Text = "a"
                   ' An empty input is not refused: Execute writes an empty output file and the
                   ' success box is answered.
                   Execute(main, input)
               End Sub)
        Assert.Empty(Output(input))
    End Sub

    <Fact>
    Public Sub PreviewFileShowsFirstRowsNumberedFromButtonAndMenu()
        Dim input = NewInput("a", "b")
        Dim fromButton As String = Nothing, fromMenu As String = Nothing
        Ui.Run(Sub(main)
                   main.txtInputFile.Text = input
                   ' Each Preview answer is queued just before its own click, so the two windows
                   ' are answered in order.
                   Expect(Preview(Sub(p) fromButton = Rows(p.txtPreview.Text)))
                   main.btPreviewFile.PerformClick()
                   Expect(Preview(Sub(p) fromMenu = Rows(p.txtPreview.Text)))
                   main.PreviewFileToolStripMenuItem.PerformClick()
               End Sub)
        ' Each previewed row is prefixed by its number, a colon and two spaces.
        Assert.Equal("1:  a|2:  b|", fromButton)
        Assert.Equal(fromButton, fromMenu)
    End Sub

    <Fact>
    Public Sub PreviewRowCountAndRowNumbersAndNonNumberIsRefused()
        Dim input = NewInput("a", "b", "c")
        Dim numbered As String = Nothing, plain As String = Nothing
        Ui.Run(Sub(main)
                   main.txtInputFile.Text = input
                   Expect(Preview(Sub(p)
                                      ' Two of the three rows are asked for, so "c" is left out.
                                      p.txtRowCount.Text = "2"
                                      p.btRefreshPreview.PerformClick()
                                      numbered = Rows(p.txtPreview.Text)
                                      p.cbRowNumbers.Checked = False
                                      p.btRefreshPreview.PerformClick()
                                      plain = Rows(p.txtPreview.Text)
                                      ' "two" is not a number, "-5" is negative and 3000000000 is
                                      ' larger than a 32-bit integer; each is refused with a
                                      ' message box, answered by the three Ok() queued after the
                                      ' Preview.
                                      For Each bad In {"two", "-5", "3000000000"}
                                          p.txtRowCount.Text = bad
                                          p.btRefreshPreview.PerformClick()
                                      Next
                                      Assert.True(p.btRefreshPreview.Enabled)
                                  End Sub), Ok(), Ok(), Ok())
                   main.btPreviewFile.PerformClick()
               End Sub)
        Assert.Equal("1:  a|2:  b|", numbered)
        Assert.Equal("a|b|", plain)
        ' Opening the preview records no message, so exactly three entries, one per refused row
        ' count, are expected.
        Assert.Equal(3, Messages.Count)
        Assert.All(Messages, Sub(m) Assert.Contains("Please specify a valid number of rows to display", m))
    End Sub
End Class
