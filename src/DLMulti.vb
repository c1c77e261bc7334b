' Runs a form that downloads up to five links at once, with one client, progress bar, busy flag
' and settings entry for each link slot. The list box is filled at load from the saved history,
' and double-clicking an entry puts it into the first empty of five link boxes. A single button
' starts every filled slot, or, while any slot is busy, cancels the first busy one. Each
' completion handler clears its own flag. The handler that finds all five flags clear after a
' download with no error offers to open the save folder, and it may end the application. Closing
' the form writes the list back to the history setting.
Imports System.ComponentModel
Imports System.Net
Public Class DLMulti
    ''' <summary>
    ''' The five busy flags are shared by the button handler and the completion handlers. Each flag
    ''' turns True when its slot's download starts and False when that download completes or is
    ''' cancelled from the button. The start branch of the button runs only when all five flags are
    ''' False.
    ''' </summary>
    Private isBusy1 As Boolean
    Private isBusy2 As Boolean
    Private isBusy3 As Boolean
    Private isBusy4 As Boolean
    Private isBusy5 As Boolean
    ''' <summary>
    ''' Copies the saved history into the list box, skipping any entry that is already present, so a
    ''' history that holds the same link twice shows it once. The save folder box is then filled
    ''' from the stored default location.
    ''' </summary>
    Private Sub DLMulti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each Item As String In My.Settings.DLHistory
            If lbdownloads.Items.Contains(Item) = False Then
                lbdownloads.Items.Add(Item)
            End If
        Next

        txtsaveto.Text = My.Settings.DefaultLocation

    End Sub

    ''' <summary>
    ''' Keeps the list box disabled while it has no entries. This runs only when the selection
    ''' changes, so adding items does not re-enable it on its own.
    ''' </summary>
    Private Sub lbdownloads_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbdownloads.SelectedIndexChanged
        If lbdownloads.Items.Count = 0 Then
            lbdownloads.Enabled = False
        Else
            lbdownloads.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Places the selected link into the first empty slot, checked in order 1 to 5. If all five
    ''' boxes already hold text, the double-click does nothing. No selection also lands in the
    ''' message branch, because VB compares Nothing as equal to "".
    ''' </summary>
    Private Sub lbdownloads_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbdownloads.DoubleClick
        If Not lbdownloads.SelectedItem = "" Then
            If tblink1.Text = "" Then
                tblink1.Text = lbdownloads.SelectedItem
            ElseIf tblink2.Text = "" Then
                tblink2.Text = lbdownloads.SelectedItem
            ElseIf tblink3.Text = "" Then
                tblink3.Text = lbdownloads.SelectedItem
            ElseIf tblink4.Text = "" Then
                tblink4.Text = lbdownloads.SelectedItem
            ElseIf tblink5.Text = "" Then
                tblink5.Text = lbdownloads.SelectedItem
            End If
        Else
            MsgBox("Make sure you select a download!")
        End If

    End Sub

    ''' <summary>
    ''' On close, the history setting is rebuilt from the list box in its current order, and the
    ''' five per-slot link settings are blanked. The settings are only persisted here, and the
    ''' process only ended, when Ibrowser is hidden and a user name is set. In every other case the
    ''' changes stay in memory.
    ''' </summary>
    Private Sub Me_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing


        If Not Ibrowser.Visible Then
            My.Settings.DLHistory.Clear()

            Dim item As String
            For Each item In lbdownloads.Items
                My.Settings.DLHistory.Add(item)
            Next
            My.Settings.DL1 = ""
            My.Settings.DL2 = ""
            My.Settings.DL3 = ""
            My.Settings.DL4 = ""
            My.Settings.DL5 = ""

            ' End stops the whole process at once, so Save must come before it, or the history
            ' written above would be lost.
            If My.Settings.User <> "" Then
                My.Settings.Save()
                End
            End If
        Else
            My.Settings.DLHistory.Clear()
            Dim item As String
            For Each item In lbdownloads.Items
                My.Settings.DLHistory.Add(item)
            Next
            My.Settings.DL1 = ""
            My.Settings.DL2 = ""
            My.Settings.DL3 = ""
            My.Settings.DL4 = ""
            My.Settings.DL5 = ""
        End If


    End Sub


    ''' <summary>
    ''' Turns a byte count into text, using the largest binary unit (1024-based) that the value
    ''' reaches, with two decimals in the culture's number format. For example, 1536 / 1024 = 1.5
    ''' gives "1.50 KB", and 1048576 gives "1.00 MB". Negative counts fall through to the empty
    ''' string.
    ''' </summary>
    Public Shared Function FormatBytes(ByVal bytes As Long) As String

        Dim size As Double
        ' 1073741824 is 1024^3, so anything from one GiB upward is reported in GB with no larger
        ' unit. For example, 5368709120 gives "5.00 GB".
        If (bytes >= 1073741824) Then

            size = bytes / 1073741824
            Return String.Format("{0:N2}", size) & " GB"

        ElseIf bytes >= 1048576 And bytes <= 1073741823 Then

            size = bytes / 1048576
            Return String.Format("{0:N2}", size) & " MB"

        ElseIf bytes >= 1024 And bytes <= 1048575 Then

            size = bytes / 1024
            Return String.Format("{0:N2}", size) & " KB"

        ElseIf bytes >= 0 And bytes <= 1023 Then

            ' Values below 1024 keep no decimals, but N0 still groups digits. In an en-US culture,
            ' 1023 gives "1,023 Bytes".
            Return String.Format("{0:N0}", bytes) & " Bytes"

        Else

            Return ""

        End If

    End Function


    ''' <summary>
    ''' Completion for slot 1. The flag is cleared first, so that the all-idle check below counts
    ''' this slot as finished. For example, if slots 1 and 3 were started and slot 3 ends first,
    ''' isBusy1 is still True and no prompt appears. When slot 1 ends later, all flags are False and
    ''' the prompt is shown. A download that ends with an error clears its flag but never prompts,
    ''' even if it is the last.
    ''' </summary>
    Private Sub Client1_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Client1.DownloadFileCompleted
        isBusy1 = False
        btndownloads.Text = "Start Downloads"


        ' A progress bar is only forced to 100 on success, so a failed slot keeps its last
        ' reported percentage.
        If e.Error Is Nothing Then
            progbar1.Value = 100
            If btndownloads.Text = "Start Downloads" Then
                If Not isBusy1 Then
                    If Not isBusy2 Then
                        If Not isBusy3 Then
                            If Not isBusy4 Then
                                If Not isBusy5 Then
                                    If MessageBox.Show("Your download are complete, would you like to open the folder they are stored in now?", "Downloads Complete!", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                        ' Process.Start with a folder path asks the shell to open
                                        ' that folder in a window.
                                        Process.Start(txtsaveto.Text)
                                        ' When Ibrowser is hidden, the slot links are blanked and
                                        ' saved before End terminates the process. When Ibrowser
                                        ' is visible, the form stays open and the settings are
                                        ' left untouched.
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    Else
                                        ' Declining the prompt takes the same settings and exit
                                        ' path as accepting it, but without opening the folder.
                                        progbar1.Value = 100
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Slot 2 version of the completion logic. It clears isBusy2 and then prompts only if every
    ''' slot is idle and this download had no error.
    ''' </summary>
    Private Sub Client2_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Client2.DownloadFileCompleted
        isBusy2 = False
        btndownloads.Text = "Start Downloads"


        If e.Error Is Nothing Then
            progbar2.Value = 100
            If btndownloads.Text = "Start Downloads" Then
                If Not isBusy1 Then
                    If Not isBusy2 Then
                        If Not isBusy3 Then
                            If Not isBusy4 Then
                                If Not isBusy5 Then
                                    If MessageBox.Show("Your download are complete, would you like to open the folder they are stored in now?", "Downloads Complete!", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                        Process.Start(txtsaveto.Text)
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    Else
                                        progbar2.Value = 100
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Slot 3 version of the completion logic. It clears isBusy3 and then prompts only if every
    ''' slot is idle and this download had no error.
    ''' </summary>
    Private Sub Client3_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Client3.DownloadFileCompleted
        isBusy3 = False
        btndownloads.Text = "Start Downloads"


        If e.Error Is Nothing Then
            progbar3.Value = 100
            If btndownloads.Text = "Start Downloads" Then
                If Not isBusy1 Then
                    If Not isBusy2 Then
                        If Not isBusy3 Then
                            If Not isBusy4 Then
                                If Not isBusy5 Then
                                    If MessageBox.Show("Your download are complete, would you like to open the folder they are stored in now?", "Downloads Complete!", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                        Process.Start(txtsaveto.Text)
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    Else
                                        progbar3.Value = 100
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Slot 4 version of the completion logic. It clears isBusy4 and then prompts only if every
    ''' slot is idle and this download had no error.
    ''' </summary>
    Private Sub Client4_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Client4.DownloadFileCompleted
        isBusy4 = False
        btndownloads.Text = "Start Downloads"


        If e.Error Is Nothing Then
            progbar4.Value = 100
            If btndownloads.Text = "Start Downloads" Then
                If Not isBusy1 Then
                    If Not isBusy2 Then
                        If Not isBusy3 Then
                            If Not isBusy4 Then
                                If Not isBusy5 Then
                                    If MessageBox.Show("Your download are complete, would you like to open the folder they are stored in now?", "Downloads Complete!", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                        Process.Start(txtsaveto.Text)
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    Else
                                        progbar4.Value = 100
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Slot 5 version of the completion logic. It clears isBusy5 and then prompts only if every
    ''' slot is idle and this download had no error.
    ''' </summary>
    Private Sub Client5_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Client5.DownloadFileCompleted
        isBusy5 = False
        btndownloads.Text = "Start Downloads"


        If e.Error Is Nothing Then
            progbar5.Value = 100
            If btndownloads.Text = "Start Downloads" Then
                If Not isBusy1 Then
                    If Not isBusy2 Then
                        If Not isBusy3 Then
                            If Not isBusy4 Then
                                If Not isBusy5 Then
                                    If MessageBox.Show("Your download are complete, would you like to open the folder they are stored in now?", "Downloads Complete!", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                        Process.Start(txtsaveto.Text)
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    Else
                                        progbar5.Value = 100
                                        If Not Ibrowser.Visible Then
                                            My.Settings.DL1 = ""
                                            My.Settings.DL2 = ""
                                            My.Settings.DL3 = ""
                                            My.Settings.DL4 = ""
                                            My.Settings.DL5 = ""
                                            My.Settings.Save()
                                            End
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' ProgressPercentage is an integer from 0 to 100, so it fits the bar directly. Any slot
    ''' reporting progress switches the button back to cancel mode, even after another slot's
    ''' completion has set it to "Start Downloads".
    ''' </summary>
    Private Sub Client1_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Client1.DownloadProgressChanged
        progbar1.Value = e.ProgressPercentage

        btndownloads.Text = "Cancel Current Download"
    End Sub

    ''' <summary>
    ''' Same progress handling for slot 2.
    ''' </summary>
    Private Sub Client2_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Client2.DownloadProgressChanged
        progbar2.Value = e.ProgressPercentage

        btndownloads.Text = "Cancel Current Download"
    End Sub

    ''' <summary>
    ''' Same progress handling for slot 3.
    ''' </summary>
    Private Sub Client3_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Client3.DownloadProgressChanged
        progbar3.Value = e.ProgressPercentage

        btndownloads.Text = "Cancel Current Download"
    End Sub

    ''' <summary>
    ''' Same progress handling for slot 4.
    ''' </summary>
    Private Sub Client4_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Client4.DownloadProgressChanged
        progbar4.Value = e.ProgressPercentage

        btndownloads.Text = "Cancel Current Download"
    End Sub

    ''' <summary>
    ''' Same progress handling for slot 5.
    ''' </summary>
    Private Sub Client5_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Client5.DownloadProgressChanged
        progbar5.Value = e.ProgressPercentage

        btndownloads.Text = "Cancel Current Download"
    End Sub


    ''' <summary>
    ''' One button both starts and cancels downloads, and the choice depends only on the busy flags,
    ''' not on the button text. A folder and at least one link are required. The five texts are
    ''' joined, so the second check fails only when every box is empty.
    ''' </summary>
    Private Sub btndownloads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndownloads.Click
        If txtsaveto.Text = "" Then
            MsgBox("Make sure you pick a place to save the file.")
        ElseIf tblink1.Text & tblink2.Text & tblink3.Text & tblink4.Text & tblink5.Text = "" Then
            MsgBox("Make sure you select a url from the box above.")
        Else

            Try
                ' While anything is busy, a click cancels only the first busy slot in order 1 to
                ' 5. That slot's link is then passed to IbrowserManager.CurrentWB.Navigate. If
                ' three slots are running, three clicks are needed to cancel them all.
                If isBusy1 Then
                    Client1.CancelAsync()
                    isBusy1 = False
                    btndownloads.Text = "Start Downloads"
                    IbrowserManager.CurrentWB.Navigate(tblink1.Text)
                ElseIf isBusy2 Then
                    Client2.CancelAsync()
                    isBusy2 = False
                    btndownloads.Text = "Start Downloads"
                    IbrowserManager.CurrentWB.Navigate(tblink2.Text)
                ElseIf isBusy3 Then
                    Client3.CancelAsync()
                    isBusy3 = False
                    btndownloads.Text = "Start Downloads"
                    IbrowserManager.CurrentWB.Navigate(tblink3.Text)
                ElseIf isBusy4 Then
                    Client4.CancelAsync()
                    isBusy4 = False
                    btndownloads.Text = "Start Downloads"
                    IbrowserManager.CurrentWB.Navigate(tblink4.Text)
                ElseIf isBusy5 Then
                    Client5.CancelAsync()
                    isBusy5 = False
                    btndownloads.Text = "Start Downloads"
                    IbrowserManager.CurrentWB.Navigate(tblink5.Text)
                Else
                    Dim downloadaddress1 As System.Uri
                    Dim downloadaddress2 As System.Uri
                    Dim downloadaddress3 As System.Uri
                    Dim downloadaddress4 As System.Uri
                    Dim downloadaddress5 As System.Uri
                    downloadaddress1 = Nothing
                    downloadaddress2 = Nothing
                    downloadaddress3 = Nothing
                    downloadaddress4 = Nothing
                    downloadaddress5 = Nothing

                    ' Each filled slot is started independently, and empty slots keep their
                    ' Nothing address and are skipped. A link that is not an absolute URI makes
                    ' the Uri constructor throw, which jumps to the catch. Slots started before
                    ' the bad one keep running, and later slots are never started.
                    If tblink1.Text <> "" Then
                        downloadaddress1 = New System.Uri(tblink1.Text)
                        progbar1.Value = 0

                        ' The file name is the link's last path segment, without its query,
                        ' appended directly to the folder. This relies on the folder text ending in
                        ' "\", e.g. "D:\Files\" + "a.zip" gives "D:\Files\a.zip".
                        Client1.DownloadFileAsync(downloadaddress1, txtsaveto.Text + DownloadManager.LocalFileName(tblink1.Text))
                        ' The slot's link is recorded in settings while its download is in flight.
                        ' Closing and the completion exit path blank it again.
                        My.Settings.DL1 = tblink1.Text
                        ' The flag is set only after DownloadFileAsync returns, so a call that
                        ' throws leaves the slot marked idle.
                        isBusy1 = True
                    End If
                    If tblink2.Text <> "" Then
                        ' Slot 2 start. The path and file name are built the same way as for slot
                        ' 1.
                        downloadaddress2 = New System.Uri(tblink2.Text)
                        progbar2.Value = 0

                        Client2.DownloadFileAsync(downloadaddress2, txtsaveto.Text + DownloadManager.LocalFileName(tblink2.Text))
                        My.Settings.DL2 = tblink2.Text
                        isBusy2 = True
                    End If
                    If tblink3.Text <> "" Then
                        ' Slot 3 start. The path and file name are built the same way as for slot
                        ' 1.
                        downloadaddress3 = New System.Uri(tblink3.Text)
                        progbar3.Value = 0

                        Client3.DownloadFileAsync(downloadaddress3, txtsaveto.Text + DownloadManager.LocalFileName(tblink3.Text))
                        My.Settings.DL3 = tblink3.Text
                        isBusy3 = True
                    End If
                    If tblink4.Text <> "" Then
                        ' Slot 4 start. The path and file name are built the same way as for slot
                        ' 1.
                        downloadaddress4 = New System.Uri(tblink4.Text)
                        progbar4.Value = 0

                        Client4.DownloadFileAsync(downloadaddress4, txtsaveto.Text + DownloadManager.LocalFileName(tblink4.Text))
                        My.Settings.DL4 = tblink4.Text
                        isBusy4 = True
                    End If
                    If tblink5.Text <> "" Then
                        ' Slot 5 start. The path and file name are built the same way as for slot
                        ' 1.
                        downloadaddress5 = New System.Uri(tblink5.Text)
                        progbar5.Value = 0

                        Client5.DownloadFileAsync(downloadaddress5, txtsaveto.Text + DownloadManager.LocalFileName(tblink5.Text))
                        My.Settings.DL5 = tblink5.Text
                        isBusy5 = True
                    End If

                    ' This runs after all filled slots have started, so the button shows cancel
                    ' mode even before the first progress event arrives.
                    btndownloads.Text = "Cancel Current Download"
                End If
            Catch ex As Exception
                ' Every exception in either branch, including a malformed link or a failed cancel
                ' or navigate, lands here with the same message.
                MessageBox.Show("You cannot download this file because it no longer exists or is not available at this time.")


            End Try

        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen folder with exactly one trailing backslash, because the download paths are
    ''' formed by plain concatenation of folder and file name. For example, "C:\Downloads" becomes
    ''' "C:\Downloads\", while a drive root such as "C:\" already ends in one and is kept as is.
    ''' </summary>
    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not FolderBrowserDialog.SelectedPath.EndsWith("\") Then
                txtsaveto.Text = FolderBrowserDialog.SelectedPath + "\"
                ' The default location is updated only in memory here. It is written to disk only
                ' when a later Save runs, on close or after the downloads complete.
                My.Settings.DefaultLocation = txtsaveto.Text
            Else
                txtsaveto.Text = FolderBrowserDialog.SelectedPath
                My.Settings.DefaultLocation = txtsaveto.Text

            End If
        End If
    End Sub

End Class
