''' <summary>
''' The program's link to iTunes, through its automation object. Every call runs and raises its
''' events on the caller's thread.
''' </summary>
Public Class cITunes

    Public Event eGotItunes(pItunesLoaded As Boolean)
    Public Event eError(pMessage As String)

    Private _iTunesApp As Object = Nothing
    Private _LastError As String = ""

    ''' <summary>
    ''' Whether a process named iTunes runs, whatever the state of the connection.
    ''' </summary>
    Public ReadOnly Property pIsRunning As Boolean
        Get
            Return Process.GetProcessesByName("iTunes").Length > 0
        End Get
    End Property

    ''' <summary>
    ''' Empty until a call to iTunes fails, then that call's message.
    ''' </summary>
    Public ReadOnly Property pLastError As String
        Get
            Return _LastError
        End Get
    End Property

    Public ReadOnly Property pPlayerState As String
        Get
            Try
                Select Case CInt(_iTunesApp.PlayerState)
                    Case 0
                        Return "Stopped"
                    Case 1
                        Return "Playing"
                    Case 2
                        Return "Fast forward"
                    Case 3
                        Return "Rewind"
                End Select
            Catch ex As Exception
                mFailed(ex)
            End Try
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' iTunes's sound volume, 0 to 100. A failed read gives 0.
    ''' </summary>
    Public Property pVolume As Integer
        Get
            Try
                Return CInt(_iTunesApp.SoundVolume)
            Catch ex As Exception
                mFailed(ex)
            End Try
            Return 0
        End Get
        Set(value As Integer)
            Try
                _iTunesApp.SoundVolume = value
            Catch ex As Exception
                mFailed(ex)
            End Try
        End Set
    End Property

    Public Sub mGetItunesInstance()
        Dim loaded As Boolean = False

        Try
            _iTunesApp = CreateObject("iTunes.Application")
            loaded = True
        Catch ex As Exception
            _LastError = ex.Message
        End Try

        RaiseEvent eGotItunes(loaded)
    End Sub

    Private Sub mFailed(ByVal ex As Exception)
        _LastError = ex.Message
        RaiseEvent eError(_LastError)
    End Sub

End Class
