<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GINMediaplayer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GINMediaplayer))
        Me.btnresume = New System.Windows.Forms.Button
        Me.btnpause = New System.Windows.Forms.Button
        Me.btnstop = New System.Windows.Forms.Button
        Me.btnff = New System.Windows.Forms.Button
        Me.btnnext = New System.Windows.Forms.Button
        Me.btnprevious = New System.Windows.Forms.Button
        Me.btnexit = New System.Windows.Forms.Button
        Me.txtsong = New System.Windows.Forms.TextBox
        Me.btnplaylist = New System.Windows.Forms.Button
        Me.btnshufflendplay = New System.Windows.Forms.Button
        Me.tvsongs = New System.Windows.Forms.TreeView
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'btnresume
        '
        Me.btnresume.Location = New System.Drawing.Point(21, 12)
        Me.btnresume.Name = "btnresume"
        Me.btnresume.Size = New System.Drawing.Size(75, 37)
        Me.btnresume.TabIndex = 1
        Me.btnresume.Text = "Resume Song"
        Me.btnresume.UseVisualStyleBackColor = True
        '
        'btnpause
        '
        Me.btnpause.Location = New System.Drawing.Point(21, 74)
        Me.btnpause.Name = "btnpause"
        Me.btnpause.Size = New System.Drawing.Size(75, 36)
        Me.btnpause.TabIndex = 2
        Me.btnpause.Text = "Pause Song"
        Me.btnpause.UseVisualStyleBackColor = True
        '
        'btnstop
        '
        Me.btnstop.Location = New System.Drawing.Point(21, 133)
        Me.btnstop.Name = "btnstop"
        Me.btnstop.Size = New System.Drawing.Size(75, 39)
        Me.btnstop.TabIndex = 3
        Me.btnstop.Text = "Stop Song"
        Me.btnstop.UseVisualStyleBackColor = True
        '
        'btnff
        '
        Me.btnff.Location = New System.Drawing.Point(452, 12)
        Me.btnff.Name = "btnff"
        Me.btnff.Size = New System.Drawing.Size(75, 37)
        Me.btnff.TabIndex = 4
        Me.btnff.Text = "FF Song"
        Me.btnff.UseVisualStyleBackColor = True
        '
        'btnnext
        '
        Me.btnnext.Location = New System.Drawing.Point(452, 74)
        Me.btnnext.Name = "btnnext"
        Me.btnnext.Size = New System.Drawing.Size(75, 36)
        Me.btnnext.TabIndex = 6
        Me.btnnext.Text = "Next Song"
        Me.btnnext.UseVisualStyleBackColor = True
        '
        'btnprevious
        '
        Me.btnprevious.Location = New System.Drawing.Point(452, 133)
        Me.btnprevious.Name = "btnprevious"
        Me.btnprevious.Size = New System.Drawing.Size(75, 39)
        Me.btnprevious.TabIndex = 7
        Me.btnprevious.Text = "Previous Song"
        Me.btnprevious.UseVisualStyleBackColor = True
        '
        'btnexit
        '
        Me.btnexit.Location = New System.Drawing.Point(452, 190)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(75, 39)
        Me.btnexit.TabIndex = 8
        Me.btnexit.Text = "Exit ZalsaTro"
        Me.btnexit.UseVisualStyleBackColor = True
        '
        'txtsong
        '
        Me.txtsong.Location = New System.Drawing.Point(21, 245)
        Me.txtsong.Name = "txtsong"
        Me.txtsong.ReadOnly = True
        Me.txtsong.Size = New System.Drawing.Size(506, 20)
        Me.txtsong.TabIndex = 10
        '
        'btnplaylist
        '
        Me.btnplaylist.Location = New System.Drawing.Point(120, 190)
        Me.btnplaylist.Name = "btnplaylist"
        Me.btnplaylist.Size = New System.Drawing.Size(310, 39)
        Me.btnplaylist.TabIndex = 11
        Me.btnplaylist.Text = "Start Playlist"
        Me.btnplaylist.UseVisualStyleBackColor = True
        '
        'btnshufflendplay
        '
        Me.btnshufflendplay.Location = New System.Drawing.Point(21, 190)
        Me.btnshufflendplay.Name = "btnshufflendplay"
        Me.btnshufflendplay.Size = New System.Drawing.Size(75, 39)
        Me.btnshufflendplay.TabIndex = 12
        Me.btnshufflendplay.Text = "Shuffle And Start Playlist"
        Me.btnshufflendplay.UseVisualStyleBackColor = True
        '
        'tvsongs
        '
        Me.tvsongs.ImageIndex = 0
        Me.tvsongs.ImageList = Me.ImageList
        Me.tvsongs.Location = New System.Drawing.Point(120, 12)
        Me.tvsongs.Name = "tvsongs"
        Me.tvsongs.SelectedImageIndex = 0
        Me.tvsongs.ShowLines = False
        Me.tvsongs.ShowPlusMinus = False
        Me.tvsongs.ShowRootLines = False
        Me.tvsongs.Size = New System.Drawing.Size(310, 160)
        Me.tvsongs.TabIndex = 13
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "AudioFile.ico")
        '
        'GINMediaplayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 274)
        Me.Controls.Add(Me.tvsongs)
        Me.Controls.Add(Me.btnshufflendplay)
        Me.Controls.Add(Me.btnplaylist)
        Me.Controls.Add(Me.txtsong)
        Me.Controls.Add(Me.btnexit)
        Me.Controls.Add(Me.btnprevious)
        Me.Controls.Add(Me.btnnext)
        Me.Controls.Add(Me.btnff)
        Me.Controls.Add(Me.btnstop)
        Me.Controls.Add(Me.btnpause)
        Me.Controls.Add(Me.btnresume)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "GINMediaplayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalsaTro Media Player"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnresume As System.Windows.Forms.Button
    Friend WithEvents btnpause As System.Windows.Forms.Button
    Friend WithEvents btnstop As System.Windows.Forms.Button
    Friend WithEvents btnff As System.Windows.Forms.Button
    Friend WithEvents btnnext As System.Windows.Forms.Button
    Friend WithEvents btnprevious As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents txtsong As System.Windows.Forms.TextBox
    Friend WithEvents btnplaylist As System.Windows.Forms.Button
    Friend WithEvents btnshufflendplay As System.Windows.Forms.Button
    Friend WithEvents tvsongs As System.Windows.Forms.TreeView
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
End Class
