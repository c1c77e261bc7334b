<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frminvbrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frminvbrowser))
        Me.MainCM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentURLToFavoritesTool = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentURLToUnblockedSitesTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.FeaturesTool = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadManagerTool = New System.Windows.Forms.ToolStripMenuItem
        Me.HistoryTool = New System.Windows.Forms.ToolStripMenuItem
        Me.FavoritesTool = New System.Windows.Forms.ToolStripMenuItem
        Me.MusicLibraryTool = New System.Windows.Forms.ToolStripMenuItem
        Me.PopupBlockerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TempAllowPopupsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.PopupBlockerSettingsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnupageselectall = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveAsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ShowSourceTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.FindTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MusicToolsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ResumeSongTool = New System.Windows.Forms.ToolStripMenuItem
        Me.PauseSongTool = New System.Windows.Forms.ToolStripMenuItem
        Me.StopSongTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.NextSongTool = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviousSongTool = New System.Windows.Forms.ToolStripMenuItem
        Me.musicsep = New System.Windows.Forms.ToolStripSeparator
        Me.mnuback = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuforward = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnulink = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenNewTabTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenIE = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyLinkLocationTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuimage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuimgsaveastool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuopennewtab = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuopenimagelinknewtab = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnucopyimgtool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.CutTool = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyTool = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PagePropertiesTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuimagesaveas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewInNewTabTool = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLinkNewTabTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuimagecopy = New System.Windows.Forms.ToolStripMenuItem
        Me.PopupCM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TurnOffPopupBlockerTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.TemporarilyAllowPopupsFromThisSiteTool = New System.Windows.Forms.ToolStripMenuItem
        Me.AddSiteToUnblockedSites = New System.Windows.Forms.ToolStripMenuItem
        Me.dropdownlist = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.wb = New SolroRex.InvBrowser
        Me.InfoBar = New SolroRex.InfoBar
        Me.MainCM.SuspendLayout()
        Me.PopupCM.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainCM
        '
        Me.MainCM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsToolStripMenuItem, Me.ToolStripSeparator3, Me.MusicToolsTool, Me.musicsep, Me.mnuback, Me.mnuforward, Me.RefreshTool, Me.ToolStripSeparator1, Me.mnulink, Me.CopyLinkLocationTool, Me.ToolStripSeparator5, Me.mnuimage, Me.ToolStripSeparator7, Me.CutTool, Me.CopyTool, Me.PasteTool, Me.ToolStripSeparator2, Me.PagePropertiesTool})
        Me.MainCM.Name = "MainCM"
        Me.MainCM.Size = New System.Drawing.Size(177, 304)
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.ToolStripSeparator4, Me.FeaturesTool, Me.PopupBlockerToolStripMenuItem, Me.ToolStripSeparator11, Me.mnupageselectall, Me.ToolStripSeparator18, Me.SaveAsTool, Me.ToolStripSeparator10, Me.ShowSourceTool, Me.ToolStripSeparator16, Me.FindTool})
        Me.ToolsToolStripMenuItem.Image = My.Resources.page16
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ToolsToolStripMenuItem.Text = "Page"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrentURLToFavoritesTool, Me.CurrentURLToUnblockedSitesTool})
        Me.AddToolStripMenuItem.Image = My.Resources.add_24
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AddToolStripMenuItem.Text = "Add..."
        '
        'CurrentURLToFavoritesTool
        '
        Me.CurrentURLToFavoritesTool.Image = My.Resources.addfav
        Me.CurrentURLToFavoritesTool.Name = "CurrentURLToFavoritesTool"
        Me.CurrentURLToFavoritesTool.Size = New System.Drawing.Size(242, 22)
        Me.CurrentURLToFavoritesTool.Text = "Current URL To Favorites"
        '
        'CurrentURLToUnblockedSitesTool
        '
        Me.CurrentURLToUnblockedSitesTool.Name = "CurrentURLToUnblockedSitesTool"
        Me.CurrentURLToUnblockedSitesTool.Size = New System.Drawing.Size(242, 22)
        Me.CurrentURLToUnblockedSitesTool.Text = "Current URL To Unblocked Sites"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(179, 6)
        '
        'FeaturesTool
        '
        Me.FeaturesTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DownloadManagerTool, Me.HistoryTool, Me.FavoritesTool, Me.MusicLibraryTool})
        Me.FeaturesTool.Name = "FeaturesTool"
        Me.FeaturesTool.Size = New System.Drawing.Size(182, 22)
        Me.FeaturesTool.Text = "Features"
        '
        'DownloadManagerTool
        '
        Me.DownloadManagerTool.Image = My.Resources.Globe
        Me.DownloadManagerTool.Name = "DownloadManagerTool"
        Me.DownloadManagerTool.Size = New System.Drawing.Size(178, 22)
        Me.DownloadManagerTool.Text = "Download Manager"
        '
        'HistoryTool
        '
        Me.HistoryTool.Image = My.Resources.history
        Me.HistoryTool.Name = "HistoryTool"
        Me.HistoryTool.Size = New System.Drawing.Size(178, 22)
        Me.HistoryTool.Text = "History"
        '
        'FavoritesTool
        '
        Me.FavoritesTool.Image = My.Resources.Star2
        Me.FavoritesTool.Name = "FavoritesTool"
        Me.FavoritesTool.Size = New System.Drawing.Size(178, 22)
        Me.FavoritesTool.Text = "Favorites"
        '
        'MusicLibraryTool
        '
        Me.MusicLibraryTool.Image = My.Resources.music_icon
        Me.MusicLibraryTool.Name = "MusicLibraryTool"
        Me.MusicLibraryTool.Size = New System.Drawing.Size(178, 22)
        Me.MusicLibraryTool.Text = "Music Library"
        '
        'PopupBlockerToolStripMenuItem
        '
        Me.PopupBlockerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TempAllowPopupsTool, Me.ToolStripSeparator17, Me.PopupBlockerSettingsTool})
        Me.PopupBlockerToolStripMenuItem.Name = "PopupBlockerToolStripMenuItem"
        Me.PopupBlockerToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PopupBlockerToolStripMenuItem.Text = "Popup Blocker"
        '
        'TempAllowPopupsTool
        '
        Me.TempAllowPopupsTool.Image = My.Resources.popallowed
        Me.TempAllowPopupsTool.Name = "TempAllowPopupsTool"
        Me.TempAllowPopupsTool.Size = New System.Drawing.Size(214, 22)
        Me.TempAllowPopupsTool.Text = "Temporarily Allow Popups"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(211, 6)
        '
        'PopupBlockerSettingsTool
        '
        Me.PopupBlockerSettingsTool.Name = "PopupBlockerSettingsTool"
        Me.PopupBlockerSettingsTool.Size = New System.Drawing.Size(214, 22)
        Me.PopupBlockerSettingsTool.Text = "Popup Blocker Settings"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(179, 6)
        '
        'mnupageselectall
        '
        Me.mnupageselectall.Name = "mnupageselectall"
        Me.mnupageselectall.Size = New System.Drawing.Size(182, 22)
        Me.mnupageselectall.Text = "Select All"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(179, 6)
        '
        'SaveAsTool
        '
        Me.SaveAsTool.Image = My.Resources.saveas
        Me.SaveAsTool.Name = "SaveAsTool"
        Me.SaveAsTool.Size = New System.Drawing.Size(182, 22)
        Me.SaveAsTool.Text = "Save As..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(179, 6)
        '
        'ShowSourceTool
        '
        Me.ShowSourceTool.Image = My.Resources.DocExp
        Me.ShowSourceTool.Name = "ShowSourceTool"
        Me.ShowSourceTool.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ShowSourceTool.Size = New System.Drawing.Size(182, 22)
        Me.ShowSourceTool.Text = "Show Source"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(179, 6)
        '
        'FindTool
        '
        Me.FindTool.Image = My.Resources.it_search0
        Me.FindTool.Name = "FindTool"
        Me.FindTool.Size = New System.Drawing.Size(182, 22)
        Me.FindTool.Text = "Find On This Page..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(173, 6)
        '
        'MusicToolsTool
        '
        Me.MusicToolsTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResumeSongTool, Me.PauseSongTool, Me.StopSongTool, Me.ToolStripSeparator9, Me.NextSongTool, Me.PreviousSongTool})
        Me.MusicToolsTool.Image = My.Resources.music_icon
        Me.MusicToolsTool.Name = "MusicToolsTool"
        Me.MusicToolsTool.Size = New System.Drawing.Size(176, 22)
        Me.MusicToolsTool.Text = "Music Tools"
        '
        'ResumeSongTool
        '
        Me.ResumeSongTool.Enabled = False
        Me.ResumeSongTool.Name = "ResumeSongTool"
        Me.ResumeSongTool.Size = New System.Drawing.Size(149, 22)
        Me.ResumeSongTool.Text = "Resume Song"
        '
        'PauseSongTool
        '
        Me.PauseSongTool.Enabled = False
        Me.PauseSongTool.Name = "PauseSongTool"
        Me.PauseSongTool.Size = New System.Drawing.Size(149, 22)
        Me.PauseSongTool.Text = "Pause Song"
        '
        'StopSongTool
        '
        Me.StopSongTool.Enabled = False
        Me.StopSongTool.Name = "StopSongTool"
        Me.StopSongTool.Size = New System.Drawing.Size(149, 22)
        Me.StopSongTool.Text = "Stop Song"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(146, 6)
        '
        'NextSongTool
        '
        Me.NextSongTool.Enabled = False
        Me.NextSongTool.Name = "NextSongTool"
        Me.NextSongTool.Size = New System.Drawing.Size(149, 22)
        Me.NextSongTool.Text = "Next Song"
        '
        'PreviousSongTool
        '
        Me.PreviousSongTool.Enabled = False
        Me.PreviousSongTool.Name = "PreviousSongTool"
        Me.PreviousSongTool.Size = New System.Drawing.Size(149, 22)
        Me.PreviousSongTool.Text = "Previous Song"
        '
        'musicsep
        '
        Me.musicsep.Name = "musicsep"
        Me.musicsep.Size = New System.Drawing.Size(173, 6)
        '
        'mnuback
        '
        Me.mnuback.Enabled = False
        Me.mnuback.Image = My.Resources.Back
        Me.mnuback.Name = "mnuback"
        Me.mnuback.Size = New System.Drawing.Size(176, 22)
        Me.mnuback.Text = "Back"
        '
        'mnuforward
        '
        Me.mnuforward.Enabled = False
        Me.mnuforward.Image = My.Resources.Forward
        Me.mnuforward.Name = "mnuforward"
        Me.mnuforward.Size = New System.Drawing.Size(176, 22)
        Me.mnuforward.Text = "Forward"
        '
        'RefreshTool
        '
        Me.RefreshTool.Image = My.Resources.refresh16
        Me.RefreshTool.Name = "RefreshTool"
        Me.RefreshTool.Size = New System.Drawing.Size(176, 22)
        Me.RefreshTool.Text = "Refresh"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(173, 6)
        '
        'mnulink
        '
        Me.mnulink.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenNewTabTool, Me.ToolStripSeparator6, Me.OpenIE})
        Me.mnulink.Name = "mnulink"
        Me.mnulink.Size = New System.Drawing.Size(176, 22)
        Me.mnulink.Text = "Link"
        '
        'OpenNewTabTool
        '
        Me.OpenNewTabTool.Name = "OpenNewTabTool"
        Me.OpenNewTabTool.Size = New System.Drawing.Size(205, 22)
        Me.OpenNewTabTool.Text = "Open New Tab"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(202, 6)
        '
        'OpenIE
        '
        Me.OpenIE.Name = "OpenIE"
        Me.OpenIE.Size = New System.Drawing.Size(205, 22)
        Me.OpenIE.Text = "Open in Internet Explorer"
        '
        'CopyLinkLocationTool
        '
        Me.CopyLinkLocationTool.Name = "CopyLinkLocationTool"
        Me.CopyLinkLocationTool.Size = New System.Drawing.Size(176, 22)
        Me.CopyLinkLocationTool.Text = "Copy Link Location"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(173, 6)
        '
        'mnuimage
        '
        Me.mnuimage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuimgsaveastool, Me.ToolStripSeparator15, Me.mnuopennewtab, Me.mnuopenimagelinknewtab, Me.ToolStripSeparator8, Me.mnucopyimgtool})
        Me.mnuimage.Name = "mnuimage"
        Me.mnuimage.Size = New System.Drawing.Size(176, 22)
        Me.mnuimage.Text = "Image"
        '
        'mnuimgsaveastool
        '
        Me.mnuimgsaveastool.Name = "mnuimgsaveastool"
        Me.mnuimgsaveastool.Size = New System.Drawing.Size(227, 22)
        Me.mnuimgsaveastool.Text = "Save As..."
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(224, 6)
        '
        'mnuopennewtab
        '
        Me.mnuopennewtab.Name = "mnuopennewtab"
        Me.mnuopennewtab.Size = New System.Drawing.Size(227, 22)
        Me.mnuopennewtab.Text = "Open in New Tab"
        '
        'mnuopenimagelinknewtab
        '
        Me.mnuopenimagelinknewtab.Name = "mnuopenimagelinknewtab"
        Me.mnuopenimagelinknewtab.Size = New System.Drawing.Size(227, 22)
        Me.mnuopenimagelinknewtab.Text = "Open Image Link in New Tab"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(224, 6)
        '
        'mnucopyimgtool
        '
        Me.mnucopyimgtool.Name = "mnucopyimgtool"
        Me.mnucopyimgtool.Size = New System.Drawing.Size(227, 22)
        Me.mnucopyimgtool.Text = "Copy"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(173, 6)
        '
        'CutTool
        '
        Me.CutTool.Image = My.Resources.Cut
        Me.CutTool.Name = "CutTool"
        Me.CutTool.Size = New System.Drawing.Size(176, 22)
        Me.CutTool.Text = "Cut"
        '
        'CopyTool
        '
        Me.CopyTool.Image = My.Resources.Copy
        Me.CopyTool.Name = "CopyTool"
        Me.CopyTool.Size = New System.Drawing.Size(176, 22)
        Me.CopyTool.Text = "Copy"
        '
        'PasteTool
        '
        Me.PasteTool.Image = My.Resources.Paste
        Me.PasteTool.Name = "PasteTool"
        Me.PasteTool.Size = New System.Drawing.Size(176, 22)
        Me.PasteTool.Text = "Paste"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(173, 6)
        '
        'PagePropertiesTool
        '
        Me.PagePropertiesTool.Image = My.Resources.Properties
        Me.PagePropertiesTool.Name = "PagePropertiesTool"
        Me.PagePropertiesTool.Size = New System.Drawing.Size(176, 22)
        Me.PagePropertiesTool.Text = "Page Properties"
        '
        'mnuimagesaveas
        '
        Me.mnuimagesaveas.Image = My.Resources.saveas
        Me.mnuimagesaveas.Name = "mnuimagesaveas"
        Me.mnuimagesaveas.Size = New System.Drawing.Size(230, 22)
        Me.mnuimagesaveas.Text = "Save As..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(227, 6)
        '
        'ViewInNewTabTool
        '
        Me.ViewInNewTabTool.Name = "ViewInNewTabTool"
        Me.ViewInNewTabTool.Size = New System.Drawing.Size(230, 22)
        Me.ViewInNewTabTool.Text = "View in New Tab"
        '
        'OpenLinkNewTabTool
        '
        Me.OpenLinkNewTabTool.Name = "OpenLinkNewTabTool"
        Me.OpenLinkNewTabTool.Size = New System.Drawing.Size(230, 22)
        Me.OpenLinkNewTabTool.Text = "Open  Image Link in New Tab"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(227, 6)
        '
        'mnuimagecopy
        '
        Me.mnuimagecopy.Name = "mnuimagecopy"
        Me.mnuimagecopy.Size = New System.Drawing.Size(230, 22)
        Me.mnuimagecopy.Text = "Copy"
        '
        'PopupCM
        '
        Me.PopupCM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TurnOffPopupBlockerTool, Me.ToolStripSeparator14, Me.TemporarilyAllowPopupsFromThisSiteTool, Me.AddSiteToUnblockedSites})
        Me.PopupCM.Name = "PopupCM"
        Me.PopupCM.Size = New System.Drawing.Size(293, 76)
        '
        'TurnOffPopupBlockerTool
        '
        Me.TurnOffPopupBlockerTool.Name = "TurnOffPopupBlockerTool"
        Me.TurnOffPopupBlockerTool.Size = New System.Drawing.Size(292, 22)
        Me.TurnOffPopupBlockerTool.Text = "Turn off popup blocker"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(289, 6)
        '
        'TemporarilyAllowPopupsFromThisSiteTool
        '
        Me.TemporarilyAllowPopupsFromThisSiteTool.Name = "TemporarilyAllowPopupsFromThisSiteTool"
        Me.TemporarilyAllowPopupsFromThisSiteTool.Size = New System.Drawing.Size(292, 22)
        Me.TemporarilyAllowPopupsFromThisSiteTool.Text = "Temporarily Allow Popups From This Site"
        '
        'AddSiteToUnblockedSites
        '
        Me.AddSiteToUnblockedSites.Name = "AddSiteToUnblockedSites"
        Me.AddSiteToUnblockedSites.Size = New System.Drawing.Size(292, 22)
        Me.AddSiteToUnblockedSites.Text = "Add Site To Unblocked Sites List"
        '
        'dropdownlist
        '
        Me.dropdownlist.Name = "Dropdownlist"
        Me.dropdownlist.Size = New System.Drawing.Size(61, 4)
        '
        'wb
        '
        Me.wb.ContextMenuStrip = Me.MainCM
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.IsWebBrowserContextMenuEnabled = False
        Me.wb.Location = New System.Drawing.Point(0, 21)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.ScriptErrorsSuppressed = True
        Me.wb.Size = New System.Drawing.Size(813, 469)
        Me.wb.TabIndex = 2
        '
        'InfoBar
        '
        Me.InfoBar.BackColor = System.Drawing.SystemColors.Info
        Me.InfoBar.ContextMenuStrip = Me.PopupCM
        Me.InfoBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoBar.Location = New System.Drawing.Point(0, 0)
        Me.InfoBar.Name = "InfoBar"
        Me.InfoBar.PlaySound = False
        Me.InfoBar.Size = New System.Drawing.Size(813, 21)
        Me.InfoBar.TabIndex = 1
        Me.InfoBar.Visible = False
        '
        'frminvbrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 490)
        Me.Controls.Add(Me.wb)
        Me.Controls.Add(Me.InfoBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frminvbrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MainCM.ResumeLayout(False)
        Me.PopupCM.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainCM As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentURLToFavoritesTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentURLToUnblockedSitesTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FeaturesTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadManagerTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FavoritesTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MusicLibraryTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupBlockerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TempAllowPopupsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MusicToolsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResumeSongTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PauseSongTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopSongTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NextSongTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviousSongTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents musicsep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuback As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuforward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnulink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenNewTabTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PagePropertiesTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuimage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuimagesaveas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewInNewTabTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuimagecopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowSourceTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnupageselectall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InfoBar As SolroRex.InfoBar
    Friend WithEvents PopupCM As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TurnOffPopupBlockerTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TemporarilyAllowPopupsFromThisSiteTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSiteToUnblockedSites As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents wb As SolroRex.InvBrowser
    Friend WithEvents dropdownlist As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenLinkNewTabTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyLinkLocationTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenIE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuimgsaveastool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuopennewtab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuopenimagelinknewtab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnucopyimgtool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopupBlockerSettingsTool As System.Windows.Forms.ToolStripMenuItem

End Class
