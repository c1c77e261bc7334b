<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZalsaTroHistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZalsaTroHistory))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbhist = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnclearall = New System.Windows.Forms.Button
        Me.btncookies = New System.Windows.Forms.Button
        Me.btntempfiles = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "URL History"
        '
        'lbhist
        '
        Me.lbhist.FormattingEnabled = True
        Me.lbhist.HorizontalScrollbar = True
        Me.lbhist.Location = New System.Drawing.Point(12, 45)
        Me.lbhist.Name = "lbhist"
        Me.lbhist.Size = New System.Drawing.Size(267, 160)
        Me.lbhist.Sorted = True
        Me.lbhist.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 218)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(265, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "NOTE: Double click a url to remove it from your history."
        '
        'btnclearall
        '
        Me.btnclearall.Location = New System.Drawing.Point(12, 299)
        Me.btnclearall.Name = "btnclearall"
        Me.btnclearall.Size = New System.Drawing.Size(265, 33)
        Me.btnclearall.TabIndex = 3
        Me.btnclearall.Text = "Clear All History..."
        Me.btnclearall.UseVisualStyleBackColor = True
        '
        'btncookies
        '
        Me.btncookies.Location = New System.Drawing.Point(151, 245)
        Me.btncookies.Name = "btncookies"
        Me.btncookies.Size = New System.Drawing.Size(128, 34)
        Me.btncookies.TabIndex = 4
        Me.btncookies.Text = "Clear All Cookies..."
        Me.btncookies.UseVisualStyleBackColor = True
        '
        'btntempfiles
        '
        Me.btntempfiles.Location = New System.Drawing.Point(12, 247)
        Me.btntempfiles.Name = "btntempfiles"
        Me.btntempfiles.Size = New System.Drawing.Size(123, 32)
        Me.btntempfiles.TabIndex = 5
        Me.btntempfiles.Text = "Clear All Temp Files..."
        Me.btntempfiles.UseVisualStyleBackColor = True
        '
        'ZalsaTroHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 344)
        Me.Controls.Add(Me.btntempfiles)
        Me.Controls.Add(Me.btncookies)
        Me.Controls.Add(Me.btnclearall)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbhist)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZalsaTroHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalsaTro History"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbhist As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnclearall As System.Windows.Forms.Button
    Friend WithEvents btncookies As System.Windows.Forms.Button
    Friend WithEvents btntempfiles As System.Windows.Forms.Button
End Class
