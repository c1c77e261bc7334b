' A Windows Forms window that lists the .mp3 and .wma files found under a chosen file or folder,
' and builds a playlist from them. GetFiles walks the location through ProcessDirectory and
' ProcessSong into tvsongs, where each node's Tag holds the song's full path. Double-click, drag
' or "add all" put node copies into tvplaylist. StartPlaylistTool hands those Tag paths to the
' media player on Ibrowser in list order. The playlist is written to XML on closing and read back
' on load, and the SavedPlaylist setting links the two events.
Imports System.IO

Public Class MusicLibrary
    ''' <summary>
    ''' Paints a top-to-bottom gradient into a bitmap the size of the toolbar at the moment of the
    ''' call and sets it as the background. The brush and Graphics are disposed once drawing ends,
    ''' but the bitmap is not, because the toolbar keeps using it. GradientToolbar2 and
    ''' GradientToolbar3 repeat these steps with other colours.
    ''' </summary>
    Private Sub GradientToolbar(ByVal Toolbar As ToolStrip)
        Dim bitmap As New Bitmap(Toolbar.Width, Toolbar.Height)
        Dim brush As New Drawing2D.LinearGradientBrush( _
            New Point(0, 0), _
            New Point(0, bitmap.Height), _
            Color.Green, _
            Color.MediumSeaGreen)
        Dim grfx As Graphics = Graphics.FromImage(bitmap)
        grfx.FillRectangle( _
            brush, _
            New Rectangle(0, 0, bitmap.Width, bitmap.Height))
        Toolbar.BackgroundImage = bitmap
        brush.Dispose()
        grfx.Dispose()
    End Sub

    Private Sub GradientToolbar2(ByVal Toolbar As ToolStrip)
        Dim bitmap As New Bitmap(Toolbar.Width, Toolbar.Height)
        Dim brush As New Drawing2D.LinearGradientBrush( _
            New Point(0, 0), _
            New Point(0, bitmap.Height), _
            Color.Blue, _
            Color.MediumAquamarine)
        Dim grfx As Graphics = Graphics.FromImage(bitmap)
        grfx.FillRectangle( _
            brush, _
            New Rectangle(0, 0, bitmap.Width, bitmap.Height))
        Toolbar.BackgroundImage = bitmap
        brush.Dispose()
        grfx.Dispose()
    End Sub

    Private Sub GradientToolbar3(ByVal Toolbar As ToolStrip)
        Dim bitmap As New Bitmap(Toolbar.Width, Toolbar.Height)
        Dim brush As New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, bitmap.Height), Color.Red, Color.Maroon)
        Dim grfx As Graphics = Graphics.FromImage(bitmap)
        grfx.FillRectangle(brush, New Rectangle(0, 0, bitmap.Width, bitmap.Height))
        Toolbar.BackgroundImage = bitmap
        brush.Dispose()
        grfx.Dispose()
    End Sub

    ''' <summary>
    ''' A path naming an existing file is tried as one song, and an existing folder is searched
    ''' recursively. A path that is neither adds nothing.
    ''' </summary>
    Sub GetFiles(ByVal path As String)
        If File.Exists(path) Then
            ProcessSong(path)
        ElseIf Directory.Exists(path) Then
            ProcessDirectory(path)
        End If
    End Sub

    ''' <summary>
    ''' Files in a folder are handled before its subfolders, depth first. Every song lands at the
    ''' root of tvsongs, so the list is flat whatever the folder depth.
    ''' </summary>
    Sub ProcessDirectory(ByVal targetDirectory As String)
        Dim fileEntries As String() = Directory.GetFiles(targetDirectory)
        For Each fileName As String In fileEntries
            ProcessSong(fileName)
        Next

        Dim subdirectoryEntries As String() = Directory.GetDirectories(targetDirectory)
        For Each subdirectory As String In subdirectoryEntries
            ProcessDirectory(subdirectory)
        Next
    End Sub

    Sub ProcessSong(ByVal song As String)
        Dim songnode As New TreeNode
        ' The node shows only the part after the last backslash, so "C:\Music\a.mp3" shows
        ' "a.mp3". With no backslash, LastIndexOf gives -1, the start becomes 0, and the whole
        ' string shows.
        songnode.Text = song.Substring(song.LastIndexOf("\") + 1)
        songnode.Tag = song
        ' The path is also the node's key, so a song already listed is not listed again.
        songnode.Name = song
        Try
            ' Names ending in ".mp3" or ".wma", in any case, are listed. Other extensions are
            ' silently skipped.
            If song.ToLower.EndsWith(".mp3") Then
                If Not tvsongs.Nodes.ContainsKey(song) Then tvsongs.Nodes.Add(songnode)
            ElseIf song.ToLower.EndsWith(".wma") Then
                If Not tvsongs.Nodes.ContainsKey(song) Then tvsongs.Nodes.Add(songnode)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The first colour setting that is true picks the icon and the toolbar look. When none is set,
    ''' the default icon and the red gradient are used.
    ''' </summary>
    Private Sub MusicLibrary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.ZalsaTroRed Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If
        If My.Settings.SilverToolbar Then
            Toolbar1.BackgroundImage = My.Resources.MNUSILVER
        ElseIf My.Settings.GreenToolbar Then
            GradientToolbar(Me.Toolbar1)
        ElseIf My.Settings.BlueToolbar Then
            GradientToolbar2(Me.Toolbar1)
        Else
            GradientToolbar3(Me.Toolbar1)
        End If

        ' A saved music location is loaded straight away. Without one, the folder dialog is
        ' offered, and the chosen path gets a trailing backslash before it is scanned.
        If My.Settings.MusicLocation <> "" Then
            txtlocation.Text = My.Settings.MusicLocation
            If txtlocation.Text <> "" Then
                GetFiles(txtlocation.Text)
            Else
                If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not FolderBrowserDialog.SelectedPath.EndsWith("\") Then
                        txtlocation.Text = FolderBrowserDialog.SelectedPath + "\"
                    Else
                        txtlocation.Text = FolderBrowserDialog.SelectedPath
                    End If
                    GetFiles(txtlocation.Text)
                End If
            End If
        Else
            If txtlocation.Text <> "" Then
                GetFiles(txtlocation.Text)
            Else
                If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not FolderBrowserDialog.SelectedPath.EndsWith("\") Then
                        txtlocation.Text = FolderBrowserDialog.SelectedPath + "\"
                    Else
                        txtlocation.Text = FolderBrowserDialog.SelectedPath
                    End If
                    GetFiles(txtlocation.Text)
                End If
            End If
        End If

        ' The playlist file is looked for in three fixed places in turn, and the first one found
        ' is loaded. When none exists, the path stored in settings is used. FormClosing checks the
        ' same places in the same order when saving.
        If My.Settings.SavedPlaylist = True Then
            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\Dortatec's Programs\SolroRex\ZalsaTroPlaylist.xml") Then
                Dim Playlist_Xml As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\Dortatec's Programs\SolroRex\ZalsaTroPlaylist.xml"
                tvplaylist.Nodes.Clear()
                Dim serializer As New TreeViewSerializer
                serializer.DeserializeTreeView(tvplaylist, Playlist_Xml)
            ElseIf System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + " (x86)\Dortatec's Programs\SolroRex\ZalsaTroPlaylist.xml") Then
                Dim Playlist_Xml As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + " (x86)\Dortatec's Programs\SolroRex\ZalsaTroPlaylist.xml"
                tvplaylist.Nodes.Clear()
                Dim serializer As New TreeViewSerializer
                serializer.DeserializeTreeView(tvplaylist, Playlist_Xml)
            ElseIf System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\ZalsaTroPlaylist.xml") Then
                Dim Playlist_Xml As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\ZalsaTroPlaylist.xml"
                tvplaylist.Nodes.Clear()
                Dim serializer As New TreeViewSerializer
                serializer.DeserializeTreeView(tvplaylist, Playlist_Xml)
            Else
                ' With no stored path, the user is asked to pick the file. OFD_FileOk only saves
                ' the choice to settings, so this run does not load it; closing and the next load
                ' use it.
                If My.Settings.ZalsaTroPlaylist = "" Then
                    MessageBox.Show("Select the ZalsaTroPlaylist.xml file from the folder you installed SolroRex.")
                    OFD.ShowDialog()
                Else
                    tvplaylist.Nodes.Clear()
                    Dim serializer As New TreeViewSerializer
                    serializer.DeserializeTreeView(tvplaylist, My.Settings.ZalsaTroPlaylist)
                End If
            End If
        End If

        ' The playlist block below runs second, so its setting of StartPlaylistTool wins. Start is
        ' enabled only when the playlist has songs, whatever the library holds.
        If tvsongs.Nodes.Count = 0 Then
            tvsongs.Enabled = False
            StartPlaylistTool.Enabled = False
            AddAllSongsToPlaylistTool.Enabled = False
        Else
            tvsongs.Enabled = True
            StartPlaylistTool.Enabled = True
            AddAllSongsToPlaylistTool.Enabled = True
        End If
        If tvplaylist.Nodes.Count = 0 Then
            StartPlaylistTool.Enabled = False
            RemoveAllSongsFromPlaylistTool.Enabled = False
        Else
            StartPlaylistTool.Enabled = True
            RemoveAllSongsFromPlaylistTool.Enabled = True
        End If
        ' Shuffling needs at least two entries to change anything.
        If tvplaylist.Nodes.Count >= 2 Then
            ShufflePlaylistTool.Enabled = True
        Else
            ShufflePlaylistTool.Enabled = False
        End If
    End Sub

    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not FolderBrowserDialog.SelectedPath.EndsWith("\") Then
                txtlocation.Text = FolderBrowserDialog.SelectedPath + "\"
            Else
                txtlocation.Text = FolderBrowserDialog.SelectedPath
            End If
            GetFiles(txtlocation.Text)
            ' Start and shuffle follow the playlist, not the library.
            If tvsongs.Nodes.Count = 0 Then
                tvsongs.Enabled = False
                AddAllSongsToPlaylistTool.Enabled = False
            Else
                tvsongs.Enabled = True
                AddAllSongsToPlaylistTool.Enabled = True
            End If
        End If
    End Sub

    Private Sub tvsongs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvsongs.DoubleClick
        ' An empty node text is treated as "no song selected".
        If tvsongs.SelectedNode.Text = "" Then
            MsgBox("Make sure you selected a song.")
        Else
            ' A clone is added because a TreeNode can belong to only one tree. The copy keeps the
            ' Tag path, and the library entry stays where it is.
            tvplaylist.Nodes.Add(tvsongs.SelectedNode.Clone)
            If tvplaylist.Nodes.Count > 0 Then
                StartPlaylistTool.Enabled = True
                RemoveAllSongsFromPlaylistTool.Enabled = True
            Else
                StartPlaylistTool.Enabled = False
                RemoveAllSongsFromPlaylistTool.Enabled = False
            End If
            If tvplaylist.Nodes.Count >= 2 Then
                ShufflePlaylistTool.Enabled = True
            Else
                ShufflePlaylistTool.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new player playlist is built in the order of tvplaylist, using each node's Tag, which
    ''' holds the full file path. It becomes the current list, playback starts, next and previous
    ''' are enabled on Ibrowser, and this window closes, which runs FormClosing.
    ''' </summary>
    Private Sub StartPlaylistTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartPlaylistTool.Click
        Dim playlist As WMPLib.IWMPPlaylist = Ibrowser.mediaplayer.newPlaylist("ZalsaTro Songs", "")
        For Each songnode As TreeNode In tvplaylist.Nodes
            playlist.appendItem(Ibrowser.mediaplayer.newMedia((songnode.Tag).ToString))
        Next
        Ibrowser.mediaplayer.currentPlaylist = playlist
        Ibrowser.mediaplayer.Ctlcontrols.play()
        Ibrowser.NextSongTool.Enabled = True
        Ibrowser.PreviousSongTool.Enabled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' The nodes are copied to an ArrayList and the tree is cleared before they are re-added, since
    ''' a node cannot be added while still in the collection. Each pass takes a random index from
    ''' those remaining and removes it, so every node comes back exactly once. With 3 nodes, Next(0,
    ''' 3) gives 0 to 2, then Next(0, 2), then Next(0, 1), which is always 0.
    ''' </summary>
    Private Sub ShufflePlaylistTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShufflePlaylistTool.Click
        Dim generator As System.Random = New System.Random()
        ' BeginUpdate and EndUpdate stop the tree from redrawing after every single add.
        tvplaylist.BeginUpdate()
        Dim allNodes As ArrayList = New ArrayList(tvplaylist.Nodes)
        tvplaylist.Nodes.Clear()
        While (allNodes.Count > 0)
            Dim nodeIndex As Integer = generator.Next(0, (allNodes.Count))
            tvplaylist.Nodes.Add(allNodes.Item(nodeIndex))
            allNodes.RemoveAt(nodeIndex)
        End While
        tvplaylist.EndUpdate()
    End Sub

    Private Sub PlaySongTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlaySongTool.Click
        ' Plays the selected library song at once, without touching the playlist, and also saves
        ' the current location to settings.
        Ibrowser.mediaplayer.URL = (tvsongs.SelectedNode.Tag).ToString()
        My.Settings.MusicLocation = txtlocation.Text
    End Sub

    ''' <summary>
    ''' Runs as the library context menu opens, so Play is enabled or disabled for whatever node is
    ''' selected at that moment.
    ''' </summary>
    Private Sub SongsCM_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SongsCM.Opening
        If tvsongs.SelectedNode.Text = "" Then
            PlaySongTool.Enabled = False
        Else
            PlaySongTool.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking a node makes it the selected node, for right clicks as well. This way the context
    ''' menu and double-click act on the node under the mouse.
    ''' </summary>
    Private Sub tvsongs_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvsongs.NodeMouseClick
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                tvsongs.SelectedNode = e.Node
            Case Windows.Forms.MouseButtons.Left
                tvsongs.SelectedNode = e.Node
        End Select
    End Sub

    ''' <summary>
    ''' Saves the playlist to the first of the three places that already holds the file, and records
    ''' that path in settings. When none exists, the stored path is used if there is one; otherwise
    ''' nothing is written.
    ''' </summary>
    Private Sub MusicLibrary_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\Dortatec's Programs\SolroRex\ZalsaTroPlaylist.xml") Then
            Dim xmlpath As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\Dortatec's Programs\SolroRex\ZalsaTroPlaylist.xml"
            My.Settings.ZalsaTroPlaylist = xmlpath
            Dim serializer As New TreeViewSerializer
            serializer.SerializeTreeView(tvplaylist, xmlpath)
        ElseIf System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + " (x86)\Dortatec's Programs\SolroRex\ZalsaTroPlaylist.xml") Then
            Dim xmlpath As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + " (x86)\Dortatec's Programs\SolroRex\ZalsaTroPlaylist.xml"
            My.Settings.ZalsaTroPlaylist = xmlpath
            Dim serializer As New TreeViewSerializer
            serializer.SerializeTreeView(tvplaylist, xmlpath)
        ElseIf System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\ZalsaTroPlaylist.xml") Then
            Dim xmlpath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\ZalsaTroPlaylist.xml"
            My.Settings.ZalsaTroPlaylist = xmlpath
            Dim serializer As New TreeViewSerializer
            serializer.SerializeTreeView(tvplaylist, xmlpath)
        Else
            If My.Settings.ZalsaTroPlaylist <> "" Then
                Dim serializer As New TreeViewSerializer
                serializer.SerializeTreeView(tvplaylist, My.Settings.ZalsaTroPlaylist)
            End If
        End If
        My.Settings.MusicLocation = txtlocation.Text
        ' SavedPlaylist is true only when the playlist has entries, and the next load reads this
        ' flag to decide whether to read the XML back. The auto-saved playlist buttons on Ibrowser
        ' follow the same count.
        If tvplaylist.Nodes.Count = 0 Then
            My.Settings.SavedPlaylist = False
            StartPlaylistTool.Enabled = False
            RemoveAllSongsFromPlaylistTool.Enabled = False
            Ibrowser.StartAutoSavedPlaylist.Enabled = False
            Ibrowser.ShuffleAndStartAutoSavedPlaylistTool.Enabled = False
        Else
            My.Settings.SavedPlaylist = True
            StartPlaylistTool.Enabled = True
            RemoveAllSongsFromPlaylistTool.Enabled = True
            Ibrowser.ShuffleAndStartAutoSavedPlaylistTool.Enabled = True
            Ibrowser.StartAutoSavedPlaylist.Enabled = True
        End If
    End Sub

    Private Sub tvplaylist_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvplaylist.DragDrop
        ' The new entry copies the dragged node.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            ' Only Text and Tag are carried over. The new node has no Name key, and playback needs
            ' only the Tag path.
            Dim dragged As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            Dim newNode As New TreeNode()
            newNode.Text = dragged.Text
            newNode.Tag = dragged.Tag
            tvplaylist.Nodes.Add(newNode.Clone())
        End If
    End Sub

    Private Sub tvplaylist_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvplaylist.DragEnter
        ' Any drag entering the playlist is offered as a copy. DragDrop then ignores data that is
        ' not a TreeNode.
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub tvsongs_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvsongs.ItemDrag
        ' The library node itself is the drag data, and DragDrop builds a fresh node from it, so
        ' the library is left as it was.
        tvsongs.DoDragDrop(e.Item, DragDropEffects.Copy)
    End Sub

    Private Sub tvplaylist_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvplaylist.NodeMouseClick
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                tvplaylist.SelectedNode = e.Node
            Case Windows.Forms.MouseButtons.Left
                tvplaylist.SelectedNode = e.Node
        End Select
    End Sub

    Private Sub AddAllSongsToPlaylistTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAllSongsToPlaylistTool.Click
        ' Every library song is cloned in library order. Songs already in the playlist are added
        ' again, because no key check is made here.
        For Each allsongnodes As TreeNode In tvsongs.Nodes
            tvplaylist.Nodes.Add(allsongnodes.Clone)
        Next
        If tvplaylist.Nodes.Count = 0 Then
            StartPlaylistTool.Enabled = False
            RemoveAllSongsFromPlaylistTool.Enabled = False
        Else
            StartPlaylistTool.Enabled = True
            RemoveAllSongsFromPlaylistTool.Enabled = True
        End If
        If tvplaylist.Nodes.Count >= 2 Then
            ShufflePlaylistTool.Enabled = True
        Else
            ShufflePlaylistTool.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Only stores the chosen file name in settings, for later saving and loading.
    ''' </summary>
    Private Sub OFD_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OFD.FileOk
        Try
            My.Settings.ZalsaTroPlaylist = OFD.FileName
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub RemoveAllSongsFromPlaylistTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAllSongsFromPlaylistTool.Click
        ' After clearing, the count is always 0, so the checks below disable Start, Remove All and
        ' Shuffle.
        tvplaylist.Nodes.Clear()
        If tvplaylist.Nodes.Count = 0 Then
            StartPlaylistTool.Enabled = False
            RemoveAllSongsFromPlaylistTool.Enabled = False
        Else
            StartPlaylistTool.Enabled = True
            RemoveAllSongsFromPlaylistTool.Enabled = True
        End If
        If tvplaylist.Nodes.Count >= 2 Then
            ShufflePlaylistTool.Enabled = True
        Else
            ShufflePlaylistTool.Enabled = False
        End If
    End Sub

    Private Sub tvplaylist_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvplaylist.NodeMouseDoubleClick
        ' Removes the selected node, which NodeMouseClick has already set to the node that was
        ' clicked.
        tvplaylist.Nodes.Remove(tvplaylist.SelectedNode)
    End Sub
End Class
