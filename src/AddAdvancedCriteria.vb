Public Class AddAdvancedCriteria


    Private Sub btAddCriteriaCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddCriteriaCancel.Click
        ' Close ends ShowDialog and keeps the form for the next opening, as Hide does; under Mono,
        ' Hide would leave MainForm disabled.
        Me.Close()
    End Sub

    Private Sub btAddCriteriaAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddCriteriaAdd.Click
        ' Only empty text is refused; spaces alone still pass.
        If txtAddFind.Text = "" Then
            MsgBox("Please enter valid criteria and try again.")
            Exit Sub
        End If
        ' Both lists always get an item, even an empty replacement, so each find shares its index
        ' with its replacement.
        MainForm.lbAdvancedFind.Items.Add(txtAddFind.Text)
        MainForm.lbAdvancedReplace.Items.Add(txtAddReplace.Text)
        txtAddFind.Text = ""
        txtAddReplace.Text = ""
        txtAddFind.Focus()
    End Sub
End Class
