''' <summary>
''' Settings dialog that loads stored user preferences (user name, OS choice, pop-up blocker,
''' download, music, history and the unblocked-sites list) into its controls, tracks edits and
''' writes them back when the form closes. The OK button's Enabled state is the shared "unsaved
''' changes" flag: Load clears it when an OS is already stored, every edit handler sets it, and
''' Closing only validates and saves while it is set. The sites list box is the working copy of
''' UnblockedSites; on save the setting is cleared and rebuilt from it. Choosing Vista or the
''' older-Windows entry changes only VistaComp and the stored OS index; the other saved values are
''' identical.
''' </summary>
Public Class Additionalsettings
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        'Close form
        Me.Close()
    End Sub

    Private Sub Additionalsettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set the form icon to the correct version of SolroRex
        If My.Settings.ZalsaTroRed = True Then
            Me.Icon = My.Resources.ZalsaTroicon2
        ElseIf My.Settings.ZalsaTroBlue = True Then
            Me.Icon = My.Resources.ZalsaTroicon3
        ElseIf My.Settings.ZalsaTroGreen = True Then
            Me.Icon = My.Resources.ZalsaTroicon4
        Else : Me.Icon = My.Resources.ZalsaTroicon
        End If

        If My.Settings.User = "" Then
            'Sets username to the name stated in the Windows platform
            txtuser.Text = My.User.Name.Substring(My.User.Name.LastIndexOf("\") + 1)
            My.Settings.User = txtuser.Text
        Else
            'Sets username to the name registered by SolroRex
            txtuser.Text = My.Settings.User
        End If

        ' Index matches what Closing stores: 1 for the Vista entry, 0 for the older-Windows entry.
        cbOS.SelectedIndex = My.Settings.OSsettings

        If My.Settings.Popupblocker = True Then
            radenable2.Checked = True
        Else
            raddisable2.Checked = True
        End If

        If My.Settings.UseDL = True Then
            chkDL.Checked = True
        Else
            chkDL.Checked = False
        End If

        If My.Settings.Music = True Then
            chkmusic.Checked = True
        Else
            chkmusic.Checked = False
        End If

        If My.Settings.ZalsaTroHistory = True Then
            chkhistory.Checked = True
        Else
            chkhistory.Checked = False
        End If

        ' Must run after the controls above are set, because setting them can raise their
        ' CheckedChanged handlers, which enable OK; this resets the flag so a freshly loaded form
        ' counts as unchanged unless no OS is stored yet.
        If Not cbOS.SelectedIndex = -1 Then
            btnok.Enabled = False
        Else
            btnok.Enabled = True
        End If
        ' Created empty on first use so the loop below and the Clear/Add calls in Closing have a
        ' collection to work on.
        If My.Settings.UnblockedSites Is Nothing Then
            My.Settings.UnblockedSites = New System.Collections.Specialized.StringCollection
        End If

        For Each site As String In My.Settings.UnblockedSites
            lbsites.Items.Add(site)
        Next
        ' The list box is kept disabled while it is empty; the add and selection handlers repeat
        ' this check.
        If lbsites.Items.Count > 0 Then
            lbsites.Enabled = True
        Else
            lbsites.Enabled = False
        End If
    End Sub
    Private Sub Additionalsettings_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Nothing is validated or saved unless an edit or reset has enabled OK; otherwise the form
        ' just closes.
        If btnok.Enabled = True Then
            ' After a reset the OS index is -1, so this cancels the close until an OS is picked.
            If cbOS.SelectedItem = "" Then
                'Warns user that they must fill out all the required fields or reset the form
                MsgBox("Make sure you select an operating system.")
                e.Cancel = True
            Else
                ' Only the VistaComp flag and stored OS index differ from the branch below; an
                ' edit to one branch's other steps must be copied to the other.
                If cbOS.SelectedItem = "Windows Vista" Then
                    'Saves settings for current user on a Windows Vista platform with Windows Aero
                    My.Settings.VistaComp = True
                    My.Settings.OSsettings = 1
                    My.Settings.User = txtuser.Text
                    If radenable2.Checked = True Then
                        My.Settings.Popupblocker = True
                    Else : My.Settings.Popupblocker = False
                    End If
                    If chkDL.Checked = True Then
                        My.Settings.UseDL = True
                    Else : My.Settings.UseDL = False
                    End If
                    If chkmusic.Checked = True Then
                        My.Settings.Music = True
                        ' Music visibility is pushed straight to the browser form so it takes
                        ' effect without a restart.
                        Ibrowser.mediaplayer.Visible = True
                        Ibrowser.musicmenu.Visible = True
                    Else
                        My.Settings.Music = False
                        Ibrowser.mediaplayer.Visible = False
                        Ibrowser.musicmenu.Visible = False
                    End If
                    If chkhistory.Checked = True Then
                        My.Settings.ZalsaTroHistory = True
                    Else : My.Settings.ZalsaTroHistory = False
                    End If
                    ' The stored list is replaced wholesale by the list box contents, so removals
                    ' and additions made in this dialog are both kept.
                    My.Settings.UnblockedSites.Clear()
                    For Each item As String In lbsites.Items
                        My.Settings.UnblockedSites.Add(item)
                    Next
                ElseIf cbOS.SelectedItem = "Windows 98/ME/2000/XP" Then
                    'Saves settings for current user on a non Windows Aero platform
                    My.Settings.VistaComp = False
                    My.Settings.OSsettings = 0
                    My.Settings.User = txtuser.Text
                    If radenable2.Checked = True Then
                        My.Settings.Popupblocker = True
                    Else : My.Settings.Popupblocker = False
                    End If
                    If chkDL.Checked = True Then
                        My.Settings.UseDL = True
                    Else : My.Settings.UseDL = False
                    End If
                    If chkmusic.Checked = True Then
                        My.Settings.Music = True
                        Ibrowser.mediaplayer.Visible = True
                        Ibrowser.musicmenu.Visible = True
                    Else
                        My.Settings.Music = False
                        Ibrowser.mediaplayer.Visible = False
                        Ibrowser.musicmenu.Visible = False
                    End If
                    If chkhistory.Checked = True Then
                        My.Settings.ZalsaTroHistory = True
                    Else : My.Settings.ZalsaTroHistory = False
                    End If
                    My.Settings.UnblockedSites.Clear()
                    For Each item As String In lbsites.Items
                        My.Settings.UnblockedSites.Add(item)
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub btnreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreset.Click
        ' Resets controls to defaults and re-enables OK, but only VistaComp is written
        ' immediately; the rest is saved at close. If the blank user name is saved, the next Load
        ' fills it again from the Windows account name.
        If MessageBox.Show("Are you sure you want to reset your settings?", "Are You Sure?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            'Resets the form to its default state and tells program that setup has not been completed.
            txtuser.Text = ""
            cbOS.SelectedIndex = -1
            My.Settings.VistaComp = False
            radenable2.Checked = True
            chkDL.Checked = True
            chkmusic.Checked = True
            chkhistory.Checked = True
            btnok.Enabled = True
        End If
    End Sub

    Private Sub raddisable2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raddisable2.CheckedChanged
        ' This and the other CheckedChanged handlers only mark the form as changed so Closing will
        ' save.
        btnok.Enabled = True
    End Sub

    Private Sub radenable2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radenable2.CheckedChanged
        btnok.Enabled = True
    End Sub

    ''' <summary>
    ''' Empty input only shows a warning; any other text is added as typed.
    ''' </summary>
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        If txtsite.Text = "" Then
            MsgBox("Make sure you typed a url into the box above.")
        Else
            ' BeginUpdate/EndUpdate stop the list box from redrawing while the item is added.
            lbsites.BeginUpdate()
            lbsites.Items.Add(txtsite.Text)
            lbsites.EndUpdate()
            txtsite.Text = ""
            btnok.Enabled = True
        End If
        If lbsites.Items.Count > 0 Then
            lbsites.Enabled = True
        Else
            lbsites.Enabled = False
        End If
    End Sub

    Private Sub lbsites_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbsites.DoubleClick
        ' Removes the entry from the stored collection right away as well as from the list box;
        ' Closing rebuilds the collection from the list box anyway if the change is saved.
        My.Settings.UnblockedSites.Remove(lbsites.SelectedItem)
        lbsites.Items.Remove(lbsites.SelectedItem)
        btnok.Enabled = True
    End Sub

    Private Sub lbsites_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbsites.SelectedIndexChanged
        ' Re-checks the empty-list rule whenever the selection changes.
        If lbsites.Items.Count > 0 Then
            lbsites.Enabled = True
        Else
            lbsites.Enabled = False
        End If
    End Sub


    Private Sub SitesCM_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SitesCM.Opening
        ' The context-menu remove option is enabled only when a site is selected.
        If lbsites.SelectedItem = "" Then
            'If nothing is selected, disable removal option
            RemoveSelectedTool.Enabled = False
        Else
            'If something is selected, re-enable removal option
            RemoveSelectedTool.Enabled = True
        End If
    End Sub

    Private Sub RemoveSelectedTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedTool.Click
        'Remove item from My.Settings.UnblockedSites
        My.Settings.UnblockedSites.Remove(lbsites.SelectedItem)

        'Actually remove the item from the list box
        lbsites.Items.Remove(lbsites.SelectedItem)

        'Enable the Okay button for saving purposes
        btnok.Enabled = True
    End Sub

    Private Sub txtsite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsite.KeyDown
        ' Enter in the site box does the same work as the Add button.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If txtsite.Text = "" Then
                MsgBox("Make sure you typed a url into the box above.")
            Else
                lbsites.BeginUpdate()
                lbsites.Items.Add(txtsite.Text)
                lbsites.EndUpdate()
                txtsite.Text = ""
                btnok.Enabled = True
            End If
            If lbsites.Items.Count > 0 Then
                lbsites.Enabled = True
            Else
                lbsites.Enabled = False
            End If
            ' Stops the Enter keystroke from reaching the text box once it has been handled.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkDL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDL.CheckedChanged
        btnok.Enabled = True
    End Sub

    Private Sub chkmusic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkmusic.CheckedChanged
        btnok.Enabled = True
    End Sub

    Private Sub chkhistory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkhistory.CheckedChanged
        btnok.Enabled = True
    End Sub
End Class
