''' <summary>
''' A form that loads a pasted video page in the wb1 browser control, picks its window icon from
''' colour settings when it opens, and keeps a favourites box in settings: the saved text fills the
''' box on load and the box text is written back on close.
''' </summary>
Public Class YoutubeDL

    Private Sub btnplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnplay.Click

        If txturl.Text = "" Then
            MsgBox("You have no url in the box to the left, get a youtube url and paste it or type it into the box!")
        ElseIf txturl.Text.StartsWith("http://www.youtube.com/watch?v=") Then
            wb1.Navigate(txturl.Text)
        Else
            MsgBox("Make sure you have a youtube url in this box, nothing else, or blank. Example: http://www.youtube.com/watch?v=NVUn48kb7bw", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub YoutubeDL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first true flag wins in the order red, blue, green, so if several are set the later
        ' ones are ignored, and with none set the default icon is used.
        If My.Settings.ZalsaTroRed = True Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If

        ' The favourites are kept as a single string, line breaks included.
        rtburls.Text = My.Settings.YoutubeURLS

    End Sub

    ''' <summary>
    ''' Copies the box text back into the settings whenever the form closes.
    ''' </summary>
    Private Sub YoutubeDL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        My.Settings.YoutubeURLS = ""
        My.Settings.YoutubeURLS = rtburls.Text

    End Sub

End Class
