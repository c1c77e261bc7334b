' Lists each .url shortcut in the browser's favorites folder next to the result of requesting its
' address. Loading sets the icon from the color settings and starts the background worker with the
' folder path. The worker reads each file's URL= line, requests that address, and sends a result
' string through ReportProgress. The ProgressChanged handler adds that string to the list and
' moves the progress bar. Closing the form asks the worker to cancel.
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class CheckFavs

    Private Sub CheckFavs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The color settings are tested in order and the first true one wins, so with both Red and
        ' Blue set the red icon is used.
        If My.Settings.ZalsaTroRed = True Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If
        Dim favfolder As String = InvBrowser.FavoritesFolder
        ' The folder goes in as the worker argument, and DoWork reads it back from e.Argument.
        BackgroundWorker.RunWorkerAsync(favfolder)
    End Sub

    Private Sub CheckFavs_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        lbfavs.Items.Clear()
        BackgroundWorker.CancelAsync()
    End Sub

    Private Sub BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker.DoWork
        ' Only files directly in the folder are searched. If GetFiles throws, the worker ends and
        ' the exception arrives in e.Error in the Completed handler.
        Dim favoritefiles As String() = Directory.GetFiles(e.Argument.ToString(), "*.url")
        Dim progress As Integer, checking As String = String.Empty, count As Integer
        For Each favorite As String In favoritefiles
            ' Cancellation is checked only between files, so a request already under way still
            ' runs to its end.
            If BackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit For
            End If
            ' A file with no URL= line is reported by its name alone.
            checking = Path.GetFileName(favorite)
            Using SR As StreamReader = New StreamReader(favorite)
                Dim line As String
                Do
                    line = SR.ReadLine
                    ' Only the first URL= line counts, because Exit Do stops reading the file once
                    ' it has been handled.
                    If line IsNot Nothing AndAlso line.StartsWith("URL=") Then
                        Dim favsite As String = line.Substring(4)
                        Try
                            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(favsite), HttpWebRequest)
                            ' GetResponse throws for error statuses as well as network failures,
                            ' so both end up in the Catch, which reports the cause.
                            Dim response As HttpWebResponse = DirectCast(request.GetResponse, HttpWebResponse)
                            checking = String.Format("{0} - {1}", favsite, response.StatusDescription)
                            response.Close()
                        Catch ex As Exception
                            checking = String.Format("{0} - {1}", favsite, ex.Message)
                        End Try
                        Exit Do
                    End If
                Loop While Not line Is Nothing
            End Using
            count += 1
            ' Report progress.
            progress = CInt(count / favoritefiles.Length * 100)
            BackgroundWorker.ReportProgress(progress, checking)
        Next
    End Sub

    Private Sub BackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker.ProgressChanged
        lbfavs.Items.Add(e.UserState)
        CurrentOp.Text = e.UserState
        Progbar.Value = e.ProgressPercentage
    End Sub

    Private Sub BackgroundWorker_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker.RunWorkerCompleted
        ' A cancelled run ends silently, leaving the bar and label as they were.
        If e.Cancelled Then
            Exit Sub
        End If
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message)
            Exit Sub
        End If
        MsgBox("ZalsaTro has checked all your favorites!")
        Progbar.Value = 0
        CurrentOp.Text = "Checking Favorites Complete!"
    End Sub
End Class
