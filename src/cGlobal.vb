''' <summary>
''' The names and details that the windows show, created once by modMain.main.
''' </summary>
Public Class cGlobal

    ' A NotifyIcon text takes at most 63 characters, and the tray shows this name.
    Public ReadOnly appLongName As String = "Automatic Volume Adjuster for iTunes"
    Public ReadOnly appShortName As String = "Volume Adjuster"
    Public ReadOnly appTag As String = "Nudges the iTunes volume every few seconds to keep the speakers awake"
    Public ReadOnly appAuthor As String = "the Volume Adjuster contributors"
    Public ReadOnly appCopyright As String = "Copyright © the Volume Adjuster contributors"
    Public ReadOnly appEmail As String = "adjuster@example.com"

    Public ReadOnly Property pVersionString As String
        Get
            Return "Version " & My.Application.Info.Version.ToString
        End Get
    End Property

End Class
