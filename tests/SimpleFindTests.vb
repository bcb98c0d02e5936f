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
                   Expect(Ok(), Preview(Sub(p) previewed = p.txtPreview.Text))
                   main.btSimpleExecute.PerformClick()
                   Assert.Equal(IO.Path.Combine(IO.Path.GetDirectoryName(input), "in_MOD.csv"), main.txtInputFile.Text)
               End Sub)
        Assert.Equal({"a+b-c", "x"}, Output(input))
        Assert.StartsWith("File Sucessfully Modified.", Messages(0))
        Assert.Contains("1:  a+b-c", previewed)
    End Sub
End Class
