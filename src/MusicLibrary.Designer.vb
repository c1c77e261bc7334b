<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MusicLibrary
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MusicLibrary))
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me.MainMenu = New System.Windows.Forms.ToolStripDropDownButton
        Me.StartPlaylistTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ShufflePlaylistTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AddAllSongsToPlaylistTool = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveAllSongsFromPlaylistTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.txtlocation = New System.Windows.Forms.ToolStripTextBox
        Me.btnbrowse = New System.Windows.Forms.ToolStripButton
        Me.SongsCM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PlaySongTool = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.tvsongs = New System.Windows.Forms.TreeView
        Me.tvplaylist = New System.Windows.Forms.TreeView
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.Toolbar1.SuspendLayout()
        Me.SongsCM.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.BackgroundImage = My.Resources.Resources.MNUSILVER
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenu, Me.ToolStripSeparator1, Me.txtlocation, Me.btnbrowse})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Toolbar1.Size = New System.Drawing.Size(657, 25)
        Me.Toolbar1.TabIndex = 0
        Me.Toolbar1.Text = "Toolbar"
        '
        'MainMenu
        '
        Me.MainMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MainMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartPlaylistTool, Me.ShufflePlaylistTool, Me.ToolStripSeparator2, Me.AddAllSongsToPlaylistTool, Me.RemoveAllSongsFromPlaylistTool})
        Me.MainMenu.Image = CType(resources.GetObject("MainMenu.Image"), System.Drawing.Image)
        Me.MainMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(51, 22)
        Me.MainMenu.Text = "Menu"
        '
        'StartPlaylistTool
        '
        Me.StartPlaylistTool.Enabled = False
        Me.StartPlaylistTool.Name = "StartPlaylistTool"
        Me.StartPlaylistTool.Size = New System.Drawing.Size(240, 22)
        Me.StartPlaylistTool.Text = "Start Playlist"
        '
        'ShufflePlaylistTool
        '
        Me.ShufflePlaylistTool.Enabled = False
        Me.ShufflePlaylistTool.Name = "ShufflePlaylistTool"
        Me.ShufflePlaylistTool.Size = New System.Drawing.Size(240, 22)
        Me.ShufflePlaylistTool.Text = "Shuffle Playlist"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(237, 6)
        '
        'AddAllSongsToPlaylistTool
        '
        Me.AddAllSongsToPlaylistTool.Enabled = False
        Me.AddAllSongsToPlaylistTool.Name = "AddAllSongsToPlaylistTool"
        Me.AddAllSongsToPlaylistTool.Size = New System.Drawing.Size(240, 22)
        Me.AddAllSongsToPlaylistTool.Text = "Add All Songs To Playlist"
        '
        'RemoveAllSongsFromPlaylistTool
        '
        Me.RemoveAllSongsFromPlaylistTool.Enabled = False
        Me.RemoveAllSongsFromPlaylistTool.Name = "RemoveAllSongsFromPlaylistTool"
        Me.RemoveAllSongsFromPlaylistTool.Size = New System.Drawing.Size(240, 22)
        Me.RemoveAllSongsFromPlaylistTool.Text = "Remove All Songs From Playlist"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'txtlocation
        '
        Me.txtlocation.Name = "txtlocation"
        Me.txtlocation.Size = New System.Drawing.Size(430, 25)
        '
        'btnbrowse
        '
        Me.btnbrowse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnbrowse.Image = CType(resources.GetObject("btnbrowse.Image"), System.Drawing.Image)
        Me.btnbrowse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnbrowse.Name = "btnbrowse"
        Me.btnbrowse.Size = New System.Drawing.Size(58, 22)
        Me.btnbrowse.Text = "Browse..."
        '
        'SongsCM
        '
        Me.SongsCM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlaySongTool})
        Me.SongsCM.Name = "SongsCM"
        Me.SongsCM.Size = New System.Drawing.Size(127, 26)
        '
        'PlaySongTool
        '
        Me.PlaySongTool.Enabled = False
        Me.PlaySongTool.Name = "PlaySongTool"
        Me.PlaySongTool.Size = New System.Drawing.Size(126, 22)
        Me.PlaySongTool.Text = "Play Song"
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "AudioFile.png")
        '
        'tvsongs
        '
        Me.tvsongs.ContextMenuStrip = Me.SongsCM
        Me.tvsongs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvsongs.ImageIndex = 0
        Me.tvsongs.ImageList = Me.ImageList
        Me.tvsongs.Location = New System.Drawing.Point(0, 0)
        Me.tvsongs.Name = "tvsongs"
        Me.tvsongs.SelectedImageIndex = 0
        Me.tvsongs.ShowLines = False
        Me.tvsongs.ShowPlusMinus = False
        Me.tvsongs.ShowRootLines = False
        Me.tvsongs.Size = New System.Drawing.Size(310, 526)
        Me.tvsongs.TabIndex = 1
        '
        'tvplaylist
        '
        Me.tvplaylist.AllowDrop = True
        Me.tvplaylist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvplaylist.ImageIndex = 0
        Me.tvplaylist.ImageList = Me.ImageList
        Me.tvplaylist.Location = New System.Drawing.Point(0, 0)
        Me.tvplaylist.Name = "tvplaylist"
        Me.tvplaylist.SelectedImageIndex = 0
        Me.tvplaylist.ShowLines = False
        Me.tvplaylist.ShowPlusMinus = False
        Me.tvplaylist.ShowRootLines = False
        Me.tvplaylist.Size = New System.Drawing.Size(343, 526)
        Me.tvplaylist.TabIndex = 2
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvsongs)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tvplaylist)
        Me.SplitContainer1.Size = New System.Drawing.Size(657, 526)
        Me.SplitContainer1.SplitterDistance = 310
        Me.SplitContainer1.TabIndex = 3
        '
        'OFD
        '
        Me.OFD.DefaultExt = "xml"
        Me.OFD.Filter = "XML File (*.xml)|*.xml"
        Me.OFD.RestoreDirectory = True
        Me.OFD.Title = "Select the ZalsaTroPlaylist.xml file"
        '
        'MusicLibrary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(657, 551)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Toolbar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MusicLibrary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Music Library"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.SongsCM.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MainMenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtlocation As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnbrowse As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents StartPlaylistTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShufflePlaylistTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SongsCM As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PlaySongTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents tvsongs As System.Windows.Forms.TreeView
    Friend WithEvents tvplaylist As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddAllSongsToPlaylistTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RemoveAllSongsFromPlaylistTool As System.Windows.Forms.ToolStripMenuItem
End Class
