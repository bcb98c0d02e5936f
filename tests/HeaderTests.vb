Imports Xunit

Public Class HeaderTests
    ''' <summary>Turns the new file's preview off, types the input path and opens the header tab.</summary>
    Private Shared Sub OpenHeaderTab(ByVal main As MainForm, ByVal input As String)
        ' Turning this off stops Execute from opening File Preview, which would otherwise need its
        ' own queued answer.
        main.cbLoadAndPreview.Checked = False
        main.TabControl1.SelectedTab = main.tabHeader
        main.txtInputFile.Text = input
    End Sub

    <Fact>
    Public Sub ExecuteSkipsRowsAndWritesNewHeaderFirst()
        Dim input = NewInput("h1", "h2", "r1", "r2")
        Ui.Run(Sub(main)
                   OpenHeaderTab(main, input)
                   main.nudHeaderRows.Value = 2
                   main.txtReplaceHeader.Text = "ID,NAME"
                   ' The preview still lists the two rows to be removed above the new header,
                   ' while the written file drops them.
                   Assert.Equal("h1|h2|ID,NAME|r1|r2|", Rows(main.txtHeaderPreview.Text))
                   Execute(main, input)
               End Sub)
        Assert.Equal({"ID,NAME", "r1", "r2"}, Output(input))
    End Sub

    <Fact>
    Public Sub ZeroRowsPutsHeaderBeforeFirstLine()
        Dim input = NewInput("r1", "r2")
        Ui.Run(Sub(main)
                   OpenHeaderTab(main, input)
                   ' nudHeaderRows keeps its starting value here, and the header goes before the
                   ' first row with no row removed.
                   main.txtReplaceHeader.Text = "ID"
                   Assert.Equal("ID|r1|r2|", Rows(main.txtHeaderPreview.Text))
                   Execute(main, input)
               End Sub)
        Assert.Equal({"ID", "r1", "r2"}, Output(input))
    End Sub

    <Fact>
    Public Sub ShorterNewFileLowersRowsToRemoveWithoutError()
        Dim input = NewInput("h1", "h2", "h3", "r1")
        Ui.Run(Sub(main)
                   OpenHeaderTab(main, input)
                   main.nudHeaderRows.Value = 3
                   ' Removing 3 of the 4 rows leaves a one-row file, and Execute makes that file
                   ' the input.
                   Execute(main, input)
                   ' The new file, now the input, has one row: editing the header rereads it.
                   main.txtReplaceHeader.Text = "ID"
                   ' Rows to remove falls from 3 to the new file's single row instead of raising
                   ' an error; the preview then shows that row above the header.
                   Assert.Equal(1D, main.nudHeaderRows.Value)
                   Assert.Equal("r1|ID|", Rows(main.txtHeaderPreview.Text))
               End Sub)
    End Sub
End Class
