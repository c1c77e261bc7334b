''' <summary>
''' Saves a TreeView to an XML file and reads it back, keeping each node's Text and Tag (the song
''' path) and its child nodes.
''' </summary>
Public Class TreeViewSerializer

    Public Sub SerializeTreeView(ByVal tv As TreeView, ByVal fileName As String)
        Dim root As New XElement("TreeView", NodesToXml(tv.Nodes))
        root.Save(fileName)
    End Sub

    Private Function NodesToXml(ByVal nodes As TreeNodeCollection) As IEnumerable(Of XElement)
        Return From node As TreeNode In nodes
               Select New XElement("Node", New XAttribute("Text", node.Text),
                                   New XAttribute("Tag", If(node.Tag, "").ToString), NodesToXml(node.Nodes))
    End Function

    ''' <summary>
    ''' Adds the file's nodes to the tree, after any it already holds.
    ''' </summary>
    Public Sub DeserializeTreeView(ByVal tv As TreeView, ByVal fileName As String)
        tv.BeginUpdate()
        XmlToNodes(XElement.Load(fileName), tv.Nodes)
        tv.EndUpdate()
    End Sub

    Private Sub XmlToNodes(ByVal parent As XElement, ByVal nodes As TreeNodeCollection)
        For Each element In parent.Elements("Node")
            Dim node As New TreeNode(element.@Text) With {.Tag = element.@Tag}
            nodes.Add(node)
            XmlToNodes(element, node.Nodes)
        Next
    End Sub
End Class
