''' <summary>
''' What a user does while browsing, run from the main window through the tabs as the program joins them.
''' </summary>
Public Class BrowsingTests
    ''' <summary>Opens the address in a new tab, as a link opened in a new tab does.</summary>
    Private Function NewTab(url As String) As frminvbrowser
        ' The tab is created first and then handed to IbrowserManager.AddTab with its address, and
        ' it is returned so a test can reach its wb, menus and info bar directly.
        Dim tab As New frminvbrowser
        IbrowserManager.AddTab(tab, url)
        Return tab
    End Function

    <Fact>
    Public Sub TypedAddressOpensThePageAndIsRememberedOnce()
        Ui.Run(Sub()
                   Dim url = Site.Page("/typed.html", "Typed Page")
                   Dim tab = NewTab(Site.Page("/start.html", "Start"))
                   Dim typeIn = Sub(address As String)
                                    Main.cburl.Text = address
                                    Raise.On(Main.cburl.ComboBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                End Sub
                   typeIn(url)
                   typeIn(url)
                   Assert.Equal("Typed Page", Main.tc.SelectedTab.Text)
                   Assert.Equal("Typed Page - SolroRex", Main.Text)
                   Assert.Equal("Done", Main.slbstatus.Text)
                   Assert.False(Main.progbar.Visible)
                   Assert.Equal(url, Main.cburl.Text)
                   Assert.Equal(1, Main.cburl.Items.Cast(Of String).Count(Function(u) u = url))
                   Assert.Equal(1, Program.Settings.URLHistory.Cast(Of String).Count(Function(u) u = url))
                   ' The test expects LastVisited to hold only the host of the typed address, not
                   ' the whole URL.
                   Assert.Equal("127.0.0.1", Program.Settings.LastVisited)
                   Assert.NotNull(Main.tc.TabPages(tab).Icon)
                   ' A page that cannot be fetched becomes the error page built by Engine.Fetch,
                   ' but the test expects the main window title to use the program's own wording
                   ' instead.
                   typeIn(Site.Url("missing.html"))
                   Assert.Equal("SolroRex cannot display the webpage.", Main.Text)
                   ' An empty address ends as about:blank, which is the form Engine.Normalize
                   ' gives an empty string.
                   typeIn("")
                   Assert.Equal("about:blank", tab.wb.Url.ToString)
               End Sub)
    End Sub

    <Fact>
    Public Sub HistoryOffKeepsTypedAddressesOut()
        Ui.Run(Sub()
                   ' With ZalsaTroHistory off, the opened address is expected in neither the
                   ' address box items nor the saved history.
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
                   Dim first = NewTab(Site.Page("/one.html", "One", "<p>one</p>"))
                   Dim two = Site.Page("/two.html", "Two", "<p>two</p>")
                   IbrowserManager.Navigate(two)
                   Dim count = Main.tc.TabCount
                   ' Keys typed in the page after a click there, the address box having had them.
                   Main.cburl.Focus()
                   ' Surface.OnMouseClick focuses the browser control before it checks the button.
                   ' A left click on a paragraph finds no link in Follow, so nothing loads and
                   ' only the focus moves into the page.
                   Raise.Pointer(first.wb, "P", MouseButtons.Left)
                   Raise.Press(Keys.Control Or Keys.T)
                   Assert.Equal(count + 1, Main.tc.TabCount)
                   Dim second = DirectCast(Main.tc.SelectedForm, frminvbrowser)
                   Assert.Equal("Home", second.wb.DocumentTitle)
                   Assert.Same(second.wb, IbrowserManager.CurrentWB)
                   ' The new tab has loaded one page, so its engine's Pos is 0 and CanGoBack is
                   ' false.
                   Assert.False(Main.TravelButtons.ButtonControl.BackEnabled)
                   ' Selecting the first tab again must switch the current browser, address,
                   ' title, Back state and drop-down menu to that tab's.
                   Main.tc.SelectedTab = Main.tc.TabPages(first)
                   Assert.Same(first.wb, IbrowserManager.CurrentWB)
                   Assert.Equal(two, Main.cburl.Text)
                   Assert.Equal("Two - SolroRex", Main.Text)
                   Assert.True(Main.TravelButtons.ButtonControl.BackEnabled)
                   Assert.Same(first.dropdownlist, Main.TravelButtons.ButtonControl.DropDownMenu)
               End Sub)
    End Sub

    <Fact>
    Public Sub TravelButtonsDropDownAndMenuStepThroughHistory()
        Ui.Run(Sub()
                   Dim travel = Main.TravelButtons.ButtonControl
                   ' The Back and Forward buttons are found by their captions "<" and ">".
                   Dim back = travel.Controls.OfType(Of Button).Single(Function(b) b.Text = "<")
                   Dim forward = travel.Controls.OfType(Of Button).Single(Function(b) b.Text = ">")
                   Dim tab = NewTab(Site.Page("/a.html", "Page A", "<p>A</p>"))
                   Assert.False(travel.BackEnabled)
                   IbrowserManager.Navigate(Site.Page("/b.html", "Page B", "<p>B</p>"))
                   Assert.True(travel.BackEnabled)
                   Assert.False(travel.ForwardEnabled)
                   Raise.On(back, "OnClick")
                   Assert.Equal("Page A", tab.wb.DocumentTitle)
                   Assert.True(travel.ForwardEnabled)
                   Raise.On(forward, "OnClick")
                   Assert.Equal("Page B", tab.wb.DocumentTitle)
                   ' The tab's context menu is opened with a right click first. Surface.OnMouseUp
                   ' shows the control's ContextMenuStrip only when the engine's own menu is off.
                   Raise.Pointer(tab.wb, "P", MouseButtons.Right)
                   tab.mnuback.PerformClick()
                   Assert.Equal("Page A", tab.wb.DocumentTitle)
                   Raise.Pointer(tab.wb, "P", MouseButtons.Right)
                   tab.mnuforward.PerformClick()
                   Assert.Equal("Page B", tab.wb.DocumentTitle)
                   Assert.Equal({"Page A", "Page B"}, travel.DropDownMenu.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                   travel.DropDownMenu.Items(0).PerformClick()
                   Assert.Equal("Page A", tab.wb.DocumentTitle)
                   ' Page A is current at index 0, so each Navigate cuts the entries after it and
                   ' appends. Seven loads leave A and Many 1 to Many 7, eight entries in all, yet
                   ' the test expects the drop-down to show six, ending with Many 7.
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
                   ' A .zip address goes to the download manager while UseDL is on, and the tab
                   ' stays on files.html.
                   Dim file = Site.Serve("/setup.zip", "zip")
                   IbrowserManager.Navigate(file)
                   Dim manager = Program.MyProject.Forms.DownloadManager
                   Assert.True(manager.Visible)
                   Assert.Equal(file, manager.lbdownloads.SelectedItem)
                   Assert.EndsWith("/files.html", tab.wb.Url.ToString)
                   manager.Close()
                   ' With UseDL off, the .txt file loads in the tab but is still expected in
                   ' DLHistory.
                   Program.Settings.UseDL = False
                   Dim other = Site.Serve("/notes.txt", "notes")
                   IbrowserManager.Navigate(other)
                   Assert.Equal(other, tab.wb.Url.ToString)
                   Assert.Contains(other, Program.Settings.DLHistory.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub BlockedPopUpShowsTheInfoBarWhoseMenuOpensIt()
        Ui.Run(Sub()
                   Dim popup = Site.Page("/popup.html", "Pop-up")
                   ' A click on the span matches the window.open pattern in Surface.Follow, and a
                   ' click on the link matches target="_blank". Both reach Engine.OpenWindow,
                   ' which raises NewWindow with the address in the status.
                   Dim body = "<span onclick=""window.open('" & popup & "')"">Offer</span><a href=""" & popup & """ target=""_blank"">Blank</a>"
                   Dim popper = Function() NewTab(Site.Page("/popper.html", "Popper", body))
                   ' CInt(True) is -1 in Visual Basic, so count - CInt(opened) expects one more
                   ' tab when the pop-up opens and the same count when it is blocked.
                   Dim opens = Sub(tab As frminvbrowser, tag As String, opened As Boolean)
                                   Dim count = Main.tc.TabCount
                                   Raise.Pointer(tab.wb, tag, MouseButtons.Left)
                                   Assert.Equal(count - CInt(opened), Main.tc.TabCount)
                                   Assert.Equal(Not opened, tab.InfoBar.Visible)
                                   ' The span is not a link, so Surface.Shown is empty and
                                   ' OpenWindow sets the status back to "Done" once the pop-up is
                                   ' handed on.
                                   If Not opened Then Assert.Equal("Done", Main.slbstatus.Text)
                               End Sub
                   Dim first = popper()
                   ' A pop-up the page opens before the pointer has been over it.
                   Raise.On(first.wb, "OnNewWindow", New CancelEventArgs)
                   Assert.True(first.InfoBar.Visible)
                   opens(first, "SPAN", False)
                   Raise.On(first.InfoBar.Controls(0), "OnClick")
                   Assert.True(first.PopupCM.Visible)
                   ' Allowing pop-ups for the moment opens the blocked one, so the current browser
                   ' ends on the Pop-up page.
                   first.TemporarilyAllowPopupsFromThisSiteTool.PerformClick()
                   Assert.False(first.InfoBar.Visible)
                   Assert.Equal("Pop-up", IbrowserManager.CurrentWB.DocumentTitle)

                   Dim second = popper()
                   opens(second, "SPAN", False)
                   MsgBox("A dialog disables the windows a while.")
                   second.AddSiteToUnblockedSites.PerformClick()
                   Assert.Contains("127.0.0.1", Program.Settings.UnblockedSites.Cast(Of String))
                   Assert.Equal("Pop-up", IbrowserManager.CurrentWB.DocumentTitle)
                   ' A later entry that does not match leaves the site allowed.
                   Program.Settings.UnblockedSites.Add("other.example")
                   opens(popper(), "SPAN", True)

                   ' With the list empty the site is blocked again, so the next click must show
                   ' the info bar.
                   Program.Settings.UnblockedSites.Clear()
                   Dim third = popper()
                   opens(third, "SPAN", False)
                   third.TurnOffPopupBlockerTool.PerformClick()
                   Assert.False(Program.Settings.Popupblocker)
                   opens(popper(), "SPAN", True)
                   ' With the blocker back on, a target="_blank" link is still expected to open
                   ' its tab.
                   Program.Settings.Popupblocker = True
                   opens(popper(), "A", True)
               End Sub)
    End Sub

    <Fact>
    Public Sub LinkAndImageMenusOpenCopyAndLoad()
        Ui.Run(Sub()
                   Dim target = Site.Page("/target.html", "Target")
                   Dim picture As New IO.MemoryStream
                   ' A 3 by 2 GIF is served so the image menu has real picture data to copy.
                   Using image As New Bitmap(3, 2)
                       image.Save(picture, Imaging.ImageFormat.Gif)
                   End Using
                   Dim source = Site.Serve("/picture.gif", picture.ToArray)
                   ' The second link wraps its text in a font element, so the FONT pass checks
                   ' that LinkOf finds the anchor through an ancestor.
                   Dim body = "<a href=""" & target & """>Plain</a><p><a href=""" & target & """><font>Styled</font></a></p><img src=""picture.gif"" alt=""pic"">"
                   Dim tab = NewTab(Site.Page("/links.html", "Links", body))
                   Dim count = Main.tc.TabCount
                   For Each tag In {"A", "FONT"}
                       Main.tc.SelectedTab = Main.tc.TabPages(tab)
                       ' The pointer visits the image first, so each pass reaches the link from a
                       ' spot that is not a link.
                       Raise.Pointer(tab.wb, "IMG")
                       Raise.Pointer(tab.wb, tag, MouseButtons.Right)
                       Assert.True(tab.OpenNewTabTool.Enabled, tag)
                       Assert.True(tab.CopyLinkLocationTool.Enabled, tag)
                       tab.CopyLinkLocationTool.PerformClick()
                       Assert.Equal(target, Clipboard.GetText)
                       tab.OpenNewTabTool.PerformClick()
                       Assert.Equal("Target", IbrowserManager.CurrentWB.DocumentTitle)
                   Next
                   Main.tc.SelectedTab = Main.tc.TabPages(tab)
                   Raise.Pointer(tab.wb, "IMG", MouseButtons.Right)
                   ' The image is in no link, so the link tools are expected disabled while
                   ' copying the image is enabled.
                   Assert.False(tab.OpenNewTabTool.Enabled)
                   Assert.False(tab.mnuopenimagelinknewtab.Enabled)
                   Assert.True(tab.mnucopyimgtool.Enabled)
                   tab.mnucopyimgtool.PerformClick()
                   Assert.True(Clipboard.ContainsImage)
                   tab.mnuopennewtab.PerformClick()
                   Assert.Equal(source, IbrowserManager.CurrentWB.Url.ToString)
                   ' Two tabs come from the loop and one from opening the image, so three more in
                   ' all.
                   Assert.Equal(count + 3, Main.tc.TabCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub PageMenuAddsFavouriteAndUnblockedSiteShowsSourceAndRefreshes()
        Ui.Run(Sub()
                   Dim tab = NewTab(Site.Page("/keep.html", "Keep Me", "<p>kept</p>"))
                   Dim favorite = IO.Path.Combine(InvBrowser.FavoritesFolder, "Keep Me.url")
                   ' The .url file is deleted first, so the lines read afterwards come only from
                   ' this click.
                   IO.File.Delete(favorite)
                   tab.CurrentURLToFavoritesTool.PerformClick()
                   Assert.Contains("URL=" & tab.wb.Url.ToString, IO.File.ReadAllLines(favorite))
                   tab.CurrentURLToUnblockedSitesTool.PerformClick()
                   Assert.Contains("127.0.0.1", Program.Settings.UnblockedSites.Cast(Of String))
                   tab.ShowSourceTool.PerformClick()
                   ' The source window is taken as the last open form, and its first control is
                   ' expected to hold the page markup.
                   Dim source = Application.OpenForms.Cast(Of Form).Last
                   Assert.Contains("<p>kept</p>", source.Controls(0).Text)
                   source.Close()
                   Dim hits = Site.Hits("/keep.html")
                   ' Engine.Reload, with the control enabled, opens History(Pos) again, so the
                   ' page is fetched once more and the site counts one more hit.
                   tab.RefreshTool.PerformClick()
                   Assert.Equal(hits + 1, Site.Hits("/keep.html"))
                   IO.File.Delete(favorite)
               End Sub)
    End Sub

    <Fact>
    Public Sub F11TogglesTheToolbarsAndShowTagsNamesTheElement()
        Ui.Run(Sub()
                   Dim tab = NewTab(Site.Page("/tags.html", "Tags", "<p>para</p>"))
                   Dim f11 As New PreviewKeyDownEventArgs(Keys.F11)
                   ' One F11 is expected to hide both toolbars and the media player, and after two
                   ' more presses the toolbar and player are expected visible again.
                   Raise.On(tab.wb, "OnPreviewKeyDown", f11)
                   Assert.False(Main.Toolbar1.Visible)
                   Assert.False(Main.Toolbar2.Visible)
                   Assert.False(Main.mediaplayer.Visible)
                   Raise.On(tab.wb, "OnPreviewKeyDown", f11)
                   Raise.On(tab.wb, "OnPreviewKeyDown", f11)
                   Assert.True(Main.Toolbar1.Visible)
                   Assert.True(Main.mediaplayer.Visible)
                   ' With ShowTags on, pointing at the paragraph is expected to name its tag in
                   ' upper case with angle brackets.
                   Main.ShowTagsTool.PerformClick()
                   Assert.True(Program.Settings.ShowTags)
                   Raise.Pointer(tab.wb, "P")
                   Raise.Pointer(tab.wb, "P")
                   Assert.Equal("<P>", Main.lblElement.Text)
                   Main.ShowTagsTool.PerformClick()
               End Sub)
    End Sub
End Class
