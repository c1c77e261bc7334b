''' <summary>
''' Lets the user choose a start page mode in a combo box and saves that choice to application
''' settings when the form closes. Load maps three boolean settings onto combo indexes (0 blank, 1
''' last visited, 2 custom). Closing writes them back with exactly one flag set True and sets
''' startpage to match.
''' </summary>
Public Class HomepageSettings

    Private Sub HomepageSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.ZalsaTroRed = True Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If
        ' The flags are checked in this order, so custom wins if several are True. If none is
        ' True, the combo keeps whatever index it already had.
        If My.Settings.CustomPage = True Then
            cbpage.SelectedIndex = 2
        ElseIf My.Settings.BlankPage = True Then
            cbpage.SelectedIndex = 0
        ElseIf My.Settings.LastVisitedPage = True Then
            cbpage.SelectedIndex = 1
        End If

        If cbpage.SelectedIndex = 2 Then
            txturl.Enabled = True
        Else
            txturl.Enabled = False
        End If
        txturl.Text = My.Settings.startpage
    End Sub


    ''' <summary>
    ''' Runs on every close, whether from the OK button or the window's close box, so both paths
    ''' save. If no item is selected, nothing is written.
    ''' </summary>
    Private Sub HomepageSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If cbpage.SelectedIndex = 2 Then
            My.Settings.CustomPage = True
            My.Settings.BlankPage = False
            My.Settings.LastVisitedPage = False
            If My.Settings.startpage = txturl.Text Then

            Else
                My.Settings.startpage = txturl.Text
            End If
        ElseIf cbpage.SelectedIndex = 0 Then
            My.Settings.CustomPage = False
            My.Settings.BlankPage = True
            My.Settings.LastVisitedPage = False
            My.Settings.startpage = "About:Blank"
        ElseIf cbpage.SelectedIndex = 1 Then
            My.Settings.CustomPage = False
            My.Settings.BlankPage = False
            My.Settings.LastVisitedPage = True
            ' Takes the LastVisited value as it is at close time.
            My.Settings.startpage = My.Settings.LastVisited
        End If
    End Sub


    ''' <summary>
    ''' Keeps the URL box editable only for the custom entry, the same rule Load applies.
    ''' </summary>
    Private Sub cbpage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbpage.SelectedIndexChanged
        If cbpage.SelectedIndex = 2 Then
            txturl.Enabled = True
        Else
            txturl.Enabled = False
        End If
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Me.Close()
    End Sub
End Class
