Imports System.Collections.Concurrent
Imports System.IO
Imports System.Runtime.ExceptionServices
Imports System.Windows.Forms
Imports Xunit

' Mono's Windows Forms hangs when two threads run windows at once, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one UI thread, where the program's My.Forms default instances live, with a
''' fresh MainForm shown as the program shows it. A timer answers the modal windows the program
''' opens (message boxes, file dialogs, File Preview, Add Advanced Criteria) in the order the test
''' queued its answers, as a user would.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Answers As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly Answered As New HashSet(Of Form)
    Private ReadOnly Unexpected As New List(Of String)
    Private ReadOnly Errors As New List(Of Exception)
    ''' <summary>The title and text of each message box shown during the test, in order.</summary>
    Friend ReadOnly Messages As New List(Of String)

    Sub New()
        Dim thread As New Threading.Thread(
            Sub()
                Dim watch As New Timer With {.Interval = 50}
                AddHandler watch.Tick, AddressOf AnswerOpenWindows
                AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                watch.Start()
                For Each item In Work.GetConsumingEnumerable()
                    item()
                Next
            End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
    End Sub

    ''' <summary>Runs the test body on the UI thread with a new, shown MainForm.</summary>
    Sub Run(ByVal body As Action(Of MainForm))
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim done As New Threading.ManualResetEventSlim()
        Work.Add(
            Sub()
                Try
                    Answers.Clear() : Messages.Clear() : Unexpected.Clear() : Errors.Clear()
                    Global.FileModifier3.My.MyProject.Forms.MainForm = Nothing
                    Global.FileModifier3.My.MyProject.Forms.FilePreview = Nothing
                    Global.FileModifier3.My.MyProject.Forms.AddAdvancedCriteria = Nothing
                    Dim main = Global.FileModifier3.My.MyProject.Forms.MainForm
                    main.Show()
                    body(main)
                    Application.DoEvents()
                    If Errors.Count > 0 Then Throw Errors(0)
                    Assert.True(Answers.Count = 0, Answers.Count & " expected window(s) never opened")
                    Assert.True(Unexpected.Count = 0, "unexpected window: " & String.Join(" | ", Unexpected))
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                Finally
                    done.Set()
                End Try
            End Sub)
        If Not done.Wait(120000) Then Throw New TimeoutException("the UI thread is blocked")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Queues answers for the next modal windows, in the order they open.</summary>
    Sub Expect(ByVal ParamArray answerList() As Func(Of Form, Boolean))
        For Each answer In answerList
            Answers.Enqueue(answer)
        Next
    End Sub

    ''' <summary>Presses OK on a message box.</summary>
    Function Ok() As Func(Of Form, Boolean)
        Return Function(f) Later(f, AddressOf f.Close)
    End Function

    ''' <summary>Types a file name into an open or save dialog and presses its Open or Save button.</summary>
    Function PickFile(ByVal path As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim boxes = AllControls(f).Where(Function(c) c.GetType() Is GetType(ComboBox)).ToList()
                   boxes(boxes.Count - 1).Text = path
                   Dim accept = AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open" Or b.Text = "Save")
                   Return Later(f, AddressOf accept.PerformClick)
               End Function
    End Function

    ''' <summary>Acts on a dialog of type T once it is ready, then closes it if the act did not.</summary>
    Function Dialog(Of T As Form)(ByVal act As Action(Of T), Optional ByVal ready As Func(Of T, Boolean) = Nothing) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim form = TryCast(f, T)
                   If form Is Nothing Then
                       Unexpected.Add(f.Text & " instead of " & GetType(T).Name)
                       Return Later(f, AddressOf f.Close)
                   End If
                   If ready IsNot Nothing AndAlso Not ready(form) Then Return False
                   Return Later(f, Sub()
                                       act(form)
                                       If form.Visible Then form.Close()
                                   End Sub)
               End Function
    End Function

    ''' <summary>The File Preview dialog, once its rows are read.</summary>
    Function Preview(ByVal act As Action(Of FilePreview)) As Func(Of Form, Boolean)
        Return Dialog(act, Function(p) p.btRefreshPreview.Enabled And p.txtPreview.Text <> "")
    End Function

    ''' <summary>Writes a small input file in a new temporary folder and returns its path.</summary>
    Function NewInput(ByVal ParamArray lines() As String) As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, "in.csv")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>The lines of the file the program wrote beside the input.</summary>
    Function Output(ByVal input As String, Optional ByVal suffix As String = "_MOD") As String()
        Return IO.File.ReadAllLines(Path.Combine(Path.GetDirectoryName(input), "in" & suffix & ".csv"))
    End Function

    ''' <summary>Types the input path, presses Execute and answers the success message.</summary>
    Sub Execute(ByVal main As MainForm, ByVal input As String)
        main.txtInputFile.Text = input
        Expect(Ok())
        main.btSimpleExecute.PerformClick()
    End Sub

    ''' <summary>The rows of a text box, each ended by "|".</summary>
    Function Rows(ByVal text As String) As String
        Return text.Replace(vbCr, "").Replace(vbLf, "|")
    End Function

    ''' <summary>Raises a control's event the way its own input would, through its On... method.</summary>
    Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {args})
    End Sub

    ''' <summary>A control the form keeps Private, found by name.</summary>
    Function Find(Of T As Control)(ByVal main As MainForm, ByVal name As String) As T
        Return DirectCast(main.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs the answer from the window's own message loop; once it has run, the window
    ''' may be answered again when it is shown again.</summary>
    Private Function Later(ByVal f As Form, ByVal act As Action) As Boolean
        f.BeginInvoke(Sub()
                          act()
                          Answered.Remove(f)
                      End Sub)
        Return True
    End Function

    Private Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Sub AnswerOpenWindows(ByVal sender As Object, ByVal e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal Or Not f.Visible Or Answered.Contains(f) Then Continue For
            ' Mono's message box keeps its message in this field.
            Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Dim shown = If(message Is Nothing, f.Text, CStr(message.GetValue(f)))
            If Answers.Count = 0 Then
                Unexpected.Add(shown)
                Answered.Add(f)
                Later(f, AddressOf f.Close)
            ElseIf Answers.Peek()(f) Then
                Answers.Dequeue()
                Answered.Add(f)
                If message IsNot Nothing Then Messages.Add(f.Text & ": " & shown)
            End If
        Next
    End Sub
End Module
