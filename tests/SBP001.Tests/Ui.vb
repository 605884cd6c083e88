Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: the home page is the program's own default instance,
''' controls are found by name, and a modal dialog is answered from a timer while it waits.
''' </summary>
Public Module Ui
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly worker As Threading.Thread = startWorker()

    Private Function startWorker() As Threading.Thread
        Dim thread As New Threading.Thread(Sub()
                                               For Each action In work.GetConsumingEnumerable()
                                                   action()
                                               Next
                                           End Sub) With {.IsBackground = True}
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    ''' <summary>
    ''' Runs test on the one thread that owns every form, as the program's own thread does. The
    ''' quit message of an earlier test's Application.Exit is taken first, as the program ends on it.
    ''' </summary>
    Public Sub Run(test As Action)
        Dim failure As Exception = Nothing
        Using done As New Threading.ManualResetEventSlim
            work.Add(Sub()
                         Try
                             Application.DoEvents()
                             test()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(2)) Then Environment.FailFast("A test waits on an unanswered dialog.")
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Public ReadOnly Property Home As HomePage
        Get
            Return SBP_001.My.MyProject.Forms.HomePage
        End Get
    End Property

    Public Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Clicks the button once it is enabled, as a user waits for it.
    ''' </summary>
    Public Sub Click(form As Form, name As String)
        Dim button = Find(Of Button)(form, name)
        WaitUntil(Function() button.Enabled, 5)
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs the handler of event on control, as a user's scroll or key does.
    ''' </summary>
    Public Sub Raise(control As Control, method As String, Optional e As EventArgs = Nothing)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {If(e, EventArgs.Empty)})
    End Sub

    Public Sub Type(box As TextBoxBase, text As String)
        box.Text = text
        Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' The next dialog of type T that opens is answered with the button named button; its labels'
    ''' texts are kept in Answered.
    ''' </summary>
    Public Answered As New List(Of String)
    Public Sub Answer(Of T As Form)(button As String)
        WhenOpen(Function(f) TypeOf f Is T,
                 Sub(dialog)
                     Answered.Add(String.Join("|", dialog.Controls.OfType(Of Label).Select(Function(label) label.Text)))
                     Click(dialog, button)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The next file dialog that opens is given path and its Save or Open button.
    ''' </summary>
    Public Sub AnswerFile(path As String)
        WhenOpen(Function(f) f.Text.EndsWith("File"),
                 Sub(dialog)
                     For Each box In dialog.Controls.OfType(Of ComboBox).Where(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                         box.Text = path
                     Next
                     dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Once a modal dialog that fits opens, a timer hands it to act, once.
    ''' </summary>
    Private Sub WhenOpen(fits As Func(Of Form, Boolean), act As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.OfType(Of Form).FirstOrDefault(Function(f) f.Visible And f.Modal AndAlso fits(f))
                                   If dialog Is Nothing Then Exit Sub
                                   timer.Dispose()
                                   act(dialog)
                               End Sub
        timer.Start()
    End Sub

    Public Sub WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not condition()
            Assert.True(Now < limit, "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Picks series on the home page and presses Enter; returns the curve page it opens.
    ''' </summary>
    Public Function OpenCurvePage(series As Integer) As CurvePage
        For Each page In Application.OpenForms.OfType(Of CurvePage).ToArray()
            GetType(CurvePage).GetField("curvePageClose", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(page, True)
            page.Close()
        Next
        Home.Show()
        Home.modelComboBox.SelectedIndex = series
        Click(Home, "enterButton")
        Return Home.curvePage
    End Function
End Module
