''' <summary>
''' The main window: the tabs, the address, QuickLinks and forms-info boxes, the tools and music
''' menus, the favourites panel, the player and the status bar.
''' </summary>
Public Class Ibrowser

    ''' <summary>
    ''' Setting up the window runs in a fixed order. The form registers itself as
    ''' IbrowserManager.MainForm, the combo boxes are filled from the settings, the icon and music
    ''' controls are set and the travel buttons are wired. Only after all that is the first tab
    ''' opened.
    ''' </summary>
    Private Sub Ibrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IbrowserManager.MainForm = Me
        ' The tabs add to these unchecked, so each must exist before the first page loads.
        If My.Settings.URLHistory Is Nothing Then My.Settings.URLHistory = New Specialized.StringCollection
        If My.Settings.DLHistory Is Nothing Then My.Settings.DLHistory = New Specialized.StringCollection
        If My.Settings.UnblockedSites Is Nothing Then My.Settings.UnblockedSites = New Specialized.StringCollection
        If My.Settings.UserInfo Is Nothing Then My.Settings.UserInfo = New Specialized.StringCollection
        For Each url As String In My.Settings.URLHistory
            ' The URL history may hold an address more than once. The Contains check puts each
            ' address in the drop-down once, at the place where it first appears.
            If Not cburl.Items.Contains(url) Then cburl.Items.Add(url)
        Next
        ' QuickLinks is read without the Nothing check given to the four collections above, so it
        ' must already hold a collection when the window loads.
        For Each link As String In My.Settings.QuickLinks
            cbaddress.Items.Add(link)
        Next
        ' Forms-info entries are added as stored, without the duplicate check used for the
        ' history, so an entry stored twice appears twice.
        For Each info As String In My.Settings.UserInfo
            cbitems.Items.Add(info)
        Next

        ' The first flag found set wins, checked in the order red, blue, green. For example, with
        ' both ZalsaTroBlue and ZalsaTroGreen set, ZalsaTroicon3 is used. With none set, the plain
        ' icon is used.
        If My.Settings.ZalsaTroRed = True Then
            Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Icon = My.Resources.ZalsaTroicon4
        Else
            Icon = My.Resources.ZalsaTroicon
        End If

        ' Music shows or hides the player and its menu together. SavedPlaylist enables or disables
        ' both saved-playlist entries.
        mediaplayer.Visible = My.Settings.Music
        musicmenu.Visible = My.Settings.Music
        StartAutoSavedPlaylist.Enabled = My.Settings.SavedPlaylist
        ShuffleAndStartAutoSavedPlaylistTool.Enabled = My.Settings.SavedPlaylist
        ShowTagsTool.Checked = My.Settings.ShowTags
        ' The handlers read IbrowserManager.CurrentWB when clicked, not now, so they act on
        ' whichever browser tc_SelectedIndexChanged last made current.
        AddHandler TravelButtons.ButtonControl.BackClick, Sub() IbrowserManager.CurrentWB.GoBack()
        AddHandler TravelButtons.ButtonControl.ForwardClick, Sub() IbrowserManager.CurrentWB.GoForward()

        ' The first tab is added last, once the collections exist and the travel buttons have
        ' handlers.
        IbrowserManager.AddTab(New frminvbrowser)
    End Sub

    ''' <summary>
    ''' The toolbar colour that Customization stores, painted at the start as its toolbar buttons
    ''' paint it: once the window shows, as Mono sizes the status strip only then.
    ''' </summary>
    Private Sub Ibrowser_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If My.Settings.SilverToolbar Then
            Toolbar1.BackgroundImage = My.Resources.MNUSILVER
            Toolbar2.BackgroundImage = My.Resources.MNUSILVER2
            Toolbar3.BackgroundImage = My.Resources.MNUSILVER
            Status.BackgroundImage = My.Resources.MNUSILVER2
            TravelButtons.BackgroundImage = My.Resources.MNUSILVER
            tc.BackHighColor = Color.Silver
        ElseIf My.Settings.GreenToolbar Then
            ' The green, blue and default branches differ only in which numbered Customization
            ' painters they call for the toolbars, the status strip and the travel buttons.
            For Each bar In {Toolbar1, Toolbar2, Toolbar3} : Customization.GradientToolbar(bar) : Next
            Customization.GradientStatusStrip(Status)
            Customization.GradientTravelbutton(TravelButtons)
            tc.BackHighColor = Color.MediumSeaGreen
        ElseIf My.Settings.BlueToolbar Then
            For Each bar In {Toolbar1, Toolbar2, Toolbar3} : Customization.GradientToolbar2(bar) : Next
            Customization.GradientStatusStrip2(Status)
            Customization.GradientTravelbutton2(TravelButtons)
            tc.BackHighColor = Color.MediumBlue
        Else
            For Each bar In {Toolbar1, Toolbar2, Toolbar3} : Customization.GradientToolbar3(bar) : Next
            Customization.GradientStatusStrip3(Status)
            Customization.GradientTravelbutton3(TravelButtons)
            tc.BackHighColor = Color.Maroon
        End If
    End Sub

    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        ' A tab holding any other kind of form leaves the browser, the travel buttons, the address
        ' box and the title as they were.
        Dim frm = TryCast(tc.SelectedForm, frminvbrowser)
        If frm Is Nothing Then Exit Sub
        ' The chosen tab shows here what its Load and page events showed while it was in front.
        IbrowserManager.CurrentWB = frm.wb
        ' Each tab keeps its own recent-pages menu, so the shared drop-down arrow is pointed at
        ' the new tab's menu.
        TravelButtons.ButtonControl.DropDownMenu = frm.dropdownlist
        TravelButtons.ButtonControl.BackEnabled = frm.wb.CanGoBack
        TravelButtons.ButtonControl.ForwardEnabled = frm.wb.CanGoForward
        ' A tab that has loaded nothing yet has no Url. The address box and the title then keep
        ' the previous tab's values.
        If frm.wb.Url Is Nothing Then Exit Sub
        cburl.Text = frm.wb.Url.ToString
        Text = frm.wb.DocumentTitle & " - SolroRex"
    End Sub

    Private Sub cburl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cburl.KeyDown
        If e.KeyCode = Keys.Enter Then
            IbrowserManager.Navigate(cburl.Text)
            ' Suppressing the key press keeps Enter from also reaching the combo box once
            ' navigation has started.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub cbaddress_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbaddress.SelectedIndexChanged
        ' Choosing a quick link navigates at once. Picking the entry that is already selected
        ' leaves the index unchanged, so it does not navigate again.
        IbrowserManager.Navigate(cbaddress.Text)
    End Sub

    Private Sub cbitems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbitems.SelectedIndexChanged
        Clipboard.SetText(cbitems.Text)
    End Sub

    Private Sub DialogTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdditionalSettingsTool.Click, HomepageSettingsTool.Click,
            CustomizationTool.Click, QuickLinksTool.Click, FormsInfoTool.Click, CheckFavsTool.Click, DownloadManagerTool.Click, YoutubeTool.Click,
            AboutTool.Click, CreditsTool.Click, HelpTool.Click, ShortcutsTool.Click, HistoryTool.Click, MusicLibraryTool.Click
        ' Each menu item maps to a function rather than a form, so only the clicked item's form is
        ' fetched. A sender missing from this table throws KeyNotFoundException, so each item
        ' added to the Handles list needs an entry here too.
        Dim dialogs As New Dictionary(Of Object, Func(Of Form)) From {
            {AdditionalSettingsTool, Function() Additionalsettings}, {HomepageSettingsTool, Function() HomepageSettings}, {CustomizationTool, Function() Customization},
            {QuickLinksTool, Function() QuickLinks}, {FormsInfoTool, Function() FormsInfo}, {CheckFavsTool, Function() CheckFavs}, {DownloadManagerTool, Function() DownloadManager},
            {YoutubeTool, Function() YoutubeDL}, {AboutTool, Function() About}, {CreditsTool, Function() Credits}, {HelpTool, Function() HelpSystem}, {ShortcutsTool, Function() ZalsaTroShortcuts},
            {HistoryTool, Function() ZalsaTroHistory}, {MusicLibraryTool, Function() MusicLibrary}}
        dialogs(sender)().Show()
    End Sub

    Private Sub ShowTagsTool_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowTagsTool.CheckedChanged
        My.Settings.ShowTags = ShowTagsTool.Checked
    End Sub

    Private Sub btnaddfav_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnaddfav.Click
        ' An empty title and address make AddToFavorites use the current page's DocumentTitle and
        ' Url.
        IbrowserManager.CurrentWB.AddToFavorites("", "")
    End Sub

    Private Sub btnfavs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnfavs.Click
        ' Flipping Visible raises favspanel_VisibleChanged, which refills the list only when the
        ' panel becomes visible.
        favspanel.Visible = Not favspanel.Visible
    End Sub

    ''' <summary>
    ''' The favourites are listed anew each time the panel shows.
    ''' </summary>
    Private Sub favspanel_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles favspanel.VisibleChanged
        If Not favspanel.Visible Then Exit Sub
        ' Clearing first drops shortcuts deleted on disk since the last show. Only .url files are
        ' listed, each by its name without the extension.
        lbfavs.Items.Clear()
        For Each favorite As String In IO.Directory.GetFiles(InvBrowser.FavoritesFolder, "*.url")
            lbfavs.Items.Add(IO.Path.GetFileNameWithoutExtension(favorite))
        Next
    End Sub

    Private Sub lbfavs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbfavs.DoubleClick
        If lbfavs.SelectedItem Is Nothing Then Exit Sub
        ' The path is rebuilt from the listed name plus .url. The shortcut must still exist under
        ' that name, or ReadAllLines throws FileNotFoundException.
        Dim favorite = IO.Path.Combine(InvBrowser.FavoritesFolder, lbfavs.SelectedItem.ToString & ".url")
        For Each line As String In IO.File.ReadAllLines(favorite)
            ' Only the first line starting with URL= is used. Substring(4) drops the key, so
            ' "URL=page.html" navigates to "page.html". A file with no such line does nothing.
            If line.StartsWith("URL=") Then IbrowserManager.Navigate(line.Substring(4)) : Exit For
        Next
    End Sub

    ''' <summary>
    ''' The mini player stands in for the browser window until it closes.
    ''' </summary>
    Private Sub MiniPlayerTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MiniPlayerTool.Click
        GINMediaplayer.Show()
        ' Hide keeps this form and its tabs in memory rather than closing them.
        Hide()
    End Sub

    Private Sub StartAutoSavedPlaylist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartAutoSavedPlaylist.Click
        PlaySavedPlaylist(False)
    End Sub

    Private Sub ShuffleAndStartAutoSavedPlaylistTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShuffleAndStartAutoSavedPlaylistTool.Click
        PlaySavedPlaylist(True)
    End Sub

    ''' <summary>
    ''' Plays the playlist the music library saved, in its order or shuffled.
    ''' </summary>
    Private Sub PlaySavedPlaylist(ByVal shuffle As Boolean)
        ' With no playlist file stored yet, the library asks for it.
        If My.Settings.ZalsaTroPlaylist = "" Then MusicLibrary.Show() : Exit Sub
        ' The saved nodes are read into a throwaway TreeView. Only top-level nodes are played, and
        ' each one's Tag holds the song path.
        Dim songs As New TreeView
        Dim serializer As New TreeViewSerializer
        serializer.DeserializeTreeView(songs, My.Settings.ZalsaTroPlaylist)
        Dim randgen As New Random
        ' With shuffle on, each song gets one random key and the songs are sorted by it. For
        ' example, keys 7, 2, 5 play the second, third, then first song. With shuffle off, every
        ' key is 0 and the stable sort keeps the saved order. ToList fixes the order once for both
        ' the loop and the counts below.
        Dim order = songs.Nodes.Cast(Of TreeNode).OrderBy(Function(song) If(shuffle, randgen.Next, 0)).ToList
        Dim playlist = mediaplayer.newPlaylist("ZalsaTro Songs", "")
        For Each song In order
            ' Tag.ToString needs a Tag on each top-level node. SerializeTreeView always writes
            ' one, as an empty string when the node had none.
            playlist.appendItem(mediaplayer.newMedia(song.Tag.ToString))
        Next
        ' The playlist is assigned before play is called. Assigning it returns to the first song
        ' and sets Stopped, and play then sets Playing only when the list has songs.
        mediaplayer.currentPlaylist = playlist
        mediaplayer.Ctlcontrols.play()
        My.Settings.GotPlaylist = True
        ' Next and Previous step a list of three songs or more.
        NextSongTool.Enabled = order.Count > 2
        ' For example, a two-song list leaves both buttons disabled.
        PreviousSongTool.Enabled = order.Count > 2
    End Sub

    Private Sub NextSongTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextSongTool.Click
        ' Next and Previous wrap around the playlist, so Next on the last song goes back to the
        ' first.
        mediaplayer.Ctlcontrols.next()
    End Sub

    Private Sub PreviousSongTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviousSongTool.Click
        mediaplayer.Ctlcontrols.previous()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The timer stops itself on its first tick, so each Start gives exactly one tick.
        Timer2.Stop()
    End Sub
End Class
