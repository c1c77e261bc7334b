''' <summary>
''' A small web site on 127.0.0.1 for the tests: each path answers the content it was given.
''' </summary>
Public Module Site
    Private ReadOnly pages As New Concurrent.ConcurrentDictionary(Of String, Byte())
    ''' <summary>How often each path was asked for.</summary>
    Public ReadOnly Property Hits As New Concurrent.ConcurrentDictionary(Of String, Integer)
    Private ReadOnly root As String = StartServer()

    Private Function StartServer() As String
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim address = "http://127.0.0.1:" & DirectCast(probe.LocalEndpoint, Net.IPEndPoint).Port & "/"
        probe.Stop()
        Dim server As New Net.HttpListener
        server.Prefixes.Add(address)
        server.Start()
        Dim serve As New Threading.Thread(Sub()
                                              Do
                                                  Dim context = server.GetContext()
                                                  Dim path = context.Request.Url.AbsolutePath
                                                  Hits.AddOrUpdate(path, 1, Function(k, n) n + 1)
                                                  Dim body As Byte() = Nothing
                                                  If pages.TryGetValue(path, body) Then
                                                      context.Response.OutputStream.Write(body, 0, body.Length)
                                                  Else
                                                      context.Response.StatusCode = 404
                                                  End If
                                                  context.Response.Close()
                                              Loop
                                          End Sub) With {.IsBackground = True}
        serve.Start()
        Return address
    End Function

    ''' <summary>Serves the content at the path and gives its full address.</summary>
    Public Function Serve(path As String, content As Object) As String
        pages(path) = If(TypeOf content Is String, Text.Encoding.UTF8.GetBytes(CStr(content)), DirectCast(content, Byte()))
        Return root & path.TrimStart("/"c)
    End Function

    ''' <summary>Serves a plain page with the title and body.</summary>
    Public Function Page(path As String, title As String, Optional body As String = "") As String
        Return Serve(path, "<html><head><title>" & title & "</title></head><body>" & body & "</body></html>")
    End Function
End Module
