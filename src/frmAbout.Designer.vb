<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblAuthor = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblBasedOn = New System.Windows.Forms.Label()
        Me.txtCredits = New System.Windows.Forms.TextBox()
        Me.lblCredits = New System.Windows.Forms.Label()
        Me.lblTag = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lnkEmail = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(561, 11)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.itunes_speaker48
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(77, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(72, 24)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "lblTitle"
        '
        'lblAuthor
        '
        Me.lblAuthor.AutoSize = True
        Me.lblAuthor.Location = New System.Drawing.Point(77, 93)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(48, 13)
        Me.lblAuthor.TabIndex = 3
        Me.lblAuthor.Text = "lblAuthor"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(77, 141)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(61, 13)
        Me.lblCopyright.TabIndex = 4
        Me.lblCopyright.Text = "lblCopyright"
        '
        'lblBasedOn
        '
        Me.lblBasedOn.AutoSize = True
        Me.lblBasedOn.Location = New System.Drawing.Point(77, 165)
        Me.lblBasedOn.Name = "lblBasedOn"
        Me.lblBasedOn.Size = New System.Drawing.Size(61, 13)
        Me.lblBasedOn.TabIndex = 5
        Me.lblBasedOn.Text = "lblBasedOn"
        '
        'txtCredits
        '
        Me.txtCredits.Location = New System.Drawing.Point(76, 221)
        Me.txtCredits.Multiline = True
        Me.txtCredits.Name = "txtCredits"
        Me.txtCredits.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCredits.Size = New System.Drawing.Size(560, 84)
        Me.txtCredits.TabIndex = 6
        '
        'lblCredits
        '
        Me.lblCredits.AutoSize = True
        Me.lblCredits.Location = New System.Drawing.Point(76, 199)
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Size = New System.Drawing.Size(39, 13)
        Me.lblCredits.TabIndex = 7
        Me.lblCredits.Text = "Credits"
        '
        'lblTag
        '
        Me.lblTag.AutoSize = True
        Me.lblTag.Location = New System.Drawing.Point(77, 37)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(36, 13)
        Me.lblTag.TabIndex = 8
        Me.lblTag.Text = "lblTag"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(77, 69)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(52, 13)
        Me.lblVersion.TabIndex = 9
        Me.lblVersion.Text = "lblVersion"
        '
        'lnkEmail
        '
        Me.lnkEmail.AutoSize = True
        Me.lnkEmail.Location = New System.Drawing.Point(77, 117)
        Me.lnkEmail.Name = "lnkEmail"
        Me.lnkEmail.Size = New System.Drawing.Size(46, 13)
        Me.lnkEmail.TabIndex = 10
        Me.lnkEmail.TabStop = True
        Me.lnkEmail.Text = "lnkEmail"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(656, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkEmail)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblTag)
        Me.Controls.Add(Me.lblCredits)
        Me.Controls.Add(Me.txtCredits)
        Me.Controls.Add(Me.lblBasedOn)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblAuthor)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdOK As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblAuthor As Label
    Friend WithEvents lblCopyright As Label
    Friend WithEvents lblBasedOn As Label
    Friend WithEvents txtCredits As TextBox
    Friend WithEvents lblCredits As Label
    Friend WithEvents lblTag As Label
    Friend WithEvents lblVersion As Label
    Friend WithEvents lnkEmail As LinkLabel
End Class
