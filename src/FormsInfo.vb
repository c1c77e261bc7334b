''' <summary>
''' A dialog for editing a list of strings that is stored in the user settings. Load fills the list
''' box from the settings, Enter in the text box adds an entry, and double-clicking removes the
''' selected entry. Closing writes the list back to the settings and rebuilds Ibrowser.cbitems from
''' it, so the combo box only changes when this form closes.
''' </summary>
Public Class FormsInfo
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Me.Close()
    End Sub

    Private Sub FormsInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Red is checked first, so if several colour settings are true, red wins; if none is true,
        ' the default icon is used.
        If My.Settings.ZalsaTroRed Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If

        ' Closing calls Clear on this collection, which depends on this guard having run.
        If My.Settings.UserInfo Is Nothing Then My.Settings.UserInfo = New Specialized.StringCollection

        For Each itm As String In My.Settings.UserInfo
            Me.lbuserinfo.Items.Add(itm)
        Next
    End Sub

    Private Sub FormsInfo_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clearing first and then copying in display order stops entries from being duplicated
        ' each time the form closes.
        My.Settings.UserInfo.Clear()
        For Each info As String In Me.lbuserinfo.Items
            My.Settings.UserInfo.Add(info)
        Next
        ' Both branches leave the combo box holding exactly the saved entries; clearing is only
        ' needed when it already has items.
        If Ibrowser.cbitems.Items.Count <= 0 Then
            For Each info As String In My.Settings.UserInfo
                Ibrowser.cbitems.BeginUpdate()
                Ibrowser.cbitems.Items.Add(info)
                Ibrowser.cbitems.EndUpdate()
            Next
        Else
            Ibrowser.cbitems.Items.Clear()
            For Each info As String In My.Settings.UserInfo
                Ibrowser.cbitems.BeginUpdate()
                Ibrowser.cbitems.Items.Add(info)
                Ibrowser.cbitems.EndUpdate()
            Next
        End If
    End Sub

    Private Sub txtadd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtadd.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only an exactly empty string is rejected, so text made only of spaces is still
            ' added.
            If Me.txtadd.Text = "" Then
                MsgBox("Type something in the box above, then click this button.")
                e.SuppressKeyPress = True
                Exit Sub
            End If

            ' The match is exact and case-sensitive, so "Abc" and "abc" can both be added.
            If Me.lbuserinfo.Items.Contains(Me.txtadd.Text) Then
                MsgBox("You already have this information added!")
                e.SuppressKeyPress = True
                Exit Sub
            End If

            Me.lbuserinfo.BeginUpdate()
            Me.lbuserinfo.Items.Add(Me.txtadd.Text)
            Me.lbuserinfo.EndUpdate()
            Me.txtadd.Text = ""
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub lbuserinfo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbuserinfo.DoubleClick
        ' With no selection, SelectedItem is Nothing, and VB's = treats Nothing as equal to "".
        If Me.lbuserinfo.SelectedItem = "" Then
            MsgBox("Select the information you want removed first.")
        Else
            Me.lbuserinfo.Items.Remove(Me.lbuserinfo.SelectedItem)
        End If
    End Sub
End Class
