<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DLMulti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DLMulti))
        Me.lbdownloads = New System.Windows.Forms.ListBox
        Me.tblink1 = New System.Windows.Forms.TextBox
        Me.tblink5 = New System.Windows.Forms.TextBox
        Me.tblink4 = New System.Windows.Forms.TextBox
        Me.tblink2 = New System.Windows.Forms.TextBox
        Me.tblink3 = New System.Windows.Forms.TextBox
        Me.btndownloads = New System.Windows.Forms.Button
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.Client1 = New System.Net.WebClient
        Me.txtsaveto = New System.Windows.Forms.TextBox
        Me.btnbrowse = New System.Windows.Forms.Button
        Me.progbar2 = New System.Windows.Forms.ProgressBar
        Me.progbar1 = New System.Windows.Forms.ProgressBar
        Me.progbar3 = New System.Windows.Forms.ProgressBar
        Me.progbar4 = New System.Windows.Forms.ProgressBar
        Me.progbar5 = New System.Windows.Forms.ProgressBar
        Me.Client2 = New System.Net.WebClient
        Me.Client3 = New System.Net.WebClient
        Me.Client4 = New System.Net.WebClient
        Me.Client5 = New System.Net.WebClient
        Me.SuspendLayout()
        '
        'lbdownloads
        '
        Me.lbdownloads.FormattingEnabled = True
        Me.lbdownloads.Location = New System.Drawing.Point(12, 12)
        Me.lbdownloads.Name = "lbdownloads"
        Me.lbdownloads.Size = New System.Drawing.Size(680, 186)
        Me.lbdownloads.TabIndex = 0
        '
        'tblink1
        '
        Me.tblink1.Location = New System.Drawing.Point(12, 228)
        Me.tblink1.Name = "tblink1"
        Me.tblink1.Size = New System.Drawing.Size(510, 20)
        Me.tblink1.TabIndex = 1
        '
        'tblink5
        '
        Me.tblink5.Location = New System.Drawing.Point(12, 376)
        Me.tblink5.Name = "tblink5"
        Me.tblink5.Size = New System.Drawing.Size(510, 20)
        Me.tblink5.TabIndex = 2
        '
        'tblink4
        '
        Me.tblink4.Location = New System.Drawing.Point(12, 340)
        Me.tblink4.Name = "tblink4"
        Me.tblink4.Size = New System.Drawing.Size(510, 20)
        Me.tblink4.TabIndex = 3
        '
        'tblink2
        '
        Me.tblink2.Location = New System.Drawing.Point(12, 263)
        Me.tblink2.Name = "tblink2"
        Me.tblink2.Size = New System.Drawing.Size(510, 20)
        Me.tblink2.TabIndex = 4
        '
        'tblink3
        '
        Me.tblink3.Location = New System.Drawing.Point(12, 299)
        Me.tblink3.Name = "tblink3"
        Me.tblink3.Size = New System.Drawing.Size(510, 20)
        Me.tblink3.TabIndex = 5
        '
        'btndownloads
        '
        Me.btndownloads.Location = New System.Drawing.Point(12, 452)
        Me.btndownloads.Name = "btndownloads"
        Me.btndownloads.Size = New System.Drawing.Size(680, 38)
        Me.btndownloads.TabIndex = 6
        Me.btndownloads.Text = "Start Downloads"
        Me.btndownloads.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'Client1
        '
        Me.Client1.BaseAddress = ""
        Me.Client1.CachePolicy = Nothing
        Me.Client1.Credentials = Nothing
        Me.Client1.Encoding = CType(resources.GetObject("Client1.Encoding"), System.Text.Encoding)
        Me.Client1.Headers = CType(resources.GetObject("Client1.Headers"), System.Net.WebHeaderCollection)
        Me.Client1.QueryString = CType(resources.GetObject("Client1.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.Client1.UseDefaultCredentials = False
        '
        'txtsaveto
        '
        Me.txtsaveto.Location = New System.Drawing.Point(12, 414)
        Me.txtsaveto.Name = "txtsaveto"
        Me.txtsaveto.ReadOnly = True
        Me.txtsaveto.Size = New System.Drawing.Size(510, 20)
        Me.txtsaveto.TabIndex = 7
        '
        'btnbrowse
        '
        Me.btnbrowse.Location = New System.Drawing.Point(540, 414)
        Me.btnbrowse.Name = "btnbrowse"
        Me.btnbrowse.Size = New System.Drawing.Size(152, 20)
        Me.btnbrowse.TabIndex = 8
        Me.btnbrowse.Text = "Browse..."
        Me.btnbrowse.UseVisualStyleBackColor = True
        '
        'progbar2
        '
        Me.progbar2.Location = New System.Drawing.Point(540, 263)
        Me.progbar2.Name = "progbar2"
        Me.progbar2.Size = New System.Drawing.Size(152, 20)
        Me.progbar2.TabIndex = 9
        '
        'progbar1
        '
        Me.progbar1.BackColor = System.Drawing.SystemColors.Control
        Me.progbar1.Location = New System.Drawing.Point(540, 228)
        Me.progbar1.Name = "progbar1"
        Me.progbar1.Size = New System.Drawing.Size(153, 20)
        Me.progbar1.TabIndex = 10
        '
        'progbar3
        '
        Me.progbar3.Location = New System.Drawing.Point(540, 299)
        Me.progbar3.Name = "progbar3"
        Me.progbar3.Size = New System.Drawing.Size(152, 20)
        Me.progbar3.TabIndex = 11
        '
        'progbar4
        '
        Me.progbar4.Location = New System.Drawing.Point(540, 340)
        Me.progbar4.Name = "progbar4"
        Me.progbar4.Size = New System.Drawing.Size(152, 20)
        Me.progbar4.TabIndex = 12
        '
        'progbar5
        '
        Me.progbar5.Location = New System.Drawing.Point(540, 376)
        Me.progbar5.Name = "progbar5"
        Me.progbar5.Size = New System.Drawing.Size(152, 20)
        Me.progbar5.TabIndex = 13
        '
        'Client2
        '
        Me.Client2.BaseAddress = ""
        Me.Client2.CachePolicy = Nothing
        Me.Client2.Credentials = Nothing
        Me.Client2.Encoding = CType(resources.GetObject("Client2.Encoding"), System.Text.Encoding)
        Me.Client2.Headers = CType(resources.GetObject("Client2.Headers"), System.Net.WebHeaderCollection)
        Me.Client2.QueryString = CType(resources.GetObject("Client2.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.Client2.UseDefaultCredentials = False
        '
        'Client3
        '
        Me.Client3.BaseAddress = ""
        Me.Client3.CachePolicy = Nothing
        Me.Client3.Credentials = Nothing
        Me.Client3.Encoding = CType(resources.GetObject("Client3.Encoding"), System.Text.Encoding)
        Me.Client3.Headers = CType(resources.GetObject("Client3.Headers"), System.Net.WebHeaderCollection)
        Me.Client3.QueryString = CType(resources.GetObject("Client3.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.Client3.UseDefaultCredentials = False
        '
        'Client4
        '
        Me.Client4.BaseAddress = ""
        Me.Client4.CachePolicy = Nothing
        Me.Client4.Credentials = Nothing
        Me.Client4.Encoding = CType(resources.GetObject("Client4.Encoding"), System.Text.Encoding)
        Me.Client4.Headers = CType(resources.GetObject("Client4.Headers"), System.Net.WebHeaderCollection)
        Me.Client4.QueryString = CType(resources.GetObject("Client4.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.Client4.UseDefaultCredentials = False
        '
        'Client5
        '
        Me.Client5.BaseAddress = ""
        Me.Client5.CachePolicy = Nothing
        Me.Client5.Credentials = Nothing
        Me.Client5.Encoding = CType(resources.GetObject("Client5.Encoding"), System.Text.Encoding)
        Me.Client5.Headers = CType(resources.GetObject("Client5.Headers"), System.Net.WebHeaderCollection)
        Me.Client5.QueryString = CType(resources.GetObject("Client5.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.Client5.UseDefaultCredentials = False
        '
        'DLMulti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 502)
        Me.Controls.Add(Me.progbar5)
        Me.Controls.Add(Me.progbar4)
        Me.Controls.Add(Me.progbar3)
        Me.Controls.Add(Me.progbar1)
        Me.Controls.Add(Me.progbar2)
        Me.Controls.Add(Me.btnbrowse)
        Me.Controls.Add(Me.txtsaveto)
        Me.Controls.Add(Me.btndownloads)
        Me.Controls.Add(Me.tblink3)
        Me.Controls.Add(Me.tblink2)
        Me.Controls.Add(Me.tblink4)
        Me.Controls.Add(Me.tblink5)
        Me.Controls.Add(Me.tblink1)
        Me.Controls.Add(Me.lbdownloads)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DLMulti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multi-Download Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbdownloads As System.Windows.Forms.ListBox
    Friend WithEvents tblink1 As System.Windows.Forms.TextBox
    Friend WithEvents tblink5 As System.Windows.Forms.TextBox
    Friend WithEvents tblink4 As System.Windows.Forms.TextBox
    Friend WithEvents tblink2 As System.Windows.Forms.TextBox
    Friend WithEvents tblink3 As System.Windows.Forms.TextBox
    Friend WithEvents btndownloads As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Client1 As System.Net.WebClient
    Friend WithEvents txtsaveto As System.Windows.Forms.TextBox
    Friend WithEvents btnbrowse As System.Windows.Forms.Button
    Friend WithEvents progbar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents progbar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents progbar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents progbar4 As System.Windows.Forms.ProgressBar
    Friend WithEvents progbar5 As System.Windows.Forms.ProgressBar
    Friend WithEvents Client2 As System.Net.WebClient
    Friend WithEvents Client3 As System.Net.WebClient
    Friend WithEvents Client4 As System.Net.WebClient
    Friend WithEvents Client5 As System.Net.WebClient
End Class
