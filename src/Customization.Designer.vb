<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Customization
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Customization))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.btnblue = New System.Windows.Forms.Button
        Me.btnred = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.btnsilver = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.btngreen = New System.Windows.Forms.Button
        Me.pbgreen = New System.Windows.Forms.PictureBox
        Me.btngreentool = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.btnbluered = New System.Windows.Forms.Button
        Me.pbblue = New System.Windows.Forms.PictureBox
        Me.btnbluetool = New System.Windows.Forms.Button
        Me.pbred = New System.Windows.Forms.PictureBox
        Me.btnredtool = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbgreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbblue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.zalsatrobannerblue
        Me.PictureBox1.Location = New System.Drawing.Point(251, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(222, 217)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.zalsatrobannerred
        Me.PictureBox2.Location = New System.Drawing.Point(12, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(222, 219)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'btnblue
        '
        Me.btnblue.BackColor = System.Drawing.Color.DarkRed
        Me.btnblue.Enabled = False
        Me.btnblue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnblue.Location = New System.Drawing.Point(251, 256)
        Me.btnblue.Name = "btnblue"
        Me.btnblue.Size = New System.Drawing.Size(222, 104)
        Me.btnblue.TabIndex = 2
        Me.btnblue.Text = "MAKE ZALSATRO BLUE!"
        Me.btnblue.UseVisualStyleBackColor = False
        '
        'btnred
        '
        Me.btnred.BackColor = System.Drawing.Color.DarkRed
        Me.btnred.Enabled = False
        Me.btnred.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnred.Location = New System.Drawing.Point(12, 256)
        Me.btnred.Name = "btnred"
        Me.btnred.Size = New System.Drawing.Size(222, 104)
        Me.btnred.TabIndex = 3
        Me.btnred.Text = "MAKE ZALSATRO RED!"
        Me.btnred.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.MNUSILVER
        Me.PictureBox3.Location = New System.Drawing.Point(786, 411)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(21, 24)
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'btnsilver
        '
        Me.btnsilver.BackColor = System.Drawing.Color.DarkRed
        Me.btnsilver.Enabled = False
        Me.btnsilver.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsilver.Location = New System.Drawing.Point(850, 411)
        Me.btnsilver.Name = "btnsilver"
        Me.btnsilver.Size = New System.Drawing.Size(95, 24)
        Me.btnsilver.TabIndex = 6
        Me.btnsilver.Text = "Silver Toolbars"
        Me.btnsilver.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.zalsatrobannergreen
        Me.PictureBox5.Location = New System.Drawing.Point(495, 12)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(219, 217)
        Me.PictureBox5.TabIndex = 9
        Me.PictureBox5.TabStop = False
        '
        'btngreen
        '
        Me.btngreen.BackColor = System.Drawing.Color.DarkRed
        Me.btngreen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btngreen.Location = New System.Drawing.Point(495, 256)
        Me.btngreen.Name = "btngreen"
        Me.btngreen.Size = New System.Drawing.Size(219, 104)
        Me.btngreen.TabIndex = 10
        Me.btngreen.Text = "MAKE ZALSATRO GREEN!"
        Me.btngreen.UseVisualStyleBackColor = False
        '
        'pbgreen
        '
        Me.pbgreen.Location = New System.Drawing.Point(495, 401)
        Me.pbgreen.Name = "pbgreen"
        Me.pbgreen.Size = New System.Drawing.Size(100, 34)
        Me.pbgreen.TabIndex = 11
        Me.pbgreen.TabStop = False
        '
        'btngreentool
        '
        Me.btngreentool.BackColor = System.Drawing.Color.DarkRed
        Me.btngreentool.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btngreentool.Location = New System.Drawing.Point(618, 412)
        Me.btngreentool.Name = "btngreentool"
        Me.btngreentool.Size = New System.Drawing.Size(85, 23)
        Me.btngreentool.TabIndex = 12
        Me.btngreentool.Text = "Green Toolbars"
        Me.btngreentool.UseVisualStyleBackColor = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.zalsatrobannerbluered
        Me.PictureBox6.Location = New System.Drawing.Point(738, 10)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(232, 219)
        Me.PictureBox6.TabIndex = 13
        Me.PictureBox6.TabStop = False
        '
        'btnbluered
        '
        Me.btnbluered.BackColor = System.Drawing.Color.DarkRed
        Me.btnbluered.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnbluered.Location = New System.Drawing.Point(738, 256)
        Me.btnbluered.Name = "btnbluered"
        Me.btnbluered.Size = New System.Drawing.Size(232, 104)
        Me.btnbluered.TabIndex = 14
        Me.btnbluered.Text = "MAKE ZALSATRO BLUERED!"
        Me.btnbluered.UseVisualStyleBackColor = False
        '
        'pbblue
        '
        Me.pbblue.Location = New System.Drawing.Point(261, 401)
        Me.pbblue.Name = "pbblue"
        Me.pbblue.Size = New System.Drawing.Size(100, 34)
        Me.pbblue.TabIndex = 15
        Me.pbblue.TabStop = False
        '
        'btnbluetool
        '
        Me.btnbluetool.BackColor = System.Drawing.Color.DarkRed
        Me.btnbluetool.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnbluetool.Location = New System.Drawing.Point(379, 412)
        Me.btnbluetool.Name = "btnbluetool"
        Me.btnbluetool.Size = New System.Drawing.Size(75, 23)
        Me.btnbluetool.TabIndex = 16
        Me.btnbluetool.Text = "Blue"
        Me.btnbluetool.UseVisualStyleBackColor = False
        '
        'pbred
        '
        Me.pbred.Location = New System.Drawing.Point(12, 401)
        Me.pbred.Name = "pbred"
        Me.pbred.Size = New System.Drawing.Size(100, 34)
        Me.pbred.TabIndex = 17
        Me.pbred.TabStop = False
        '
        'btnredtool
        '
        Me.btnredtool.BackColor = System.Drawing.Color.DarkRed
        Me.btnredtool.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnredtool.Location = New System.Drawing.Point(143, 412)
        Me.btnredtool.Name = "btnredtool"
        Me.btnredtool.Size = New System.Drawing.Size(75, 23)
        Me.btnredtool.TabIndex = 18
        Me.btnredtool.Text = "Red"
        Me.btnredtool.UseVisualStyleBackColor = False
        '
        'Customization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(986, 480)
        Me.Controls.Add(Me.btnredtool)
        Me.Controls.Add(Me.pbred)
        Me.Controls.Add(Me.btnbluetool)
        Me.Controls.Add(Me.pbblue)
        Me.Controls.Add(Me.btnbluered)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.btngreentool)
        Me.Controls.Add(Me.pbgreen)
        Me.Controls.Add(Me.btngreen)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.btnsilver)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.btnred)
        Me.Controls.Add(Me.btnblue)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Customization"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customization"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbgreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbblue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnblue As System.Windows.Forms.Button
    Friend WithEvents btnred As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnsilver As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents btngreen As System.Windows.Forms.Button
    Friend WithEvents pbgreen As System.Windows.Forms.PictureBox
    Friend WithEvents btngreentool As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents btnbluered As System.Windows.Forms.Button
    Friend WithEvents pbblue As System.Windows.Forms.PictureBox
    Friend WithEvents btnbluetool As System.Windows.Forms.Button
    Friend WithEvents pbred As System.Windows.Forms.PictureBox
    Friend WithEvents btnredtool As System.Windows.Forms.Button
End Class
