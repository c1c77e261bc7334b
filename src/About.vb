''' <summary>
''' Shows the application's version in a dialog, picks the window icon and banner image from the
''' colour settings when it loads, and closes when OK is clicked.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtversion.Text = My.Application.Info.Version.ToString
        ' The settings are checked in the order red, blue, green, so if more than one is True, the
        ' first match wins.
        If (My.Settings.ZalsaTroRed = True) Then
            Me.Icon = My.Resources.ZalsaTroicon2
            Me.PictureBox1.Image = My.Resources.zalsatrobannerred
        ElseIf (My.Settings.ZalsaTroBlue = True) Then
            Me.Icon = My.Resources.ZalsaTroicon3
            Me.PictureBox1.Image = My.Resources.zalsatrobannerblue
        ElseIf (My.Settings.ZalsaTroGreen = True) Then
            Me.Icon = My.Resources.ZalsaTroicon4
            Me.PictureBox1.Image = My.Resources.zalsatrobannergreen
        Else : Me.Icon = My.Resources.ZalsaTroicon
            Me.PictureBox1.Image = My.Resources.zalsatrobannerbluered
        End If
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Me.Close()
    End Sub
End Class
