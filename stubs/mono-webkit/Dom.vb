' A plain stand-in for a web page engine that Mono's WebBrowser loads when MONO_BROWSER_ENGINE=webkit
' (see Engine.vb). This file: the loaded page and its elements, shown to Mono as
' Mono.WebBrowser.DOM.IDocument and IElement, with the members Mono's HtmlDocument and HtmlElement
' use for the program.

Namespace Mono.WebKit

  Friend Class Document
    Friend ReadOnly Engine As Engine
    Friend ReadOnly Html As New HtmlAgilityPack.HtmlDocument
    Friend ReadOnly Source As String
    Friend ReadOnly Face As IDocument
    Private ReadOnly Address As String
    Private ReadOnly Made As New Dictionary(Of HtmlNode, Element)

    Public Event MouseMove As NodeEventHandler

    Friend Sub New(engine As Engine, url As String, source As String)
      Me.Engine = engine
      Address = url
      Me.Source = source
      Html.LoadHtml(source)
      If Html.DocumentNode.SelectSingleNode("//body") Is Nothing Then Html.LoadHtml("<html><body>" & source & "</body></html>")
      Face = Forwarder.Make(Of IDocument)(Me)
    End Sub

    Public ReadOnly Property Url As String
      Get
        Return Address
      End Get
    End Property

    ''' <summary>The host of an http or https page; empty for file: and about:.</summary>
    Public ReadOnly Property Domain As String
      Get
        Dim u As Uri = Nothing
        Return If(Uri.TryCreate(Address, UriKind.Absolute, u), u.Host, "")
      End Get
    End Property

    Public ReadOnly Property Title As String
      Get
        Dim t = Html.DocumentNode.SelectSingleNode("//title")
        Return If(t Is Nothing, "", Clean(t.InnerText))
      End Get
    End Property

    Public ReadOnly Property Body As IElement
      Get
        Return Wrap(BodyNode)
      End Get
    End Property

    Friend ReadOnly Property BodyNode As HtmlNode
      Get
        Return Html.DocumentNode.SelectSingleNode("//body")
      End Get
    End Property

    Public ReadOnly Property DocumentElement As IElement
      Get
        Return Wrap(Html.DocumentNode.ChildNodes.FirstOrDefault(Function(n) n.NodeType = HtmlNodeType.Element))
      End Get
    End Property

    Public Function GetElementById(id As String) As IElement
      Return Wrap(Html.GetElementbyId(id))
    End Function

    Public Function GetElementsByTagName(name As String) As IElementCollection
      Return List(Html.DocumentNode.Descendants(name.ToLowerInvariant()))
    End Function

    ''' <summary>
    ''' Mono's HtmlDocument asks with the mouse position of its own event arguments, which is always
    ''' (0,0): the answer is the element under the pointer the page last saw, whatever the point, or
    ''' the body.
    ''' </summary>
    Public Function GetElement(x As Integer, y As Integer) As IElement
      Dim under = If(Engine.Page Is Me, Engine.Surface?.Hover, Nothing)
      Return Wrap(If(under, BodyNode))
    End Function

    Public Overrides Function Equals(o As Object) As Boolean
      Return o Is Me OrElse o Is Face
    End Function

    Friend Sub Moved(over As IElement)
      RaiseEvent MouseMove(Face, New NodeEventArgs(over))
    End Sub

    ''' <summary>One element object for each element, so that Mono's comparisons hold.</summary>
    Friend Function Wrap(node As HtmlNode) As IElement
      If node Is Nothing Then Return Nothing
      Dim el As Element = Nothing
      If Not Made.TryGetValue(node, el) Then
        el = New Element(Me, node)
        Made(node) = el
      End If
      Return el.Face
    End Function

    Friend Function List(nodes As IEnumerable(Of HtmlNode)) As IElementCollection
      Return Forwarder.Make(Of IElementCollection)(nodes.Select(AddressOf Wrap).ToList())
    End Function

    ''' <summary>An address of the page made absolute, as Internet Explorer hands out href and src.</summary>
    Friend Function Resolve(href As String) As String
      href = HtmlEntity.DeEntitize(href).Trim()
      Dim page As Uri = Nothing, u As Uri = Nothing
      If Uri.TryCreate(Address, UriKind.Absolute, page) AndAlso Uri.TryCreate(page, href, u) Then Return u.AbsoluteUri
      Return href
    End Function

    Friend Shared Function Clean(text As String) As String
      Return Regex.Replace(HtmlEntity.DeEntitize(text), "\s+", " ").Trim()
    End Function
  End Class

  Friend Class Element
    Private ReadOnly Page As Document
    Private ReadOnly Node As HtmlNode
    Friend ReadOnly Face As IElement

    Friend Sub New(page As Document, node As HtmlNode)
      Me.Page = page
      Me.Node = node
      Face = Forwarder.Make(Of IElement)(Me)
    End Sub

    Public ReadOnly Property TagName As String
      Get
        Return Node.Name.ToUpperInvariant()
      End Get
    End Property

    ''' <summary>Any case of name; "" when missing; href and src come absolute.</summary>
    Public Function GetAttribute(name As String) As String
      name = name.ToLowerInvariant()
      Dim value = Node.GetAttributeValue(name, "")
      If value <> "" AndAlso (name = "href" OrElse name = "src") Then Return Page.Resolve(value)
      Return HtmlEntity.DeEntitize(value)
    End Function

    Public ReadOnly Property InnerText As String
      Get
        Return Document.Clean(Node.InnerText)
      End Get
    End Property

    ''' <summary>Of the page's root element, the page's source text, which Mono hands out as DocumentText.</summary>
    Public ReadOnly Property OuterHTML As String
      Get
        Return If(Node.ParentNode Is Page.Html.DocumentNode, Page.Source, Node.OuterHtml)
      End Get
    End Property

    ' Where the element is drawn, in page coordinates of the surface (Mono's HtmlElement.OffsetRectangle).
    Public ReadOnly Property OffsetLeft As Integer
      Get
        Return Drawn.Left
      End Get
    End Property

    Public ReadOnly Property OffsetTop As Integer
      Get
        Return Drawn.Top
      End Get
    End Property

    Public ReadOnly Property OffsetWidth As Integer
      Get
        Return Drawn.Width
      End Get
    End Property

    Public ReadOnly Property OffsetHeight As Integer
      Get
        Return Drawn.Height
      End Get
    End Property

    Private Function Drawn() As Rectangle
      If Page.Engine.Page IsNot Page OrElse Page.Engine.Surface Is Nothing Then Return Rectangle.Empty
      Return Page.Engine.Surface.BoundsOf(Node)
    End Function

    Public Overrides Function Equals(o As Object) As Boolean
      Return o Is Me OrElse o Is Face
    End Function
  End Class

End Namespace
