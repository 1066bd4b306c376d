<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblITunesStatus = New System.Windows.Forms.Label()
        Me.txtItunesStatus = New System.Windows.Forms.TextBox()
        Me.txtPercent = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSeconds = New System.Windows.Forms.TextBox()
        Me.lblEvery = New System.Windows.Forms.Label()
        Me.lblPercent = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.txtCurrentVolume = New System.Windows.Forms.TextBox()
        Me.lblcCurrentVolume = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.lblLastAdjustment = New System.Windows.Forms.Label()
        Me.cmdChangeVolumeNow = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdAbout = New System.Windows.Forms.Button()
        Me.txtAppStatus = New System.Windows.Forms.TextBox()
        Me.lblAppStatus = New System.Windows.Forms.Label()
        Me.txtUptime = New System.Windows.Forms.TextBox()
        Me.lblUptime = New System.Windows.Forms.Label()
        Me.imgAppStatus = New System.Windows.Forms.PictureBox()
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTrayOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTrayExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkTray = New System.Windows.Forms.CheckBox()
        CType(Me.imgAppStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrayMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblITunesStatus
        '
        Me.lblITunesStatus.AutoSize = True
        Me.lblITunesStatus.Location = New System.Drawing.Point(12, 18)
        Me.lblITunesStatus.Name = "lblITunesStatus"
        Me.lblITunesStatus.Size = New System.Drawing.Size(73, 13)
        Me.lblITunesStatus.TabIndex = 0
        Me.lblITunesStatus.Text = "iTunes status:"
        '
        'txtItunesStatus
        '
        Me.txtItunesStatus.Location = New System.Drawing.Point(122, 15)
        Me.txtItunesStatus.Name = "txtItunesStatus"
        Me.txtItunesStatus.ReadOnly = True
        Me.txtItunesStatus.Size = New System.Drawing.Size(343, 20)
        Me.txtItunesStatus.TabIndex = 1
        '
        'txtPercent
        '
        Me.txtPercent.Location = New System.Drawing.Point(122, 93)
        Me.txtPercent.MaxLength = 2
        Me.txtPercent.Name = "txtPercent"
        Me.txtPercent.Size = New System.Drawing.Size(63, 20)
        Me.txtPercent.TabIndex = 8
        Me.txtPercent.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Volume change:"
        '
        'txtSeconds
        '
        Me.txtSeconds.Location = New System.Drawing.Point(122, 119)
        Me.txtSeconds.MaxLength = 3
        Me.txtSeconds.Name = "txtSeconds"
        Me.txtSeconds.Size = New System.Drawing.Size(63, 20)
        Me.txtSeconds.TabIndex = 11
        Me.txtSeconds.Text = "20"
        '
        'lblEvery
        '
        Me.lblEvery.AutoSize = True
        Me.lblEvery.Location = New System.Drawing.Point(12, 122)
        Me.lblEvery.Name = "lblEvery"
        Me.lblEvery.Size = New System.Drawing.Size(37, 13)
        Me.lblEvery.TabIndex = 10
        Me.lblEvery.Text = "Every:"
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.Location = New System.Drawing.Point(191, 96)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(79, 13)
        Me.lblPercent.TabIndex = 9
        Me.lblPercent.Text = "percent (1 - 50)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(191, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "seconds (5 - 90)"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(481, 73)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(129, 25)
        Me.cmdExit.TabIndex = 19
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'txtCurrentVolume
        '
        Me.txtCurrentVolume.Location = New System.Drawing.Point(122, 67)
        Me.txtCurrentVolume.Name = "txtCurrentVolume"
        Me.txtCurrentVolume.ReadOnly = True
        Me.txtCurrentVolume.Size = New System.Drawing.Size(63, 20)
        Me.txtCurrentVolume.TabIndex = 5
        '
        'lblcCurrentVolume
        '
        Me.lblcCurrentVolume.AutoSize = True
        Me.lblcCurrentVolume.Location = New System.Drawing.Point(12, 70)
        Me.lblcCurrentVolume.Name = "lblcCurrentVolume"
        Me.lblcCurrentVolume.Size = New System.Drawing.Size(81, 13)
        Me.lblcCurrentVolume.TabIndex = 4
        Me.lblcCurrentVolume.Text = "Current volume:"
        '
        'Timer1
        '
        '
        'txtTime
        '
        Me.txtTime.Location = New System.Drawing.Point(122, 171)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.ReadOnly = True
        Me.txtTime.Size = New System.Drawing.Size(343, 20)
        Me.txtTime.TabIndex = 14
        '
        'lblLastAdjustment
        '
        Me.lblLastAdjustment.AutoSize = True
        Me.lblLastAdjustment.Location = New System.Drawing.Point(12, 174)
        Me.lblLastAdjustment.Name = "lblLastAdjustment"
        Me.lblLastAdjustment.Size = New System.Drawing.Size(84, 13)
        Me.lblLastAdjustment.TabIndex = 13
        Me.lblLastAdjustment.Text = "Last adjustment:"
        '
        'cmdChangeVolumeNow
        '
        Me.cmdChangeVolumeNow.Location = New System.Drawing.Point(481, 11)
        Me.cmdChangeVolumeNow.Name = "cmdChangeVolumeNow"
        Me.cmdChangeVolumeNow.Size = New System.Drawing.Size(129, 25)
        Me.cmdChangeVolumeNow.TabIndex = 17
        Me.cmdChangeVolumeNow.Text = "Change Volume Now"
        Me.cmdChangeVolumeNow.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(191, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "percent"
        '
        'cmdAbout
        '
        Me.cmdAbout.Location = New System.Drawing.Point(481, 42)
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(129, 25)
        Me.cmdAbout.TabIndex = 18
        Me.cmdAbout.Text = "About..."
        Me.cmdAbout.UseVisualStyleBackColor = True
        '
        'txtAppStatus
        '
        Me.txtAppStatus.Location = New System.Drawing.Point(122, 41)
        Me.txtAppStatus.Name = "txtAppStatus"
        Me.txtAppStatus.ReadOnly = True
        Me.txtAppStatus.Size = New System.Drawing.Size(321, 20)
        Me.txtAppStatus.TabIndex = 3
        '
        'lblAppStatus
        '
        Me.lblAppStatus.AutoSize = True
        Me.lblAppStatus.Location = New System.Drawing.Point(12, 44)
        Me.lblAppStatus.Name = "lblAppStatus"
        Me.lblAppStatus.Size = New System.Drawing.Size(79, 13)
        Me.lblAppStatus.TabIndex = 2
        Me.lblAppStatus.Text = "Adjuster status:"
        '
        'txtUptime
        '
        Me.txtUptime.Location = New System.Drawing.Point(122, 197)
        Me.txtUptime.Name = "txtUptime"
        Me.txtUptime.ReadOnly = True
        Me.txtUptime.Size = New System.Drawing.Size(343, 20)
        Me.txtUptime.TabIndex = 16
        '
        'lblUptime
        '
        Me.lblUptime.AutoSize = True
        Me.lblUptime.Location = New System.Drawing.Point(12, 200)
        Me.lblUptime.Name = "lblUptime"
        Me.lblUptime.Size = New System.Drawing.Size(82, 13)
        Me.lblUptime.TabIndex = 15
        Me.lblUptime.Text = "Adjuster uptime:"
        '
        'imgAppStatus
        '
        Me.imgAppStatus.Location = New System.Drawing.Point(449, 43)
        Me.imgAppStatus.Name = "imgAppStatus"
        Me.imgAppStatus.Size = New System.Drawing.Size(16, 16)
        Me.imgAppStatus.TabIndex = 20
        Me.imgAppStatus.TabStop = False
        '
        'txtCount
        '
        Me.txtCount.Location = New System.Drawing.Point(122, 145)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.ReadOnly = True
        Me.txtCount.Size = New System.Drawing.Size(63, 20)
        Me.txtCount.TabIndex = 22
        Me.txtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(12, 148)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(92, 13)
        Me.lblCount.TabIndex = 21
        Me.lblCount.Text = "Adjustment count:"
        '
        'TrayIcon
        '
        Me.TrayIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TrayIcon.BalloonTipText = "test"
        Me.TrayIcon.BalloonTipTitle = "test"
        Me.TrayIcon.ContextMenuStrip = Me.TrayMenu
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        '
        'TrayMenu
        '
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTrayOpen, Me.ToolStripSeparator18, Me.mnuTrayExit})
        Me.TrayMenu.Name = "TrayMenu"
        Me.TrayMenu.Size = New System.Drawing.Size(104, 54)
        '
        'mnuTrayOpen
        '
        Me.mnuTrayOpen.Image = My.Resources.Resources.itunes_speaker16
        Me.mnuTrayOpen.Name = "mnuTrayOpen"
        Me.mnuTrayOpen.Size = New System.Drawing.Size(103, 22)
        Me.mnuTrayOpen.Text = "Open"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(100, 6)
        '
        'mnuTrayExit
        '
        Me.mnuTrayExit.Name = "mnuTrayExit"
        Me.mnuTrayExit.Size = New System.Drawing.Size(103, 22)
        Me.mnuTrayExit.Text = "E&xit"
        '
        'chkTray
        '
        Me.chkTray.AutoSize = True
        Me.chkTray.Location = New System.Drawing.Point(481, 121)
        Me.chkTray.Name = "chkTray"
        Me.chkTray.Size = New System.Drawing.Size(98, 17)
        Me.chkTray.TabIndex = 23
        Me.chkTray.Text = "Minimize to tray"
        Me.chkTray.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(624, 230)
        Me.Controls.Add(Me.chkTray)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.txtUptime)
        Me.Controls.Add(Me.lblUptime)
        Me.Controls.Add(Me.imgAppStatus)
        Me.Controls.Add(Me.txtAppStatus)
        Me.Controls.Add(Me.lblAppStatus)
        Me.Controls.Add(Me.cmdAbout)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdChangeVolumeNow)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.lblLastAdjustment)
        Me.Controls.Add(Me.txtCurrentVolume)
        Me.Controls.Add(Me.lblcCurrentVolume)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPercent)
        Me.Controls.Add(Me.txtSeconds)
        Me.Controls.Add(Me.lblEvery)
        Me.Controls.Add(Me.txtPercent)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtItunesStatus)
        Me.Controls.Add(Me.lblITunesStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Automatic Volume Adjuster for iTunes"
        CType(Me.imgAppStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TrayMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblITunesStatus As System.Windows.Forms.Label
    Friend WithEvents txtItunesStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSeconds As System.Windows.Forms.TextBox
    Friend WithEvents lblEvery As System.Windows.Forms.Label
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents txtCurrentVolume As System.Windows.Forms.TextBox
    Friend WithEvents lblcCurrentVolume As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents lblLastAdjustment As System.Windows.Forms.Label
    Friend WithEvents cmdChangeVolumeNow As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdAbout As System.Windows.Forms.Button
    Friend WithEvents txtAppStatus As System.Windows.Forms.TextBox
    Friend WithEvents lblAppStatus As System.Windows.Forms.Label
    Friend WithEvents imgAppStatus As System.Windows.Forms.PictureBox
    Friend WithEvents txtUptime As System.Windows.Forms.TextBox
    Friend WithEvents lblUptime As System.Windows.Forms.Label
    Friend WithEvents txtCount As System.Windows.Forms.TextBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTrayOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents mnuTrayExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkTray As CheckBox
End Class
