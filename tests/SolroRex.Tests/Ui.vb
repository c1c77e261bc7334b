<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one thread that owns every window, as the program's own thread would, and
''' answers the message boxes the program shows.
''' </summary>
Public Module Ui
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private answerTimer As Timer

    ''' <summary>What the next message boxes answer.</summary>
    Public Property Answer As DialogResult = DialogResult.OK
    ''' <summary>The texts of the message boxes answered, oldest first.</summary>
    Public ReadOnly Property Messages As New List(Of String)

    Sub New()
        Dim uiThread As New Threading.Thread(Sub()
                                                   For Each item In work.GetConsumingEnumerable()
                                                       item()
                                                   Next
                                               End Sub) With {.IsBackground = True}
        uiThread.SetApartmentState(Threading.ApartmentState.STA)
        uiThread.Start()
    End Sub

    ''' <summary>
    ''' Runs the test on the window thread with the main window shown and the settings at their
    ''' defaults, and waits for it.
    ''' </summary>
    Public Sub Run(test As Action)
        Dim failure As Exception = Nothing
        Using done As New Threading.ManualResetEventSlim
            work.Add(Sub()
                         Try
                             Start()
                             test()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Start()
        Program.Settings.Reset()
        ' The lists the main window makes at its start, which the program adds to unchecked.
        Program.Settings.URLHistory = New Specialized.StringCollection
        Program.Settings.DLHistory = New Specialized.StringCollection
        Program.Settings.UnblockedSites = New Specialized.StringCollection
        Program.Settings.UserInfo = New Specialized.StringCollection
        Messages.Clear()
        Answer = DialogResult.OK
        If answerTimer Is Nothing Then
            answerTimer = New Timer With {.Interval = 50}
            AddHandler answerTimer.Tick, AddressOf AnswerMessageBoxes
            answerTimer.Start()
            ' As the program's start does, the Windows user is the current one.
            Program.User.InitializeWithWindowsUser()
            Program.MyProject.Forms.Ibrowser.Show()
            Pump()
        End If
        If Not Program.MyProject.Forms.Ibrowser.Visible Then Program.MyProject.Forms.Ibrowser.Show()
    End Sub

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        ' An answered box may stay listed a while; the Tag marks it answered.
        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible AndAlso f.Tag Is Nothing).ToList
            If box.GetType.Name <> "MessageBoxForm" Then
                ' Any other dialog (a file or folder chooser) is cancelled.
                box.DialogResult = DialogResult.Cancel
                Continue For
            End If
            ' Mono's message box draws its text itself and keeps it in a field of its own.
            Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
            box.Tag = Answer
            Dim button = box.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = Answer)
            If button IsNot Nothing Then button.PerformClick() Else box.DialogResult = Answer
        Next
    End Sub

    ''' <summary>Lets the windows handle what is waiting, for a short while.</summary>
    Public Sub Pump(Optional milliseconds As Integer = 100)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < until
    End Sub

    ''' <summary>Pumps until the condition holds, or fails after the time allowed.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 10)
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException("waited in vain")
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub
End Module
