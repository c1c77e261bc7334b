<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class YoutubeDL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(YoutubeDL))
        Me.wb1 = New System.Windows.Forms.WebBrowser
        Me.wb2 = New System.Windows.Forms.WebBrowser
        Me.rtbinfo = New System.Windows.Forms.RichTextBox
        Me.rtburls = New System.Windows.Forms.RichTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbweek = New System.Windows.Forms.Label
        Me.btnplay = New System.Windows.Forms.Button
        Me.lburl = New System.Windows.Forms.Label
        Me.txturl = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'wb1
        '
        Me.wb1.AllowWebBrowserDrop = False
        Me.wb1.IsWebBrowserContextMenuEnabled = False
        Me.wb1.Location = New System.Drawing.Point(12, -121)
        Me.wb1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb1.Name = "wb1"
        Me.wb1.ScriptErrorsSuppressed = True
        Me.wb1.ScrollBarsEnabled = False
        Me.wb1.Size = New System.Drawing.Size(478, 538)
        Me.wb1.TabIndex = 16
        Me.wb1.Url = New System.Uri("http://www.youtube.com/watch?v=1aWWV5xSuhc", System.UriKind.Absolute)
        Me.wb1.WebBrowserShortcutsEnabled = False
        '
        'wb2
        '
        Me.wb2.IsWebBrowserContextMenuEnabled = False
        Me.wb2.Location = New System.Drawing.Point(513, -325)
        Me.wb2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb2.Name = "wb2"
        Me.wb2.ScriptErrorsSuppressed = True
        Me.wb2.ScrollBarsEnabled = False
        Me.wb2.Size = New System.Drawing.Size(709, 619)
        Me.wb2.TabIndex = 18
        Me.wb2.Url = New System.Uri("http://www.mediaconverter.org/", System.UriKind.Absolute)
        '
        'rtbinfo
        '
        Me.rtbinfo.Location = New System.Drawing.Point(513, 313)
        Me.rtbinfo.Name = "rtbinfo"
        Me.rtbinfo.ReadOnly = True
        Me.rtbinfo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbinfo.Size = New System.Drawing.Size(478, 134)
        Me.rtbinfo.TabIndex = 19
        Me.rtbinfo.Text = resources.GetString("rtbinfo.Text")
        '
        'rtburls
        '
        Me.rtburls.DetectUrls = False
        Me.rtburls.Location = New System.Drawing.Point(365, 476)
        Me.rtburls.Name = "rtburls"
        Me.rtburls.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtburls.Size = New System.Drawing.Size(626, 63)
        Me.rtburls.TabIndex = 23
        Me.rtburls.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 493)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(278, 26)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Put your favorite youtube video urls in the box to the right:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                     (These " & _
            "will get saved for you!)"
        '
        'lbweek
        '
        Me.lbweek.AutoSize = True
        Me.lbweek.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbweek.Location = New System.Drawing.Point(79, 427)
        Me.lbweek.Name = "lbweek"
        Me.lbweek.Size = New System.Drawing.Size(242, 20)
        Me.lbweek.TabIndex = 21
        Me.lbweek.Text = "Featured Video Of The Week"
        '
        'btnplay
        '
        Me.btnplay.Location = New System.Drawing.Point(916, 557)
        Me.btnplay.Name = "btnplay"
        Me.btnplay.Size = New System.Drawing.Size(75, 30)
        Me.btnplay.TabIndex = 26
        Me.btnplay.Text = "Play Video"
        Me.btnplay.UseVisualStyleBackColor = True
        '
        'lburl
        '
        Me.lburl.AutoSize = True
        Me.lburl.Location = New System.Drawing.Point(7, 566)
        Me.lburl.Name = "lburl"
        Me.lburl.Size = New System.Drawing.Size(32, 13)
        Me.lburl.TabIndex = 25
        Me.lburl.Text = "URL:"
        '
        'txturl
        '
        Me.txturl.Location = New System.Drawing.Point(45, 563)
        Me.txturl.Name = "txturl"
        Me.txturl.Size = New System.Drawing.Size(852, 20)
        Me.txturl.TabIndex = 24
        '
        'YoutubeDL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1013, 595)
        Me.Controls.Add(Me.btnplay)
        Me.Controls.Add(Me.lburl)
        Me.Controls.Add(Me.txturl)
        Me.Controls.Add(Me.rtburls)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbweek)
        Me.Controls.Add(Me.rtbinfo)
        Me.Controls.Add(Me.wb2)
        Me.Controls.Add(Me.wb1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "YoutubeDL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Youtube Station - Watch, Download, and Convert Youtube videos!"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents wb1 As System.Windows.Forms.WebBrowser
    Friend WithEvents wb2 As System.Windows.Forms.WebBrowser
    Friend WithEvents rtbinfo As System.Windows.Forms.RichTextBox
    Friend WithEvents rtburls As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbweek As System.Windows.Forms.Label
    Friend WithEvents btnplay As System.Windows.Forms.Button
    Friend WithEvents lburl As System.Windows.Forms.Label
    Friend WithEvents txturl As System.Windows.Forms.TextBox
End Class
