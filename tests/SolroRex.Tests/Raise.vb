''' <summary>
''' What the tests do to the windows that a control does not offer publicly.
''' </summary>
Public Module Raise
    ''' <summary>
    ''' Calls the control's protected OnXxx method, as the control itself does when the user acts,
    ''' e.g. [On](list, "OnDoubleClick") or [On](box, "OnKeyDown", New KeyEventArgs(Keys.Enter)).
    ''' </summary>
    Public Sub [On](target As Object, method As String, Optional e As EventArgs = Nothing)
        If e Is Nothing Then e = EventArgs.Empty
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public,
                                   Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Presses the keys where the keyboard focus is: the focused control's ProcessCmdKey, as the
    ''' message loop hands a key press on (no window manager here makes a window active for
    ''' SendKeys).
    ''' </summary>
    Public Sub Press(keys As Keys)
        Dim within As Func(Of Control, IEnumerable(Of Control)) = Function(c) {c}.Concat(c.Controls.Cast(Of Control).SelectMany(within))
        Dim focused = within(Given.Main).Single(Function(c) c.Focused)
        focused.GetType().GetMethod("ProcessCmdKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(focused,
            {Message.Create(focused.Handle, &H100, New IntPtr(keys And Keys.KeyCode), IntPtr.Zero), keys})
    End Sub

    ''' <summary>Moves the pointer over the page's element with the tag, then acts with the button.</summary>
    Public Sub Pointer(wb As WebBrowser, tag As String, Optional button As MouseButtons = MouseButtons.None)
        Dim box = wb.Document.GetElementsByTagName(tag)(0).OffsetRectangle
        Dim surface = wb.Controls(0)
        Dim at As New MouseEventArgs(button, 1, box.X + 2, box.Y + 2, 0)
        [On](surface, "OnMouseMove", at)
        If button = MouseButtons.Left Then [On](surface, "OnMouseClick", at)
        If button = MouseButtons.Right Then [On](surface, "OnMouseUp", at)
    End Sub
End Module

''' <summary>What the tests start from.</summary>
Public Module Given
    ''' <summary>The main window, from which each test starts.</summary>
    Public ReadOnly Property Main As Ibrowser
        Get
            Return Program.MyProject.Forms.Ibrowser
        End Get
    End Property

    ''' <summary>A new empty folder; its path ends in "/", as the program's folders end in "\".</summary>
    Public Function Folder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName & "/"
    End Function
End Module
