<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Additionalsettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Additionalsettings))
        Me.lbluser = New System.Windows.Forms.Label
        Me.txtuser = New System.Windows.Forms.TextBox
        Me.btnok = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbOS = New System.Windows.Forms.ComboBox
        Me.btnreset = New System.Windows.Forms.Button
        Me.tc = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chkmusic = New System.Windows.Forms.CheckBox
        Me.chkDL = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.raddisable2 = New System.Windows.Forms.RadioButton
        Me.radenable2 = New System.Windows.Forms.RadioButton
        Me.btnadd = New System.Windows.Forms.Button
        Me.txtsite = New System.Windows.Forms.TextBox
        Me.lbsites = New System.Windows.Forms.ListBox
        Me.SitesCM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveSelectedTool = New System.Windows.Forms.ToolStripMenuItem
        Me.chkhistory = New System.Windows.Forms.CheckBox
        Me.tc.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SitesCM.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbluser
        '
        Me.lbluser.AutoSize = True
        Me.lbluser.Location = New System.Drawing.Point(6, 16)
        Me.lbluser.Name = "lbluser"
        Me.lbluser.Size = New System.Drawing.Size(32, 13)
        Me.lbluser.TabIndex = 0
        Me.lbluser.Text = "User:"
        '
        'txtuser
        '
        Me.txtuser.Location = New System.Drawing.Point(44, 13)
        Me.txtuser.Name = "txtuser"
        Me.txtuser.ReadOnly = True
        Me.txtuser.Size = New System.Drawing.Size(196, 20)
        Me.txtuser.TabIndex = 1
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(9, 244)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(137, 23)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "OK"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Operating System:"
        '
        'cbOS
        '
        Me.cbOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOS.FormattingEnabled = True
        Me.cbOS.Items.AddRange(New Object() {"Windows 98/ME/2000/XP", "Windows Vista"})
        Me.cbOS.Location = New System.Drawing.Point(105, 47)
        Me.cbOS.Name = "cbOS"
        Me.cbOS.Size = New System.Drawing.Size(162, 21)
        Me.cbOS.TabIndex = 4
        '
        'btnreset
        '
        Me.btnreset.Location = New System.Drawing.Point(152, 244)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(115, 23)
        Me.btnreset.TabIndex = 5
        Me.btnreset.Text = "Reset"
        Me.btnreset.UseVisualStyleBackColor = True
        '
        'tc
        '
        Me.tc.Controls.Add(Me.TabPage1)
        Me.tc.Controls.Add(Me.TabPage2)
        Me.tc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tc.Location = New System.Drawing.Point(0, 0)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(283, 301)
        Me.tc.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkhistory)
        Me.TabPage1.Controls.Add(Me.chkmusic)
        Me.TabPage1.Controls.Add(Me.chkDL)
        Me.TabPage1.Controls.Add(Me.lbluser)
        Me.TabPage1.Controls.Add(Me.btnreset)
        Me.TabPage1.Controls.Add(Me.btnok)
        Me.TabPage1.Controls.Add(Me.txtuser)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cbOS)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(275, 275)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "User Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkmusic
        '
        Me.chkmusic.AutoSize = True
        Me.chkmusic.Location = New System.Drawing.Point(9, 165)
        Me.chkmusic.Name = "chkmusic"
        Me.chkmusic.Size = New System.Drawing.Size(54, 17)
        Me.chkmusic.TabIndex = 12
        Me.chkmusic.Text = "Music"
        Me.chkmusic.UseVisualStyleBackColor = True
        '
        'chkDL
        '
        Me.chkDL.AutoSize = True
        Me.chkDL.Location = New System.Drawing.Point(9, 116)
        Me.chkDL.Name = "chkDL"
        Me.chkDL.Size = New System.Drawing.Size(141, 17)
        Me.chkDL.TabIndex = 12
        Me.chkDL.Text = "Use Download Manager"
        Me.chkDL.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.btnadd)
        Me.TabPage2.Controls.Add(Me.txtsite)
        Me.TabPage2.Controls.Add(Me.lbsites)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(275, 275)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Popup Blocker Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.raddisable2)
        Me.GroupBox3.Controls.Add(Me.radenable2)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 214)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(259, 49)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Popup Blocker"
        '
        'raddisable2
        '
        Me.raddisable2.AutoSize = True
        Me.raddisable2.Location = New System.Drawing.Point(133, 19)
        Me.raddisable2.Name = "raddisable2"
        Me.raddisable2.Size = New System.Drawing.Size(66, 17)
        Me.raddisable2.TabIndex = 1
        Me.raddisable2.Text = "Disabled"
        Me.raddisable2.UseVisualStyleBackColor = True
        '
        'radenable2
        '
        Me.radenable2.AutoSize = True
        Me.radenable2.Checked = True
        Me.radenable2.Location = New System.Drawing.Point(32, 19)
        Me.radenable2.Name = "radenable2"
        Me.radenable2.Size = New System.Drawing.Size(64, 17)
        Me.radenable2.TabIndex = 0
        Me.radenable2.TabStop = True
        Me.radenable2.Text = "Enabled"
        Me.radenable2.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.Location = New System.Drawing.Point(10, 171)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(259, 26)
        Me.btnadd.TabIndex = 2
        Me.btnadd.Text = "Add"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'txtsite
        '
        Me.txtsite.Location = New System.Drawing.Point(8, 145)
        Me.txtsite.Name = "txtsite"
        Me.txtsite.Size = New System.Drawing.Size(259, 20)
        Me.txtsite.TabIndex = 1
        '
        'lbsites
        '
        Me.lbsites.ContextMenuStrip = Me.SitesCM
        Me.lbsites.FormattingEnabled = True
        Me.lbsites.Location = New System.Drawing.Point(8, 6)
        Me.lbsites.Name = "lbsites"
        Me.lbsites.Size = New System.Drawing.Size(259, 121)
        Me.lbsites.TabIndex = 0
        '
        'SitesCM
        '
        Me.SitesCM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveSelectedTool})
        Me.SitesCM.Name = "SitesCM"
        Me.SitesCM.Size = New System.Drawing.Size(165, 26)
        '
        'RemoveSelectedTool
        '
        Me.RemoveSelectedTool.Enabled = False
        Me.RemoveSelectedTool.Name = "RemoveSelectedTool"
        Me.RemoveSelectedTool.Size = New System.Drawing.Size(164, 22)
        Me.RemoveSelectedTool.Text = "Remove Selected"
        '
        'chkhistory
        '
        Me.chkhistory.AutoSize = True
        Me.chkhistory.Location = New System.Drawing.Point(9, 209)
        Me.chkhistory.Name = "chkhistory"
        Me.chkhistory.Size = New System.Drawing.Size(107, 17)
        Me.chkhistory.TabIndex = 12
        Me.chkhistory.Text = "ZalsaTro History"
        Me.chkhistory.UseVisualStyleBackColor = True
        '
        'Additionalsettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(283, 301)
        Me.Controls.Add(Me.tc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Additionalsettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Additional Settings"
        Me.tc.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.SitesCM.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbluser As System.Windows.Forms.Label
    Friend WithEvents txtuser As System.Windows.Forms.TextBox
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbOS As System.Windows.Forms.ComboBox
    Friend WithEvents btnreset As System.Windows.Forms.Button
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents raddisable2 As System.Windows.Forms.RadioButton
    Friend WithEvents radenable2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents txtsite As System.Windows.Forms.TextBox
    Friend WithEvents lbsites As System.Windows.Forms.ListBox
    Friend WithEvents SitesCM As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveSelectedTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkDL As System.Windows.Forms.CheckBox
    Friend WithEvents chkmusic As System.Windows.Forms.CheckBox
    Friend WithEvents chkhistory As System.Windows.Forms.CheckBox
End Class
