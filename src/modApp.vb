''' <summary>
''' Small application helpers: applying the system icon-title font to a form, turning elapsed time
''' into English text such as "2 days, 3 minutes", and starting a mailto URI through Process.Start.
''' GetUpTime measures from a start time to now and relies on GetReadableStringFromTimespan for the
''' wording.
''' </summary>
Module modApp

    Public Sub SetFormFont(pForm As Form)

        pForm.Font = System.Drawing.SystemFonts.IconTitleFont

    End Sub

    Public Function GetUpTime(pStart As DateTime) As String

        Dim sUptime As String = ""
        Dim tsTime As TimeSpan

        tsTime = (DateTime.Now - pStart)
        sUptime = GetReadableStringFromTimespan(tsTime)

        Return sUptime

    End Function

    Public Function GetReadableStringFromTimespan(pSpan As TimeSpan) As String

        Dim sTemp As String = ""
        Dim sDays As String = ""
        Dim sHours As String = ""
        Dim sMinutes As String = ""
        Dim sSeconds As String = ""
        Dim sFormat As String = "{0}{1}{2}{3}"

        'in days
        If pSpan.Duration().Days > 0 Then sDays = String.Format("{0:0} day{1}, ", pSpan.Days, If(pSpan.Days = 1, String.Empty, "s"))
        'in hours
        If pSpan.Duration().Hours > 0 Then sHours = String.Format("{0:0} hour{1}, ", pSpan.Hours, If(pSpan.Hours = 1, String.Empty, "s"))
        'in minutes
        If pSpan.Duration().Minutes > 0 Then sMinutes = String.Format("{0:0} minute{1}, ", pSpan.Minutes, If(pSpan.Minutes = 1, String.Empty, "s"))
        'in seconds
        If pSpan.Duration().Seconds > 0 Then sSeconds = String.Format("{0:0} second{1}", pSpan.Seconds, If(pSpan.Seconds = 1, String.Empty, "s"))

        'Get final result
        sTemp = String.Format(sFormat, sDays, sHours, sMinutes, sSeconds)
        ' Only the seconds part lacks a trailing comma, so when seconds are zero the last unit
        ' present leaves ", " behind; e.g. 1 day and 5 minutes gives "1 day, 5 minutes, " before
        ' this trim.
        If sTemp.EndsWith(", ") Then sTemp = sTemp.Substring(0, sTemp.Length - 2)
        ' A zero span, or one shorter than a second, fills no part at all.
        If String.IsNullOrEmpty(sTemp) Then sTemp = "0 seconds"

        Return sTemp

    End Function

    Public Sub LaunchEmail(pEmailAddress As String)

        Dim sEmailAddress As String = pEmailAddress.Trim.ToLower
        Dim sTemp As String = "mailto:{0}"

        ' Exit Sub if the email address variable is empty.
        If sEmailAddress.Length = 0 Then Exit Sub

        ' check to avoid mailto:mailto: = error
        If sEmailAddress.IndexOf("mailto:") = -1 Then
            ' insert email address into format
            sTemp = String.Format(sTemp, sEmailAddress)
        Else
            ' An address already containing "mailto:" anywhere is passed on unchanged, avoiding a
            ' doubled prefix.
            sTemp = sEmailAddress
        End If

        ' and launch!
        Try
            ' Any failure to start the handler is swallowed; the caller gets no indication.
            System.Diagnostics.Process.Start(sTemp)
        Catch ex As Exception
            ' error encountered
        End Try

    End Sub

End Module
