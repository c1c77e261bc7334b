''' <summary>The settings and information dialogs of the tools menu and the History button.</summary>
Public Class DialogTests
    ''' <summary>
    ''' Casts each list entry to String so assertions can compare the list as a plain sequence of
    ''' text. The cast is deferred until the assertion enumerates it, and it throws there if any
    ''' entry is not a String.
    ''' </summary>
    Private Shared Function Items(list As ListBox) As IEnumerable(Of String)
        Return list.Items.Cast(Of String)
    End Function

    ''' <summary>
    ''' The program's resource, the same object at each read, so that a test can tell which icon or
    ''' picture a window shows (the placeholders all look alike).
    ''' </summary>
    Private Shared Function Res(name As String) As Object
        ' Reads through the shared caching manager, so two reads of the same name give the same
        ' instance and Assert.Same can tell which resource a window holds. A missing name is
        ' cached too, and later reads of it return the same Nothing.
        Return Kept.GetObject(name)
    End Function

    ''' <summary>
    ''' One manager for all tests in this class. Assert.Same only holds for objects read after this
    ''' manager has been installed, because objects from any other manager are not in its cache.
    ''' </summary>
    Private Shared ReadOnly Kept As New KeptResources

    ''' <summary>
    ''' A ResourceManager that remembers the first object it returns for each name and hands that
    ''' same object back on every later call of this overload.
    ''' </summary>
    Private Class KeptResources
        Inherits Resources.ResourceManager
        ''' <summary>
        ''' Maps a resource name to the first object read for it. Entries are never removed, so a
        ''' cached object lives as long as the manager.
        ''' </summary>
        Private ReadOnly seen As New Dictionary(Of String, Object)

        Public Sub New()
            ' The base manager reads the program's own resources, from the assembly that holds
            ' About, under the base name SolroRex.Resources.
            MyBase.New("SolroRex.Resources", GetType(About).Assembly)
            ' Writes this instance into the private shared field resourceMan of the program's
            ' generated My.Resources class. That class builds its own manager only while the field
            ' is Nothing, so afterwards it hands out this one. If the field or type is not found,
            ' GetField or GetType returns Nothing and this line throws.
            GetType(About).Assembly.GetType("SolroRex.My.Resources.Resources").GetField("resourceMan", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Me)
        End Sub

        Public Overrides Function GetObject(name As String) As Object
            ' Only the first request for a name reaches the base manager; later requests are
            ' answered from the dictionary.
            If Not seen.ContainsKey(name) Then seen(name) = MyBase.GetObject(name)
            Return seen(name)
        End Function
    End Class

    <Fact>
    Public Sub HistoryListsRemovesAndClears()
        Ui.Run(Sub()
                   ' The history holds b, a, b, with b twice. The list checked below expects a, b:
                   ' each address appears once, in alphabetical order.
                   Program.Settings.URLHistory.AddRange({"http://b.example/", "http://a.example/", "http://b.example/"})
                   ' Seeds the address box so the test can check that removing from and clearing
                   ' the history also reaches the main window.
                   Main.cburl.Items.AddRange({"http://a.example/", "http://b.example/"})
                   Main.HistoryTool.PerformClick()
                   Dim history = Program.MyProject.Forms.ZalsaTroHistory
                   Assert.Equal({"http://a.example/", "http://b.example/"}, Items(history.lbhist))

                   history.lbhist.SelectedItem = "http://a.example/"
                   ' A double-click on the selected entry removes it from three places: the
                   ' dialog's list, the saved settings and the main address box.
                   Raise.On(history.lbhist, "OnDoubleClick")
                   Assert.Equal({"http://b.example/"}, Items(history.lbhist))
                   Assert.DoesNotContain("http://a.example/", Program.Settings.URLHistory.Cast(Of String))
                   Assert.DoesNotContain("http://a.example/", Main.cburl.Items.Cast(Of String))

                   ' Clear All is expected to show exactly one message and then empty the list,
                   ' the settings and the address box together.
                   history.btnclearall.PerformClick()
                   Assert.Equal({"History Cleared!"}, Ui.Messages)
                   Assert.Empty(history.lbhist.Items)
                   Assert.Empty(Program.Settings.URLHistory)
                   Assert.Empty(Main.cburl.Items)
                   history.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub HistoryWarnsWithNothingSelected()
        Ui.Run(Sub()
                   Program.Settings.URLHistory.Add("http://a.example/")
                   Main.HistoryTool.PerformClick()
                   Dim history = Program.MyProject.Forms.ZalsaTroHistory
                   ' With no selection, a double-click only warns, and the single history entry
                   ' stays listed.
                   Raise.On(history.lbhist, "OnDoubleClick")
                   Assert.Equal({"Make sure you select a url to remove first."}, Ui.Messages)
                   Assert.Equal({"http://a.example/"}, Items(history.lbhist))
                   history.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AdditionalSettingsSavesChangedChoicesOnClose()
        Ui.Run(Sub()
                   ' Vista was saved before; the older system is picked now.
                   Program.Settings.OSsettings = 1
                   Program.Settings.VistaComp = True
                   Main.AdditionalSettingsTool.PerformClick()
                   Dim settings = Program.MyProject.Forms.Additionalsettings
                   ' The user box opens already filled with the account name from
                   ' Environment.UserName.
                   Assert.Equal(Environment.UserName, settings.txtuser.Text)
                   ' Choosing index 0 is what the later checks see as OSsettings 0 with VistaComp
                   ' turned off.
                   settings.cbOS.SelectedIndex = 0
                   ' These three choices turn off the popup blocker, downloads and music.
                   ' ZalsaTroHistory is left untouched and is expected to stay True.
                   settings.raddisable2.Checked = True
                   settings.chkDL.Checked = False
                   settings.chkmusic.Checked = False
                   settings.tc.SelectedTab = settings.TabPage2
                   settings.txtsite.Text = "a.example"
                   ' Sites are added three ways: the Add button, the Enter key in the text box,
                   ' and the Add button again.
                   settings.btnadd.PerformClick()
                   settings.txtsite.Text = "b.example"
                   Raise.On(settings.txtsite, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   settings.txtsite.Text = "c.example"
                   settings.btnadd.PerformClick()
                   Assert.Equal({"a.example", "b.example", "c.example"}, Items(settings.lbsites))
                   settings.lbsites.SelectedItem = "a.example"
                   ' A double-click removes a.example. The context menu's Opening event is raised
                   ' before its Remove item is clicked, as a right-click would do, and that
                   ' removes c.example.
                   Raise.On(settings.lbsites, "OnDoubleClick")
                   settings.lbsites.SelectedItem = "c.example"
                   Raise.On(settings.SitesCM, "OnOpening", New CancelEventArgs)
                   settings.RemoveSelectedTool.PerformClick()
                   Assert.Equal({"b.example"}, Items(settings.lbsites))
                   settings.tc.SelectedTab = settings.TabPage1
                   ' OK saves the changed choices and disposes the dialog.
                   settings.btnok.PerformClick()
                   Assert.True(settings.IsDisposed)
                   Assert.Equal(0, Program.Settings.OSsettings)
                   Assert.False(Program.Settings.VistaComp)
                   Assert.Equal(Environment.UserName, Program.Settings.User)
                   Assert.Equal({False, False, False, True}, {Program.Settings.Popupblocker, Program.Settings.UseDL, Program.Settings.Music, Program.Settings.ZalsaTroHistory})
                   ' With music off, the main window hides both the media player and the music
                   ' menu.
                   Assert.False(Main.mediaplayer.Visible)
                   Assert.False(Main.musicmenu.Visible)
                   Assert.Equal({"b.example"}, Program.Settings.UnblockedSites.Cast(Of String))

                   ' Nothing changed: OK stays off, and a new name alone is not saved.
                   Main.AdditionalSettingsTool.PerformClick()
                   settings = Program.MyProject.Forms.Additionalsettings
                   ' Reopened with nothing changed, OK starts disabled. A changed user name alone,
                   ' followed by a plain Close, leaves the stored user as it was.
                   Assert.False(settings.btnok.Enabled)
                   settings.txtuser.Text = "Someone"
                   settings.Close()
                   Assert.Equal(Environment.UserName, Program.Settings.User)

                   Main.AdditionalSettingsTool.PerformClick()
                   settings = Program.MyProject.Forms.Additionalsettings
                   ' The reset asks for confirmation, and Yes is answered here. After the reset no
                   ' operating system is selected, so the index is -1.
                   Ui.Answer = DialogResult.Yes
                   settings.btnreset.PerformClick()
                   Assert.Equal(-1, settings.cbOS.SelectedIndex)
                   settings.cbOS.SelectedIndex = 1
                   settings.chkhistory.Checked = False
                   settings.btnok.PerformClick()
                   Assert.True(settings.IsDisposed)
                   Assert.Equal(1, Program.Settings.OSsettings)
                   ' After the reset, every flag is True apart from history, which was unchecked
                   ' here. Choosing index 1 sets VistaComp, and music being back on shows the
                   ' media player again.
                   Assert.Equal({True, True, True, True, False}, {Program.Settings.VistaComp, Program.Settings.Popupblocker, Program.Settings.UseDL, Program.Settings.Music, Program.Settings.ZalsaTroHistory})
                   Assert.True(Main.mediaplayer.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub AdditionalSettingsWarnsOfAnEmptySiteOrNoOperatingSystem()
        Ui.Run(Sub()
                   Main.AdditionalSettingsTool.PerformClick()
                   Dim settings = Program.MyProject.Forms.Additionalsettings
                   settings.tc.SelectedTab = settings.TabPage2
                   ' An empty site warns once from the button and once from Enter. Closing with no
                   ' operating system chosen warns a third time and cancels the close, so the
                   ' dialog stays visible.
                   settings.btnadd.PerformClick()
                   Raise.On(settings.txtsite, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   settings.Close()
                   Assert.Equal({"Make sure you typed a url into the box above.", "Make sure you typed a url into the box above.", "Make sure you select an operating system."}, Ui.Messages)
                   Assert.Empty(settings.lbsites.Items)
                   Assert.True(settings.Visible)
                   ' Once an operating system is picked, Close goes through and disposes the
                   ' dialog.
                   settings.cbOS.SelectedIndex = 0
                   settings.Close()
                   Assert.True(settings.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub HomepageSettingsChoosesTheNewTabsPage()
        Ui.Run(Sub()
                   ' Opens the homepage dialog and checks that it shows the previous choice as
                   ' `shown`. It then selects `page` and checks that the URL box is enabled only
                   ' for page 2, the custom page. After OK, exactly one of the three page flags is
                   ' expected to match `page`.
                   Dim choose = Sub(page As Integer, shown As Integer, url As String)
                                    Main.HomepageSettingsTool.PerformClick()
                                    Dim homepage = Program.MyProject.Forms.HomepageSettings
                                    Assert.Equal(shown, homepage.cbpage.SelectedIndex)
                                    homepage.cbpage.SelectedIndex = page
                                    Assert.Equal(page = 2, homepage.txturl.Enabled)
                                    If url IsNot Nothing Then homepage.txturl.Text = url
                                    homepage.btnok.PerformClick()
                                    Assert.Equal({page = 0, page = 1, page = 2}, {Program.Settings.BlankPage, Program.Settings.LastVisitedPage, Program.Settings.CustomPage})
                                End Sub
                   ' The dialog first shows index 2. Each later call expects the index chosen just
                   ' before: 0, then 1.
                   choose(0, 2, Nothing)
                   Assert.Equal("About:Blank", Program.Settings.startpage)
                   ' The last-visited choice copies LastVisited into startpage. Trace: LastVisited
                   ' "last.example" with choice 1 gives startpage "last.example".
                   Program.Settings.LastVisited = "last.example"
                   choose(1, 0, Nothing)
                   Assert.Equal("last.example", Program.Settings.startpage)
                   choose(2, 1, Site.Url("home.html"))
                   Assert.Equal(Site.Url("home.html"), Program.Settings.startpage)

                   ' Ctrl+T in a new tab's page opens another tab at the home page.
                   IbrowserManager.AddTab(New frminvbrowser, Site.Url("away.html"))
                   ' The tab count is taken first so the Ctrl+T check can expect exactly one more
                   ' tab.
                   Dim tabs = Main.tc.TabCount
                   Raise.On(IbrowserManager.CurrentWB, "OnPreviewKeyDown", New PreviewKeyDownEventArgs(Keys.Control Or Keys.T))
                   Assert.Equal(tabs + 1, Main.tc.TabCount)
                   ' The new tab opens at the custom home page chosen just above.
                   Assert.Equal(Site.Url("home.html"), IbrowserManager.CurrentWB.Url.ToString)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomizationAppliesThemesAndToolbarColours()
        Ui.Run(Sub()
                   Main.CustomizationTool.PerformClick()
                   Dim custom = Program.MyProject.Forms.Customization
                   ' Each entry pairs a theme button with the icon and the About banner it should
                   ' set, both read through Res so they can be compared by identity.
                   Dim themes = {(custom.btnred, "ZalsaTroicon2", "zalsatrobannerred"), (custom.btnblue, "ZalsaTroicon3", "zalsatrobannerblue"),
                                 (custom.btngreen, "ZalsaTroicon4", "zalsatrobannergreen"), (custom.btnbluered, "ZalsaTroicon", "zalsatrobannerbluered")}
                   For Each theme In themes
                       theme.Item1.PerformClick()
                       ' The chosen theme's button is disabled, and the same icon object is
                       ' expected on both the main window and this dialog.
                       Assert.False(theme.Item1.Enabled)
                       Assert.Same(Res(theme.Item2), Main.Icon)
                       Assert.Same(Res(theme.Item2), custom.Icon)
                       Assert.Same(Res(theme.Item3), Program.MyProject.Forms.About.PictureBox1.Image)
                   Next
                   ' The loop ends on the bluered theme, so none of the three single-colour flags
                   ' stays set.
                   Assert.Equal({False, False, False}, {Program.Settings.ZalsaTroRed, Program.Settings.ZalsaTroBlue, Program.Settings.ZalsaTroGreen})

                   ' Each gradient starts at its colour on the top row.
                   Dim painted = Sub(window As Ibrowser, colour As Color)
                                     ' Checks five backgrounds: three toolbars, the status bar and
                                     ' the travel buttons.
                                     For Each image In {window.Toolbar1.BackgroundImage, window.Toolbar2.BackgroundImage, window.Toolbar3.BackgroundImage, window.Status.BackgroundImage, window.TravelButtons.BackgroundImage}
                                         Dim top = DirectCast(image, Bitmap).GetPixel(0, 0)
                                         ' The top-left pixel may differ from the colour by at
                                         ' most 12, summed over R, G and B. For example, against
                                         ' Color.Green (0, 128, 0) a pixel of (3, 125, 2) differs
                                         ' by 3 + 3 + 2 = 8 and passes.
                                         Assert.InRange(Math.Abs(CInt(top.R) - colour.R) + Math.Abs(CInt(top.G) - colour.G) + Math.Abs(CInt(top.B) - colour.B), 0, 12)
                                     Next
                                 End Sub
                   ' Red is clicked last, so red is the stored toolbar colour once the dialog is
                   ' reopened.
                   Dim toolbars = {(custom.btngreentool, Color.Green), (custom.btnbluetool, Color.Blue), (custom.btnredtool, Color.Red)}
                   For Each toolbar In toolbars
                       toolbar.Item1.PerformClick()
                       painted(Main, toolbar.Item2)
                   Next
                   ' Opened again, the dialog marks the stored choices: red toolbars, bluered theme.
                   custom.Close()
                   Main.CustomizationTool.PerformClick()
                   custom = Program.MyProject.Forms.Customization
                   ' The button for the stored colour is disabled, and every other toolbar button,
                   ' silver included, stays enabled.
                   Assert.Equal({False, True, True, True}, {custom.btnredtool.Enabled, custom.btnbluetool.Enabled, custom.btngreentool.Enabled, custom.btnsilver.Enabled})
                   Assert.False(custom.btnbluered.Enabled)
                   ' The next start paints the colour chosen last.
                   custom.btngreentool.PerformClick()
                   ' A fixed blank start page for the window created below.
                   Program.Settings.startpage = "about:blank"
                   ' A second browser window is shown, pumped and closed, standing in for the
                   ' program's next start.
                   Dim restarted As New Ibrowser
                   restarted.Show()
                   Ui.Pump()
                   restarted.Close()
                   ' Points the browser manager back at the main window and its selected tab's
                   ' browser, so that the later steps act on Main again.
                   IbrowserManager.MainForm = Main
                   IbrowserManager.CurrentWB = DirectCast(Main.tc.SelectedForm, frminvbrowser).wb
                   painted(restarted, Color.Green)
                   ' A green toolbar also sets the tab strip's highlight colour to MediumSeaGreen.
                   Assert.Equal(Color.MediumSeaGreen, restarted.tc.BackHighColor)
                   ' Silver uses stored pictures, not a painted gradient, so it is checked by
                   ' resource identity and the Silver highlight.
                   custom.btnsilver.PerformClick()
                   Assert.True(Program.Settings.SilverToolbar)
                   Assert.Same(Res("MNUSILVER"), Main.Toolbar1.BackgroundImage)
                   Assert.Same(Res("MNUSILVER2"), Main.Status.BackgroundImage)
                   Assert.Same(Res("MNUSILVER"), Main.TravelButtons.BackgroundImage)
                   Assert.Equal(Color.Silver, Main.tc.BackHighColor)
                   ' Nine recorded messages are expected over all the clicks in this test.
                   Assert.Equal(9, Ui.Messages.Count)
                   custom.Close()
                   ' Drops the default About instance so the next read builds a new About.
                   Program.MyProject.Forms.About = Nothing
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickLinksAddsRemovesAndKeepsThemWithTheSettings()
        Ui.Run(Sub()
                   ' As at a first start: no settings written yet (Mono keeps them in <company>/<program>_*).
                   Dim data = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
                   ' Deletes every directory named SolroRex.Tests_* found one level below each
                   ' folder in local application data, removing the settings written by earlier
                   ' runs.
                   For Each written In IO.Directory.GetDirectories(data).SelectMany(Function(company) IO.Directory.GetDirectories(company, "SolroRex.Tests_*"))
                       IO.Directory.Delete(written, True)
                   Next
                   ' Reload makes the settings object read again after the deletion.
                   Program.Settings.Reload()
                   Main.QuickLinksTool.PerformClick()
                   Dim links = Program.MyProject.Forms.QuickLinks
                   ' The dialog lists the saved QuickLinks in alphabetical order.
                   Assert.Equal(Program.Settings.QuickLinks.Cast(Of String).OrderBy(Function(s) s), Items(links.lbcurrentlinks))
                   links.txtqlname.Text = "Zeta"
                   links.btnaddql.PerformClick()
                   links.txtqlname.Text = "Alpha"
                   Raise.On(links.txtqlname, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   ' Added links are expected in the dialog, the settings and the main address box
                   ' alike. A removal by double-click is expected to reach all three too.
                   For Each list In {Items(links.lbcurrentlinks), Program.Settings.QuickLinks.Cast(Of String), Main.cbaddress.Items.Cast(Of String)}
                       Assert.Contains("Zeta", list)
                       Assert.Contains("Alpha", list)
                   Next
                   links.lbcurrentlinks.SelectedItem = "Zeta"
                   Raise.On(links.lbcurrentlinks, "OnDoubleClick")
                   For Each list In {Items(links.lbcurrentlinks), Program.Settings.QuickLinks.Cast(Of String), Main.cbaddress.Items.Cast(Of String)}
                       Assert.DoesNotContain("Zeta", list)
                   Next
                   links.Close()
                   ' Written and read back as at the next start: the link, and the defaults never set.
                   Program.Settings.Save()
                   Program.Settings.Reload()
                   Assert.Contains("Alpha", Program.Settings.QuickLinks.Cast(Of String))
                   Assert.Equal("http://www.google.com/", Program.Settings.startpage)
                   Assert.Contains(".zip", Program.Settings.DLTypes.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickLinksWarnsOfEmptyOrDuplicate()
        Ui.Run(Sub()
                   Main.QuickLinksTool.PerformClick()
                   Dim links = Program.MyProject.Forms.QuickLinks
                   Dim count = links.lbcurrentlinks.Items.Count
                   ' An empty name is rejected through both the button and Enter, and the two
                   ' warnings differ in capitalisation. Google is expected to be among the links
                   ' already present, so adding it is rejected twice as a duplicate.
                   links.btnaddql.PerformClick()
                   Raise.On(links.txtqlname, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   links.txtqlname.Text = "Google"
                   links.btnaddql.PerformClick()
                   Raise.On(links.txtqlname, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal({"You must type a QuickLink name in the box above.", "You must type a quicklink name in the box above.",
                                 "You already have this webpage as a QuickLink.", "You already have this webpage as a QuickLink."}, Ui.Messages)
                   ' No warning path adds or removes anything from the list.
                   Assert.Equal(count, links.lbcurrentlinks.Items.Count)
                   links.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub FormsInfoAddsRemovesAndSavesOnClose()
        Ui.Run(Sub()
                   Program.Settings.UserInfo.Add("Jane")
                   Main.FormsInfoTool.PerformClick()
                   Dim info = Program.MyProject.Forms.FormsInfo
                   Assert.Equal({"Jane"}, Items(info.lbuserinfo))
                   info.txtadd.Text = "jane@mail.example"
                   ' Enter adds the typed entry, and a double-click removes the selected one. Both
                   ' act on the dialog's list only.
                   Raise.On(info.txtadd, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   info.lbuserinfo.SelectedItem = "Jane"
                   Raise.On(info.lbuserinfo, "OnDoubleClick")
                   Assert.Equal({"jane@mail.example"}, Items(info.lbuserinfo))
                   ' The settings keep the old entry until OK.
                   Assert.Equal({"Jane"}, Program.Settings.UserInfo.Cast(Of String))
                   ' OK writes the list to the settings and refills the main window's cbitems box.
                   info.btnok.PerformClick()
                   Assert.Equal({"jane@mail.example"}, Program.Settings.UserInfo.Cast(Of String))
                   Assert.Equal({"jane@mail.example"}, Main.cbitems.Items.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub FormsInfoWarnsOfEmptyDuplicateOrNoSelection()
        Ui.Run(Sub()
                   Program.Settings.UserInfo.Add("Jane")
                   Main.FormsInfoTool.PerformClick()
                   Dim info = Program.MyProject.Forms.FormsInfo
                   ' Enter with an empty box, Enter with an entry already listed, and a
                   ' double-click with nothing selected each give one warning, in that order. The
                   ' list is unchanged.
                   Raise.On(info.txtadd, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   info.txtadd.Text = "Jane"
                   Raise.On(info.txtadd, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Raise.On(info.lbuserinfo, "OnDoubleClick")
                   Assert.Equal({"Type something in the box above, then click this button.", "You already have this information added!", "Select the information you want removed first."}, Ui.Messages)
                   Assert.Equal({"Jane"}, Items(info.lbuserinfo))
                   info.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutCreditsHelpAndShortcutsShowTheirTextAndTheme()
        Ui.Run(Sub()
                   ' The green flag is set so every dialog below is expected to show the green
                   ' icon.
                   Program.Settings.ZalsaTroGreen = True
                   ' Each menu item maps to a function that reads the dialog's text control. The
                   ' function runs only after the click, so it reads the dialog instance that the
                   ' click showed.
                   Dim dialogs As New Dictionary(Of ToolStripItem, Func(Of Control)) From {
                       {Main.AboutTool, Function() Program.MyProject.Forms.About.txthist},
                       {Main.CreditsTool, Function() Program.MyProject.Forms.Credits.Label1},
                       {Main.HelpTool, Function() Program.MyProject.Forms.HelpSystem.rtbhelp},
                       {Main.ShortcutsTool, Function() Program.MyProject.Forms.ZalsaTroShortcuts.txtshortcuts}}
                   For Each dialog In dialogs
                       dialog.Key.PerformClick()
                       Dim text = dialog.Value.Invoke()
                       ' FindForm gives the dialog that holds the text control, so visibility,
                       ' icon and closing all act on it.
                       Dim form = text.FindForm()
                       Assert.True(form.Visible)
                       Assert.NotEmpty(text.Text.Trim)
                       Assert.Same(Res("ZalsaTroicon4"), form.Icon)
                       Dim about = TryCast(form, About)
                       If about IsNot Nothing Then
                           ' About also shows the program assembly's version and the green banner.
                           Assert.Equal(GetType(About).Assembly.GetName().Version.ToString, about.txtversion.Text)
                           Assert.Same(Res("zalsatrobannergreen"), about.PictureBox1.Image)
                       End If
                       form.Close()
                   Next
               End Sub)
    End Sub
End Class
