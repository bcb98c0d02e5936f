Imports System.Windows.Forms
Imports Xunit

Public Class SimpleFindTests
    <Fact>
    Public Sub ExecuteWritesModFileAndPreviewsIt()
        Dim input = NewInput("a-b-c", "x")
        Dim previewed As String = Nothing
        Ui.Run(Sub(main)
                   main.txtInputFile.Text = input
                   main.txtSimpleFind.Text = "-"
                   main.txtSimpleReplaceWith.Text = "+"
                   ' The success box opens first and File Preview after it, so the answers are
                   ' queued in that order.
                   Expect(Ok(), Preview(Sub(p) previewed = p.txtPreview.Text))
                   main.btSimpleExecute.PerformClick()
                   Assert.Equal(IO.Path.Combine(IO.Path.GetDirectoryName(input), "in_MOD.csv"), main.txtInputFile.Text)
               End Sub)
        ' Action 0 replaces only the first match in a row: "a-b-c" becomes "a+b-c", and "x" is
        ' copied unchanged.
        Assert.Equal({"a+b-c", "x"}, Output(input))
        Assert.Contains("File Sucessfully Modified.", Messages(0))
        Assert.Contains("1:  a+b-c", previewed)
    End Sub

    <Fact>
    Public Sub PreviewOfNewFileOpensOnlyWhileItsBoxIsChecked()
        Dim input = NewInput("a")
        Ui.Run(Sub(main)
                   main.txtSimpleFind.Text = "a"
                   main.txtSimpleReplaceWith.Text = "b"
                   main.cbLoadAndPreview.Checked = False
                   Execute(main, input)
                   ' Even without a preview, the written file becomes the new input.
                   Assert.Equal(IO.Path.Combine(IO.Path.GetDirectoryName(input), "in_MOD.csv"), main.txtInputFile.Text)
                   main.cbLoadAndPreview.Checked = True
                   Expect(Ok(), Preview(Sub(p) Assert.Contains("in_MOD", p.txtFileNameDisplay.Text)))
                   ' This run takes in_MOD.csv as its input, so the preview shows a file named
                   ' from in_MOD; in_MOD.csv itself keeps the first run's "b".
                   main.btSimpleExecute.PerformClick()
               End Sub)
        Assert.Equal({"b"}, Output(input))
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub EachActionOnRowsWithOneSeveralAndNoMatchesNumbersLaterOutputs()
        Dim input = NewInput("x-y", "a-b-c", "abc")
        Ui.Run(Sub(main)
                   main.cbLoadAndPreview.Checked = False
                   main.txtSimpleFind.Text = "-"
                   main.txtSimpleReplaceWith.Text = "+"
                   ' Each run writes a new numbered file next to the earlier ones: in_MOD, then
                   ' _MOD_1, _MOD_2 and _MOD_3.
                   For action = 0 To 3
                       Find(Of ComboBox)(main, "cbSimpleAction").SelectedIndex = action
                       Execute(main, input)
                   Next
               End Sub)
        Assert.Equal({"x+y", "a+b-c", "abc"}, Output(input))
        Assert.Equal({"x+y", "a+b+c", "abc"}, Output(input, "_MOD_1"))
        Assert.Equal({"abc"}, Output(input, "_MOD_2"))
        ' Action 1 replaced every "-", action 2 dropped rows containing "-" and action 3 kept only
        ' those rows.
        Assert.Equal({"x-y", "a-b-c"}, Output(input, "_MOD_3"))
    End Sub

    <Fact>
    Public Sub EmptyFindIsRefusedAndWritesNothing()
        Dim input = NewInput("a")
        Ui.Run(Sub(main)
                   ' The find box is empty, so the Ok queued by Execute answers the refusal and no
                   ' output file appears.
                   Execute(main, input)
               End Sub)
        Assert.Contains("Please enter a search string and try again.", Messages(0))
        Assert.Equal({"in.csv"}, IO.Directory.GetFiles(IO.Path.GetDirectoryName(input)).Select(AddressOf IO.Path.GetFileName))
    End Sub

    <Fact>
    Public Sub FileWithoutExtensionGetsModNameFromEachTab()
        ' Changing the extension to Nothing strips ".csv"; the copy makes an input with no
        ' extension, so output names get the suffix with nothing after it.
        Dim input = IO.Path.ChangeExtension(NewInput("h", "a-b"), Nothing)
        IO.File.Copy(input & ".csv", input)
        Ui.Run(Sub(main)
                   main.cbLoadAndPreview.Checked = False
                   main.txtSimpleFind.Text = "-"
                   ' Items are added to the lists directly, without the Add dialog.
                   main.lbAdvancedFind.Items.Add("a")
                   main.lbAdvancedReplace.Items.Add("A")
                   main.txtInputFile.Text = input
                   main.nudHeaderRows.Value = 1
                   main.txtReplaceHeader.Text = "ID"
                   ' Execute runs the selected tab's work: Simple removes the first "-" because
                   ' the replacement is empty, Advanced turns "a" into "A", and Header replaces
                   ' row "h" with "ID".
                   For Each page In {main.tabSimple, main.tabAdvanced, main.tabHeader}
                       main.TabControl1.SelectedTab = page
                       ' Execute retypes the original path each time, so all three outputs are
                       ' built from the same input while their numbers keep rising.
                       Execute(main, input)
                   Next
               End Sub)
        Assert.Equal({"h", "ab"}, IO.File.ReadAllLines(input & "_MOD"))
        Assert.Equal({"h", "A-b"}, IO.File.ReadAllLines(input & "_MOD_1"))
        Assert.Equal({"ID", "a-b"}, IO.File.ReadAllLines(input & "_MOD_2"))
    End Sub

    <Fact>
    Public Sub CancelDuringItsAnalysisWritesNothingAndReportsNoSuccess()
        Dim input = NewInput("a-b", "c")
        Ui.Run(Sub(main)
                   ' Cancel is pressed the moment the analysis status appears, so cancelling lands
                   ' inside the analysis Execute runs before writing.
                   AddHandler main.txtStatus.TextChanged, Sub()
                                                              If main.txtStatus.Text = "Analyzing File, Please Wait" Then main.btAnaysisCancel.PerformClick()
                                                          End Sub
                   main.txtSimpleFind.Text = "-"
                   main.txtInputFile.Text = input
                   ' No answer is queued, so any message box, including a success one, would fail
                   ' the run as unexpected.
                   main.btSimpleExecute.PerformClick()
                   Assert.Equal(input, main.txtInputFile.Text)
                   Assert.True(main.btAnalyze.Enabled)
               End Sub)
        Assert.Equal({"in.csv"}, IO.Directory.GetFiles(IO.Path.GetDirectoryName(input)).Select(AddressOf IO.Path.GetFileName))
        ' This relative path is checked in the working directory.
        Assert.False(IO.File.Exists("FlatFileModifier.tmp"))
    End Sub
End Class
