''' <summary>
''' The registry and files the tests make: programs in the Uninstall key, and the list the program
''' saves beside itself. Each test starts from an empty Uninstall key.
''' </summary>
Friend Module TestData
    Friend Const UninstallKeyPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"

    Friend Sub ResetPrograms()
        Registry.LocalMachine.DeleteSubKeyTree(UninstallKeyPath, False)
        Registry.LocalMachine.CreateSubKey(UninstallKeyPath).Close()
        File.Delete(Path.Combine(Application.StartupPath, "Uninstaller.dat"))
    End Sub

    ''' <summary>Adds a program to the Uninstall key: its subkey, then value name and data pairs.</summary>
    Friend Sub AddProgram(ByVal subKey As String, ParamArray values As Object())
        Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(UninstallKeyPath & "\" & subKey)
        For i As Integer = 0 To values.Length - 1 Step 2
            key.SetValue(CStr(values(i)), values(i + 1))
        Next
        key.Flush()
        key.Close()
    End Sub

    Friend Function NewTempFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "uninstaller-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Puts stubs/ on PATH, as the README's start does, for regedit.exe and explorer.exe.</summary>
    Friend Sub UseStubs()
        Dim stubs As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(TestData).Assembly.Location), "..", "..", "..", "..", "stubs"))
        Dim pathVariable As String = Environment.GetEnvironmentVariable("PATH")
        If Not pathVariable.StartsWith(stubs & Path.PathSeparator) Then
            Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & pathVariable)
        End If
    End Sub

    ''' <summary>
    ''' Shows the main window as the program starts it, with the list loaded and the sizes filled:
    ''' under Mono, the size thread closing a subkey also closes the test's own handles to it.
    ''' </summary>
    Friend Function StartMain() As frmMain
        Dim main As New frmMain
        main.Show()
        Application.DoEvents()
        WaitForSizes(main)
        Return main
    End Function

    ''' <summary>Pumps messages until the condition holds, for at most ten seconds.</summary>
    Friend Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Date.Now.AddSeconds(10)
        Do Until condition()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs the action on a thread of its own, which owns the forms the action makes, and says whether
    ''' it ended within ten seconds; a failure in it fails the test. If it hangs, that thread is left
    ''' behind: the test fails and the run goes on.
    ''' </summary>
    Friend Function EndsInTime(ByVal action As Action) As Boolean
        Dim failure As Exception = Nothing
        Dim worker As New Threading.Thread(Sub()
                                               Try
                                                   action()
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                           End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(Threading.ApartmentState.STA)
        worker.Start()
        Dim ended As Boolean = worker.Join(10000)
        If Not failure Is Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Return ended
    End Function

    ''' <summary>Waits until the background thread that fills Est.Size(MB) has ended.</summary>
    Friend Sub WaitForSizes(ByVal main As frmMain)
        Assert.True(WaitFor(Function() Not ThreadOf(main, "getAppSizeThread").IsAlive))
    End Sub

    ''' <summary>A form's background thread, kept in a private field.</summary>
    Friend Function ThreadOf(ByVal form As Form, ByVal field As String) As Threading.Thread
        Return CType(form.GetType().GetField(field, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Threading.Thread)
    End Function

    Friend Function Names(ByVal lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem)().Select(Function(lvi) lvi.Text).ToArray()
    End Function

    Friend Function Row(ByVal lv As ListView, ByVal text As String) As ListViewItem
        Return lv.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(lvi) lvi.Text = text)
    End Function

    ''' <summary>Raises a control's protected event method, as a click or key would.</summary>
    Friend Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    Friend Sub ClickButton(ByVal main As frmMain, ByVal button As ToolBarButton)
        Raise(main.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(button))
    End Sub
End Module

''' <summary>
''' Answers, from a timer thread, the modal dialogs that a test's own call opens, so that no test
''' waits on one. Each answer goes to the next dialog in turn: a button's caption for a message box,
''' a file name for a file dialog (Nothing cancels it), or an action for one of the program's own
''' dialogs. The text of every message box is kept.
''' </summary>
Friend NotInheritable Class DialogAnswers
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly m_Answers As Queue(Of Object)
    Private ReadOnly m_Answered As New List(Of Form)
    Private ReadOnly m_Timer As Threading.Timer

    Public Sub New(ByVal ParamArray answers As Object())
        m_Answers = New Queue(Of Object)(answers)
        m_Timer = New Threading.Timer(AddressOf Tick, Nothing, 200, 200)
    End Sub

    Private Sub Tick(ByVal state As Object)
        SyncLock m_Answered
            Try
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If dialog.Modal AndAlso dialog.Visible AndAlso Not m_Answered.Contains(dialog) Then
                        m_Answered.Add(dialog)
                        Dim answer As Object = If(m_Answers.Count > 0, m_Answers.Dequeue(), Nothing)
                        dialog.BeginInvoke(New Action(Sub() AnswerDialog(dialog, answer)))
                    End If
                Next
            Catch ex As InvalidOperationException
                ' The open forms changed while they were read: the next tick reads them again.
            End Try
        End SyncLock
    End Sub

    Private Sub AnswerDialog(ByVal dialog As Form, ByVal answer As Object)
        Dim messageField As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If TypeOf answer Is Action(Of Form) Then
            CType(answer, Action(Of Form)).Invoke(dialog)
        ElseIf Not messageField Is Nothing Then
            SyncLock Messages
                Messages.Add(CStr(messageField.GetValue(dialog)))
            End SyncLock
            Dim buttons As Button() = dialog.Controls.OfType(Of Button)().ToArray()
            Dim chosen As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = CStr(answer))
            If chosen Is Nothing Then chosen = buttons.First()
            chosen.PerformClick()
        Else
            Dim fileName As ComboBox = dialog.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Focused)
            If answer Is Nothing OrElse fileName Is Nothing Then
                dialog.Close()
            Else
                fileName.Text = CStr(answer)
                dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
            End If
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
    End Sub
End Class
