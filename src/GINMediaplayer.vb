' Lists the .mp3 and .wma files found under a saved music location in a tree view and plays them
' through the media player on the ibrowser form. On load, GetFiles walks the location, ProcessSong
' adds one node per song with its full path in Tag, and the tree's order becomes the player's
' playlist. The buttons drive the player's controls, and shuffle reorders the nodes before
' rebuilding the playlist. After each song change the song label is refreshed from the player's
' current media.
Imports WMPLib

Public Class GINMediaplayer
    ''' <summary>
    ''' Takes a single file or a whole folder; a path that is neither adds nothing.
    ''' </summary>
    Sub GetFiles(ByVal path As String)
        If (IO.File.Exists(path)) Then
            ProcessSong(path)
        ElseIf (IO.Directory.Exists(path)) Then
            ProcessDirectory(path)
        End If
    End Sub
    ''' <summary>
    ''' Walks depth first: this folder's files are added before any subfolder is searched, so the
    ''' tree keeps that order.
    ''' </summary>
    Sub ProcessDirectory(ByVal targetDirectory As String)

        Dim fileEntries As String() = IO.Directory.GetFiles(targetDirectory)
        For Each fileName As String In fileEntries
            ProcessSong(fileName)
        Next
        Dim subdirectoryEntries As String() = IO.Directory.GetDirectories(targetDirectory)
        For Each subdirectory As String In subdirectoryEntries
            ProcessDirectory(subdirectory)
        Next
    End Sub
    Sub ProcessSong(ByVal song As String)
        Dim tn As New TreeNode
        ' The node shows only the text after the last backslash, e.g. "C:\Music\a.mp3" shows
        ' "a.mp3", while Tag keeps the full path for playback.
        tn.Text = song.Substring(song.LastIndexOf("\") + 1)
        tn.Tag = song
        Try
            ' ".mp3" and ".wma" endings match in any case.
            If song.ToLower.EndsWith(".mp3") Then
                If tvsongs.Nodes.Contains(tn) = False Then tvsongs.Nodes.Add(tn)
            ElseIf song.ToLower.EndsWith(".wma") Then
                If tvsongs.Nodes.Contains(tn) = False Then tvsongs.Nodes.Add(tn)
            End If
        Catch ex As Exception

        End Try


    End Sub


    Private Sub GINMediaplayer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first true colour setting, checked red, blue, then green, picks the icon; with none
        ' set the default icon is used.
        If My.Settings.ZalsaTroRed = True Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If
        GetFiles(My.Settings.MusicLocation)
        ' Items are appended in tree order, so the playlist plays songs in the order the scan
        ' found them.
        Dim pl As IWMPPlaylist = ibrowser.mediaplayer.newPlaylist("ZalsaTro Songs", "")

        For Each sng As TreeNode In tvsongs.Nodes
            pl.appendItem(ibrowser.mediaplayer.newMedia(sng.Tag.ToString))
        Next
        ' The songs become the player's list unless it already has media loaded.
        If ibrowser.mediaplayer.currentMedia Is Nothing Then ibrowser.mediaplayer.currentPlaylist = pl

        ' Shows file name and duration, e.g. "C:\Music\a.mp3" becomes "a.mp3 - " followed by its
        ' durationString; with no media loaded it stays empty.
        If ibrowser.mediaplayer.currentMedia IsNot Nothing Then txtsong.Text = ibrowser.mediaplayer.currentMedia.sourceURL.Substring(ibrowser.mediaplayer.currentMedia.sourceURL.LastIndexOf("\") + 1) & " - " & ibrowser.mediaplayer.currentMedia.durationString

    End Sub

    ''' <summary>
    ''' Brings back the ibrowser form when this window closes.
    ''' </summary>
    Private Sub GINMediaplayer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ibrowser.Show()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        ' Settings are saved before End, because End stops the whole program at once.
        My.Settings.Save()
        End
    End Sub

    Private Sub tvsongs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvsongs.DoubleClick
        ' Rejects a double-click with no selected song before the player's URL is touched.
        If tvsongs.SelectedNode Is Nothing OrElse tvsongs.SelectedNode.Text = "" Then MsgBox("Make sure you selected a song.") : Exit Sub
        ' Setting URL replaces whatever the player held, including the playlist, with this one
        ' song.
        ibrowser.mediaplayer.URL = tvsongs.SelectedNode.Tag.ToString
        ibrowser.mediaplayer.Ctlcontrols.play()
        txtsong.Text = ibrowser.mediaplayer.currentMedia.sourceURL.Substring(ibrowser.mediaplayer.currentMedia.sourceURL.LastIndexOf("\") + 1) & " - " & ibrowser.mediaplayer.currentMedia.durationString
    End Sub

    Private Sub btnff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnff.Click
        ibrowser.mediaplayer.Ctlcontrols.fastForward()

    End Sub

    Private Sub btnprevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprevious.Click
        ' The label is updated only when the player still has media after the move.
        ibrowser.mediaplayer.Ctlcontrols.previous()
        If ibrowser.mediaplayer.currentMedia IsNot Nothing Then txtsong.Text = ibrowser.mediaplayer.currentMedia.sourceURL.Substring(ibrowser.mediaplayer.currentMedia.sourceURL.LastIndexOf("\") + 1) & " - " & ibrowser.mediaplayer.currentMedia.durationString
    End Sub

    Private Sub btnnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnext.Click
        ibrowser.mediaplayer.Ctlcontrols.next()
        If ibrowser.mediaplayer.currentMedia IsNot Nothing Then txtsong.Text = ibrowser.mediaplayer.currentMedia.sourceURL.Substring(ibrowser.mediaplayer.currentMedia.sourceURL.LastIndexOf("\") + 1) & " - " & ibrowser.mediaplayer.currentMedia.durationString
    End Sub

    Private Sub btnresume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnresume.Click
        ibrowser.mediaplayer.Ctlcontrols.play()
    End Sub

    Private Sub btnpause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpause.Click
        ibrowser.mediaplayer.Ctlcontrols.pause()
    End Sub

    Private Sub btnstop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnstop.Click
        ibrowser.mediaplayer.Ctlcontrols.stop()
    End Sub

    Private Sub btnplaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnplaylist.Click
        ' Builds a fresh playlist from the tree's current order, so a shuffle done just before is
        ' reflected.
        Dim pl As IWMPPlaylist = ibrowser.mediaplayer.newPlaylist("ZalsaTro Songs", "")
        ibrowser.mediaplayer.currentPlaylist = pl
        For Each sng As TreeNode In tvsongs.Nodes
            pl.appendItem(ibrowser.mediaplayer.newMedia(sng.Tag.ToString))
        Next
        ibrowser.mediaplayer.currentPlaylist = pl
        ibrowser.mediaplayer.Ctlcontrols.play()
        ' The next and previous tools are enabled only for more than two songs, e.g. three songs
        ' enables them and two disables them.
        If tvsongs.Nodes.Count > 2 Then
            ibrowser.NextSongTool.Enabled = True
            ibrowser.PreviousSongTool.Enabled = True
        Else
            ibrowser.NextSongTool.Enabled = False
            ibrowser.PreviousSongTool.Enabled = False
        End If
    End Sub

    Private Sub btnshufflendplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshufflendplay.Click
        Dim randgen As New Random()
        Me.tvsongs.BeginUpdate()
        ' The nodes are copied out and the tree cleared first, since a node cannot be added while
        ' it still belongs to the tree.
        Dim tempList As New ArrayList(Me.tvsongs.Nodes)
        Me.tvsongs.Nodes.Clear()
        While (tempList.Count > 0)
            ' Next's upper bound is exclusive, so with three nodes left the index is 0, 1 or 2;
            ' each node is moved exactly once.
            Dim indexToMove As Integer = randgen.Next(0, tempList.Count)
            Me.tvsongs.Nodes.Add(tempList.Item(indexToMove))
            tempList.RemoveAt(indexToMove)
        End While
        Me.tvsongs.EndUpdate()
        If tvsongs.Nodes.Count > 2 Then
            ibrowser.NextSongTool.Enabled = True
            ibrowser.PreviousSongTool.Enabled = True
        Else
            ibrowser.NextSongTool.Enabled = False
            ibrowser.PreviousSongTool.Enabled = False
        End If
        ' Reuses the playlist handler to rebuild the playlist in the shuffled order and start
        ' playing.
        btnplaylist_Click(sender, e)
    End Sub

End Class
