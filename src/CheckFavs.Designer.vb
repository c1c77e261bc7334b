<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckFavs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckFavs))
        Me.lbfavs = New System.Windows.Forms.ListBox
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.Status = New System.Windows.Forms.StatusStrip
        Me.Progbar = New System.Windows.Forms.ToolStripProgressBar
        Me.CurrentOp = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbfavs
        '
        Me.lbfavs.Enabled = False
        Me.lbfavs.FormattingEnabled = True
        Me.lbfavs.Location = New System.Drawing.Point(0, 0)
        Me.lbfavs.Name = "lbfavs"
        Me.lbfavs.Size = New System.Drawing.Size(690, 303)
        Me.lbfavs.TabIndex = 0
        '
        'BackgroundWorker
        '
        Me.BackgroundWorker.WorkerReportsProgress = True
        Me.BackgroundWorker.WorkerSupportsCancellation = True
        '
        'Status
        '
        Me.Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Progbar, Me.CurrentOp})
        Me.Status.Location = New System.Drawing.Point(0, 299)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(690, 22)
        Me.Status.TabIndex = 2
        Me.Status.Text = "StatusStrip"
        '
        'Progbar
        '
        Me.Progbar.Name = "Progbar"
        Me.Progbar.Size = New System.Drawing.Size(100, 16)
        '
        'CurrentOp
        '
        Me.CurrentOp.Margin = New System.Windows.Forms.Padding(8, 3, 0, 2)
        Me.CurrentOp.Name = "CurrentOp"
        Me.CurrentOp.Size = New System.Drawing.Size(76, 17)
        Me.CurrentOp.Text = "Please Wait..."
        '
        'CheckFavs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 321)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.lbfavs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CheckFavs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check Favorites"
        Me.Status.ResumeLayout(False)
        Me.Status.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbfavs As System.Windows.Forms.ListBox
    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Status As System.Windows.Forms.StatusStrip
    Friend WithEvents Progbar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents CurrentOp As System.Windows.Forms.ToolStripStatusLabel
End Class
