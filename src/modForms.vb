''' <summary>
''' KeyPress handlers and a clamp for numeric text boxes. RangeCheck substitutes pDefault when CInt
''' fails, clamps to pMin..pMax and writes back; e.g. "250" with 1..100 becomes "100".
''' </summary>
Module modForms

    Public Sub DisableKeyPress(sender As Object, e As KeyPressEventArgs)

        e.Handled = True

    End Sub

    Public Sub IntegerKeyPress(sender As Object, e As KeyPressEventArgs)

        ' Control characters such as Backspace pass through so editing still works.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If

    End Sub

    Public Sub RangeCheck(pTextbox As TextBox, pMin As Integer, pMax As Integer, pDefault As Integer)

        Dim iValue As Integer

        Try
            iValue = CInt(pTextbox.Text)
        Catch ex As Exception
            iValue = pDefault
        End Try

        Select Case iValue
            Case Is > pMax
                iValue = pMax
            Case Is < pMin
                iValue = pMin
        End Select

        pTextbox.Text = CStr(iValue)

    End Sub

End Module
