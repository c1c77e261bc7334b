' A form that downloads a URL picked from a history list into a chosen folder, shows progress, and
' keeps the history and save folder in user settings. The download button starts an asynchronous
' download through Client, keeping the target path in dlfile and the URL in My.Settings.DLURL. The
' progress and completion handlers then update the UI and clear DLURL. isBusy turns the same
' button into a cancel button while a download runs. Load fills the list from DLHistory, and
' closing or switching to DLMulti writes the list back.
Imports System.IO
Imports System.Net

Public Class DownloadManager
    ''' <summary>
    ''' Set True only after DownloadFileAsync returns without throwing, and reset by cancel or by
    ''' the completion handler.
    ''' </summary>
    Dim isBusy As Boolean
    ''' <summary>The file the running download is written to.</summary>
    Dim dlfile As String
    ''' <summary>
    ''' Picks the unit by 1024-based thresholds, for example 1536 gives "1.50 KB" and 1048576 gives
    ''' "1.00 MB"; a negative count reaches the last branch and yields an empty string, and N2/N0
    ''' use the current culture's separators.
    ''' </summary>
    Public Shared Function FormatBytes(ByVal bytes As Long) As String
        If (bytes >= 1073741824) Then
            Dim size As Double = bytes / 1073741824
            Return String.Format("{0:N2}", size) & " GB"
        ElseIf bytes >= 1048576 And bytes <= 1073741823 Then
            Dim size As Double = bytes / 1048576
            Return String.Format("{0:N2}", size) & " MB"
        ElseIf bytes >= 1024 And bytes <= 1048575 Then
            Dim size As Double = bytes / 1024
            Return String.Format("{0:N2}", size) & " KB"
        ElseIf bytes >= 0 And bytes <= 1023 Then
            Return String.Format("{0:N0}", bytes) & " Bytes"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Busy state, button text and title are reset first, so the button works again whatever the
    ''' outcome; every branch clears DLURL and saves settings.
    ''' </summary>
    Private Sub Client_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Client.DownloadFileCompleted
        isBusy = False
        btndownload.Text = "Download"
        Me.Text = "Download Manager"
        If e.Error Is Nothing Then
            If MessageBox.Show("Download Complete, would you like to open it now?", "Download Complete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Process.Start(txtsaveto.Text)
                progbar.Value = 0
                txtbytes.Text = "0 KB Of 0 KB Downloaded"
                ' End stops the program at once, so DLURL is cleared and saved before it; with the
                ' browser window shown only the settings are saved.
                If Ibrowser.Visible = False Then
                    My.Settings.DLURL = ""
                    My.Settings.Save()
                    End
                Else
                    My.Settings.DLURL = ""
                    My.Settings.Save()
                End If
            Else
                progbar.Value = 0
                txtbytes.Text = "0 KB Of 0 KB Downloaded"
                If Ibrowser.Visible = False Then
                    My.Settings.DLURL = ""
                    My.Settings.Save()
                    End
                Else
                    My.Settings.DLURL = ""
                    My.Settings.Save()
                End If
            End If
        Else
            ' Cancellation is recognised only inside the error branch, and only then is the
            ' partial file at dlfile deleted.
            If e.Cancelled Then
                MessageBox.Show("The download was canceled!")
                My.Settings.DLURL = ""
                My.Settings.Save()
                ' The partial file is the one the download started, whatever is selected now.
                File.Delete(dlfile)
            Else
                MessageBox.Show("There was an error trying to download the file, or another type of error occurred.")
                My.Settings.DLURL = ""
                My.Settings.Save()
            End If
        End If
    End Sub
    Private Sub Client_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Client.DownloadProgressChanged
        progbar.Value = e.ProgressPercentage
        txtbytes.Text = FormatBytes(e.BytesReceived) & " Of " & FormatBytes(e.TotalBytesToReceive) & " Downloaded"
        Me.Text = e.ProgressPercentage & "% " & My.Settings.DLURL.Substring(My.Settings.DLURL.LastIndexOf("/") + 1) & " Downloaded"
    End Sub
    Private Sub DownloadManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creates the collection when settings hold none, so this loop and the later Clear and Add
        ' calls have an object to work on.
        If My.Settings.DLHistory Is Nothing Then My.Settings.DLHistory = New System.Collections.Specialized.StringCollection
        For Each readfromhistory As String In My.Settings.DLHistory
            ' add each item from the string collection to the listbox if the listbox collection
            ' doesnt contain that item, so we dont get dupes
            If lbdownloads.Items.Contains(readfromhistory) = False Then
                lbdownloads.Items.Add(readfromhistory)
            End If
        Next
        If lbdownloads.Items.Count = 0 Then
            lbdownloads.Enabled = False
        Else
            lbdownloads.Enabled = True
        End If
        ' The trailing backslash matters because the download path is built by plain concatenation
        ' of this text and the file name.
        If My.Settings.DefaultLocation = "" Then
            txtsaveto.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\"
        Else
            txtsaveto.Text = My.Settings.DefaultLocation
        End If
    End Sub
    ''' <summary>
    ''' Both branches copy the list into DLHistory and clear DLURL, but only the hidden-browser
    ''' branch may save or end the program.
    ''' </summary>
    Private Sub Me_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Ibrowser.Visible = False Then
            My.Settings.DLHistory.Clear()
            For Each item As String In lbdownloads.Items
                My.Settings.DLHistory.Add(item)
            Next
            My.Settings.DLURL = ""
            ' History is only saved and the program only ended when a user name is set, and it
            ' is not ended while the multi-download window is open.
            If Not My.Settings.User = "" Then
                My.Settings.Save()
                If Not DLMulti.Visible Then End
            End If
        Else
            My.Settings.DLHistory.Clear()
            For Each item As String In lbdownloads.Items
                My.Settings.DLHistory.Add(item)
            Next
            My.Settings.DLURL = ""
        End If
    End Sub
    Private Sub RemoveSelectedTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedTool.Click
        ' The item is removed from both the settings collection and the list; removing the last
        ' one disables the list and the menu item.
        My.Settings.DLHistory.Remove(lbdownloads.SelectedItem)
        lbdownloads.Items.Remove(lbdownloads.SelectedItem)
        If lbdownloads.Items.Count > 0 Then
            lbdownloads.Enabled = True
            RemoveSelectedTool.Enabled = True
        Else
            lbdownloads.Enabled = False
            RemoveSelectedTool.Enabled = False
        End If
    End Sub
    Private Sub DLHCM_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DLHCM.Opening
        ' With nothing selected SelectedItem is Nothing, which VB compares equal to "", so Remove
        ' is disabled.
        If lbdownloads.SelectedItem = "" Then
            RemoveSelectedTool.Enabled = False
        Else
            RemoveSelectedTool.Enabled = True
        End If
    End Sub
    Private Sub btndownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndownload.Click
        If txtsaveto.Text = "" Then
            MsgBox("Make sure you pick a place to save the file.")
        ElseIf lbdownloads.SelectedItem = "" Then
            MsgBox("Make sure you select a url from the box above.")
        ElseIf isBusy = True Then
            ' The completion handler runs later and shows the cancel message and deletes the
            ' partial file; the browser is sent to DLURL before that handler clears it.
            Me.Client.CancelAsync()
            isBusy = False
            btndownload.Text = "Download"
            IbrowserManager.CurrentWB.Navigate(My.Settings.DLURL)
        Else
            Try
                ' A malformed URL makes Uri throw, and a URL with no file name makes LocalFileName
                ' throw; both land in the Catch.
                Dim u As New Uri(lbdownloads.SelectedItem)
                progbar.Value = 0
                dlfile = txtsaveto.Text & LocalFileName(lbdownloads.SelectedItem.ToString)
                ' If this call throws, the button text, DLURL and isBusy stay unchanged.
                Client.DownloadFileAsync(u, dlfile)
                btndownload.Text = "Cancel"
                My.Settings.DLURL = lbdownloads.SelectedItem.ToString
                isBusy = True
            Catch ex As Exception
                MessageBox.Show("You cannot download this file because it no longer exists or is not available at this time.")
            End Try
        End If
    End Sub
    Friend Shared Function LocalFileName(ByVal url As String) As String
        Dim name As String = Path.GetFileName(New Uri(url).AbsolutePath)
        If name = "" OrElse name = "." OrElse name = ".." Then Throw New ArgumentException("Invalid file name.")
        Return name
    End Function
    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A backslash is appended when missing so the file name can be concatenated directly;
            ' the result also becomes the saved default.
            If Not FolderBrowserDialog.SelectedPath.EndsWith("\") Then
                txtsaveto.Text = FolderBrowserDialog.SelectedPath & "\"
                My.Settings.DefaultLocation = txtsaveto.Text
            Else
                txtsaveto.Text = FolderBrowserDialog.SelectedPath
                My.Settings.DefaultLocation = txtsaveto.Text
            End If
        End If
    End Sub
    Private Sub lbdownloads_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbdownloads.SelectedIndexChanged
        If lbdownloads.Items.Count = 0 Then
            lbdownloads.Enabled = False
        Else
            lbdownloads.Enabled = True
        End If
    End Sub
    Private Sub btnmulti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmulti.Click
        ' History is saved before DLMulti is shown, and the Closing handler then sees DLMulti
        ' visible and does not end the program.
        My.Settings.DLHistory.Clear()
        For Each item As String In lbdownloads.Items
            My.Settings.DLHistory.Add(item)
        Next
        My.Settings.Save()
        DLMulti.Show()
        Me.Close()
    End Sub
End Class
