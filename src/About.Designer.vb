<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.btnok = New System.Windows.Forms.Button
        Me.txtversion = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.txtcopyright = New System.Windows.Forms.TextBox
        Me.txthist = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(21, 346)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(623, 23)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "OK"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'txtversion
        '
        Me.txtversion.Location = New System.Drawing.Point(21, 310)
        Me.txtversion.Name = "txtversion"
        Me.txtversion.ReadOnly = True
        Me.txtversion.Size = New System.Drawing.Size(116, 20)
        Me.txtversion.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(21, 254)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(257, 39)
        Me.TextBox2.TabIndex = 2
        Me.TextBox2.Text = "If you need anything or are reporting a bug, email me at support@mail.example."
        '
        'txtcopyright
        '
        Me.txtcopyright.Location = New System.Drawing.Point(143, 310)
        Me.txtcopyright.Name = "txtcopyright"
        Me.txtcopyright.ReadOnly = True
        Me.txtcopyright.Size = New System.Drawing.Size(135, 20)
        Me.txtcopyright.TabIndex = 4
        Me.txtcopyright.Text = "Copyright 2008 By Sam Porter"
        '
        'txthist
        '
        Me.txthist.Location = New System.Drawing.Point(296, 254)
        Me.txthist.Multiline = True
        Me.txthist.Name = "txthist"
        Me.txthist.ReadOnly = True
        Me.txthist.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txthist.Size = New System.Drawing.Size(348, 76)
        Me.txthist.TabIndex = 3
        Me.txthist.Text = resources.GetString("txthist.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.SolroRex.My.Resources.Resources.zalsatrobannerbluered
        Me.PictureBox1.Location = New System.Drawing.Point(31, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(600, 218)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'About
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(656, 382)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtcopyright)
        Me.Controls.Add(Me.txthist)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.txtversion)
        Me.Controls.Add(Me.btnok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About SolroRex"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents txtversion As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtcopyright As System.Windows.Forms.TextBox
    Friend WithEvents txthist As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
