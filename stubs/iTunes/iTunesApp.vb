' Stands in for iTunes, which isn't on this machine: its automation object, with the members that
' the program calls. There is one iTunes, so its state is Shared.

<System.Runtime.InteropServices.ProgId("iTunes.Application")>
Public Class iTunesApp

    Private Shared _SoundVolume As Integer = StartVolume()
    Private Shared _PlayerState As Integer = 0

    Public Property SoundVolume As Integer
        Get
            CheckRunning()
            Return _SoundVolume
        End Get
        Set(value As Integer)
            CheckRunning()
            If value < 0 Or value > 100 Then Throw New ArgumentOutOfRangeException("SoundVolume", value, "The volume is 0 to 100.")
            _SoundVolume = value
        End Set
    End Property

    ' 0 stopped, 1 playing, 2 fast forward, 3 rewind. Only a test sets it.
    Public Property PlayerState As Integer
        Get
            CheckRunning()
            Return _PlayerState
        End Get
        Set(value As Integer)
            _PlayerState = value
        End Set
    End Property

    ' Once iTunes has quit, each call fails as a call to it does.
    Private Shared Sub CheckRunning()
        If Process.GetProcessesByName("iTunes").Length = 0 Then
            Throw New System.Runtime.InteropServices.COMException("The RPC server is unavailable.", &H800706BA)
        End If
    End Sub

    Private Shared Function StartVolume() As Integer
        Dim sVolume As String = Environment.GetEnvironmentVariable("ITUNES_VOLUME")

        If String.IsNullOrEmpty(sVolume) Then Return 50
        Return CInt(sVolume)
    End Function

End Class
