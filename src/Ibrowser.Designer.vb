<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ibrowser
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tc = New WinUI.Controls.TabControl
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me.TravelButtons = New WinUI.Controls.ToolStripTravelButton
        Me.cburl = New System.Windows.Forms.ToolStripComboBox
        Me.Toolbar2 = New System.Windows.Forms.ToolStrip
        Me.toolsmenu = New System.Windows.Forms.ToolStripDropDownButton
        Me.AdditionalSettingsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.HomepageSettingsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomizationTool = New System.Windows.Forms.ToolStripMenuItem
        Me.QuickLinksTool = New System.Windows.Forms.ToolStripMenuItem
        Me.FormsInfoTool = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckFavsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadManagerTool = New System.Windows.Forms.ToolStripMenuItem
        Me.YoutubeTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowTagsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutTool = New System.Windows.Forms.ToolStripMenuItem
        Me.CreditsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ShortcutsTool = New System.Windows.Forms.ToolStripMenuItem
        Me.musicmenu = New System.Windows.Forms.ToolStripDropDownButton
        Me.MusicLibraryTool = New System.Windows.Forms.ToolStripMenuItem
        Me.MiniPlayerTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.StartAutoSavedPlaylist = New System.Windows.Forms.ToolStripMenuItem
        Me.ShuffleAndStartAutoSavedPlaylistTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.NextSongTool = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviousSongTool = New System.Windows.Forms.ToolStripMenuItem
        Me.btnaddfav = New System.Windows.Forms.ToolStripButton
        Me.btnfavs = New System.Windows.Forms.ToolStripButton
        Me.HistoryTool = New System.Windows.Forms.ToolStripButton
        Me.cbaddress = New System.Windows.Forms.ToolStripComboBox
        Me.cbitems = New System.Windows.Forms.ToolStripComboBox
        Me.Toolbar3 = New System.Windows.Forms.ToolStrip
        Me.ZoomTool = New System.Windows.Forms.ToolStripButton
        Me.DrawTool = New System.Windows.Forms.ToolStripButton
        Me.CurrentTool = New System.Windows.Forms.ToolStripButton
        Me.Status = New System.Windows.Forms.StatusStrip
        Me.slbstatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblElement = New System.Windows.Forms.ToolStripStatusLabel
        Me.progbar = New System.Windows.Forms.ToolStripProgressBar
        Me.mediaplayer = New AxWMPLib.AxWindowsMediaPlayer
        Me.favspanel = New System.Windows.Forms.Panel
        Me.lbfavs = New System.Windows.Forms.ListBox
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tc.Name = "tc"
        '
        'Toolbar1
        '
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TravelButtons, Me.cburl})
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(1024, 28)
        Me.TravelButtons.Name = "TravelButtons"
        Me.cburl.Name = "cburl"
        Me.cburl.Size = New System.Drawing.Size(700, 23)
        Me.cburl.ToolTipText = "Address"
        '
        'Toolbar2
        '
        Me.Toolbar2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolsmenu, Me.musicmenu, Me.btnaddfav, Me.btnfavs, Me.HistoryTool, Me.cbaddress, Me.cbitems})
        Me.Toolbar2.Name = "Toolbar2"
        Me.Toolbar2.Size = New System.Drawing.Size(1024, 25)
        Me.toolsmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdditionalSettingsTool, Me.HomepageSettingsTool, Me.CustomizationTool, Me.QuickLinksTool, Me.FormsInfoTool, Me.CheckFavsTool, Me.DownloadManagerTool, Me.YoutubeTool, Me.ShowTagsTool, Me.ToolStripSeparator1, Me.AboutTool, Me.CreditsTool, Me.HelpTool, Me.ShortcutsTool})
        Me.toolsmenu.Name = "toolsmenu"
        Me.toolsmenu.Text = "Tools"
        Me.AdditionalSettingsTool.Text = "Additional Settings"
        Me.HomepageSettingsTool.Text = "Home Page Settings"
        Me.CustomizationTool.Text = "Customization"
        Me.QuickLinksTool.Text = "QuickLinks"
        Me.FormsInfoTool.Text = "Forms Info"
        Me.CheckFavsTool.Text = "Check Favorites"
        Me.DownloadManagerTool.Text = "Download Manager"
        Me.YoutubeTool.Text = "YouTube"
        Me.ShowTagsTool.CheckOnClick = True
        Me.ShowTagsTool.Text = "Show Tags"
        Me.AboutTool.Text = "About"
        Me.CreditsTool.Text = "Credits"
        Me.HelpTool.Text = "Help"
        Me.ShortcutsTool.Text = "Shortcuts"
        Me.musicmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MusicLibraryTool, Me.MiniPlayerTool, Me.ToolStripSeparator2, Me.StartAutoSavedPlaylist, Me.ShuffleAndStartAutoSavedPlaylistTool, Me.ToolStripSeparator3, Me.NextSongTool, Me.PreviousSongTool})
        Me.musicmenu.Name = "musicmenu"
        Me.musicmenu.Text = "Music"
        Me.MusicLibraryTool.Text = "Music Library"
        Me.MiniPlayerTool.Text = "Mini Player"
        Me.StartAutoSavedPlaylist.Enabled = False
        Me.StartAutoSavedPlaylist.Text = "Start Saved Playlist"
        Me.ShuffleAndStartAutoSavedPlaylistTool.Enabled = False
        Me.ShuffleAndStartAutoSavedPlaylistTool.Text = "Shuffle And Start Saved Playlist"
        Me.NextSongTool.Enabled = False
        Me.NextSongTool.Text = "Next Song"
        Me.PreviousSongTool.Enabled = False
        Me.PreviousSongTool.Text = "Previous Song"
        Me.btnaddfav.Name = "btnaddfav"
        Me.btnaddfav.Text = "Add Favorite"
        Me.btnfavs.Name = "btnfavs"
        Me.btnfavs.Text = "Favorites"
        Me.HistoryTool.Name = "HistoryTool"
        Me.HistoryTool.Text = "History"
        Me.cbaddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbaddress.Name = "cbaddress"
        Me.cbaddress.ToolTipText = "QuickLinks"
        Me.cbitems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbitems.Name = "cbitems"
        Me.cbitems.ToolTipText = "Forms Info: the chosen entry is copied, ready to paste into a page's form"
        '
        'Toolbar3
        '
        Me.Toolbar3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomTool, Me.DrawTool, Me.CurrentTool})
        Me.Toolbar3.Name = "Toolbar3"
        Me.Toolbar3.Size = New System.Drawing.Size(1024, 25)
        Me.ZoomTool.Text = "Zoom"
        Me.DrawTool.Text = "Draw"
        Me.CurrentTool.Text = "Current"
        '
        'Status
        '
        Me.Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.slbstatus, Me.lblElement, Me.progbar})
        Me.Status.Name = "Status"
        Me.slbstatus.Name = "slbstatus"
        Me.slbstatus.Spring = True
        Me.slbstatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblElement.Name = "lblElement"
        Me.progbar.Name = "progbar"
        Me.progbar.Visible = False
        '
        'mediaplayer
        '
        Me.mediaplayer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.mediaplayer.Name = "mediaplayer"
        Me.mediaplayer.Size = New System.Drawing.Size(1024, 24)
        '
        'favspanel
        '
        Me.favspanel.Controls.Add(Me.lbfavs)
        Me.favspanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.favspanel.Name = "favspanel"
        Me.favspanel.Size = New System.Drawing.Size(220, 500)
        Me.favspanel.Visible = False
        Me.lbfavs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbfavs.Name = "lbfavs"
        '
        'Ibrowser
        '
        Me.ClientSize = New System.Drawing.Size(1024, 740)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.favspanel)
        Me.Controls.Add(Me.mediaplayer)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Toolbar3)
        Me.Controls.Add(Me.Toolbar2)
        Me.Controls.Add(Me.Toolbar1)
        Me.KeyPreview = True
        Me.Name = "Ibrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SolroRex"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tc As WinUI.Controls.TabControl
    Friend WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TravelButtons As WinUI.Controls.ToolStripTravelButton
    Friend WithEvents cburl As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Toolbar2 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolsmenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AdditionalSettingsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomepageSettingsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomizationTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickLinksTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormsInfoTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckFavsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadManagerTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YoutubeTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowTagsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortcutsTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents musicmenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MusicLibraryTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiniPlayerTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartAutoSavedPlaylist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShuffleAndStartAutoSavedPlaylistTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NextSongTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviousSongTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnaddfav As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnfavs As System.Windows.Forms.ToolStripButton
    Friend WithEvents HistoryTool As System.Windows.Forms.ToolStripButton
    Friend WithEvents cbaddress As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cbitems As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Toolbar3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ZoomTool As System.Windows.Forms.ToolStripButton
    Friend WithEvents DrawTool As System.Windows.Forms.ToolStripButton
    Friend WithEvents CurrentTool As System.Windows.Forms.ToolStripButton
    Friend WithEvents Status As System.Windows.Forms.StatusStrip
    Friend WithEvents slbstatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblElement As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents progbar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents mediaplayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents favspanel As System.Windows.Forms.Panel
    Friend WithEvents lbfavs As System.Windows.Forms.ListBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
