''' <summary>
''' Help window that sets its icon from the saved colour theme when it loads, and closes when its OK
''' button is clicked.
''' </summary>
Public Class HelpSystem

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Me.Close()
    End Sub

    Private Sub HelpSystem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Change Color Theme
        If My.Settings.ZalsaTroRed = True Then
            ' Red is checked first, then blue, then green, so the first true flag wins; if none is
            ' set, the default icon is used.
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
