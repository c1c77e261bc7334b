' A plain stand-in for a web page engine that Mono's WebBrowser loads when MONO_BROWSER_ENGINE=webkit
' (see Engine.vb). This file: how the page is drawn and how the pointer acts on it.
'
' The surface is the browser control's only child (wb.Controls(0)), docked to fill it. Each text of
' the page, each heading and paragraph, is a line of its own, links in blue; an image is a box with
' its alt text or address. To point at an element without a real mouse, a test takes the element's
' drawn rectangle (HtmlElement.OffsetRectangle, in page coordinates: the same as the surface's
' client coordinates while the page is not scrolled) and calls the surface's OnMouseMove,
' OnMouseClick (left button: follow a link) or OnMouseUp (right button: context menu) through
' reflection with a MouseEventArgs at a point inside it. A move records the element under the
' pointer (what Document.GetElementFromPoint answers), raises the document's MouseMove, and sets the
' status to a link's address, or back to "Done" when the pointer leaves the link.

Namespace Mono.WebKit

  Friend Class Surface
    Inherits Panel

    Private Structure Piece
      Dim Box As Rectangle
      Dim Node As HtmlNode
      Dim Text As String
    End Structure

    Private Shared ReadOnly Hidden As String() = {"head", "script", "style", "title", "noscript", "template"}
    Private ReadOnly Engine As Engine
    Private ReadOnly Plain As New Font(FontFamily.GenericSansSerif, 10)
    Private ReadOnly Heading As New Font(FontFamily.GenericSansSerif, 12, FontStyle.Bold)
    Private ReadOnly LinkFont As New Font(FontFamily.GenericSansSerif, 10, FontStyle.Underline)
    Private Page As Document
    Private ReadOnly Pieces As New List(Of Piece)
    ''' <summary>The address of the link under the pointer, as the status shows it.</summary>
    Friend Shown As String = ""
    ''' <summary>The element under the pointer at its last move, Nothing over blank space.</summary>
    Friend Hover As HtmlNode

    Friend Sub New(engine As Engine)
      Me.Engine = engine
      Dock = DockStyle.Fill
      AutoScroll = True
      BackColor = Color.White
      DoubleBuffered = True
    End Sub

    Friend Sub ShowPage(loaded As Document)
      Page = loaded
      Hover = Nothing
      Shown = ""
      AutoScrollPosition = Point.Empty
      Lay()
    End Sub

    Private Sub Lay()
      Pieces.Clear()
      If Page Is Nothing Then Return
      Dim width = Math.Max(ClientSize.Width - 16, 50)
      Dim y = 8
      For Each n In Page.Html.DocumentNode.Descendants()
        Dim owner = n
        Dim text As String
        If n.NodeType = HtmlNodeType.Text Then
          owner = n.ParentNode
          text = Document.Clean(n.InnerText)
        ElseIf n.Name = "img" Then
          text = Document.Clean(n.GetAttributeValue("alt", ""))
          If text = "" Then text = Page.Resolve(n.GetAttributeValue("src", ""))
          text = "[" & text & "]"
        Else
          Continue For
        End If
        If text = "" OrElse n.Ancestors().Any(Function(a) Hidden.Contains(a.Name)) Then Continue For
        Dim size = TextRenderer.MeasureText(text, FontOf(owner), New Size(width, 0), TextFormatFlags.WordBreak)
        If owner.Name = "img" Then size += New Size(12, 12)
        Pieces.Add(New Piece With {.Box = New Rectangle(8, y, size.Width, size.Height), .Node = owner, .Text = text})
        y += size.Height + 6
      Next
      AutoScrollMinSize = New Size(0, y)
      Invalidate()
    End Sub

    Private Function FontOf(node As HtmlNode) As Font
      If LinkOf(node) IsNot Nothing Then Return LinkFont
      If node.AncestorsAndSelf().Any(Function(a) Regex.IsMatch(a.Name, "^h[1-6]$")) Then Return Heading
      Return Plain
    End Function

    Private Shared Function LinkOf(node As HtmlNode) As HtmlNode
      Return node?.AncestorsAndSelf().FirstOrDefault(Function(a) a.Name = "a" AndAlso a.GetAttributeValue("href", "") <> "")
    End Function

    ''' <summary>Where node and what is inside it are drawn, in page coordinates.</summary>
    Friend Function BoundsOf(node As HtmlNode) As Rectangle
      Dim all = Pieces.Where(Function(p) p.Node.AncestorsAndSelf().Contains(node)).Select(Function(p) p.Box).ToList()
      Return If(all.Count = 0, Rectangle.Empty, all.Aggregate(AddressOf Rectangle.Union))
    End Function

    Protected Overrides Sub OnResize(e As EventArgs)
      MyBase.OnResize(e)
      Lay()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
      MyBase.OnPaint(e)
      For Each p In Pieces
        Dim box = p.Box
        box.Offset(AutoScrollPosition)
        If p.Node.Name = "img" Then
          e.Graphics.DrawRectangle(Pens.Gray, box.X, box.Y, box.Width - 1, box.Height - 1)
          TextRenderer.DrawText(e.Graphics, p.Text, Plain, box, Color.Gray, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        Else
          TextRenderer.DrawText(e.Graphics, p.Text, FontOf(p.Node), box, If(LinkOf(p.Node) Is Nothing, Color.Black, Color.Blue), TextFormatFlags.WordBreak)
        End If
      Next
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
      MyBase.OnMouseMove(e)
      PointAt(e.Location)
    End Sub

    ''' <summary>A click in the page gives the browser the keyboard, as a page engine does.</summary>
    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
      MyBase.OnMouseClick(e)
      Engine.Host.Focus()
      If e.Button <> MouseButtons.Left OrElse Page Is Nothing Then Return
      PointAt(e.Location)
      Follow(Hover)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
      MyBase.OnMouseUp(e)
      If e.Button <> MouseButtons.Right OrElse Page Is Nothing Then Return
      PointAt(e.Location)
      ' The control's own menu, as the WebBrowser shows it while the engine's menu is off.
      Dim wb = TryCast(Engine.Host, System.Windows.Forms.WebBrowser)
      If wb IsNot Nothing AndAlso wb.IsWebBrowserContextMenuEnabled Then Return
      Engine.Host.ContextMenuStrip?.Show(Me, e.Location)
    End Sub

    ' Mono passes the context menu message of a right click on to the browser control, which would
    ' show its menu a second time.
    Protected Overrides Sub WndProc(ByRef m As Message)
      Const WM_CONTEXTMENU = &H7B
      If m.Msg <> WM_CONTEXTMENU Then MyBase.WndProc(m)
    End Sub

    Private Sub PointAt(at As Point)
      If Page Is Nothing Then Return
      at -= New Size(AutoScrollPosition)
      Hover = Pieces.LastOrDefault(Function(p) p.Box.Contains(at)).Node
      Dim link = LinkOf(Hover)
      Dim address = If(link Is Nothing, "", Page.Resolve(link.GetAttributeValue("href", "")))
      Cursor = If(link Is Nothing, Cursors.Default, Cursors.Hand)
      If address <> Shown Then
        Shown = address
        Engine.SetStatus(If(address = "", "Done", address))
      End If
      Page.Moved(Page.Wrap(If(Hover, Page.BodyNode)))
    End Sub

    ''' <summary>
    ''' A click: an onclick that calls window.open('address') asks for a new window; else a link
    ''' with target="_blank" asks for a new window and any other link (but javascript:) is loaded.
    ''' </summary>
    Private Sub Follow(node As HtmlNode)
      If node Is Nothing Then Return
      For Each el In node.AncestorsAndSelf()
        Dim m = Regex.Match(el.GetAttributeValue("onclick", ""), "window\.open\(\s*['""]([^'""]*)")
        If m.Success Then
          Engine.OpenWindow(Page.Resolve(m.Groups(1).Value))
          Return
        End If
      Next
      Dim link = LinkOf(node)
      If link Is Nothing Then Return
      Dim address = Page.Resolve(link.GetAttributeValue("href", ""))
      If address.StartsWith("javascript:", StringComparison.OrdinalIgnoreCase) Then Return
      If link.GetAttributeValue("target", "").Equals("_blank", StringComparison.OrdinalIgnoreCase) Then
        Engine.OpenWindow(address)
      Else
        Engine.Go(address)
      End If
    End Sub
  End Class

End Namespace
