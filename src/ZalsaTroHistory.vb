Imports Microsoft.Win32
Imports System.IO
Imports System.Environment
Public Class ZalsaTroHistory

    ''' <summary>
    ''' Saves at once; the closing handler only refills URLHistory in memory.
    ''' </summary>
    Private Sub btnclearall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclearall.Click

        'Clear History List
        lbhist.Items.Clear()

        'Clear Search History
        Ibrowser.cburl.Items.Clear()

        'Remove Urls from Settings
        My.Settings.URLHistory.Clear()

        'Save Settings
        My.Settings.Save()

        'Let Users Know
        MsgBox("History Cleared!")

    End Sub

    Private Sub ZalsaTroHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Change Color Theme
        If My.Settings.ZalsaTroRed = True Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If


        'Check if Urls have already been added to the history
        For Each line As String In My.Settings.URLHistory
            ' Skips repeated urls; lbhist is sorted, so items appear alphabetically, not in visit
            ' order.
            If lbhist.Items.Contains(line) = False Then
                'Fill ListBox with Urls From Settings
                lbhist.Items.Add(line)
            End If
        Next

        'Disable controls if current preference is set to not save history
        If My.Settings.ZalsaTroHistory = False Then
            lbhist.Enabled = False
            btnclearall.Enabled = False
        Else
            lbhist.Enabled = True
            btnclearall.Enabled = True
        End If

        'Disable ListBox if there are not any itemss in ListBox
        If lbhist.Items.Count = 0 Then
            ' Runs last, so list emptiness decides lbhist.Enabled; btnclearall follows only the
            ' setting.
            lbhist.Enabled = False
        Else
            lbhist.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' URLHistory is rebuilt from the list, sorted and without repeats; Save is not called here.
    ''' </summary>
    Private Sub Me_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Clear URL Settings
        My.Settings.URLHistory.Clear()

        'Loop ListBox
        For Each line As String In lbhist.Items
            My.Settings.URLHistory.Add(line)
        Next

    End Sub

    ''' <summary>
    ''' Combo box and settings are cleared before the list, since removing from lbhist clears
    ''' SelectedItem; settings lose only the first matching url.
    ''' </summary>
    Private Sub lbhist_Doubleclick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbhist.DoubleClick
        ' A missing selection is Nothing, which compares equal to an empty string here, so it gets
        ' the same message.
        If lbhist.SelectedItem = "" Then
            MsgBox("Make sure you select a url to remove first.")
        Else
            'Remove from search history
            Ibrowser.cburl.Items.Remove(lbhist.SelectedItem)
            'Remove from settings
            My.Settings.URLHistory.Remove(lbhist.SelectedItem)
            'Remove from Listbox
            lbhist.Items.Remove(lbhist.SelectedItem)

            'Disable ListBox if there are not any itemss in ListBox
            If lbhist.Items.Count = 0 Then
                lbhist.Enabled = False
            Else
                lbhist.Enabled = True
            End If

        End If

    End Sub

    Private Sub lbhist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbhist.SelectedIndexChanged

        'Disable ListBox if there are not any itemss in ListBox
        If lbhist.Items.Count = 0 Then
            lbhist.Enabled = False
        Else
            lbhist.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Deletes only *.txt files at the top of the Cookies folder; a file that can't be deleted
    ''' throws and skips the message.
    ''' </summary>
    Private Sub btncookies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncookies.Click
        'Clear Cookies

        'Get Path to Cookies
        Dim strPathToCookies As String
        strPathToCookies = Environment.GetFolderPath(Environment.SpecialFolder.Cookies)

        'New Directory With Cookie Path
        Dim dirCookies As New DirectoryInfo(strPathToCookies)

        'New FileInfo
        Dim filCookies As FileInfo

        'Loop every file in directory
        For Each filCookies In dirCookies.GetFiles("*.txt")
            'Delete files
            filCookies.Delete()
        Next

        MsgBox("Cookies Cleared!")

    End Sub

    ''' <summary>
    ''' Each saved extension becomes a pattern, e.g. ".jpg" gives "*.jpg"; only files directly in
    ''' the cache folder are matched.
    ''' </summary>
    Private Sub btntempfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntempfiles.Click

        'Clear Temp Files

        'Get Path to Temp Files
        Dim strPathToTempFiles As String
        strPathToTempFiles = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)

        'New Directory With Temp Files Path
        Dim dirTempFiles As New DirectoryInfo(strPathToTempFiles)

        'New FileInfo
        Dim filTempFiles As FileInfo

        'Loop Settings for all saved temp file extensions
        For Each line As String In My.Settings.TempFileExts
            'Loop every file in directory
            For Each filTempFiles In dirTempFiles.GetFiles("*" & line)
                'Delete files; one still in use is left for the next time
                Try
                    filTempFiles.Delete()
                Catch ex As IOException
                End Try
            Next
        Next

        MsgBox("Temporary Internet Files Cleared!")

    End Sub

End Class
