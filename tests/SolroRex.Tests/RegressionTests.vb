''' <summary>
''' Results that once came out wrong: each test fails if the fault comes back.
''' </summary>
Public Class RegressionTests
    <Fact>
    Public Sub EachThemeButtonSetsOnlyItsOwnFlag()
        Ui.Run(Sub()
                   Main.CustomizationTool.PerformClick()
                   Dim custom = Program.MyProject.Forms.Customization
                   ' flags reads the three settings afresh on each call, in red, blue, green
                   ' order, so each result is the state after one click.
                   Dim flags = Function() {Program.Settings.ZalsaTroRed, Program.Settings.ZalsaTroBlue, Program.Settings.ZalsaTroGreen}
                   custom.btnblue.PerformClick()
                   ' Each colour button sets its own flag and clears the other two.
                   Assert.Equal({False, True, False}, flags())
                   custom.btnred.PerformClick()
                   Assert.Equal({True, False, False}, flags())
                   custom.btngreen.PerformClick()
                   Assert.Equal({False, False, True}, flags())
                   ' The combined button clears all three flags and announces itself in a message
                   ' box, which Ui's timer answers and records.
                   custom.btnbluered.PerformClick()
                   Assert.Equal({False, False, False}, flags())
                   Assert.Contains("ZalsaTro is now bluered!", Ui.Messages)
                   custom.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AnsweringNoToTheMultiDownloadPromptLeavesTheFirstBarAlone()
        Ui.Run(Sub()
                   Dim folder = Given.Folder
                   Dim multi = Program.MyProject.Forms.DLMulti
                   multi.Show()
                   multi.txtsaveto.Text = folder
                   ' Only the second link is filled in and listed; the server answers it with the
                   ' six bytes "second".
                   multi.tblink2.Text = Site.Serve("/second.bin", "second")
                   multi.lbdownloads.Items.Add(multi.tblink2.Text)
                   multi.lbdownloads.SelectedIndex = 0
                   Ui.Answer = DialogResult.No
                   multi.btndownloads.PerformClick()
                   ' The download runs while the window thread keeps handling messages. The test
                   ' therefore pumps until one message box has been answered, then expects the
                   ' second bar full and the first untouched at 0.
                   Ui.WaitFor(Function() Ui.Messages.Count = 1)
                   Assert.Equal(100, multi.progbar2.Value)
                   Assert.Equal(0, multi.progbar1.Value)
                   multi.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MusicLibraryKeepsItsPlaylistOnlyAtAStoredPath()
        Ui.Run(Sub()
                   Dim folder = Given.Folder
                   ' An upper-case ending is listed as well.
                   IO.File.WriteAllText(IO.Path.Combine(folder, "song.MP3"), "")
                   Program.Settings.MusicLocation = folder
                   ' fill opens the library, adds every listed song to the playlist, and closes
                   ' it, which is when the playlist is stored.
                   Dim fill = Sub()
                                  Main.MusicLibraryTool.PerformClick()
                                  Program.MyProject.Forms.MusicLibrary.AddAllSongsToPlaylistTool.PerformClick()
                                  Program.MyProject.Forms.MusicLibrary.Close()
                              End Sub
                   fill()
                   ' The first fill runs with the playlist path at its reset value, yet the flag
                   ' still comes out set. It is cleared before a path is stored.
                   Assert.True(Program.Settings.SavedPlaylist)
                   Program.Settings.SavedPlaylist = False
                   Program.Settings.ZalsaTroPlaylist = IO.Path.Combine(folder, "playlist.xml")
                   fill()
                   Main.MusicLibraryTool.PerformClick()
                   ' Reopening after the second fill finds exactly the one song, with no message
                   ' box. Nothing from the first, pathless fill was carried into the stored
                   ' playlist.
                   Assert.Equal(1, Program.MyProject.Forms.MusicLibrary.tvplaylist.Nodes.Count)
                   Assert.Empty(Ui.Messages)
                   Program.MyProject.Forms.MusicLibrary.Close()
               End Sub)
    End Sub
End Class
