Imports System.Windows.Forms
Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub ProgramStartShowsMainWindowWithCopyright()
        Dim title As String = Nothing, copyright As String = Nothing
        ' The program runs on its own STA thread because Application.Run blocks until the main
        ' window closes.
        Dim thread As New Threading.Thread(
            Sub()
                Dim watch As New Timer With {.Interval = 50}
                AddHandler watch.Tick,
                    Sub()
                        For Each main In Application.OpenForms.OfType(Of MainForm)().ToList()
                            title = main.Text
                            copyright = main.txtCopyrightInfo.Text
                            watch.Stop()
                            main.Close()
                        Next
                    End Sub
                watch.Start()
                ' Starting through the My application framework shows the window the way the
                ' program itself starts.
                Global.FileModifier3.My.MyProject.Application.Run(New String() {})
            End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        ' The join has a time limit so the test fails instead of hanging if closing the window
        ' does not end the program.
        Assert.True(thread.Join(60000), "the program did not end after its main window closed")
        Assert.Equal("Flat File Modifier", title)
        Assert.Equal("Copyright © Fenmenix Dorrevio", copyright)
    End Sub
End Class
