<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpSystem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HelpSystem))
        Me.rtbhelp = New System.Windows.Forms.RichTextBox
        Me.btnok = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'rtbhelp
        '
        Me.rtbhelp.Location = New System.Drawing.Point(12, 12)
        Me.rtbhelp.Name = "rtbhelp"
        Me.rtbhelp.ReadOnly = True
        Me.rtbhelp.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbhelp.Size = New System.Drawing.Size(589, 160)
        Me.rtbhelp.TabIndex = 0
        Me.rtbhelp.Text = resources.GetString("rtbhelp.Text")
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(12, 178)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(589, 36)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "OK"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'HelpSystem
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(613, 225)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.rtbhelp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpSystem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalsaTro Help System"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtbhelp As System.Windows.Forms.RichTextBox
    Friend WithEvents btnok As System.Windows.Forms.Button
End Class
