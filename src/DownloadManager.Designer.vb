<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DownloadManager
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DownloadManager))
        Me.DLHCM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveSelectedTool = New System.Windows.Forms.ToolStripMenuItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtsaveto = New System.Windows.Forms.TextBox
        Me.btnbrowse = New System.Windows.Forms.Button
        Me.btndownload = New System.Windows.Forms.Button
        Me.progbar = New System.Windows.Forms.ProgressBar
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.Client = New System.Net.WebClient
        Me.txtbytes = New System.Windows.Forms.TextBox
        Me.lbdownloads = New System.Windows.Forms.ListBox
        Me.btnmulti = New System.Windows.Forms.Button
        Me.DLHCM.SuspendLayout()
        Me.SuspendLayout()
        '
        'DLHCM
        '
        Me.DLHCM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveSelectedTool})
        Me.DLHCM.Name = "DLHCM"
        Me.DLHCM.Size = New System.Drawing.Size(165, 26)
        '
        'RemoveSelectedTool
        '
        Me.RemoveSelectedTool.Enabled = False
        Me.RemoveSelectedTool.Name = "RemoveSelectedTool"
        Me.RemoveSelectedTool.Size = New System.Drawing.Size(164, 22)
        Me.RemoveSelectedTool.Text = "Remove Selected"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Save To:"
        '
        'txtsaveto
        '
        Me.txtsaveto.Location = New System.Drawing.Point(69, 149)
        Me.txtsaveto.Name = "txtsaveto"
        Me.txtsaveto.ReadOnly = True
        Me.txtsaveto.Size = New System.Drawing.Size(310, 20)
        Me.txtsaveto.TabIndex = 5
        '
        'btnbrowse
        '
        Me.btnbrowse.Location = New System.Drawing.Point(385, 148)
        Me.btnbrowse.Name = "btnbrowse"
        Me.btnbrowse.Size = New System.Drawing.Size(86, 20)
        Me.btnbrowse.TabIndex = 8
        Me.btnbrowse.Text = "Browse..."
        Me.btnbrowse.UseVisualStyleBackColor = True
        '
        'btndownload
        '
        Me.btndownload.Location = New System.Drawing.Point(15, 175)
        Me.btndownload.Name = "btndownload"
        Me.btndownload.Size = New System.Drawing.Size(456, 34)
        Me.btndownload.TabIndex = 0
        Me.btndownload.Text = "Download"
        Me.btndownload.UseVisualStyleBackColor = True
        '
        'progbar
        '
        Me.progbar.Location = New System.Drawing.Point(15, 215)
        Me.progbar.Name = "progbar"
        Me.progbar.Size = New System.Drawing.Size(456, 27)
        Me.progbar.TabIndex = 10
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'Client
        '
        Me.Client.BaseAddress = ""
        Me.Client.CachePolicy = Nothing
        Me.Client.Credentials = Nothing
        Me.Client.Encoding = CType(resources.GetObject("Client.Encoding"), System.Text.Encoding)
        Me.Client.Headers = CType(resources.GetObject("Client.Headers"), System.Net.WebHeaderCollection)
        Me.Client.QueryString = CType(resources.GetObject("Client.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.Client.UseDefaultCredentials = False
        '
        'txtbytes
        '
        Me.txtbytes.Location = New System.Drawing.Point(15, 248)
        Me.txtbytes.Name = "txtbytes"
        Me.txtbytes.ReadOnly = True
        Me.txtbytes.Size = New System.Drawing.Size(456, 20)
        Me.txtbytes.TabIndex = 11
        Me.txtbytes.Text = "0 KB Of 0 KB Downloaded"
        Me.txtbytes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbdownloads
        '
        Me.lbdownloads.ContextMenuStrip = Me.DLHCM
        Me.lbdownloads.FormattingEnabled = True
        Me.lbdownloads.HorizontalScrollbar = True
        Me.lbdownloads.Location = New System.Drawing.Point(15, 12)
        Me.lbdownloads.Name = "lbdownloads"
        Me.lbdownloads.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbdownloads.Size = New System.Drawing.Size(456, 121)
        Me.lbdownloads.TabIndex = 12
        '
        'btnmulti
        '
        Me.btnmulti.Location = New System.Drawing.Point(15, 284)
        Me.btnmulti.Name = "btnmulti"
        Me.btnmulti.Size = New System.Drawing.Size(456, 37)
        Me.btnmulti.TabIndex = 13
        Me.btnmulti.Text = "Multi Download Manager"
        Me.btnmulti.UseVisualStyleBackColor = True
        '
        'DownloadManager
        '
        Me.AcceptButton = Me.btndownload
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 337)
        Me.Controls.Add(Me.btnmulti)
        Me.Controls.Add(Me.lbdownloads)
        Me.Controls.Add(Me.txtsaveto)
        Me.Controls.Add(Me.txtbytes)
        Me.Controls.Add(Me.btnbrowse)
        Me.Controls.Add(Me.btndownload)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.progbar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DownloadManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Manager"
        Me.DLHCM.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DLHCM As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveSelectedTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtsaveto As System.Windows.Forms.TextBox
    Friend WithEvents btnbrowse As System.Windows.Forms.Button
    Friend WithEvents btndownload As System.Windows.Forms.Button
    Friend WithEvents progbar As System.Windows.Forms.ProgressBar
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Client As System.Net.WebClient
    Friend WithEvents txtbytes As System.Windows.Forms.TextBox
    Friend WithEvents lbdownloads As System.Windows.Forms.ListBox
    Friend WithEvents btnmulti As System.Windows.Forms.Button
End Class
