<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZalsaTroShortcuts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZalsaTroShortcuts))
        Me.txtshortcuts = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtshortcuts
        '
        Me.txtshortcuts.Location = New System.Drawing.Point(12, 12)
        Me.txtshortcuts.Multiline = True
        Me.txtshortcuts.Name = "txtshortcuts"
        Me.txtshortcuts.ReadOnly = True
        Me.txtshortcuts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtshortcuts.Size = New System.Drawing.Size(284, 341)
        Me.txtshortcuts.TabIndex = 0
        Me.txtshortcuts.Text = resources.GetString("txtshortcuts.Text")
        '
        'ZalsaTroShortcuts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 368)
        Me.Controls.Add(Me.txtshortcuts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZalsaTroShortcuts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalsaTro Shortcuts"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtshortcuts As System.Windows.Forms.TextBox
End Class
