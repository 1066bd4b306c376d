''' <summary>
''' One test for each job of the program, through its own forms, with the iTunes stand-in.
''' </summary>
Public Class JobTests

    Private Const RpcError As String = "The RPC server is unavailable."

    ''' <summary>
    ''' Expects no process named iTunes on the machine, so the start-up connection fails; the exact
    ''' two-entry status list fails if iTunes happens to run.
    ''' </summary>
    <Fact>
    Public Sub StartWithoutItunesLocksTheInputs()
        Dim statuses As New List(Of String)

        Using f As frmMain = NewMainForm(statuses)
            f.Show()

            Assert.Equal("Automatic Volume Adjuster for iTunes", f.Text)
            Assert.Equal(oGlobal.appLongName, f.TrayIcon.Text)
            Assert.Equal("Open " & oGlobal.appShortName, f.mnuTrayOpen.Text)
            Assert.Equal({"Talking to iTunes...", "Could not communicate with iTunes. Please start iTunes first."}, statuses)
            Assert.False(f.cmdChangeVolumeNow.Enabled)
            Assert.True(f.txtPercent.ReadOnly)
            Assert.True(f.txtSeconds.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithItunesAdjustsAtOnceAndSetsTheTimer()
        Dim statuses As New List(Of String)

        Using iTunes As New ItunesProcess(50), f As frmMain = NewMainForm(statuses)
            f.txtPercent.Text = "10"
            f.Show()

            Assert.Equal({"Talking to iTunes...", "Idle", "Changing volume...", "Idle"}, statuses)
            Assert.True(f.cmdChangeVolumeNow.Enabled)
            Assert.Equal("Stopped", f.txtItunesStatus.Text)
            ' With volume 50 and a 10 percent step, the raise is 50 + 10 = 60, followed by a
            ' return to 50.
            Assert.StartsWith("Set to 60%, then back to 50% at ", f.txtTime.Text)
            Assert.Equal("50", f.txtCurrentVolume.Text)
            ' Reads through the test's own automation object, so it confirms that iTunes itself
            ' was set back, not just the window's text.
            Assert.Equal(50, CInt(iTunes.App.SoundVolume))
            ' A count of 1 after Show alone means one adjustment ran at load, before any timer
            ' tick.
            Assert.Equal("1", f.txtCount.Text)
            ' TrimEnd accepts both "1 second" and "N seconds" as the last unit.
            Assert.EndsWith("second", f.txtUptime.Text.TrimEnd("s"c))
            Assert.True(f.Timer1.Enabled)
            ' 20 seconds times 1000 gives the 20000 ms interval.
            Assert.Equal(20000, f.Timer1.Interval)
        End Using
    End Sub

    <Fact>
    Public Sub AdjustmentStepsDownWhenUpWouldPassOneHundred()
        Using iTunes As New ItunesProcess(95), f As frmMain = NewMainForm(Nothing)
            f.txtPercent.Text = "10"
            f.Show()

            ' 95 + 10 = 105 would pass 100, so the step goes down instead: 95 − 10 = 85.
            Assert.StartsWith("Set to 85%, then back to 95% at ", f.txtTime.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChangeVolumeNowAdjustsAgain()
        Using iTunes As New ItunesProcess(50), f As frmMain = NewMainForm(Nothing)
            f.Show()
            f.cmdChangeVolumeNow.PerformClick()

            Assert.Equal("2", f.txtCount.Text)
            ' The percent field is left at its start value, which the expected 51% shows to be a
            ' one-point step.
            Assert.StartsWith("Set to 51%, then back to 50% at ", f.txtTime.Text)
            Assert.True(f.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsTakeDigitsOnlyAndClampOnLeaving()
        Using iTunes As New ItunesProcess(50), f As frmMain = NewMainForm(Nothing)
            f.Show()

            f.txtSeconds.Focus()
            f.txtSeconds.Text = ""
            ' Only the digit survives the typed "a3-".
            TypeKeys("a3-")
            Assert.Equal("3", f.txtSeconds.Text)
            f.txtPercent.Focus()
            ' Moving focus away makes the field clamp on leaving: 3 rises to 5, and the interval
            ' follows as 5 × 1000 = 5000.
            Assert.Equal("5", f.txtSeconds.Text)
            Assert.Equal(5000, f.Timer1.Interval)

            ' 99 is over the allowed range and comes back as 50 once the field loses focus.
            f.txtPercent.Text = "99"
            f.txtSeconds.Focus()
            Assert.Equal("50", f.txtPercent.Text)

            ' An empty seconds field falls back to 20, and an empty percent field to 1.
            f.txtSeconds.Text = ""
            f.txtPercent.Focus()
            Assert.Equal("20", f.txtSeconds.Text)
            Assert.Equal(20000, f.Timer1.Interval)

            f.txtPercent.Text = ""
            f.txtSeconds.Focus()
            Assert.Equal("1", f.txtPercent.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ItunesErrorShowsInStatusAndLastAdjustment()
        Dim statuses As New List(Of String)

        Using iTunes As New ItunesProcess(50), f As frmMain = NewMainForm(statuses)
            f.Show()
            ' iTunes quits once the raised volume shows, in the middle of the adjustment.
            AddHandler f.txtCurrentVolume.TextChanged, Sub() iTunes.Dispose()
            f.cmdChangeVolumeNow.PerformClick()

            Assert.Contains(RpcError, statuses)
            Assert.Equal(RpcError, f.txtTime.Text)
            ' The failed adjustment still counts: one at load plus this click gives 2.
            Assert.Equal("2", f.txtCount.Text)

            ' With iTunes gone, no adjustment is tried.
            f.cmdChangeVolumeNow.PerformClick()
            Assert.Equal("2", f.txtCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PlayerStateReadsAsWords()
        Dim words() As String = {"Stopped", "Playing", "Fast forward", "Rewind"}

        Using iTunes As New ItunesProcess(50)
            Dim link As New cITunes
            link.mGetItunesInstance()
            ' Downwards, so that the stand-in is left stopped.
            For state As Integer = 3 To 0 Step -1
                ' The array index is the state number, in the same order as pPlayerState's Select
                ' Case.
                iTunes.App.PlayerState = state
                Assert.Equal(words(state), link.pPlayerState)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub UptimeLeavesOutZeroUnits()
        Assert.Equal("1 day, 5 minutes, 3 seconds", GetReadableStringFromTimespan(New TimeSpan(1, 0, 5, 3)))
        Assert.Equal("2 days, 1 hour, 1 minute, 1 second", GetReadableStringFromTimespan(New TimeSpan(2, 1, 1, 1)))
        Assert.Equal("2 hours", GetReadableStringFromTimespan(TimeSpan.FromHours(2)))
        ' Under one second every unit is zero, yet the result is "0 seconds" rather than an empty
        ' string.
        Assert.Equal("0 seconds", GetReadableStringFromTimespan(TimeSpan.FromMilliseconds(500)))
    End Sub

    <Fact>
    Public Sub MinimizeToTrayAndOpenAgainFromItsMenu()
        Using f As frmMain = NewMainForm(Nothing)
            f.Show()
            f.chkTray.Checked = True
            f.WindowState = FormWindowState.Minimized
            PumpUntil(Function() Not f.Visible)
            Assert.False(f.Visible)
            Assert.True(f.TrayIcon.Visible)

            f.mnuTrayOpen.PerformClick()
            PumpUntil(Function() f.Visible)
            Assert.True(f.Visible)
            Assert.Equal(FormWindowState.Normal, f.WindowState)
            Assert.False(f.TrayIcon.Visible)

            f.mnuTrayExit.PerformClick()
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheDetailsAndBlocksTyping()
        ' These are filled from inside the dialog's callback, because PerformClick on cmdAbout
        ' doesn't return until the modal box closes.
        Dim about As frmAbout = Nothing
        Dim credits As String = Nothing
        Dim typedCredits As String = Nothing

        Using f As frmMain = NewMainForm(Nothing)
            f.Show()
            ' The callback runs on Application.Idle of the dialog's own message loop, the only
            ' point where the shown box can be reached while the main test thread waits.
            WhenShown("frmAbout", Sub(shown)
                                      about = CType(shown, frmAbout)
                                      credits = about.txtCredits.Text
                                      about.txtCredits.Focus()
                                      TypeKeys("x")
                                      typedCredits = about.txtCredits.Text
                                      about.cmdOK.PerformClick()
                                  End Sub)
            f.cmdAbout.PerformClick()
        End Using

        Assert.Equal(oGlobal.appLongName, about.lblTitle.Text)
        Assert.Equal(oGlobal.appTag, about.lblTag.Text)
        Assert.Equal("By " & oGlobal.appAuthor, about.lblAuthor.Text)
        Assert.Equal(oGlobal.appCopyright, about.lblCopyright.Text)
        Assert.StartsWith("Based on research", about.lblBasedOn.Text)
        Assert.Contains(GetType(frmAbout).Assembly.GetName().Version.ToString, about.lblVersion.Text)
        Assert.Equal(oGlobal.appEmail, about.lnkEmail.Text)
        Assert.StartsWith("Testing help by:", credits)
        ' Credits unchanged after typing "x" shows the box takes no typing.
        Assert.Equal(credits, typedCredits)
        Assert.False(about.Visible)
    End Sub

    <Fact>
    Public Sub EmailLinkSwallowsAFailedLaunch()
        ' The test passes only if neither call throws, including for an address of spaces.
        LaunchEmail(New cGlobal().appEmail)
        LaunchEmail("  ")
    End Sub

    <Fact>
    Public Sub ExitButtonEndsTheProgram()
        Dim title As String = Nothing
        Dim closed As Boolean = False

        ' Registered before main starts, because main runs its own message loop and doesn't return
        ' until the window closes.
        WhenShown("frmMain", Sub(shown)
                                 title = shown.Text
                                 CType(shown, frmMain).cmdExit.PerformClick()
                                 closed = Not shown.Visible
                                 ' If Exit left the window showing, disposing it lets main return,
                                 ' so the test fails on closed instead of hanging.
                                 If Not closed Then shown.Dispose()
                             End Sub)
        modMain.main()

        Assert.Equal("Automatic Volume Adjuster for iTunes", title)
        Assert.True(closed)
    End Sub

    <Fact>
    Public Sub ComboItemReachesAWorkerThread()
        Dim item As Object = Nothing

        Using combo As New ComboBox
            combo.Items.AddRange({"a", "b"})
            ' CreateControl gives the combo a window handle, which a call from another thread
            ' needs in order to reach it.
            combo.CreateControl()
            combo.SelectedIndex = 1
            Dim worker As New Threading.Thread(Sub() GetComboSelectedObject(combo, item))
            worker.Start()
            ' The test thread keeps handling window messages so that any call the worker hands
            ' back to it can run.
            PumpUntil(Function() Not worker.IsAlive)
        End Using

        Assert.Equal("b", item)
    End Sub

End Class
