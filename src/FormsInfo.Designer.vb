<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormsInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormsInfo))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.txtadd = New System.Windows.Forms.TextBox()
        Me.lbuserinfo = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(75, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Information:"
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(12, 187)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(224, 21)
        Me.btnok.TabIndex = 2
        Me.btnok.Text = "OK"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'txtadd
        '
        Me.txtadd.Location = New System.Drawing.Point(12, 149)
        Me.txtadd.MaxLength = 50
        Me.txtadd.Name = "txtadd"
        Me.txtadd.Size = New System.Drawing.Size(224, 20)
        Me.txtadd.TabIndex = 0
        '
        'lbuserinfo
        '
        Me.lbuserinfo.FormattingEnabled = True
        Me.lbuserinfo.HorizontalScrollbar = True
        Me.lbuserinfo.Location = New System.Drawing.Point(12, 37)
        Me.lbuserinfo.Name = "lbuserinfo"
        Me.lbuserinfo.Size = New System.Drawing.Size(224, 95)
        Me.lbuserinfo.TabIndex = 15
        '
        'FormsInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(249, 219)
        Me.Controls.Add(Me.lbuserinfo)
        Me.Controls.Add(Me.txtadd)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormsInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login Forms Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents txtadd As System.Windows.Forms.TextBox
    Friend WithEvents lbuserinfo As System.Windows.Forms.ListBox
End Class
