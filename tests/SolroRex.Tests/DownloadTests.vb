''' <summary>The dialogs that fetch from the web: downloads, favourites check, YouTube.</summary>
Public Class DownloadTests
    <Fact>
    Public Sub DownloadManagerDownloadsCancelsAndRemoves()
        Ui.Run(Sub()
                   ' Paths below are joined by plain concatenation, so the folder string must end
                   ' with a path separator.
                   Dim folder = Given.Folder()
                   Program.Settings.DLHistory.Add(Site.Url("a.zip"))
                   Program.Settings.DLHistory.Add(Site.Url("slow.zip"))
                   Program.Settings.DefaultLocation = folder
                   Main.DownloadManagerTool.PerformClick()
                   Dim dm = Program.MyProject.Forms.DownloadManager
                   Dim progress As String = Nothing
                   ' Keeps the byte label's text each time progress is reported, so the test can
                   ' read the last text shown and wait for the next report.
                   AddHandler dm.Client.DownloadProgressChanged, Sub() progress = dm.txtbytes.Text
                   ' No answers the "open it now?" question after each completed download.
                   Ui.Answer = DialogResult.No

                   dm.lbdownloads.SelectedIndex = 0
                   dm.btndownload.PerformClick()
                   ' While a download runs, the button reads Cancel. It turns back to Download
                   ' once the download completes.
                   Assert.Equal("Cancel", dm.btndownload.Text)
                   Ui.WaitFor(Function() Ui.Messages.Count = 1)
                   Assert.Equal(Site.Body("a.zip"), IO.File.ReadAllBytes(folder & "a.zip"))
                   Assert.Equal("1.76 KB Of 1.76 KB Downloaded", progress)
                   Assert.Equal("Download", dm.btndownload.Text)

                   progress = Nothing
                   dm.lbdownloads.ClearSelected()
                   dm.lbdownloads.SelectedIndex = 1
                   dm.btndownload.PerformClick()
                   ' Waits for the first progress report, so the slow download is known to be
                   ' running before the selection moves.
                   Ui.WaitFor(Function() progress IsNot Nothing)
                   ' Another entry chosen while it runs: the title and the cancel keep to the running one.
                   dm.lbdownloads.SelectedIndex = 0
                   ' Clears the captured text and waits for a fresh report, so the title checked
                   ' next comes from after the selection moved.
                   progress = Nothing
                   Ui.WaitFor(Function() progress IsNot Nothing)
                   Assert.EndsWith("% slow.zip Downloaded", dm.Text)
                   ' Pressing the button now cancels the running slow.zip download, not the
                   ' selected entry.
                   dm.btndownload.PerformClick()
                   Ui.WaitFor(Function() Ui.Messages.Count = 2)
                   Assert.Equal({"Download Complete, would you like to open it now?", "The download was canceled!"}, Ui.Messages)
                   ' The canceled file is not left on disk, and the finished a.zip stays.
                   Assert.False(IO.File.Exists(folder & "slow.zip"))
                   Assert.True(IO.File.Exists(folder & "a.zip"))

                   dm.lbdownloads.ClearSelected()
                   dm.lbdownloads.SelectedIndex = 0
                   ' The context menu's Opening event is raised before Remove, as a right-click
                   ' would do. Remove drops a.zip from both the list and the saved download
                   ' history.
                   Raise.On(dm.DLHCM, "OnOpening", New CancelEventArgs)
                   dm.RemoveSelectedTool.PerformClick()
                   Assert.Equal({Site.Url("slow.zip")}, dm.lbdownloads.Items.Cast(Of String))
                   Assert.Equal({Site.Url("slow.zip")}, Program.Settings.DLHistory.Cast(Of String))
                   dm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DownloadManagerWarnsWithoutFolderOrSelection()
        Ui.Run(Sub()
                   Program.Settings.DLHistory.Add(Site.Url("a.zip"))
                   Main.DownloadManagerTool.PerformClick()
                   Dim dm = Program.MyProject.Forms.DownloadManager
                   ' An empty save location warns first. With a folder set but no entry selected,
                   ' the second warning follows, and the button never turns to Cancel.
                   dm.txtsaveto.Text = ""
                   dm.lbdownloads.SelectedIndex = 0
                   dm.btndownload.PerformClick()
                   dm.txtsaveto.Text = Given.Folder()
                   dm.lbdownloads.ClearSelected()
                   dm.btndownload.PerformClick()
                   Assert.Equal({"Make sure you pick a place to save the file.", "Make sure you select a url from the box above."}, Ui.Messages)
                   Assert.Equal("Download", dm.btndownload.Text)
                   dm.Close()
               End Sub)
    End Sub

    ''' <summary>DLMulti opens from the download manager's Multi button, with the list it saved.</summary>
    Private Function OpenMulti(ParamArray names As String()) As DLMulti
        ' Each name is added to the download history so the manager lists it and passes it on.
        For Each name In names
            Program.Settings.DLHistory.Add(Site.Url(name))
        Next
        Main.DownloadManagerTool.PerformClick()
        Dim dm = Program.MyProject.Forms.DownloadManager
        ' The Multi button closes the download manager and opens DLMulti with the manager's list.
        ' The function returns that DLMulti's default instance.
        dm.btnmulti.PerformClick()
        Assert.True(dm.IsDisposed)
        Return Program.MyProject.Forms.DLMulti
    End Function

    <Fact>
    Public Sub DLMultiDownloadsEveryFilledSlot()
        Ui.Run(Sub()
                   Dim folder = Given.Folder()
                   Program.Settings.DefaultLocation = folder
                   Dim multi = OpenMulti("b.zip?v=1", "c.zip")
                   Assert.True(multi.Visible)
                   Assert.Equal({Site.Url("b.zip?v=1"), Site.Url("c.zip")}, multi.lbdownloads.Items.Cast(Of String))
                   multi.lbdownloads.SelectedIndex = 1
                   ' Each double-click fills the next empty slot, in click order. Selecting c.zip
                   ' first and then b.zip fills slot 1 with c.zip and slot 2 with b.zip, leaving
                   ' slot 3 empty.
                   Raise.On(multi.lbdownloads, "OnDoubleClick")
                   multi.lbdownloads.SelectedIndex = 0
                   Raise.On(multi.lbdownloads, "OnDoubleClick")
                   Assert.Equal({Site.Url("c.zip"), Site.Url("b.zip?v=1"), ""}, {multi.tblink1.Text, multi.tblink2.Text, multi.tblink3.Text})

                   ' The filled boxes start, whatever the list's selection.
                   multi.lbdownloads.ClearSelected()
                   Ui.Answer = DialogResult.No
                   multi.btndownloads.PerformClick()
                   Ui.WaitFor(Function() Ui.Messages.Count = 1)
                   ' Pumps once more after the message before the progress bars are read.
                   Ui.Pump(300)
                   Assert.Equal({"Your download are complete, would you like to open the folder they are stored in now?"}, Ui.Messages)
                   ' Saved file names drop the query string, so b.zip?v=1 is saved as b.zip.
                   For Each name In {"b.zip", "c.zip"}
                       Assert.Equal(Site.Body(name), IO.File.ReadAllBytes(folder & name))
                   Next
                   ' Each filled slot's bar reaches 100, and the empty third slot's bar stays at
                   ' 0.
                   Assert.Equal({100, 100, 0}, {multi.progbar1.Value, multi.progbar2.Value, multi.progbar3.Value})
                   multi.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DLMultiWarnsWithoutSelectionOrFolder()
        Ui.Run(Sub()
                   ' Opened with the browser window hidden and a user name set: the manager
                   ' closing behind it does not end the program.
                   Program.Settings.User = "Someone"
                   Main.Hide()
                   Dim multi = OpenMulti("b.zip")
                   Main.Show()
                   ' With nothing selected, a double-click warns and fills no slot.
                   Raise.On(multi.lbdownloads, "OnDoubleClick")
                   multi.btndownloads.PerformClick()
                   multi.txtsaveto.Text = Given.Folder()
                   ' With a folder now set but every slot empty, the download button warns again
                   ' and starts nothing.
                   multi.btndownloads.PerformClick()
                   Assert.Equal({"Make sure you select a download!", "Make sure you pick a place to save the file.", "Make sure you select a url from the box above."}, Ui.Messages)
                   Assert.Equal("", multi.tblink1.Text)
                   multi.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckFavsListsEachFavouritesStatus()
        Ui.Run(Sub()
                   ' Two internet shortcuts, one to a page that exists and one to a page that does
                   ' not, plus a text file that is expected to be ignored.
                   Dim files = {"good.url", "gone.url", "notes.txt"}.Select(Function(name) IO.Path.Combine(InvBrowser.FavoritesFolder, name)).ToArray
                   IO.File.WriteAllText(files(0), "[InternetShortcut]" & vbCrLf & "URL=" & Site.Url("page.html") & vbCrLf)
                   IO.File.WriteAllText(files(1), "[InternetShortcut]" & vbCrLf & "URL=" & Site.Url("missing.html") & vbCrLf)
                   IO.File.WriteAllText(files(2), "URL=" & Site.Url("other.html"))
                   Main.CheckFavsTool.PerformClick()
                   Dim check = Program.MyProject.Forms.CheckFavs
                   Ui.WaitFor(Function() Ui.Messages.Count = 1)
                   ' The files are deleted before the assertions, so a failing check still leaves
                   ' the favourites folder clean.
                   Array.ForEach(files, AddressOf IO.File.Delete)
                   Assert.Equal({"ZalsaTro has checked all your favorites!"}, Ui.Messages)
                   ' Each listed entry is the URL followed by its status. The list is sorted
                   ' before comparing, so the order in which the checks finish does not matter.
                   Assert.Equal({Site.Url("missing.html") & " - The remote server returned an error: (404) Not Found.", Site.Url("page.html") & " - OK"},
                                check.lbfavs.Items.Cast(Of String).OrderBy(Function(s) s))
                   Assert.Equal("Checking Favorites Complete!", check.CurrentOp.Text)
                   check.Close()

                   ' A shortcut that can't be read: the failure is told, not a finished check.
                   Dim broken = IO.Path.Combine(InvBrowser.FavoritesFolder, "broken.url")
                   ' Uses the ln tool to make broken.url a symbolic link to a path that does not
                   ' exist, so the shortcut cannot be read.
                   Diagnostics.Process.Start("ln", "-sf nowhere " & broken).WaitForExit()
                   Main.CheckFavsTool.PerformClick()
                   Ui.WaitFor(Function() Ui.Messages.Count = 2)
                   IO.File.Delete(broken)
                   Assert.Contains("broken.url", Ui.Messages(1))
                   ' Closes the CheckFavs instance opened by the second click.
                   Program.MyProject.Forms.CheckFavs.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The YouTube dialog's two browsers open pages of their own: they are asked of the local
    ''' server, so nothing leaves this machine.
    ''' </summary>
    Private Sub OpenYoutube(test As Action(Of YoutubeDL))
        ' The default proxy is replaced for the duration of the test and restored in Finally, even
        ' when the test throws.
        Dim proxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy(Site.Url(""))
        Try
            Main.YoutubeTool.PerformClick()
            test(Program.MyProject.Forms.YoutubeDL)
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    <Fact>
    Public Sub YoutubePlaysAWatchUrlAndKeepsTheSavedUrls()
        Ui.Run(Sub()
                   Program.Settings.YoutubeURLS = "http://www.youtube.com/watch?v=one"
                   OpenYoutube(Sub(youtube)
                                   ' The saved URLs fill the rich text box when the dialog opens.
                                   Assert.Equal("http://www.youtube.com/watch?v=one", youtube.rtburls.Text)
                                   youtube.txturl.Text = "http://www.youtube.com/watch?v=NVUn48kb7bw"
                                   youtube.btnplay.PerformClick()
                                   ' Play navigates the first browser to the watch URL that was
                                   ' typed.
                                   Assert.Equal("http://www.youtube.com/watch?v=NVUn48kb7bw", youtube.wb1.Url.ToString)
                                   ' Edits to the URL box are saved when the dialog closes.
                                   youtube.rtburls.Text = "http://www.youtube.com/watch?v=two"
                                   youtube.Close()
                               End Sub)
                   Assert.Equal("http://www.youtube.com/watch?v=two", Program.Settings.YoutubeURLS)
               End Sub)
    End Sub

    <Fact>
    Public Sub YoutubeWarnsOfAnEmptyOrOtherUrl()
        Ui.Run(Sub()
                   OpenYoutube(Sub(youtube)
                                   Dim shown = youtube.wb1.Url
                                   ' Play with an empty box warns, and so does Play with a URL
                                   ' that is not a YouTube one. Neither navigates, so the first
                                   ' browser stays where it was.
                                   youtube.btnplay.PerformClick()
                                   youtube.txturl.Text = Site.Url("page.html")
                                   youtube.btnplay.PerformClick()
                                   Assert.Contains("You have no url in the box", Ui.Messages(0))
                                   Assert.Contains("Make sure you have a youtube url in this box", Ui.Messages(1))
                                   Assert.Equal(shown, youtube.wb1.Url)
                                   youtube.Close()
                               End Sub)
               End Sub)
    End Sub
End Class
