<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HomepageSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HomepageSettings))
        Me.txturl = New System.Windows.Forms.TextBox
        Me.btnok = New System.Windows.Forms.Button
        Me.cbpage = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'txturl
        '
        Me.txturl.Enabled = False
        Me.txturl.Location = New System.Drawing.Point(9, 64)
        Me.txturl.Name = "txturl"
        Me.txturl.Size = New System.Drawing.Size(319, 20)
        Me.txturl.TabIndex = 1
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(253, 90)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(75, 23)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "OK"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'cbpage
        '
        Me.cbpage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbpage.FormattingEnabled = True
        Me.cbpage.Items.AddRange(New Object() {"Blank Page", "Last Visited Page", "Custom Page"})
        Me.cbpage.Location = New System.Drawing.Point(12, 22)
        Me.cbpage.Name = "cbpage"
        Me.cbpage.Size = New System.Drawing.Size(225, 21)
        Me.cbpage.TabIndex = 3
        '
        'HomepageSettings
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 122)
        Me.Controls.Add(Me.cbpage)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.txturl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HomepageSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HomePage Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txturl As System.Windows.Forms.TextBox
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents cbpage As System.Windows.Forms.ComboBox
End Class
