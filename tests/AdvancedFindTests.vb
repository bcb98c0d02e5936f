Imports System.Windows.Forms
Imports Xunit

Public Class AdvancedFindTests
    Private Shared Function Pairs(ByVal main As MainForm) As String()
        ' Zips the two list boxes by index, so a find that drifts away from its replacement shows
        ' up as a wrong pair; it needs lbAdvancedReplace to have at least as many items as
        ' lbAdvancedFind.
        Return Enumerable.Range(0, main.lbAdvancedFind.Items.Count).Select(Function(i) CStr(main.lbAdvancedFind.Items(i) & "=" & main.lbAdvancedReplace.Items(i))).ToArray()
    End Function

    ''' <summary>Opens the Advanced Find tab and adds the pairs through the Add... dialog.</summary>
    Private Shared Sub AddPairs(ByVal main As MainForm, ByVal ParamArray findReplace() As String)
        main.TabControl1.SelectedTab = main.tabAdvanced
        ' The answer is queued before the Add... click, because the Ui timer matches each modal
        ' window against the queue as the window opens.
        Expect(Dialog(Of AddAdvancedCriteria)(
               Sub(d)
                   ' findReplace is read two at a time: the even entry is the find and the next
                   ' entry is its replacement, so callers pass an even count.
                   For i = 0 To findReplace.Length - 1 Step 2
                       d.txtAddFind.Text = findReplace(i)
                       d.txtAddReplace.Text = findReplace(i + 1)
                       d.btAddCriteriaAdd.PerformClick()
                   Next
                   ' Several pairs go in during one visit to the dialog; Cancel then closes it
                   ' without adding the boxes' current text again.
                   d.btAddCriteriaCancel.PerformClick()
               End Sub))
        main.btAdvancedAdd.PerformClick()
    End Sub

    <Fact>
    Public Sub AddDialogAddsPairsAndRefusesEmptyFind()
        Ui.Run(Sub(main)
                   ' The pair "b" with an empty replacement is accepted, as the "b=" entry
                   ' asserted below shows.
                   AddPairs(main, "a", "1", "b", "")
                   ' The find box is left empty, so Add is refused with a message box; its Ok() is
                   ' queued after the dialog's answer because it opens while the dialog is still
                   ' up.
                   Expect(Dialog(Of AddAdvancedCriteria)(Sub(d)
                                                             d.txtAddReplace.Text = "2"
                                                             d.btAddCriteriaAdd.PerformClick()
                                                             d.btAddCriteriaCancel.PerformClick()
                                                         End Sub), Ok())
                   main.btAdvancedAdd.PerformClick()
                   Assert.Equal({"a=1", "b="}, Pairs(main))
               End Sub)
        ' The refusal is Messages(0) because only message boxes are recorded, not the Add dialog
        ' itself.
        Assert.Contains("Please enter valid criteria and try again.", Messages(0))
    End Sub

    <Fact>
    Public Sub UpDownAndDeleteKeepEachFindWithItsReplacement()
        Ui.Run(Sub(main)
                   AddPairs(main, "a", "1", "b", "2", "c", "3")
                   ' Index 2 is "c"; Up swaps it with "b" in both lists, giving a, c, b.
                   main.lbAdvancedFind.SelectedIndex = 2
                   main.btAdvancedUp.PerformClick()
                   Assert.Equal({"a=1", "c=3", "b=2"}, Pairs(main))
                   main.lbAdvancedFind.SelectedIndex = 0
                   main.btAdvancedDown.PerformClick()
                   Assert.Equal({"c=3", "a=1", "b=2"}, Pairs(main))
                   ' Down moves "c" from 0 to 1, and the replace list's selection follows it, so
                   ' Delete removes the pair now at index 1, "a=1", from both lists.
                   Assert.Equal(1, main.lbAdvancedReplace.SelectedIndex)
                   main.btAdvancedDelete.PerformClick()
                   Assert.Equal({"c=3", "b=2"}, Pairs(main))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportThenImportGivesBackThePairs()
        ' The criteria file lives in a new temporary folder, so every run starts without one.
        Dim list = IO.Path.Combine(IO.Path.GetDirectoryName(NewInput()), "criteria.txt")
        Ui.Run(Sub(main)
                   ' The replacement "b:::c" holds the ":::" divider itself; export writes
                   ' "a:::b:::c", and import still gives back "a=b:::c", so import splits at the
                   ' first divider only.
                   AddPairs(main, "a", "b:::c", "d", "")
                   Expect(PickFile(list), Ok())
                   main.btAdvancedExport.PerformClick()
                   ' "x=y" is gone after the import, so importing replaces the list rather than
                   ' adding to it.
                   AddPairs(main, "x", "y")
                   ' No Ok is queued because a successful import shows no message box; Messages(0)
                   ' is therefore the export message.
                   Expect(PickFile(list))
                   main.btAdvancedImport.PerformClick()
                   Assert.Equal({"a=b:::c", "d="}, Pairs(main))
               End Sub)
        Assert.Equal({"a:::b:::c", "d:::"}, IO.File.ReadAllLines(list))
        Assert.Contains("Export Successful", Messages(0))
    End Sub

    <Fact>
    Public Sub ImportOfLineWithoutDividerOrWithEmptyFindShowsImportError()
        Dim list = IO.Path.Combine(IO.Path.GetDirectoryName(NewInput()), "criteria.txt")
        Ui.Run(Sub(main)
                   main.TabControl1.SelectedTab = main.tabAdvanced
                   ' Each bad line follows the good line "a:::1"; after the second pass the list
                   ' still holds a single "a=1", so the earlier list is not kept and duplicated.
                   For Each bad In {"no divider", ":::x"}
                       IO.File.WriteAllLines(list, {"a:::1", bad})
                       Expect(PickFile(list), Ok())
                       main.btAdvancedImport.PerformClick()
                       Assert.Equal({"a=1"}, Pairs(main))
                   Next
               End Sub)
        ' Each of the two imports shows one message box, and every one starts with "Import Error:
        ' ".
        Assert.All(Messages, Sub(m) Assert.StartsWith("Import Error: ", m))
    End Sub

    <Fact>
    Public Sub ExecuteAppliesPairsInListOrder()
        Dim input = NewInput("a", "xa a", "z")
        Ui.Run(Sub(main)
                   main.cbLoadAndPreview.Checked = False
                   AddPairs(main, "a", "b", "b", "c")
                   Execute(main, input)
               End Sub)
        ' Traced: "a" becomes "b" under the first pair, then "c" under the second; in "xa a" only
        ' the first "a" changes, giving "xb a" and then "xc a"; "z" matches nothing.
        Assert.Equal({"c", "xc a", "z"}, Output(input))
    End Sub

    <Fact>
    Public Sub MultiPassRemoveAnyAndKeepAllThenEmptyListIsRefused()
        Dim input = NewInput("a-b-a", "b", "z")
        Ui.Run(Sub(main)
                   main.cbLoadAndPreview.Checked = False
                   AddPairs(main, "a", "A", "b", "B")
                   ' Actions 1 to 3 write in_MOD, _MOD_1 and _MOD_2 in turn. Action 1 replaces
                   ' every match ("A-B-A"), action 2 drops rows holding any find (only "z" stays),
                   ' and action 3 keeps rows holding all finds (only "a-b-a").
                   For action = 1 To 3
                       Find(Of ComboBox)(main, "cbAdvancedAction").SelectedIndex = action
                       Execute(main, input)
                   Next
                   main.lbAdvancedFind.Items.Clear()
                   main.lbAdvancedReplace.Items.Clear()
                   ' With both lists cleared, Execute is refused; the Ok queued by Execute answers
                   ' the refusal, which is Messages(3) after the three success boxes.
                   Execute(main, input)
               End Sub)
        Assert.Equal({"A-B-A", "B", "z"}, Output(input))
        Assert.Equal({"z"}, Output(input, "_MOD_1"))
        Assert.Equal({"a-b-a"}, Output(input, "_MOD_2"))
        Assert.Contains("Please enter a search string and try again.", Messages(3))
    End Sub
End Class
