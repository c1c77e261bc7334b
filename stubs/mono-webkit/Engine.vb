' A plain stand-in for a web page engine. Mono's System.Windows.Forms.WebBrowser loads it, as the
' assembly mono-webkit beside the program and its class Mono.WebKit.WebBrowser, when the environment
' variable MONO_BROWSER_ENGINE=webkit is set. It loads a page (http and https, file: and about:blank),
' parses it, draws it plainly (see Surface.vb), keeps the back and forward list and raises the events
' from which Mono's WebBrowser raises Navigating, DocumentCompleted, Navigated, ProgressChanged,
' StatusTextChanged and NewWindow.
'
' Mono.WebBrowser.IWebBrowser has an event whose handler returns a value (CreateNewWindow), and Visual
' Basic cannot declare such an event, so no Visual Basic class can implement that interface. The
' engine and the page's objects are therefore handed to Mono through a Forwarder, which passes each
' call Mono makes on an interface to the Public member of the same name and parameter types. Public
' members are what Mono sees; a member Mono asks for and nothing here has throws
' NotSupportedException, and subscribing to an event that is never raised here is accepted.

Namespace Mono.WebKit

  ''' <summary>
  ''' The class Mono creates. Creating it yields an Engine seen as Mono.WebBrowser.IWebBrowser.
  ''' </summary>
  <Maker>
  Public Class WebBrowser
    Inherits ContextBoundObject
  End Class

  <AttributeUsage(AttributeTargets.Class)>
  Friend Class Maker
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
      Return DirectCast(New Forwarder(serverType, GetType(IWebBrowser), New Engine()).GetTransparentProxy(), MarshalByRefObject)
    End Function
  End Class

  ''' <summary>
  ''' Shows an object to Mono as an interface of Mono.WebBrowser: each call goes to the object's
  ''' Public member of the same name and parameter types.
  ''' </summary>
  Friend Class Forwarder
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private ReadOnly Face As Type
    Private ReadOnly Target As Object

    Friend Sub New(proxied As Type, face As Type, target As Object)
      MyBase.New(proxied)
      Me.Face = face
      Me.Target = target
    End Sub

    Friend Shared Function Make(Of T)(target As Object) As T
      Return DirectCast(New Forwarder(GetType(T), GetType(T), target).GetTransparentProxy(), T)
    End Function

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
      Return fromType.IsAssignableFrom(Face)
    End Function

    Public Overrides Function Invoke(msg As IMessage) As IMessage
      If TypeOf msg Is IConstructionCallMessage Then
        Return EnterpriseServicesHelper.CreateConstructionReturnMessage(DirectCast(msg, IConstructionCallMessage), DirectCast(GetTransparentProxy(), MarshalByRefObject))
      End If
      Dim c = DirectCast(msg, IMethodCallMessage)
      Dim m = Target.GetType().GetMethod(c.MethodName, DirectCast(c.MethodSignature, Type()))
      Try
        If m IsNot Nothing Then Return New ReturnMessage(m.Invoke(Target, c.Args), Nothing, 0, c.LogicalCallContext, c)
        If c.MethodName.StartsWith("add_") OrElse c.MethodName.StartsWith("remove_") Then
          Return New ReturnMessage(Nothing, Nothing, 0, c.LogicalCallContext, c)
        End If
        Return New ReturnMessage(New NotSupportedException(Face.Name & "." & c.MethodName), c)
      Catch ex As TargetInvocationException
        Return New ReturnMessage(ex.InnerException, c)
      End Try
    End Function
  End Class

  ''' <summary>
  ''' The engine of one browser control: Mono's IWebBrowser, and also its INavigation and IWindow.
  ''' </summary>
  Friend Class Engine
    Friend Host As Control
    Private WasEnabled As Boolean = True
    Friend Surface As Surface
    Friend Page As Document
    Private ReadOnly WindowFace As IWindow
    Private ReadOnly NavigationFace As INavigation
    Private ReadOnly History As New List(Of String)
    Private Pos As Integer = -1
    ' Counts every start and every Stop: a load whose number is no longer current ends.
    Private Serial As Integer
    Private NewWindowHandlers As CreateNewWindowEventHandler

    Public Event LoadStarted As LoadStartedEventHandler
    Public Event LoadFinished As LoadFinishedEventHandler
    Public Event LoadCommited As LoadCommitedEventHandler
    Public Event ProgressChanged As ProgressChangedEventHandler
    Public Event StatusChanged As StatusChangedEventHandler

    Friend Sub New()
      WindowFace = Forwarder.Make(Of IWindow)(Me)
      NavigationFace = Forwarder.Make(Of INavigation)(Me)
    End Sub

    Public Sub add_CreateNewWindow(handler As CreateNewWindowEventHandler)
      NewWindowHandlers = CType([Delegate].Combine(NewWindowHandlers, handler), CreateNewWindowEventHandler)
    End Sub

    Public Sub remove_CreateNewWindow(handler As CreateNewWindowEventHandler)
      NewWindowHandlers = CType([Delegate].Remove(NewWindowHandlers, handler), CreateNewWindowEventHandler)
    End Sub

    ''' <summary>
    ''' Called once, while the browser control is being built: the page is drawn on a child of it.
    ''' Mono's WebBrowser calls Shutdown from its finalizer too, and while the runtime shuts down no
    ''' call can reach this engine, so the control is not finalized (once disposed it is not anyway).
    ''' </summary>
    Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
      Host = Control.FromHandle(handle)
      If Host Is Nothing Then Return False
      GC.SuppressFinalize(Host)
      Surface = New Surface(Me)
      Host.Controls.Add(Surface)
      Return True
    End Function

    ' Shown, hidden, resized, focused: the docked surface follows the control by itself.
    Public Sub Activate()
    End Sub

    Public Sub Deactivate()
    End Sub

    Public Sub Resize(width As Integer, height As Integer)
    End Sub

    Public Sub FocusIn(focus As FocusOption)
    End Sub

    Public Sub FocusOut()
    End Sub

    Public Sub Shutdown()
    End Sub

    Public ReadOnly Property Document As IDocument
      Get
        Return If(Page Is Nothing, Nothing, Page.Face)
      End Get
    End Property

    Public ReadOnly Property Navigation As INavigation
      Get
        Return NavigationFace
      End Get
    End Property

    Public ReadOnly Property Window As IWindow
      Get
        Return WindowFace
      End Get
    End Property

    ' IWindow
    Public Sub Focus()
      Host.Focus()
    End Sub

    ' INavigation
    Public Sub Go(url As String)
      Open(url, -1)
    End Sub

    Public Sub Home()
      Open("about:blank", -1)
    End Sub

    Public Function Back() As Boolean
      If Not CanGoBack Then Return False
      Open(History(Pos - 1), Pos - 1)
      Return True
    End Function

    Public Function Forward() As Boolean
      If Not CanGoForward Then Return False
      Open(History(Pos + 1), Pos + 1)
      Return True
    End Function

    ''' <summary>
    ''' Mono's Control.OnEnabledChanged calls Refresh to repaint, which on a WebBrowser reloads the
    ''' page, so every modal dialog would reload every page. A user can't refresh a disabled page:
    ''' a reload asked for while the control is disabled, or as it is enabled again, is that repaint.
    ''' Mono marked the document not ready before asking: the page is handed back as it was, its
    ''' document made anew as after a load.
    ''' </summary>
    Public Sub Reload(opt As ReloadOption)
      If Host IsNot Nothing AndAlso Not (Host.Enabled AndAlso WasEnabled) Then
        WasEnabled = Host.Enabled
        If Page Is Nothing Then Return
        GetType(WebBrowserBase).GetField("documentReady", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Host, True)
        Dim made = DirectCast(Host, System.Windows.Forms.WebBrowser).Document
        Return
      End If
      If Pos >= 0 Then Open(History(Pos), Pos)
    End Sub

    Public Sub [Stop]()
      Serial += 1
    End Sub

    Public ReadOnly Property CanGoBack As Boolean
      Get
        Return Pos > 0
      End Get
    End Property

    Public ReadOnly Property CanGoForward As Boolean
      Get
        Return Pos < History.Count - 1
      End Get
    End Property

    ''' <summary>
    ''' Loads url; at is its place in the history list, or -1 to add it after the current one.
    ''' Mono's WebBrowser hands out Document only once LoadFinished is raised, and handlers of
    ''' Navigated read it, so LoadFinished comes before LoadCommited.
    ''' </summary>
    Friend Sub Open(url As String, at As Integer)
      Serial += 1
      Dim mine = Serial
      url = Normalize(url)
      RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(url, ""))
      If mine <> Serial Then Return
      Dim loaded As New Document(Me, url, Fetch(url))
      If at < 0 Then
        History.RemoveRange(Pos + 1, History.Count - Pos - 1)
        History.Add(url)
        Pos = History.Count - 1
      Else
        Pos = at
      End If
      Page = loaded
      Surface?.ShowPage(loaded)
      RaiseEvent ProgressChanged(Me, New ProgressChangedEventArgs(100, 100))
      If mine <> Serial Then Return
      RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(url))
      If mine <> Serial Then Return
      ' Mono's DocumentTitle reads the document its Document property made last, none after a load
      ' until Document is read: read it once here.
      Dim made = TryCast(Host, System.Windows.Forms.WebBrowser)?.Document
      RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(url))
      If mine <> Serial Then Return
      SetStatus("Done")
    End Sub

    Friend Sub SetStatus(text As String)
      RaiseEvent StatusChanged(Me, New StatusChangedEventArgs(text, 0))
    End Sub

    ''' <summary>
    ''' A page asks for a new window: the status shows its address first, as the program reads the
    ''' address from there. Whoever handles NewWindow opens it; this engine has one window only.
    ''' Once it is handed on, the status shows again what is under the pointer.
    ''' </summary>
    Friend Sub OpenWindow(url As String)
      SetStatus(url)
      NewWindowHandlers?.Invoke(Me, New CreateNewWindowEventArgs(False))
      SetStatus(If(Surface.Shown = "", "Done", Surface.Shown))
    End Sub

    ''' <summary>
    ''' An address as loaded and reported: no scheme means http://, a rooted path means a file, and
    ''' an empty one is about:blank, as .NET's WebBrowser opens it.
    ''' </summary>
    Private Shared Function Normalize(url As String) As String
      url = url.Trim()
      If url = "" Then url = "about:blank"
      If url.StartsWith("/") Then url = "file://" & url
      If Not Regex.IsMatch(url, "^(\w+://|about:|file:|mailto:|javascript:)", RegexOptions.IgnoreCase) Then url = "http://" & url
      If url.StartsWith("about:", StringComparison.OrdinalIgnoreCase) Then Return url.ToLowerInvariant()
      Dim u As Uri = Nothing
      Return If(Uri.TryCreate(url, UriKind.Absolute, u), u.AbsoluteUri, url)
    End Function

    ''' <summary>
    ''' The page's text; a page that cannot be had gives the error page, titled as Internet Explorer
    ''' titles its own.
    ''' </summary>
    Private Shared Function Fetch(url As String) As String
      Try
        Dim u As New Uri(url)
        Select Case u.Scheme
          Case "about"
            Return ""
          Case "file"
            Return IO.File.ReadAllText(u.LocalPath)
          Case "http", "https"
            Using client As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
              Return client.DownloadString(u)
            End Using
        End Select
        Throw New NotSupportedException(u.Scheme & ": addresses are not loaded.")
      Catch ex As System.Exception
        Const title = "Internet Explorer cannot display the webpage"
        Return "<html><head><title>" & title & "</title></head><body><h1>" & title & "</h1><p>" &
          Net.WebUtility.HtmlEncode(url) & "</p><p>" & Net.WebUtility.HtmlEncode(ex.Message) & "</p></body></html>"
      End Try
    End Function
  End Class

End Namespace
