''' <summary>
''' Shows the credits dialog with its icon chosen from the color settings, in the same order
''' CheckFavs uses, and closes when OK is clicked.
''' </summary>
Public Class Credits

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Me.Close()
    End Sub

    Private Sub Credits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.ZalsaTroRed = True Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If
    End Sub
End Class
