Imports System.Text

Public Class frmAbout

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' SetFormFont is called after InitializeComponent, so the controls the designer creates
        ' exist by the time the form is passed to it.
        SetFormFont(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Key presses in the credits box are routed to DisableKeyPress; the handler is attached in
        ' code on Load rather than through a Handles clause.
        AddHandler txtCredits.KeyPress, AddressOf DisableKeyPress

        lblTitle.Text = oGlobal.appLongName
        lblTag.Text = oGlobal.appTag
        lblAuthor.Text = "By " & oGlobal.appAuthor
        lblCopyright.Text = oGlobal.appCopyright
        lblBasedOn.Text = "Based on research and a hunch by ForumHelper at the Apple Support Communities"
        lblVersion.Text = oGlobal.pVersionString
        lnkEmail.Text = oGlobal.appEmail

        txtCredits.Text = GetCredits()

        ' Setting the border style here overrides whatever the designer set, giving a fixed-size
        ' dialog.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub lnkEmail_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkEmail.LinkClicked
        ' The address comes from oGlobal.appEmail, not lnkEmail.Text, so the launched address
        ' stays the configured one even if the label text changes.
        LaunchEmail(oGlobal.appEmail)

    End Sub

    ''' <summary>
    ''' Each AppendLine ends its entry with the platform newline, and the AppendLine("") calls give
    ''' blank separator lines between sections.
    ''' </summary>
    Private Function GetCredits() As String
        Dim sb As New StringBuilder

        sb.AppendLine("Testing help by:")
        sb.AppendLine("Pat Miller, Sam Carter, Devika, Chris Walker")
        sb.AppendLine("")
        sb.AppendLine("Various forum threads:")
        sb.AppendLine("https://discussions.apple.com/thread/251214360")
        sb.AppendLine("https://www.reddit.com/r/HomePod/comments/eq4lg3/itunes_and_homepod_constantly_disconnect/")
        sb.AppendLine("https://forums.macrumors.com/threads/homepod-stops-playing-music-from-itunes-windows.2215843/")
        sb.AppendLine("")
        sb.AppendLine("iTunes COM documentation:")
        sb.AppendLine("http://www.com-docs.example/iTunesControl/main.html")

        ' The result ends with a trailing newline left by the last AppendLine.
        Return sb.ToString

    End Function

End Class
