' Hosts one browser tab inside a shared main window. Events from wb update that window's title,
' status text, progress bar, URL box, tab icon and history lists. oDoc's MouseMove keeps the
' element under the mouse in oElement, and that element decides which context-menu items are
' enabled and how new-window requests are handled. A navigation or new-window URL that ends with a
' configured download type goes to DownloadManager when downloads are enabled. Other new-window
' requests open a new frminvbrowser tab through IbrowserManager.AddTab, unless the pop-up blocker
' holds them back in popURL for the info-bar buttons. DocumentCompleted assigns oDoc, so no mouse
' tracking happens before the first page completes.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports System.Media
Imports WMPLib
Imports System.Drawing.Imaging
Imports System.Drawing
Public Class frminvbrowser

  ''' <summary>
  ''' Declared WithEvents so that oDoc_MouseMove follows whichever document DocumentCompleted last
  ''' assigned here.
  ''' </summary>
  Public WithEvents oDoc As HtmlDocument
  ''' <summary>
  ''' The element under the mouse at the last move, or Nothing before any move. New-window handling,
  ''' the context menu and the image and link items all read it.
  ''' </summary>
  Dim oElement As HtmlElement
  ''' <summary>
  ''' URL of the last pop-up the blocker stopped. TemporarilyAllowPopupsFromThisSiteTool and
  ''' AddSiteToUnblockedSites open it in a new tab. While it is empty, each navigation clears the
  ''' temporary pop-up allowance.
  ''' </summary>
  Dim popURL As String
  ''' <summary>
  ''' Suffix for the main window title, as in "Page - SolroRex".
  ''' </summary>
  Dim appname As String = "SolroRex"
  Dim i As Integer
  ''' <summary>
  ''' One toggle shared by Ctrl+T and F11: a press acts only while it is True and then sets it to
  ''' False, so the next press of either key just resets it.
  ''' </summary>
  Dim flag As Boolean = True
  ''' <summary>
  ''' Recent pages of this tab, each an Object() of {title, Uri}, used to fill the travel-button
  ''' dropdown.
  ''' </summary>
  Dim hist As New Queue

  Private Sub frminvbrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Makes this tab's wb the current one as soon as the form loads, and starts the travel buttons
    ' disabled until the CanGo events report history.
    IbrowserManager.CurrentWB = wb
    Ibrowser.TravelButtons.ButtonControl.DropDownMenu = dropdownlist
    Ibrowser.TravelButtons.ButtonControl.BackEnabled = False
    Ibrowser.TravelButtons.ButtonControl.ForwardEnabled = False
    ' The first true colour setting picks the icon, so Red wins over Blue and Green; with none set
    ' the default icon is used.
    If My.Settings.ZalsaTroRed = True Then
      Icon = My.Resources.ZalsaTroicon2
    ElseIf My.Settings.ZalsaTroBlue = True Then
      Icon = My.Resources.ZalsaTroicon3
    ElseIf My.Settings.ZalsaTroGreen = True Then
      Icon = My.Resources.ZalsaTroicon4
    Else
      Icon = My.Resources.ZalsaTroicon
    End If
  End Sub
  Private Sub wb_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles wb.PreviewKeyDown
    Dim Newfrm As frminvbrowser
    Dim Newtb As WinUI.Controls.TabPage
    ' Ctrl+T opens an empty new tab, but only on presses where flag is True, so with both keys
    ' counted together it acts on every other press.
    If e.Control And e.KeyCode = Keys.T Then
      i = i + 1
      If flag = True Then
        Newfrm = New frminvbrowser
        Newtb = New WinUI.Controls.TabPage(Newfrm)
        IbrowserManager.AddTab(Newtb, "")
        flag = False
      Else
        flag = True
      End If
    End If

    ' Ctrl+Y opens YoutubeDL; controlDown is local, so it starts False on each key event.
    Dim controlDown As Boolean = False
    If e.Control = True Then
      controlDown = True
    End If
    If controlDown = True Then
      If e.KeyCode = Keys.Y Then
        controlDown = False
        YoutubeDL.Show()
      End If
    End If
    ' F11 toggles both toolbars and the media player together. Showing them brings the player back
    ' only when the Music setting is on.
    If e.KeyCode = Keys.F11 Then
      i = i + 1
      If flag = True Then
        If Ibrowser.Toolbar1.Visible = True Then
          Ibrowser.Toolbar1.Visible = False
          Ibrowser.Toolbar2.Visible = False
          Ibrowser.mediaplayer.Visible = False
        Else
          Ibrowser.Toolbar1.Visible = True
          Ibrowser.Toolbar2.Visible = True
          If My.Settings.Music = True Then
            Ibrowser.mediaplayer.Visible = True
          End If
        End If
        flag = False
      Else
        flag = True
      End If
    End If

  End Sub
  Private Sub oDoc_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs) Handles oDoc.MouseMove
    ' The label is set before oElement is refreshed, so it shows the tag found on the previous
    ' move. On Error Resume Next skips the failure when oElement is still Nothing on the first
    ' move.
    On Error Resume Next
    If My.Settings.ShowTags Then : MainForm.lblElement.Text = "<" & oElement.TagName & ">" : Else : MainForm.lblElement.Text = String.Empty : End If
    oElement = oDoc.GetElementFromPoint(e.MousePosition)
  End Sub
  Private Function FixURL(ByVal sURL As String) As String
    sURL = sURL.Trim
    If Not sURL.ToLower.StartsWith("http://") Then sURL = "http://" & sURL
    Return sURL
  End Function
  Private Sub wb_CanGoBackChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles wb.CanGoBackChanged
    ' Reads the shared CurrentWB, not wb. The tooltip is only written when the button becomes
    ' enabled.
    Ibrowser.TravelButtons.ButtonControl.BackEnabled = CurrentWB.CanGoBack
    If Ibrowser.TravelButtons.ButtonControl.BackEnabled Then
      Ibrowser.TravelButtons.ButtonControl.BackToolTip = "Go Back"
    End If
  End Sub

  Private Sub wb_CanGoForwardChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles wb.CanGoForwardChanged
    Ibrowser.TravelButtons.ButtonControl.ForwardEnabled = CurrentWB.CanGoForward
    If Ibrowser.TravelButtons.ButtonControl.ForwardEnabled Then
      Ibrowser.TravelButtons.ButtonControl.ForwardToolTip = "Go Forward"
    End If
  End Sub

  Private Sub wb_StatusTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles wb.StatusTextChanged
    ' Only the tab that is current writes its status text. An empty status on Ibrowser's label
    ' then shows "Done".
    If CurrentWB Is wb Then
      MainForm.slbstatus.Text = wb.StatusText
    End If
    If Ibrowser.slbstatus.Text = "" Then MainForm.slbstatus.Text = "Done"
  End Sub

  Private Sub wb_DocumentTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles wb.DocumentTitleChanged
    Me.Text = wb.DocumentTitle
    MainForm.Text = wb.DocumentTitle & " - " & appname
  End Sub

  Private Sub wb_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles wb.ProgressChanged
    Dim progressPercentage As Integer
    Dim currentProgress As Integer = CInt(e.CurrentProgress)
    Dim maximumProgress As Integer = CInt(e.MaximumProgress)

    ' A maximum below 1 is raised to 1 so the division cannot fail, e.g. current 30 of maximum 120
    ' gives Int(25.0) = 25.
    If maximumProgress < 1 Then maximumProgress = 1

    progressPercentage = CInt(Int((currentProgress / maximumProgress) * 100))

    ' Results outside 0 to 100 leave the bar as it was, e.g. current 150 of maximum 100 gives 150
    ' and exits.
    If progressPercentage > 100 Or progressPercentage < 0 Then
      Exit Sub
    End If

    MainForm.progbar.Value = progressPercentage
  End Sub

  Private Sub wb_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles wb.Navigated
    Dim imgurl As String
    MainForm.progbar.Visible = False
    ' Builds the favicon location from the domain alone, e.g. domain "example.org" gives
    ' "example.org/favicon.ico", and puts the result on this form's tab.
    imgurl = wb.Document.Domain
    imgurl = imgurl + "/favicon.ico"
    Icon = IbrowserManager.GetFavIcon(imgurl)
    MainForm.tc.TabPages(Me).Icon = Me.Icon
    MainForm.Text = wb.DocumentTitle & " - " & appname
    MainForm.cburl.Text = wb.Url.ToString
    ' With history on, a URL is recorded in the combo box and in URLHistory only the first time;
    ' the combo box's contents serve as the duplicate check.
    If My.Settings.ZalsaTroHistory Then
      If Ibrowser.cburl.Items.Contains(wb.Url.ToString) = False Then
        Ibrowser.cburl.Items.Add(wb.Url.ToString)
        My.Settings.URLHistory.Add(wb.Url.ToString)

      End If
    End If
    ' Taken from the shared CurrentWB, not from wb.
    My.Settings.LastVisited = CurrentWB.Document.Domain
  End Sub


  Private Sub wb_NavigatingExtended(ByVal sender As Object, ByVal e As InvBrowser.WebBrowserNavigatingExtendedEventArgs) Handles wb.NavigatingExtended
    MainForm.progbar.Visible = True
    My.Settings.CurrentDLURL = e.Url
    Dim dltype As String
    Dim unblocksite As String
    ' Every download type is tried, e.g. ".zip" matches ".../a.zip". With downloads enabled, a
    ' match cancels the navigation and selects the URL in DownloadManager, adding it to the list
    ' only once. With downloads off, the URL is only recorded in DLHistory and the navigation goes
    ' ahead.
    For Each dltype In My.Settings.DLTypes
      If e.Url.EndsWith(dltype) Then
        If My.Settings.UseDL Then
          If Not My.Settings.DLHistory.Contains(e.Url) Then
            e.Cancel = True
            If Not DownloadManager.lbdownloads.Items.Contains(e.Url) Then DownloadManager.lbdownloads.Items.Add(e.Url)
            DownloadManager.Show()
            DownloadManager.lbdownloads.SelectedItem = e.Url
          Else
            If My.Settings.DLHistory.Contains(e.Url) Then
              e.Cancel = True
              DownloadManager.Show()
              DownloadManager.lbdownloads.SelectedItem = e.Url
            End If
          End If
        Else
          If Not My.Settings.DLHistory.Contains(e.Url) Then My.Settings.DLHistory.Add(e.Url)
        End If
      End If

    Next
    ' With no blocked pop-up waiting, any temporary allowance ends here. If UnblockedSites is
    ' empty, the loop below does not run and this result stands.
    If popURL = "" Then
      If TempAllowPopupsTool.Checked Then
        TempAllowPopupsTool.Checked = False
      End If
    End If
    ' Substring match. The first matching entry allows pop-ups; with none matching they are not
    ' allowed.
    For Each unblocksite In My.Settings.UnblockedSites
      If e.Url.Contains(unblocksite) Then
        TempAllowPopupsTool.Checked = True
        Exit For
      Else
        TempAllowPopupsTool.Checked = False
      End If
    Next

    ' Any pop-up info bar from the previous page is hidden on each navigation.
    If InfoBar.Visible Then InfoBar.Visible = False
    MainForm.slbstatus.Text = "Done"
  End Sub

  Private Sub wb_NewWindowExtended(ByVal sender As Object, ByVal e As InvBrowser.WebBrowserNewWindowExtendedEventArgs) Handles wb.NewWindowExtended
    Dim dlurl As String
    Dim unblockedsites As String

    ' Same download test as in NavigatingExtended, except that with downloads off the URL goes
    ' onto DownloadManager's list unless DLHistory already has it. Control then falls through to
    ' the pop-up handling below.
    For Each dlurl In My.Settings.DLTypes
      If e.Url.EndsWith(dlurl) Then
        If My.Settings.UseDL = True Then
          If Not My.Settings.DLHistory.Contains(e.Url) Then
            e.Cancel = True
            If Not DownloadManager.lbdownloads.Items.Contains(e.Url) Then
              DownloadManager.lbdownloads.Items.Add(e.Url)
            End If
            DownloadManager.Show()
            DownloadManager.lbdownloads.SelectedItem = e.Url
          Else
            If My.Settings.DLHistory.Contains(e.Url) Then
              e.Cancel = True
              DownloadManager.Show()
            End If
          End If
        Else
          If Not My.Settings.DLHistory.Contains(e.Url) Then
            DownloadManager.lbdownloads.Items.Add(e.Url)
          End If
        End If
      End If
    Next
    ' Matches against the page that asks for the pop-up (wb.Url), not against the pop-up's own
    ' URL.
    For Each unblockedsites In My.Settings.UnblockedSites
      If wb.Url.ToString.Contains(unblockedsites) Then
        TempAllowPopupsTool.Checked = True
        Exit For
      Else
        TempAllowPopupsTool.Checked = False
      End If
    Next
    ' The element under the mouse at the last move decides the case. Clicks on A, FONT or IMG
    ' always open in a new tab, whatever the blocker says. Anything else, or no element yet,
    ' goes through the popup blocker.
    If oElement IsNot Nothing AndAlso oElement.TagName = "A" Then
      e.Cancel = True
      Dim frm As New frminvbrowser
      IbrowserManager.AddTab(frm, e.Url)
    ElseIf oElement IsNot Nothing AndAlso oElement.TagName = "FONT" Then
      e.Cancel = True
      Dim frm As New frminvbrowser
      IbrowserManager.AddTab(frm, e.Url)
    ElseIf oElement IsNot Nothing AndAlso oElement.TagName = "IMG" Then
      e.Cancel = True
      Dim frm As New frminvbrowser
      IbrowserManager.AddTab(frm, e.Url)
    Else
      ' With the blocker on and no allowance, the request is cancelled and kept in popURL for the
      ' info-bar buttons. Any error from showing the bar or playing the sound is swallowed, and
      ' Timer2 is enabled either way.
      If My.Settings.Popupblocker Then
        If TempAllowPopupsTool.Checked Then
          e.Cancel = True
          Dim frm As New frminvbrowser
          IbrowserManager.AddTab(frm, e.Url)
        Else
          Try
            e.Cancel = True
            InfoBar.Show()
            popURL = e.Url
            My.Computer.Audio.Play(My.Resources.Windows_Pop_up_Blocked, AudioPlayMode.Background)
          Catch ex As Exception

          End Try
          Ibrowser.Timer2.Enabled = True
        End If
      Else
        e.Cancel = True
        Dim frm As New frminvbrowser
        IbrowserManager.AddTab(frm, e.Url)
      End If
    End If

  End Sub

  Private Sub wb_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wb.NewWindow
    ' Cancels the plain NewWindow event, so pop-ups open only through the tabs that
    ' wb_NewWindowExtended creates.
    e.Cancel = True
  End Sub

  Private Sub wb_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
    ' Assigning oDoc here re-attaches oDoc_MouseMove to the newly loaded document.
    oDoc = wb.Document
    MainForm.Text = wb.DocumentTitle & " - " & appname
    MainForm.progbar.Visible = False
    ' From here on, any runtime error moves on to the next statement instead of stopping the
    ' handler.
    On Error Resume Next


    Dim frm As Form = MainForm.tc.SelectedForm

    If MainForm.Text.Contains("Internet Explorer cannot display the webpage") Then
      MainForm.Text = "SolroRex cannot display the webpage."
      frm.Text = "SolroRex cannot display the webpage."
    End If


    ' One entry is dropped before a possible add, so the queue never holds more than six: at 6 it
    ' drops to 5, then may grow back to 6.
    If hist.Count > 5 Then
      hist.Dequeue()
    End If
    Console.WriteLine(wb.DocumentTitle & vbNewLine & wb.Url.ToString)
    ' Only the completion whose URL is the page's own adds history, so completions for other URLs,
    ' such as frames, add nothing. A page already in the queue is not added again, comparing
    ' lowercase URL text.
    If e.Url = wb.Url Then
      Dim isNew As Boolean = True
      For Each i As Object In hist
        Dim entry = TryCast(i, Object())
        If wb.Url.ToString.ToLower = entry(1).ToString.ToLower Then
          isNew = False
        End If
      Next
      If isNew Then
        hist.Enqueue(New Object() {wb.DocumentTitle, e.Url})
      End If
    Else
    End If

    ' The dropdown is rebuilt from scratch each time. Each item carries its Uri in Tag, which
    ' MenuItem_Click casts back with DirectCast, so entries must keep a Uri in slot 1.
    dropdownlist.Items.Clear()
    For Each i As Object In hist
      Dim ts As Object() = TryCast(i, Object())
      Dim tm As New ToolStripMenuItem(DirectCast(ts(0), String))
      tm.Tag = ts(1)
      tm.ToolTipText = ts(1).ToString
      AddHandler tm.Click, AddressOf MenuItem_Click
      dropdownlist.Items.Add(tm)
    Next

    ' When the main window has focus but the current browser does not, focus moves into the page
    ' document.
    If MainForm.Focused Then
      If IbrowserManager.CurrentWB.Focused = False Then
        IbrowserManager.CurrentWB.Document.Window.Focus()
      End If
    End If
  End Sub
  Private Sub MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    Dim tm As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
    If tm IsNot Nothing Then
      wb.Navigate(DirectCast(tm.Tag, Uri))
    End If
  End Sub
  Private Sub MainCM_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MainCM.Opening
    ' Stores the status text (the hovered link's URL while over a link) in StatusText.
    ' CopyLinkLocationTool, OpenIE, mnuopenimagelinknewtab and OpenNewTabTool read that stored
    ' copy.
    My.Settings.StatusText = Ibrowser.slbstatus.Text
    ' With no element under the mouse yet, the image and link items keep whatever state they last
    ' had.
    If Not IsNothing(oElement) Then
      If oElement.TagName = "IMG" Then
        mnuimgsaveastool.Enabled = True
        mnuopennewtab.Enabled = True
        mnuopenimagelinknewtab.Enabled = True
        mnucopyimgtool.Enabled = True
        mnuimage.Enabled = True
      Else
        mnuimgsaveastool.Enabled = False
        mnuopennewtab.Enabled = False
        mnuopenimagelinknewtab.Enabled = False
        mnucopyimgtool.Enabled = False
        mnuimage.Enabled = False
      End If
    End If
    If My.Settings.StatusText.Contains("http://") Then
      CopyLinkLocationTool.Enabled = True
    ElseIf My.Settings.StatusText.Contains("https://") Then
      CopyLinkLocationTool.Enabled = True
    Else
      CopyLinkLocationTool.Enabled = False
    End If
    If Not IsNothing(oElement) Then
      If oElement.TagName = "A" OrElse oElement.TagName = "FONT" Then
        OpenNewTabTool.Enabled = True
        OpenIE.Enabled = True
        mnulink.Enabled = True
      Else
        OpenNewTabTool.Enabled = False
        OpenIE.Enabled = False
        mnulink.Enabled = False
      End If
    End If
    If Ibrowser.slbstatus.Text = "Done" Then mnuopenimagelinknewtab.Enabled = False

    If My.Settings.Music Then
      MusicToolsTool.Enabled = True
    Else : MusicToolsTool.Enabled = False
    End If
    mnuback.Enabled = CurrentWB.CanGoBack
    mnuforward.Enabled = CurrentWB.CanGoForward

    If Clipboard.ContainsText Then
      PasteTool.Enabled = True
    Else : PasteTool.Enabled = False
    End If
    ' GotPlaylist sets Next and Previous first, but any play state set below overrides them. For
    ' example, Paused enables Resume, Stop, Next and Previous and disables Pause.
    If My.Settings.GotPlaylist Then : NextSongTool.Enabled = True : PreviousSongTool.Enabled = True : Else : NextSongTool.Enabled = False : PreviousSongTool.Enabled = False : End If
    If Ibrowser.mediaplayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then
      StopSongTool.Enabled = True
      PauseSongTool.Enabled = True
      ResumeSongTool.Enabled = True
      NextSongTool.Enabled = True
      PreviousSongTool.Enabled = True
    ElseIf Ibrowser.mediaplayer.playState = WMPLib.WMPPlayState.wmppsPaused Then
      ResumeSongTool.Enabled = True
      StopSongTool.Enabled = True
      PauseSongTool.Enabled = False
      NextSongTool.Enabled = True
      PreviousSongTool.Enabled = True
    ElseIf Ibrowser.mediaplayer.playState = WMPLib.WMPPlayState.wmppsStopped Then
      ResumeSongTool.Enabled = True
      StopSongTool.Enabled = False
      PauseSongTool.Enabled = False
      NextSongTool.Enabled = True
      PreviousSongTool.Enabled = True
    Else
      ResumeSongTool.Enabled = False
      StopSongTool.Enabled = False
      PauseSongTool.Enabled = False
      NextSongTool.Enabled = False
      PreviousSongTool.Enabled = False
    End If
    If My.Settings.Popupblocker = False Then
      TempAllowPopupsTool.Enabled = False
    Else
      TempAllowPopupsTool.Enabled = True
    End If
  End Sub

  Private Sub PagePropertiesTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PagePropertiesTool.Click
    CurrentWB.ShowPropertiesDialog()
  End Sub

  Private Sub RefreshTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshTool.Click
    CurrentWB.Refresh()
  End Sub

  Private Sub CutTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CutTool.Click
    ' The edit commands run on the current document with DBNull.Value as the command's value
    ' argument.
    CurrentWB.Document.ExecCommand("Cut", False, DBNull.Value)
  End Sub

  Private Sub CopyTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyTool.Click
    CurrentWB.Document.ExecCommand("Copy", False, DBNull.Value)
  End Sub

  Private Sub PasteTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteTool.Click
    CurrentWB.Document.ExecCommand("Paste", False, DBNull.Value)
  End Sub

  Private Sub ShowSourceTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowSourceTool.Click
    CurrentWB.ShowSource()
  End Sub

  Private Sub mnuback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuback.Click
    If CurrentWB.CanGoBack Then
      CurrentWB.GoBack()
    End If
  End Sub

  Private Sub mnuforward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuforward.Click
    If CurrentWB.CanGoForward Then
      CurrentWB.GoForward()
    End If
  End Sub
  
  Private Sub ResumeSongTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResumeSongTool.Click
    Ibrowser.mediaplayer.Ctlcontrols.play()
  End Sub

  Private Sub PauseSongTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PauseSongTool.Click
    Ibrowser.mediaplayer.Ctlcontrols.pause()
  End Sub

  Private Sub StopSongTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopSongTool.Click
    Ibrowser.mediaplayer.Ctlcontrols.stop()
  End Sub

  Private Sub NextSongTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextSongTool.Click
    Ibrowser.mediaplayer.Ctlcontrols.next()
  End Sub

  Private Sub PreviousSongTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviousSongTool.Click
    Ibrowser.mediaplayer.Ctlcontrols.previous()
  End Sub
  Private Sub CurrentURLToFavoritesTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentURLToFavoritesTool.Click
    CurrentWB.AddToFavorites("", "")
    If Ibrowser.favspanel.Visible = True Then
      Ibrowser.favspanel.Visible = False
    End If
  End Sub

  Private Sub CurrentURLToUnblockedSitesTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrentURLToUnblockedSitesTool.Click
    ' Adds this page's domain to the unblocked sites and reloads, so NavigatingExtended checks the
    ' list again and sets TempAllowPopupsTool.
    My.Settings.UnblockedSites.Add(wb.Document.Domain)
    CurrentWB.Navigate(CurrentWB.Url.ToString)
  End Sub

  Private Sub DownloadManagerTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownloadManagerTool.Click
    DownloadManager.Show()
  End Sub

  Private Sub HistoryTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HistoryTool.Click
    ZalsaTroHistory.Show()
  End Sub

  Private Sub FavoritesTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FavoritesTool.Click
    If Ibrowser.favspanel.Visible = False Then
      Ibrowser.favspanel.Visible = True
    Else
      Ibrowser.favspanel.Visible = False
    End If
  End Sub

  Private Sub MusicLibraryTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MusicLibraryTool.Click
    MusicLibrary.Show()
  End Sub

  Private Sub mnupageselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnupageselectall.Click
    CurrentWB.Document.Focus()
    CurrentWB.Document.ExecCommand("SelectAll", False, DBNull.Value)
    CurrentWB.Document.Focus()
  End Sub

 
  Private Sub TempAllowPopupsTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempAllowPopupsTool.Click
    If TempAllowPopupsTool.Checked = True Then
      TempAllowPopupsTool.Checked = False
    Else
      TempAllowPopupsTool.Checked = True
    End If
  End Sub

  Private Sub SaveAsTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsTool.Click
    CurrentWB.ShowSaveAsDialog()
  End Sub
  Private Sub CopyLinkLocationTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyLinkLocationTool.Click
    Clipboard.SetText(My.Settings.StatusText)
  End Sub

  Private Sub OpenIE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenIE.Click
    Dim startinfo As System.Diagnostics.ProcessStartInfo
    Dim p As System.Diagnostics.Process
    startinfo = New System.Diagnostics.ProcessStartInfo()
    p = New System.Diagnostics.Process
    Try
      startinfo.UseShellExecute = True
      startinfo.FileName = "iexplore.exe"
      ' The URL is wrapped in quotes and its own quotes become %22 so it stays one argument, e.g.
      ' a"b becomes "a%22b". Any failure to start the process is ignored.
      startinfo.Arguments = """" & My.Settings.StatusText.Replace("""", "%22") & """"
      p.StartInfo = startinfo
      p.Start()
    Catch ex As Exception
    End Try
  End Sub


  Private Sub mnuimgsaveastool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuimgsaveastool.Click
    Dim ImageHolder As New PictureBox
    Dim SaveFileDialog1 As New SaveFileDialog
    Dim myFile As String
    Dim mySplit() As String
    Try
      SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
      mySplit = Split(oElement.GetAttribute("src"), "/")
      SaveFileDialog1.Title = "Save Web Image"
      SaveFileDialog1.FileName = mySplit(UBound(mySplit))
      SaveFileDialog1.Filter = " .jpg|*.jpg|.gif|*.gif"
      If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
        myFile = SaveFileDialog1.FileName
        If myFile = String.Empty Then Exit Sub
        IbrowserManager.LoadWebImageToPictureBox(ImageHolder, oElement.GetAttribute("src"))
        ' Saved in the format of the type the user picked: the filter's second entry is .gif.
        ImageHolder.Image.Save(myFile, If(SaveFileDialog1.FilterIndex = 2, ImageFormat.Gif, ImageFormat.Jpeg))
      End If
    Catch ex As Exception
      ' Any failure, such as a missing oElement or an image that does not load, is shown in a
      ' message box. Finally disposes the dialog and the temporary PictureBox in every case.
      MsgBox(ex.Message)
    Finally
      ImageHolder.Dispose()
      SaveFileDialog1.Dispose()
    End Try
  End Sub

  Private Sub mnuopennewtab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuopennewtab.Click
    Dim frm As New frminvbrowser
    IbrowserManager.AddTab(frm, oElement.GetAttribute("src"))
  End Sub

  Private Sub mnuopenimagelinknewtab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuopenimagelinknewtab.Click
    Dim frm As New frminvbrowser
    IbrowserManager.AddTab(frm, My.Settings.StatusText)
  End Sub
  Private Sub mnucopyimgtool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnucopyimgtool.Click
    Dim ImageHolder As New PictureBox
    ' The image is loaded into a temporary PictureBox, placed on the clipboard and then disposed.
    IbrowserManager.LoadWebImageToPictureBox(ImageHolder, oElement.GetAttribute("src"))
    Clipboard.SetImage(ImageHolder.Image)
    ImageHolder.Dispose()
  End Sub
  Private Sub PopupBlockerSettingsTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupBlockerSettingsTool.Click
    Additionalsettings.Show()
    ' Opens Additionalsettings at index 1 of its tc, the second page.
    Additionalsettings.tc.SelectTab(1)
  End Sub
  Private Sub TurnOffPopupBlockerTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TurnOffPopupBlockerTool.Click
    My.Settings.Popupblocker = False
    ' Turns the blocker off, reloads the page's domain and hides the info bar.
    CurrentWB.Navigate(wb.Document.Domain)
    InfoBar.Visible = False
  End Sub

  Private Sub TemporarilyAllowPopupsFromThisSiteTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemporarilyAllowPopupsFromThisSiteTool.Click
    TempAllowPopupsTool.Checked = True
    InfoBar.Visible = False
    Dim frm As New frminvbrowser
    ' Opens the pop-up held in popURL in a new tab. The allowance stays only until a later
    ' navigation clears or resets it.
    IbrowserManager.AddTab(frm, popURL)
  End Sub


  Private Sub AddSiteToUnblockedSites_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddSiteToUnblockedSites.Click
    My.Settings.UnblockedSites.Add(wb.Document.Domain)
    TempAllowPopupsTool.Checked = True
    InfoBar.Visible = False
    Dim frm As New frminvbrowser
    IbrowserManager.AddTab(frm, popURL)
  End Sub


  Private Sub OpenNewTabTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenNewTabTool.Click
    If Not IsNothing(oElement) Then
      ' For FONT the link target comes from the stored status text, since the URL is read from the
      ' status instead of the element; any other element uses its HREF attribute.
      If oElement.TagName = "FONT" Then
        Dim frm As New frminvbrowser
        IbrowserManager.AddTab(frm, My.Settings.StatusText)
      Else
        Dim frm As New frminvbrowser
        IbrowserManager.AddTab(frm, oElement.GetAttribute("HREF"))
      End If
    End If
  End Sub

  Private Sub FindTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindTool.Click
    ' Sends Ctrl+F to whichever control has focus and relies on that control to open its find
    ' dialog.
    System.Windows.Forms.SendKeys.Send("^f")
  End Sub

  
End Class
