' Periodically nudges the iTunes volume by a set percentage and restores it after a short pause,
' on a timer whose interval comes from a textbox. Load checks whether iTunes is running, and the
' wrapper's eGotItunes event then marks the app Idle, runs one adjustment at once and starts the
' timer. Every timer tick or button click goes through mAdjustVolume. Status changes all pass
' through pApplicationStatus, which updates the status text and icon and locks or unlocks the
' inputs. Resize hides the form to the tray when the tray checkbox is ticked.
Option Explicit On
Option Infer Off

Imports System.Threading

Public Class frmMain

    ''' <summary>
    ''' Declared WithEvents so the eGotItunes and eError handlers below are wired to whichever
    ''' instance is assigned here.
    ''' </summary>
    Private WithEvents _iTunes As cITunes
    Private Enum eAppStatus
        NotDefined
        LoadingItunes
        Idle
        ChangingVolume
        iTunesError = 66
        NoItunes = 99
    End Enum
    ''' <summary>
    ''' Written only through pApplicationStatus, so the status text, icon and input lock stay in
    ''' step with it.
    ''' </summary>
    Private _AppStatus As eAppStatus = eAppStatus.NotDefined
    Private _AppStart As Date = Date.Now
    ''' <summary>
    ''' Counts completed adjustment passes and is shown with thousand separators.
    ''' </summary>
    Private _AdjusterCount As Long = 0
    ''' <summary>
    ''' Lets Resize tell a restore from the tray (Normal after Minimized) apart from other moves to
    ''' Normal.
    ''' </summary>
    Private _PrevWindowState As FormWindowState = FormWindowState.Normal
    Private _MinToTray As Boolean = False
    Private _LastAdjustmentTime As Date = Date.Now

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Both numeric inputs share one KeyPress handler.
        AddHandler txtPercent.KeyPress, AddressOf IntegerKeyPress
        AddHandler txtSeconds.KeyPress, AddressOf IntegerKeyPress

        With TrayIcon
            .Text = oGlobal.appLongName
        End With
        mnuTrayOpen.Text = "Open " & oGlobal.appShortName

        SetFormFont(Me)

        Me.Text = oGlobal.appLongName

        _iTunes = New cITunes
    End Sub

    Private Property pApplicationStatus As eAppStatus
        Get
            Return _AppStatus
        End Get
        Set(ByVal value As eAppStatus)
            Dim appStatus As String = ""
            Dim appStatusIcon As Image = Nothing

            _AppStatus = value
            Select Case _AppStatus
                Case eAppStatus.NotDefined
                    appStatus = ""
                    appStatusIcon = Nothing
                Case eAppStatus.LoadingItunes
                    appStatus = "Talking to iTunes..."
                    appStatusIcon = My.Resources.yellowcircle16
                Case eAppStatus.ChangingVolume
                    appStatus = "Changing volume..."
                    appStatusIcon = My.Resources.greencircle16
                Case eAppStatus.iTunesError
                    ' The text comes from the wrapper's last error, not from the message passed
                    ' with the eError event.
                    appStatus = _iTunes.pLastError
                    appStatusIcon = My.Resources.redcircle16
                Case eAppStatus.Idle
                    appStatus = "Idle"
                    appStatusIcon = My.Resources.bluecircle16
                Case eAppStatus.NoItunes
                    appStatus = "Could not communicate with iTunes. Please start iTunes first."
                    appStatusIcon = My.Resources.redcircle16
            End Select

            ' Only loading and missing iTunes lock the inputs; error, idle and changing states
            ' leave them editable.
            If _AppStatus = eAppStatus.NoItunes Or _AppStatus = eAppStatus.LoadingItunes Then
                mSetUiReadonly(True)
            Else
                mSetUiReadonly(False)
            End If

            SetTextboxText(txtAppStatus, appStatus)
            SetPictureBoxValue(imgAppStatus, appStatusIcon)
        End Set
    End Property

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shown first so the inputs stay locked until iTunes is found or eGotItunes reports back.
        pApplicationStatus = eAppStatus.LoadingItunes

        If Not _iTunes.pIsRunning Then
            pApplicationStatus = eAppStatus.NoItunes
        Else
            _iTunes.mGetItunesInstance()
        End If
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim currentState As FormWindowState = Me.WindowState

        ' The checkbox is re-read on every resize. When it is unchecked this returns early, so
        ' _PrevWindowState is not updated.
        _MinToTray = chkTray.Checked
        If Not _MinToTray Then Return

        Select Case currentState
            Case FormWindowState.Minimized
                TrayIcon.Visible = True
                Me.Visible = False
            Case FormWindowState.Normal
                ' Only Normal following Minimized brings the form back. Maximized is just
                ' recorded.
                If _PrevWindowState = FormWindowState.Minimized Then
                    TrayIcon.Visible = False
                    Me.Visible = True
                    _MinToTray = False
                End If
        End Select

        _PrevWindowState = currentState
    End Sub

    Private Sub _iTunes_eGotItunes(ByVal pItunesLoaded As Boolean) Handles _iTunes.eGotItunes
        If pItunesLoaded Then
            pApplicationStatus = eAppStatus.Idle

            'Adjust the volume as soon as possible (after iTunes is loaded)
            mAdjustVolume()
            ' The timer starts only after the first adjustment, so the first automatic one comes a
            ' full interval later.
            mSetTimer()
        Else
            pApplicationStatus = eAppStatus.NoItunes
        End If
    End Sub

    Private Sub _iTunes_eError(ByVal pMessage As String) Handles _iTunes.eError
        ' pMessage is not used here; the setter reads pLastError instead.
        pApplicationStatus = eAppStatus.iTunesError
    End Sub

    Private Sub cmdChangeVolumeNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChangeVolumeNow.Click
        Me.Cursor = Cursors.WaitCursor

        'Stop the timer
        Timer1.Stop()

        mAdjustVolume()

        'Restart the timer
        Timer1.Start()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdTray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Resize overwrites _MinToTray from chkTray.Checked, so whether this minimize hides to the
        ' tray depends on the checkbox.
        _MinToTray = True
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        frmAbout.ShowDialog()
        ' Clears the default instance so the next ShowDialog builds a fresh About form.
        My.Forms.frmAbout = Nothing
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        mAdjustVolume()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub txtPercent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercent.Leave
        ' Leaving either field range-checks it and then rebuilds the timer, so the new value takes
        ' effect right away.
        RangeCheck(txtPercent, 1, 50, 1)
        mSetTimer()
    End Sub

    Private Sub txtSeconds_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSeconds.Leave
        RangeCheck(txtSeconds, 5, 90, 20)
        mSetTimer()
    End Sub

    Private Sub mSetTimer()
        ' For example, 20 seconds in the textbox gives an interval of 20000 ms.
        Dim interval As Integer = CInt(txtSeconds.Text)
        Timer1.Interval = interval * 1000
        Timer1.Enabled = True
        Timer1.Start()
    End Sub

    'Change the volume and reset it after a delay
    Private Sub mAdjustVolume()
        Dim adjustmentTimeString As String
        Dim uptime As String
        Dim currentVolume As Integer = 0
        Dim percentAdjustment As Integer = 0
        Dim adjustedVolume As Integer = 0
        Dim adjustmentCount As String = ""
        Const patternAdjust As String = "Set to {0}%, then back to {1}% at {2:T}."

        If Not _iTunes.pIsRunning Then Return

        pApplicationStatus = eAppStatus.ChangingVolume

        SetTextboxText(txtItunesStatus, _iTunes.pPlayerState)

        currentVolume = _iTunes.pVolume

        ' Example: volume 95 with 10 gives 105, which is over 100, so the target is 85. Volume 40
        ' with 10 gives 50.
        percentAdjustment = CInt(txtPercent.Text)

        'If we go over 100%, then decrease the volume
        If currentVolume + percentAdjustment > 100 Then
            adjustedVolume = currentVolume - percentAdjustment
        Else
            adjustedVolume = currentVolume + percentAdjustment
        End If

        'boundary checks
        adjustedVolume = CInt(IIf(adjustedVolume < 1, 1, adjustedVolume))
        adjustedVolume = CInt(IIf(adjustedVolume > 100, 100, adjustedVolume))

        'adjust the volume
        _iTunes.pVolume = adjustedVolume

        'for informational purposes (normally will be the same as adjustedVolume)
        adjustedVolume = _iTunes.pVolume
        SetTextboxText(txtCurrentVolume, CStr(adjustedVolume))

        'Let the wave subside
        Application.DoEvents()
        Thread.Sleep(1500)

        'Restore the volume
        _iTunes.pVolume = currentVolume
        SetTextboxText(txtCurrentVolume, CStr(currentVolume))

        pApplicationStatus = eAppStatus.Idle

        'Update the time
        _LastAdjustmentTime = Date.Now
        ' With no error this reads, for example, "Set to 85%, then back to 95% at" followed by the
        ' long time pattern of the current culture.
        If _iTunes.pLastError.Length = 0 Then
            adjustmentTimeString = String.Format(patternAdjust, adjustedVolume, currentVolume, _LastAdjustmentTime)
        Else
            adjustmentTimeString = _iTunes.pLastError
        End If
        SetTextboxText(txtTime, adjustmentTimeString)

        ' Incremented on every pass that reaches this point, even when pLastError was set.
        _AdjusterCount += 1

        'Update the adjustment count
        adjustmentCount = String.Format("{0:N0}", _AdjusterCount)
        SetTextboxText(txtCount, adjustmentCount)

        'Update the uptime
        uptime = GetUpTime(_AppStart)
        SetTextboxText(txtUptime, uptime)
    End Sub

    Private Sub mSetUiReadonly(ByVal pReadonly As Boolean)
        ' The button is enabled exactly when the textboxes are editable.
        SetButtonEnabled(cmdChangeVolumeNow, Not pReadonly)
        SetTextboxReadonly(txtPercent, pReadonly)
        SetTextboxReadonly(txtSeconds, pReadonly)
    End Sub

    Private Sub RestoreFromTray()
        Me.Visible = True
        TrayIcon.Visible = False
        ' Setting WindowState last raises Resize with Normal after Minimized, which matches the
        ' tray-restore branch there.
        Me.WindowState = FormWindowState.Normal
    End Sub

    'Menu handlers for the tray icon
    Private Sub mnuTrayOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrayOpen.Click
        RestoreFromTray()
    End Sub

    Private Sub mnuTrayExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrayExit.Click
        ' Processes pending messages before the form closes.
        Application.DoEvents()
        Me.Close()
    End Sub

    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDoubleClick
        RestoreFromTray()
    End Sub
End Class
