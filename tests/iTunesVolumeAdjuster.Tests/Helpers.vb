<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the iTunes stand-in from stubs/iTunes at a given volume, until it is ended by its id.
''' </summary>
Friend Class ItunesProcess
    Implements IDisposable

    Private ReadOnly _Shell As Process
    Private ReadOnly _Id As Integer
    Public ReadOnly App As Object

    Public Sub New(pVolume As Integer)
        Dim start As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/iTunes/start"))

        ' A shell starts it and waits for it: Mono names its own child processes after their
        ' path, so the test host can't start it itself and still find it by name.
        _Shell = Process.Start(New ProcessStartInfo("sh", "-c ""'" & start & "' >/dev/null 2>&1 & echo $!; wait""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        _Id = CInt(_Shell.StandardOutput.ReadLine())
        PumpUntil(Function() New cITunes().pIsRunning)
        App = CreateObject("iTunes.Application")
        App.SoundVolume = pVolume
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _Shell.HasExited Then Return
        Process.GetProcessById(_Id).Kill()
        _Shell.WaitForExit()
    End Sub

End Class

Friend Module Helpers

    ''' <summary>
    ''' Joins the program's parts as modMain.main does, and records each status the window shows.
    ''' </summary>
    Friend Function NewMainForm(pStatuses As List(Of String)) As frmMain
        oGlobal = New cGlobal
        Dim f As New frmMain
        If pStatuses IsNot Nothing Then AddHandler f.txtAppStatus.TextChanged, Sub() pStatuses.Add(f.txtAppStatus.Text)
        Return f
    End Function

    ''' <summary>
    ''' Handles the pending window messages until pDone holds, for at most five seconds.
    ''' </summary>
    Friend Sub PumpUntil(pDone As Func(Of Boolean))
        Dim giveUp As Date = Date.Now.AddSeconds(5)
        Do Until pDone() OrElse Date.Now > giveUp
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Types into the focused control of the active window, as the keyboard does.
    ''' </summary>
    Friend Sub TypeKeys(pKeys As String)
        PumpUntil(Function() Form.ActiveForm IsNot Nothing)
        SendKeys.SendWait(pKeys)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs pAct once a form of that name shows, from the message loop of a dialog.
    ''' </summary>
    Friend Sub WhenShown(pFormName As String, pAct As Action(Of Form))
        Dim onIdle As EventHandler = Nothing
        onIdle = Sub(sender, e)
                     Dim shown As Form = Application.OpenForms(pFormName)
                     If shown Is Nothing OrElse Not shown.Visible Then Return
                     RemoveHandler Application.Idle, onIdle
                     pAct(shown)
                 End Sub
        AddHandler Application.Idle, onIdle
    End Sub

End Module
