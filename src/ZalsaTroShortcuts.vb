''' <summary>
''' Shortcuts window that sets its icon from the saved colour theme when it loads, then puts the
''' caret at the start of the shortcut text.
''' </summary>
Public Class ZalsaTroShortcuts

    Private Sub ZalsaTroShortcuts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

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


        ' Position 0 is before the first character of the text.
        txtshortcuts.SelectionStart = 0
    End Sub
End Class
