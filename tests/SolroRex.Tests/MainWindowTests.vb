''' <summary>The main window's start and what its own boxes, buttons and music menu do.</summary>
Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowOpensOneTabWithTheCurrentBrowser()
        ' Ui.Run shows the main window only once and keeps it across tests. The checks therefore
        ' see the state the window reaches by itself: the manager's MainForm is this very form
        ' instance, and the selected tab's browser is the one the manager reports as current.
        ' TabCount is checked as at least one because tabs opened in earlier tests can still be
        ' there.
        Ui.Run(Sub()
                   Assert.Same(Main, IbrowserManager.MainForm)
                   Assert.True(Main.tc.TabCount >= 1)
                   Dim tab = DirectCast(Main.tc.SelectedForm, frminvbrowser)
                   Assert.Same(tab.wb, IbrowserManager.CurrentWB)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickLinkOpensItsPageAndFormsInfoIsCopied()
        Ui.Run(Sub()
                   Dim url = Site.Page("/quick.html", "Quick")
                   ' The URL is added before it is selected because a combo box can select only an
                   ' item already in its list. Selecting it is what makes the window navigate.
                   Main.cbaddress.Items.Add(url)
                   Main.cbaddress.SelectedItem = url
                   ' The title is read right after the selection, with no pumping. The test
                   ' therefore expects the page to have loaded by the time the selection change
                   ' returns.
                   Assert.Equal("Quick", IbrowserManager.CurrentWB.DocumentTitle)
                   ' Choosing a stored form-info entry is expected to put its text on the
                   ' clipboard. Clipboard calls work here because Ui's window thread is set to
                   ' STA.
                   Main.cbitems.Items.Add("me@mail.example")
                   Main.cbitems.SelectedItem = "me@mail.example"
                   Assert.Equal("me@mail.example", Clipboard.GetText)
               End Sub)
    End Sub

    <Fact>
    Public Sub FavouriteButtonAddsThePageAndThePanelOpensIt()
        Ui.Run(Sub()
                   Dim url = Site.Page("/liked.html", "Liked Page")
                   IbrowserManager.Navigate(url)
                   ' The favourite is a file named after the page title with a .url ending, inside
                   ' the program's favorites folder. The assertion reads it as lines of text and
                   ' looks for its URL= entry.
                   Dim favorite = IO.Path.Combine(InvBrowser.FavoritesFolder, "Liked Page.url")
                   Main.btnaddfav.PerformClick()
                   Assert.Contains("URL=" & url, IO.File.ReadAllLines(favorite))
                   ' Moving to another page first means the later title check proves the panel
                   ' reopened the saved page.
                   IbrowserManager.Navigate(Site.Page("/other.html", "Other"))
                   ' The same button toggles the panel: the first click shows it and the second
                   ' hides it.
                   Main.btnfavs.PerformClick()
                   Assert.True(Main.favspanel.Visible)
                   ' The list shows the favourite by its title, without the .url ending. The
                   ' double-click goes through the protected handler, as a user's double-click
                   ' would.
                   Main.lbfavs.SelectedItem = "Liked Page"
                   Raise.On(Main.lbfavs, "OnDoubleClick")
                   Assert.Equal("Liked Page", IbrowserManager.CurrentWB.DocumentTitle)
                   Main.btnfavs.PerformClick()
                   Assert.False(Main.favspanel.Visible)
                   ' The shortcut lies in the program's favorites folder, not in a temp folder, so
                   ' it is removed here.
                   IO.File.Delete(favorite)
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedPlaylistPlaysInOrderOrShuffledAndSteps()
        Ui.Run(Sub()
                   ' With no playlist file stored yet, the library opens to ask for one.
                   Program.Settings.MusicLocation = Given.Folder
                   ' With the settings just reset, the item is enabled by hand. Its click then
                   ' opens the library because no playlist file is stored.
                   Main.StartAutoSavedPlaylist.Enabled = True
                   Main.StartAutoSavedPlaylist.PerformClick()
                   Assert.True(Program.MyProject.Forms.MusicLibrary.Visible)
                   Program.MyProject.Forms.MusicLibrary.Close()
                   ' Given.Folder ends in "/", so the names append directly. Only paths are listed
                   ' here; no song files are written.
                   Dim songs = {"a.mp3", "b.mp3", "c.mp3", "d.mp3"}.Select(Function(n) Given.Folder & n).ToArray
                   Dim saved As New TreeView
                   ' Each node's text is the file name and its Tag is the full path. Serialising
                   ' this tree to the stored setting path gives the playlist file that the
                   ' autostart item reads back.
                   saved.Nodes.AddRange(songs.Select(Function(s) New TreeNode(IO.Path.GetFileName(s)) With {.Tag = s}).ToArray)
                   Program.Settings.ZalsaTroPlaylist = Given.Folder & "playlist.xml"
                   Call New TreeViewSerializer().SerializeTreeView(saved, Program.Settings.ZalsaTroPlaylist)
                   Dim player = Main.mediaplayer
                   ' played notes the current song and then presses Next, four times. It returns
                   ' the order the player went through, for example a, b, c, d when started in
                   ' order, and ends one Next past the last song.
                   Dim played = Function() Enumerable.Range(0, 4).Select(Function(i)
                                                                             Dim song = player.currentMedia.sourceURL
                                                                             Main.NextSongTool.PerformClick()
                                                                             Return song
                                                                         End Function).ToArray
                   ' As the library's closing leaves them: Next and Previous wait for a playlist.
                   Main.StartAutoSavedPlaylist.Enabled = True
                   Main.ShuffleAndStartAutoSavedPlaylistTool.Enabled = True
                   Main.NextSongTool.Enabled = False
                   Main.PreviousSongTool.Enabled = False
                   ' Started in order, the player is expected to be playing, to have set
                   ' GotPlaylist, and to go through the songs in their saved order.
                   Main.StartAutoSavedPlaylist.PerformClick()
                   Assert.Equal(WMPPlayState.wmppsPlaying, player.playState)
                   Assert.True(Program.Settings.GotPlaylist)
                   Assert.Equal(songs, played())
                   ' After four Next presses, one Previous is expected to land on songs(3), the
                   ' last song in the list.
                   Main.PreviousSongTool.PerformClick()
                   Assert.Equal(songs(3), player.currentMedia.sourceURL)
                   Main.ShuffleAndStartAutoSavedPlaylistTool.PerformClick()
                   ' A shuffled order cannot be predicted, so both sides are sorted. The check
                   ' proves only that each of the four songs plays once in four steps.
                   Assert.Equal(songs.OrderBy(Function(s) s), played().OrderBy(Function(s) s))
                   ' The player is stopped so it does not keep playing into the next test, which
                   ' reuses the same main window.
                   player.Ctlcontrols.stop()
               End Sub)
    End Sub
End Class
