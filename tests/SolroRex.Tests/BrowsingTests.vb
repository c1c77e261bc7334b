''' <summary>
''' The browsing jobs, run from the main window through the tabs as the program joins them.
''' </summary>
Public Class BrowsingTests
    Private ReadOnly Property Main As Ibrowser
        Get
            Return Program.MyProject.Forms.Ibrowser
        End Get
    End Property

    ''' <summary>Opens the address in a new tab, as a link opened in a new tab does.</summary>
    Private Function NewTab(url As String) As frminvbrowser
        Dim tab As New frminvbrowser
        IbrowserManager.AddTab(tab, url)
        Return tab
    End Function

    <Fact>
    Public Sub TypedAddressOpensThePageAndIsRememberedOnce()
        Ui.Run(Sub()
                   Dim url = Site.Page("/typed.html", "Typed Page")
                   Dim tab = NewTab(Site.Page("/start.html", "Start"))
                   For Each time In {1, 2}
                       Main.cburl.Text = url
                       Raise.Key(Main.cburl.ComboBox, Keys.Enter)
                   Next
                   Assert.Equal("Typed Page", Main.tc.SelectedTab.Text)
                   Assert.Equal("Typed Page - SolroRex", Main.Text)
                   Assert.Equal("Done", Main.slbstatus.Text)
                   Assert.False(Main.progbar.Visible)
                   Assert.Equal(url, Main.cburl.Text)
                   Assert.Equal(1, Main.cburl.Items.Cast(Of String).Count(Function(u) u = url))
                   Assert.Equal(1, Program.Settings.URLHistory.Cast(Of String).Count(Function(u) u = url))
                   Assert.Equal("127.0.0.1", Program.Settings.LastVisited)
                   Assert.NotNull(Main.tc.TabPages(tab).Icon)
               End Sub)
    End Sub

    <Fact>
    Public Sub HistoryOffKeepsTypedAddressesOut()
        Ui.Run(Sub()
                   Program.Settings.ZalsaTroHistory = False
                   Dim url = Site.Page("/private.html", "Private")
                   NewTab(url)
                   Assert.DoesNotContain(url, Main.cburl.Items.Cast(Of String))
                   Assert.DoesNotContain(url, Program.Settings.URLHistory.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub CtrlTOpensTheHomePageInANewTabAndChoosingATabMakesItCurrent()
        Ui.Run(Sub()
                   Program.Settings.startpage = Site.Page("/home.html", "Home")
                   Dim first = NewTab(Site.Page("/one.html", "One"))
                   Dim count = Main.tc.TabPages.Count
                   Raise.Fire(first.wb, "PreviewKeyDown", New PreviewKeyDownEventArgs(Keys.Control Or Keys.T))
                   Assert.Equal(count + 1, Main.tc.TabPages.Count)
                   Dim second = DirectCast(Main.tc.SelectedForm, frminvbrowser)
                   Assert.Equal("Home", second.wb.DocumentTitle)
                   Assert.Same(second.wb, IbrowserManager.CurrentWB)
                   Main.tc.SelectedTab = Main.tc.TabPages(first)
                   Assert.Same(first.wb, IbrowserManager.CurrentWB)
               End Sub)
    End Sub

    <Fact>
    Public Sub TravelButtonsDropDownAndMenuStepThroughHistory()
        Ui.Run(Sub()
                   Dim travel = Main.TravelButtons.ButtonControl
                   Dim back = travel.Controls.OfType(Of Button).Single(Function(b) b.Text = "<")
                   Dim forward = travel.Controls.OfType(Of Button).Single(Function(b) b.Text = ">")
                   Dim tab = NewTab(Site.Page("/a.html", "Page A", "<p>A</p>"))
                   Assert.False(travel.BackEnabled)
                   IbrowserManager.Navigate(Site.Page("/b.html", "Page B", "<p>B</p>"))
                   Assert.True(travel.BackEnabled)
                   Assert.False(travel.ForwardEnabled)
                   back.PerformClick()
                   Assert.Equal("Page A", tab.wb.DocumentTitle)
                   Assert.True(travel.ForwardEnabled)
                   forward.PerformClick()
                   Assert.Equal("Page B", tab.wb.DocumentTitle)
                   Raise.Pointer(tab.wb, "P", MouseButtons.Right)
                   tab.mnuback.PerformClick()
                   Assert.Equal("Page A", tab.wb.DocumentTitle)
                   Raise.Pointer(tab.wb, "P", MouseButtons.Right)
                   tab.mnuforward.PerformClick()
                   Assert.Equal("Page B", tab.wb.DocumentTitle)
                   Assert.Equal({"Page A", "Page B"}, travel.DropDownMenu.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                   travel.DropDownMenu.Items(0).PerformClick()
                   Assert.Equal("Page A", tab.wb.DocumentTitle)
                   For n = 1 To 7
                       IbrowserManager.Navigate(Site.Page("/many" & n & ".html", "Many " & n))
                   Next
                   Assert.Equal(6, travel.DropDownMenu.Items.Count)
                   Assert.Equal("Many 7", travel.DropDownMenu.Items(5).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DownloadLinksGoToTheDownloadManagerOrLoadWhenItIsOff()
        Ui.Run(Sub()
                   Dim tab = NewTab(Site.Page("/files.html", "Files"))
                   Dim file = Site.Serve("/setup.zip", "zip")
                   IbrowserManager.Navigate(file)
                   Dim manager = Program.MyProject.Forms.DownloadManager
                   Assert.True(manager.Visible)
                   Assert.Equal(file, manager.lbdownloads.SelectedItem)
                   Assert.EndsWith("/files.html", tab.wb.Url.ToString)
                   manager.Close()
                   Program.Settings.UseDL = False
                   Dim other = Site.Serve("/notes.txt", "notes")
                   IbrowserManager.Navigate(other)
                   Assert.Equal(other, tab.wb.Url.ToString)
                   Assert.Contains(other, Program.Settings.DLHistory.Cast(Of String))
               End Sub)
    End Sub
End Class
