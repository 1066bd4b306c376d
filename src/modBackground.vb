''' <summary>
''' Lets code on any thread read combo box selections and set properties of labels, picture boxes,
''' progress bars, buttons and text boxes. Each setter checks InvokeRequired and, if it is true,
''' hands itself to Control.Invoke through the matching delegate from Types.vb, so the second call
''' runs on the control's thread and takes the direct branch. Invoke blocks the caller until that
''' call finishes. Every method except SetLabelColor catches and ignores marshalling failures, so
''' callers get no error when a control cannot be reached.
''' </summary>
Module modBackground

    Friend Function GetComboSelectedIndex(pComboBox As ComboBox) As Integer

        Dim iReturn As Integer = 0
        Dim pMethodInvoker As MethodInvoker

        Try

            ' Without a window handle Invoke cannot run the delegate, so -1 is returned, the same
            ' value as no selection or a failed Invoke.
            If Not pComboBox.IsHandleCreated Then
                Return -1
            End If
            ' The lambda writes the captured local; because Invoke is synchronous, iReturn holds
            ' the index by the time it is returned.
            pMethodInvoker = New MethodInvoker(Sub()
                                                   iReturn = pComboBox.SelectedIndex
                                               End Sub)
            ' If the caller is already on the UI thread, Invoke runs the delegate directly.
            pComboBox.Invoke(pMethodInvoker)

        Catch ex As Exception
            Return -1
        End Try

        Return iReturn

    End Function

    Friend Function GetComboSelectedObject(pComboBox As ComboBox) As Object

        Dim iIndex As Integer = -1
        Dim pMethodInvoker As MethodInvoker
        Dim pReturnObject As Object = Nothing

        Try

            If Not pComboBox.IsHandleCreated Then
                Return Nothing
            End If

            pMethodInvoker = New MethodInvoker(Sub()
                                                   iIndex = pComboBox.SelectedIndex
                                               End Sub)
            pComboBox.Invoke(pMethodInvoker)

            ' When nothing is selected iIndex is -1 and Items(-1) throws, so the Catch turns that
            ' case into Nothing.
            pMethodInvoker = New MethodInvoker(Sub()
                                                   pReturnObject = pComboBox.Items(iIndex)
                                               End Sub)
            pComboBox.Invoke(pMethodInvoker)

        Catch ex As Exception
            pReturnObject = Nothing
        End Try

        Return pReturnObject

    End Function

    Friend Sub GetComboSelectedObject(pCombo As ComboBox, ByRef pObject As Object)

        Dim iIndex As Integer = -1

        If pCombo.InvokeRequired Then
            Dim pArgs As Object() = New Object() {pCombo, pObject}
            Try
                ' AddressOf binds to this ByRef overload because its parameters match
                ' delComboBoxSelectedObject. The second call then finds InvokeRequired false, and
                ' its item comes back in the argument array.
                pCombo.Invoke(New delComboBoxSelectedObject(AddressOf GetComboSelectedObject), pArgs)
                pObject = pArgs(1)
            Catch ex As Exception
                ' do nothing
            End Try
        Else

            ' With no selection, Items(-1) throws; on the InvokeRequired path the exception comes
            ' back through Invoke into the Catch above and pObject keeps the value it came in
            ' with.
            iIndex = pCombo.SelectedIndex
            pObject = pCombo.Items(iIndex)

        End If

    End Sub

    Friend Sub SetLabelColor(pLabel As Label, pColor As Color)

        ' No Try surrounds this Invoke, unlike the other setters, so marshalling errors reach the
        ' caller.
        If pLabel.InvokeRequired Then
            pLabel.Invoke(New delSetLabelColor(AddressOf SetLabelColor), New Object() {pLabel, pColor})
        Else
            pLabel.ForeColor = pColor
        End If

    End Sub

    Friend Sub SetLabelLeft(pLabel As Label, pLeft As Integer)

        If pLabel.InvokeRequired Then
            Try
                pLabel.Invoke(New delLabelLeft(AddressOf SetLabelLeft), New Object() {pLabel, pLeft})
            Catch ex As Exception
                ' do nothing
            End Try
        Else
            pLabel.Left = pLeft
        End If

    End Sub

    Friend Sub SetLabelText(pLabel As Label, pText As String)

        If pLabel.InvokeRequired Then
            Try
                ' Empty Catch: text updates sent from a worker thread to a disposed or handle-less
                ' label are dropped.
                pLabel.Invoke(New delLabelText(AddressOf SetLabelText), New Object() {pLabel, pText})
            Catch ex As Exception

            End Try
        Else
            pLabel.Text = pText
        End If

    End Sub

    Friend Sub SetLabelVisible(pLabel As Label, pVisible As Boolean)

        If pLabel.InvokeRequired Then
            Try
                pLabel.Invoke(New delLabelVisible(AddressOf SetLabelVisible), New Object() {pLabel, pVisible})
            Catch ex As Exception

            End Try
        Else
            pLabel.Visible = pVisible
        End If

    End Sub

    Friend Sub SetProgressBarValue(pProgressBar As ProgressBar, pValue As Integer)

        If pProgressBar.InvokeRequired Then
            Try
                pProgressBar.Invoke(New delSetProgressBarValue(AddressOf SetProgressBarValue), New Object() {pProgressBar, pValue})
            Catch ex As Exception
                ' do nothing
            End Try
        Else
            ' A value outside Minimum..Maximum throws ArgumentOutOfRangeException; from another
            ' thread it is swallowed by the Catch above, while on the UI thread it reaches the
            ' caller.
            pProgressBar.Value = pValue
        End If

    End Sub

    Friend Sub SetPictureBoxValue(pPictureBox As PictureBox, pImage As Image)

        If pPictureBox.InvokeRequired Then
            Try
                pPictureBox.Invoke(New delPictureBoxValue(AddressOf SetPictureBoxValue), New Object() {pPictureBox, pImage})
            Catch ex As Exception
                ' do nothing
            End Try
        Else

            pPictureBox.Image = pImage

        End If

    End Sub

    Friend Sub SetPictureBoxVisible(pPictureBox As PictureBox, pVisible As Boolean)

        If pPictureBox.InvokeRequired Then
            Try
                pPictureBox.Invoke(New delPictureBoxVisible(AddressOf SetPictureBoxVisible), New Object() {pPictureBox, pVisible})
            Catch ex As Exception
                ' do nothing
            End Try
        Else

            pPictureBox.Visible = pVisible

        End If

    End Sub

    Friend Sub SetButtonEnabled(pButton As Button, pEnabled As Boolean)

        If pButton.InvokeRequired Then
            Try
                pButton.Invoke(New delButtonEnabled(AddressOf SetButtonEnabled), New Object() {pButton, pEnabled})
            Catch ex As Exception
                ' do nothing
            End Try
        Else

            pButton.Enabled = pEnabled

        End If

    End Sub

    Friend Sub SetTextboxText(pTextbox As TextBox, pText As String)

        If pTextbox.InvokeRequired Then
            Try
                pTextbox.Invoke(New delTextboxText(AddressOf SetTextboxText), New Object() {pTextbox, pText})
            Catch ex As Exception
                ' do nothing
            End Try
        Else

            ' Setting Text raises TextChanged on the UI thread, so any handler runs while the
            ' worker thread waits in Invoke.
            pTextbox.Text = pText

        End If

    End Sub

    Friend Sub SetTextboxReadonly(pTextbox As TextBox, pReadonly As Boolean)

        If pTextbox.InvokeRequired Then
            Try
                pTextbox.Invoke(New delTextboxReadonly(AddressOf SetTextboxReadonly), New Object() {pTextbox, pReadonly})
            Catch ex As Exception
                ' do nothing
            End Try
        Else

            pTextbox.ReadOnly = pReadonly

        End If

    End Sub

    Friend Sub SetTextboxColor(pTextbox As TextBox, pColor As Color)

        If pTextbox.InvokeRequired Then
            Try
                pTextbox.Invoke(New delTextboxColor(AddressOf SetTextboxColor), New Object() {pTextbox, pColor})
            Catch ex As Exception
                ' do nothing
            End Try
        Else

            pTextbox.ForeColor = pColor

        End If

    End Sub

End Module
