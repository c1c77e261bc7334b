''' <summary>
''' Raises a control's events as a user's key, click or pointer would, through its protected
''' On... methods.
''' </summary>
Public Module Raise
    Public Sub Fire(target As Object, name As String, e As EventArgs)
        Dim method = target.GetType.GetMethod("On" & name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType}, Nothing)
        method.Invoke(target, {e})
    End Sub

    Public Sub Key(target As Object, keys As Keys)
        Fire(target, "KeyDown", New KeyEventArgs(keys))
    End Sub

    Public Sub DoubleClick(target As Control)
        Fire(target, "DoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>Moves the pointer over the page's first element with the tag, then acts with the button.</summary>
    Public Sub Pointer(wb As WebBrowser, tag As String, Optional button As MouseButtons = MouseButtons.None, Optional index As Integer = 0)
        Dim box = wb.Document.GetElementsByTagName(tag)(index).OffsetRectangle
        Dim surface = wb.Controls(0)
        Dim at As New MouseEventArgs(button, 1, box.X + 2, box.Y + 2, 0)
        Fire(surface, "MouseMove", at)
        If button = MouseButtons.Left Then Fire(surface, "MouseClick", at)
        If button = MouseButtons.Right Then Fire(surface, "MouseUp", at)
    End Sub
End Module
