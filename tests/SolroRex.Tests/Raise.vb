Imports System.Reflection

''' <summary>
''' What the tests do to the dialogs that a control does not offer publicly.
''' </summary>
Public Module Raise
    ''' <summary>
    ''' Calls the control's protected OnXxx method, as the control itself does when the user acts,
    ''' e.g. [On](list, "OnDoubleClick") or [On](box, "OnKeyDown", New KeyEventArgs(Keys.Enter)).
    ''' </summary>
    Public Sub [On](target As Object, method As String, Optional e As EventArgs = Nothing)
        If e Is Nothing Then e = EventArgs.Empty
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                                   Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub
End Module

''' <summary>What the dialog tests start from.</summary>
Public Module Given
    ''' <summary>The main window, from which each dialog opens.</summary>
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

''' <summary>
''' Serves made-up files on 127.0.0.1: a name starting with "missing" gives 404 Not Found, one
''' starting with "slow" comes in small pieces over a few seconds, any other gives Body(name) at once.
''' </summary>
Public Module Web
    Private listener As Net.HttpListener
    Private root As String

    Public Function Url(name As String) As String
        If listener Is Nothing Then Start()
        Return root & name
    End Function

    Public Function Body(name As String) As Byte()
        Return Text.Encoding.ASCII.GetBytes(String.Concat(Enumerable.Repeat(name & " ", 300)))
    End Function

    Private Sub Start()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        root = "http://127.0.0.1:" & DirectCast(probe.LocalEndpoint, Net.IPEndPoint).Port & "/"
        probe.Stop()
        listener = New Net.HttpListener
        listener.Prefixes.Add(root)
        listener.Start()
        listener.BeginGetContext(AddressOf Answer, Nothing)
    End Sub

    Private Sub Answer(asked As IAsyncResult)
        Dim context = listener.EndGetContext(asked)
        listener.BeginGetContext(AddressOf Answer, Nothing)
        Dim name = context.Request.Url.AbsolutePath.TrimStart("/"c)
        Try
            If name.StartsWith("missing") Then
                context.Response.StatusCode = 404
            Else
                Dim data = Body(name)
                context.Response.ContentLength64 = data.Length
                For offset = 0 To data.Length - 1 Step 100
                    context.Response.OutputStream.Write(data, offset, Math.Min(100, data.Length - offset))
                    If name.StartsWith("slow") Then Threading.Thread.Sleep(200)
                Next
            End If
            context.Response.Close()
        Catch ex As Exception
            ' The client went away, as a cancelled download does.
        End Try
    End Sub
End Module
