''' <summary>
''' Keeps a list of saved QuickLink strings in My.Settings.QuickLinks and mirrors each change into
''' this form's list box and the Ibrowser address combo box. On load, the form picks its icon from
''' the colour settings and fills the list from the settings. A name is added with the button or the
''' Enter key, and empty names or duplicates are rejected. Double-clicking an entry removes it from
''' all three lists.
''' </summary>
Public Class QuickLinks

    Private Sub QuickLinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first flag that is True wins, so if both Red and Blue are set, the red icon is used.
        If My.Settings.ZalsaTroRed = True Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else
            Me.Icon = My.Resources.ZalsaTroicon
        End If


        Dim link As String
        For Each link In My.Settings.QuickLinks
            lbcurrentlinks.Items.Add(link)
        Next

    End Sub

    Private Sub lbcurrentlinks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbcurrentlinks.SelectedIndexChanged

        ' The list stays enabled while it holds items and is disabled once the count reaches zero.
        If lbcurrentlinks.Items.Count > 0 Then
            lbcurrentlinks.Enabled = True
        Else
            lbcurrentlinks.Enabled = False
        End If

    End Sub

    Private Sub lbcurrentlinks_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbcurrentlinks.DoubleClick

        ' With no selection SelectedItem is Nothing, which VB compares as equal to "", so this
        ' branch catches that case too.
        If lbcurrentlinks.SelectedItem = "" Then
            MsgBox("Make sure you selected a quicklink to remove.")
        Else
            ' The list box item is removed last because SelectedItem is read again for each
            ' removal, and removing the list box item would change the selection.
            My.Settings.QuickLinks.Remove(lbcurrentlinks.SelectedItem)
            Ibrowser.cbaddress.Items.Remove(lbcurrentlinks.SelectedItem)
            lbcurrentlinks.Items.Remove(lbcurrentlinks.SelectedItem)
        End If

    End Sub

    Private Sub btnaddql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnaddql.Click

        If txtqlname.Text = "" Then
            MsgBox("You must type a QuickLink name in the box above.")
        ElseIf My.Settings.QuickLinks.Contains(txtqlname.Text) Then
            MsgBox("You already have this webpage as a QuickLink.")
        Else
            lbcurrentlinks.BeginUpdate()
            lbcurrentlinks.Items.Add(txtqlname.Text)
            lbcurrentlinks.EndUpdate()

            Ibrowser.cbaddress.BeginUpdate()
            Ibrowser.cbaddress.Items.Add(txtqlname.Text)
            Ibrowser.cbaddress.EndUpdate()

            My.Settings.QuickLinks.Add(txtqlname.Text)
            txtqlname.Text = ""
        End If

    End Sub

    Private Sub txtqlname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtqlname.KeyDown

        ' Enter repeats the button's checks and steps.
        If e.KeyCode = Keys.Enter Then
            If txtqlname.Text = "" Then
                MsgBox("You must type a quicklink name in the box above.")
            ElseIf My.Settings.QuickLinks.Contains(txtqlname.Text) Then
                MsgBox("You already have this webpage as a QuickLink.")
            Else
                lbcurrentlinks.BeginUpdate()
                lbcurrentlinks.Items.Add(txtqlname.Text)
                lbcurrentlinks.EndUpdate()

                Ibrowser.cbaddress.BeginUpdate()
                Ibrowser.cbaddress.Items.Add(txtqlname.Text)
                Ibrowser.cbaddress.EndUpdate()

                My.Settings.QuickLinks.Add(txtqlname.Text)
                txtqlname.Text = ""
            End If
            ' Stops every Enter press from reaching the text box, whether or not the add
            ' succeeded.
            e.SuppressKeyPress = True
        End If

    End Sub
End Class
