''' <summary>The music library and the mini player, and the main window's player they drive.</summary>
Public Class MusicTests
    ''' <summary>A folder of songs, a.mp3 (1 s), b.mp3 (2 s) and sub/c.wma, and a note.</summary>
    Private Shared Function Songs() As String
        ' The layout tests how songs are found. Two MP3s sit at the top, a WMA sits in a
        ' subfolder, and a text file must not be listed. The tests below expect exactly those
        ' three songs, the subfolder one included.
        Dim folder = Given.Folder()
        ' One 128 kbit/s, 44.1 kHz MPEG-1 layer III frame: a header and 413 empty bytes.
        Dim frame = New Byte() {&HFF, &HFB, &H90, 0}.Concat(New Byte(412) {}).ToArray()
        For Each song In {"a", "b"}
            ' 39 frames last about 1.02 s and 78 frames about 2.04 s. That is why b.mp3's duration
            ' later shows as 00:02.
            IO.File.WriteAllBytes(folder & song & ".mp3", Enumerable.Repeat(frame, If(song = "a", 39, 78)).SelectMany(Function(f) f).ToArray())
        Next
        IO.Directory.CreateDirectory(folder & "sub")
        ' The WMA is 100 zero bytes; only its ending and its place in the subfolder matter for
        ' listing.
        IO.File.WriteAllBytes(folder & "sub/c.wma", New Byte(99) {})
        IO.File.WriteAllText(folder & "notes.txt", "no song")
        Return folder
    End Function

    ''' <summary>
    ''' Gives each node's Tag as text, in node order. Every node in these lists is expected to carry
    ''' its full file path as Tag; a node without a Tag would throw here.
    ''' </summary>
    Private Shared Function Tags(nodes As TreeNodeCollection) As IEnumerable(Of String)
        Return nodes.Cast(Of TreeNode).Select(Function(node) node.Tag.ToString)
    End Function

    <Fact>
    Public Sub MusicLibraryBuildsSavesAndPlaysAPlaylist()
        Ui.Run(Sub()
                   Dim folder = Songs()
                   Program.Settings.MusicLocation = folder
                   Program.Settings.ZalsaTroPlaylist = folder & "playlist.xml"
                   Main.MusicLibraryTool.PerformClick()
                   Dim library = Program.MyProject.Forms.MusicLibrary
                   ' The listing order is not fixed by the test, so the Tags are sorted before
                   ' comparing.
                   Assert.Equal({folder & "a.mp3", folder & "b.mp3", folder & "sub/c.wma"}, Tags(library.tvsongs.Nodes).OrderBy(Function(s) s))

                   library.tvsongs.SelectedNode = library.tvsongs.Nodes(0)
                   ' Double-clicking the selected first song appends it to the playlist.
                   Raise.On(library.tvsongs, "OnDoubleClick")
                   ' The song dragged, not the one selected.
                   Dim drag As New DataObject(library.tvsongs.Nodes(1))
                   ' DragEnter is raised before DragDrop, as in a real drag, so the playlist can
                   ' accept the copy effect before the drop. Both events carry the same data
                   ' object wrapping the second song node.
                   Raise.On(library.tvplaylist, "OnDragEnter", New DragEventArgs(drag, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None))
                   Raise.On(library.tvplaylist, "OnDragDrop", New DragEventArgs(drag, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                   ' The playlist now holds the first song from the double-click, then the second
                   ' from the drop, in that order.
                   Assert.Equal(Tags(library.tvsongs.Nodes).Take(2), Tags(library.tvplaylist.Nodes))
                   library.AddAllSongsToPlaylistTool.PerformClick()
                   Dim added = Tags(library.tvplaylist.Nodes).ToList
                   ' Adding all three songs to the two already there gives 5. Songs already on the
                   ' playlist are therefore added again, not merged.
                   Assert.Equal(5, added.Count)
                   library.ShufflePlaylistTool.PerformClick()
                   ' Shuffling is checked only as a reordering: the sorted contents must equal
                   ' those before it.
                   Assert.Equal(added.OrderBy(Function(s) s), Tags(library.tvplaylist.Nodes).OrderBy(Function(s) s))

                   Dim removed = library.tvplaylist.Nodes(0)
                   Raise.On(library.tvplaylist, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(removed, MouseButtons.Left, 1, 0, 0))
                   ' A left single click followed by a double click on the first playlist node
                   ' removes it. List.Remove drops only the first match, which keeps the expected
                   ' list right when that path appears twice.
                   Raise.On(library.tvplaylist, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(removed, MouseButtons.Left, 2, 0, 0))
                   added.Remove(removed.Tag.ToString)
                   Dim kept = Tags(library.tvplaylist.Nodes).ToList
                   Assert.Equal(added.OrderBy(Function(s) s), kept.OrderBy(Function(s) s))
                   ' Closing the library is what stores the playlist. Afterwards the SavedPlaylist
                   ' flag is set and the main window's autostart item is enabled.
                   library.Close()
                   Assert.True(Program.Settings.SavedPlaylist)
                   Assert.True(Main.StartAutoSavedPlaylist.Enabled)

                   Main.MusicLibraryTool.PerformClick()
                   library = Program.MyProject.Forms.MusicLibrary
                   ' Reopening reads the playlist back. The lists are compared in order, not
                   ' sorted, so saving and loading must keep the node order.
                   Assert.Equal(kept, Tags(library.tvplaylist.Nodes))
                   ' Starting the playlist is expected to close and dispose the library. It should
                   ' hand all four kept songs to the main player, beginning with the first.
                   library.StartPlaylistTool.PerformClick()
                   Assert.True(library.IsDisposed)
                   Assert.Equal(WMPPlayState.wmppsPlaying, Main.mediaplayer.playState)
                   Assert.Equal(4, Main.mediaplayer.currentPlaylist.count)
                   Assert.Equal(kept(0), Main.mediaplayer.currentMedia.sourceURL)
               End Sub)
    End Sub

    <Fact>
    Public Sub MiniPlayerAndPageMenuControlTheMainPlayer()
        Ui.Run(Sub()
                   Dim folder = Songs()
                   Program.Settings.MusicLocation = folder
                   Dim player = Main.mediaplayer
                   ' Opened while the player has no media loaded: the folder's songs become its list.
                   player.currentPlaylist = player.newPlaylist("", "")
                   ' The mini player takes the main window's place on screen: it is shown, and the
                   ' main window stays hidden until the mini player closes.
                   Main.MiniPlayerTool.PerformClick()
                   Dim mini = Program.MyProject.Forms.GINMediaplayer
                   Assert.True(mini.Visible)
                   Assert.False(Main.Visible)
                   Assert.Equal({folder & "a.mp3", folder & "b.mp3", folder & "sub/c.wma"}, Tags(mini.tvsongs.Nodes).OrderBy(Function(s) s))
                   Assert.Equal(3, player.currentPlaylist.count)
                   ' The song box shows the first listed path, a dash, and the duration string of
                   ' the media the player has loaded.
                   Assert.Equal(Tags(mini.tvsongs.Nodes)(0) & " - " & player.currentMedia.durationString, mini.txtsong.Text)

                   ' The node is found by its ending rather than by index, since the listing order
                   ' is not assumed.
                   mini.tvsongs.SelectedNode = mini.tvsongs.Nodes.Cast(Of TreeNode).First(Function(node) node.Tag.ToString.EndsWith("b.mp3"))
                   Raise.On(mini.tvsongs, "OnDoubleClick")
                   Assert.Equal(folder & "b.mp3", player.currentMedia.sourceURL)
                   Assert.Equal(WMPPlayState.wmppsPlaying, player.playState)
                   ' At about 2.04 s, b.mp3 shows as 00:02. The player control's Text is expected
                   ' to be the file name followed by the play state.
                   Assert.EndsWith("b.mp3 - 00:02", mini.txtsong.Text)
                   Assert.Equal("b.mp3 - Playing", player.Text)

                   ' Shuffle-and-play only reorders, so the tree and the player's list both stay
                   ' at three songs.
                   mini.btnshufflendplay.PerformClick()
                   Assert.Equal(3, mini.tvsongs.Nodes.Count)
                   Assert.Equal(3, player.currentPlaylist.count)
                   Assert.Equal(WMPPlayState.wmppsPlaying, player.playState)
                   ' The playlist button is expected to load the player from the tree's current
                   ' order, with the first node playing. Next and Previous then move one step
                   ' along that order.
                   mini.btnplaylist.PerformClick()
                   Assert.Equal(3, player.currentPlaylist.count)
                   Dim order = Tags(mini.tvsongs.Nodes).ToList
                   Assert.Equal(order(0), player.currentMedia.sourceURL)
                   mini.btnnext.PerformClick()
                   Assert.Equal(order(1), player.currentMedia.sourceURL)
                   mini.btnprevious.PerformClick()
                   Assert.Equal(order(0), player.currentMedia.sourceURL)
                   ' The states are set in a sequence where each depends on the one before: pause,
                   ' resume from the pause, fast forward while playing, then stop.
                   Dim states As New Dictionary(Of Button, WMPPlayState) From {
                       {mini.btnpause, WMPPlayState.wmppsPaused}, {mini.btnresume, WMPPlayState.wmppsPlaying},
                       {mini.btnff, WMPPlayState.wmppsScanForward}, {mini.btnstop, WMPPlayState.wmppsStopped}}
                   For Each state In states
                       state.Key.PerformClick()
                       Assert.Equal(state.Value, player.playState)
                   Next
                   mini.Close()
                   ' Closing the mini player brings the main window back.
                   Assert.True(Main.Visible)

                   ' The page's context menu acts on the same player.
                   Dim page = DirectCast(Main.tc.SelectedForm, frminvbrowser)
                   Dim items As New Dictionary(Of ToolStripMenuItem, WMPPlayState) From {
                       {page.ResumeSongTool, WMPPlayState.wmppsPlaying}, {page.PauseSongTool, WMPPlayState.wmppsPaused},
                       {page.StopSongTool, WMPPlayState.wmppsStopped}}
                   ' Each click is preceded by the menu's Opening, as when a user opens the menu
                   ' before choosing an item.
                   For Each item In items
                       Raise.On(page.MainCM, "OnOpening", New CancelEventArgs)
                       item.Key.PerformClick()
                       Assert.Equal(item.Value, player.playState)
                   Next
                   Raise.On(page.MainCM, "OnOpening", New CancelEventArgs)
                   ' The page's Next and Previous follow the order the mini player loaded. They
                   ' start from order(0), where the mini player's Previous left the player.
                   page.NextSongTool.PerformClick()
                   Assert.Equal(order(1), player.currentMedia.sourceURL)
                   page.PreviousSongTool.PerformClick()
                   Assert.Equal(order(0), player.currentMedia.sourceURL)
               End Sub)
    End Sub

    <Fact>
    Public Sub MiniPlayerWarnsWithNoSongSelected()
        Ui.Run(Sub()
                   ' Next and Previous with no song anywhere to load.
                   Main.mediaplayer.currentPlaylist = Main.mediaplayer.newPlaylist("", "")
                   Program.Settings.MusicLocation = Given.Folder()
                   Main.MiniPlayerTool.PerformClick()
                   Dim mini = Program.MyProject.Forms.GINMediaplayer
                   mini.btnnext.PerformClick()
                   mini.btnprevious.PerformClick()
                   Assert.Equal("", mini.txtsong.Text)
                   mini.Close()

                   ' A folder with songs gives the player a current song on opening, so there is
                   ' something to compare against.
                   Program.Settings.MusicLocation = Songs()
                   Main.MiniPlayerTool.PerformClick()
                   mini = Program.MyProject.Forms.GINMediaplayer
                   Dim playing = Main.mediaplayer.currentMedia.sourceURL
                   mini.tvsongs.SelectedNode = Nothing
                   Raise.On(mini.tvsongs, "OnDoubleClick")
                   ' With no node selected, the double-click is expected to show exactly this one
                   ' warning, answered by Ui's timer. The player must stay on the same song.
                   Assert.Equal({"Make sure you selected a song."}, Ui.Messages)
                   Assert.Equal(playing, Main.mediaplayer.currentMedia.sourceURL)
                   mini.Close()
                   Assert.True(Main.Visible)
               End Sub)
    End Sub
End Class
