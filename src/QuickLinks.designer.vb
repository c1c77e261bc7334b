<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuickLinks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuickLinks))
        Me.lbcurrentlinks = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtqlname = New System.Windows.Forms.TextBox
        Me.btnaddql = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbcurrentlinks
        '
        Me.lbcurrentlinks.FormattingEnabled = True
        Me.lbcurrentlinks.Location = New System.Drawing.Point(12, 12)
        Me.lbcurrentlinks.Name = "lbcurrentlinks"
        Me.lbcurrentlinks.ScrollAlwaysVisible = True
        Me.lbcurrentlinks.Size = New System.Drawing.Size(344, 95)
        Me.lbcurrentlinks.Sorted = True
        Me.lbcurrentlinks.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "QuickLink Name:"
        '
        'txtqlname
        '
        Me.txtqlname.Location = New System.Drawing.Point(107, 134)
        Me.txtqlname.Name = "txtqlname"
        Me.txtqlname.Size = New System.Drawing.Size(249, 20)
        Me.txtqlname.TabIndex = 4
        '
        'btnaddql
        '
        Me.btnaddql.Location = New System.Drawing.Point(15, 172)
        Me.btnaddql.Name = "btnaddql"
        Me.btnaddql.Size = New System.Drawing.Size(341, 23)
        Me.btnaddql.TabIndex = 0
        Me.btnaddql.Text = "Add New QuickLink"
        Me.btnaddql.UseVisualStyleBackColor = True
        '
        'QuickLinks
        '
        Me.AcceptButton = Me.btnaddql
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 208)
        Me.Controls.Add(Me.btnaddql)
        Me.Controls.Add(Me.txtqlname)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbcurrentlinks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QuickLinks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuickLinks - Add Or Remove"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbcurrentlinks As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtqlname As System.Windows.Forms.TextBox
    Friend WithEvents btnaddql As System.Windows.Forms.Button
End Class
