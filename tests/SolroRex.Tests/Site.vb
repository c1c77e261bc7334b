''' <summary>
''' A small web site on 127.0.0.1 for the tests. A path given content answers it; otherwise a name
''' starting with "missing" gives 404 Not Found, one starting with "slow" comes in small pieces over
''' a few seconds, and any other gives Body(name) at once.
''' </summary>
Public Module Site
    Private ReadOnly pages As New Concurrent.ConcurrentDictionary(Of String, Byte())
    ''' <summary>How often each path was asked for.</summary>
    Public ReadOnly Property Hits As New Concurrent.ConcurrentDictionary(Of String, Integer)
    Private ReadOnly listener As New Net.HttpListener
    Private ReadOnly root As String = Start()

    Private Function Start() As String
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim address = "http://127.0.0.1:" & DirectCast(probe.LocalEndpoint, Net.IPEndPoint).Port & "/"
        probe.Stop()
        listener.Prefixes.Add(address)
        listener.Start()
        listener.BeginGetContext(AddressOf Answer, Nothing)
        Return address
    End Function

    Private Sub Answer(asked As IAsyncResult)
        Dim context = listener.EndGetContext(asked)
        listener.BeginGetContext(AddressOf Answer, Nothing)
        Dim path = context.Request.Url.AbsolutePath
        Dim name = path.TrimStart("/"c)
        Hits.AddOrUpdate(path, 1, Function(k, n) n + 1)
        Try
            Dim data As Byte() = Nothing
            If name.StartsWith("missing") Then
                context.Response.StatusCode = 404
            Else
                If Not pages.TryGetValue(path, data) Then data = Body(name)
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

    Public Function Url(name As String) As String
        Return root & name
    End Function

    Public Function Body(name As String) As Byte()
        Return Text.Encoding.ASCII.GetBytes(String.Concat(Enumerable.Repeat(name & " ", 300)))
    End Function

    ''' <summary>Serves the content at the path and gives its full address.</summary>
    Public Function Serve(path As String, content As Object) As String
        pages(path) = If(TypeOf content Is String, Text.Encoding.UTF8.GetBytes(CStr(content)), DirectCast(content, Byte()))
        Return Url(path.TrimStart("/"c))
    End Function

    ''' <summary>Serves a plain page with the title and body.</summary>
    Public Function Page(path As String, title As String, Optional body As String = "") As String
        Return Serve(path, "<html><head><title>" & title & "</title></head><body>" & body & "</body></html>")
    End Function
End Module
