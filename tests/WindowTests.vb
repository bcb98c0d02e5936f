Imports System.Windows.Forms
Imports Xunit

Public Class WindowTests
    <Fact>
    Public Sub HighPerformanceModeWarnsAndWritesSameFilesAsNormalMode()
        Dim input = NewInput("h", "a-b-a", "b", "z")
        ' Each mode runs 9 Executes: four Simple actions, four Advanced actions and one Header
        ' run.
        Const perMode = 9
        Ui.Run(Sub(main)
                   main.cbLoadAndPreview.Checked = False
                   main.txtSimpleFind.Text = "a"
                   main.txtSimpleReplaceWith.Text = "A"
                   main.lbAdvancedFind.Items.AddRange({"a", "b"})
                   main.lbAdvancedReplace.Items.AddRange({"A", "B"})
                   main.txtInputFile.Text = input
                   main.nudHeaderRows.Value = 1
                   main.txtReplaceHeader.Text = "ID"
                   ' Normal mode writes in_MOD to _MOD_8, and high performance mode then writes
                   ' _MOD_9 to _MOD_17.
                   For Each highPerformance In {False, True}
                       If highPerformance Then
                           ' Checking the box shows a warning message box, so its Ok is queued
                           ' first; after nine success boxes it is Messages(9).
                           Expect(Ok())
                           main.cbHighPerformance.Checked = True
                       End If
                       For action = 0 To 3
                           main.TabControl1.SelectedTab = main.tabSimple
                           Find(Of ComboBox)(main, "cbSimpleAction").SelectedIndex = action
                           Execute(main, input)
                           main.TabControl1.SelectedTab = main.tabAdvanced
                           Find(Of ComboBox)(main, "cbAdvancedAction").SelectedIndex = action
                           Execute(main, input)
                       Next
                       main.TabControl1.SelectedTab = main.tabHeader
                       Execute(main, input)
                   Next
                   main.txtInputFile.Text = input
                   main.btAnalyze.PerformClick()
                   ' The input still has four rows, so no run overwrote it.
                   Assert.Equal("4", main.txtInfoRowCount.Text)
               End Sub)
        Assert.Contains("give priority to the running process", Messages(9))
        For index = 0 To perMode - 1
            Dim normal = Output(input, If(index = 0, "_MOD", "_MOD_" & index))
            ' File i from normal mode must equal file i + 9 from high performance mode.
            Assert.Equal(normal, Output(input, "_MOD_" & (index + perMode)))
        Next
        ' The first file is Simple action 0: only the first "a" in each row changes.
        Assert.Equal({"h", "A-b-a", "b", "z"}, Output(input))
        ' _MOD_8 is the ninth file, the Header run, where row "h" is replaced by "ID".
        Assert.Equal({"ID", "a-b-a", "b", "z"}, Output(input, "_MOD_8"))
    End Sub

    <Fact>
    Public Sub EachCreatedFileAddsInfoLineToLog()
        Dim log = IO.Path.Combine(Environment.CurrentDirectory, "FlatFileModifier.log")
        ' The log sits in the working directory and may already hold lines, so only the lines
        ' after its old length are checked.
        Dim before = If(IO.File.Exists(log), IO.File.ReadAllLines(log).Length, 0)
        Dim input = NewInput("a")
        Ui.Run(Sub(main)
                   main.cbLoadAndPreview.Checked = False
                   main.txtSimpleFind.Text = "a"
                   Execute(main, input)
                   Execute(main, input)
               End Sub)
        Dim added = IO.File.ReadAllLines(log).Skip(before).ToArray()
        Assert.Equal(2, added.Length)
        ' Every new line names the program's .tmp file, not the output file.
        Assert.All(added, Sub(line) Assert.Matches("^.+ - INFO: Created File - .*FlatFileModifier\.tmp$", line))
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAuthorAndCopyrightAndTermsShowTheTerms()
        Ui.Run(Sub(main)
                   ' About and Terms each show a message box, and the two Ok answers are used in
                   ' that order.
                   Expect(Ok(), Ok())
                   main.AboutToolStripMenuItem.PerformClick()
                   main.TermsOfUseToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Contains("Flat File Modifier v3.0.0.0", Messages(0))
        Assert.Contains("Created by Fenmenix Dorrevio", Messages(0))
        Assert.Contains("Copyright © Fenmenix Dorrevio", Messages(0))
        Assert.Contains("may be freely distributed, provided that no charge is levied", Messages(1))
    End Sub

    <Fact>
    Public Sub TrayDoubleClickRestoresWindowAndClosingHidesTrayIcon()
        Ui.Run(Sub(main)
                   main.WindowState = FormWindowState.Minimized
                   ' Raise calls the tray icon's OnMouseDoubleClick by reflection, as a real
                   ' double click would.
                   Raise(main.NotifyIcon1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                   Assert.Equal(FormWindowState.Normal, main.WindowState)
                   Assert.True(main.NotifyIcon1.Visible)
                   main.Close()
                   ' Closing the main window hides the tray icon.
                   Assert.False(main.NotifyIcon1.Visible)
               End Sub)
    End Sub
End Class
