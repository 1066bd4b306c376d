' Delegate types whose parameter lists match the thread-marshalling helpers in modBackground, so
' each helper can wrap itself with AddressOf and pass itself to Control.Invoke when called from a
' thread other than the control's.
#Region "Delegates"

Friend Delegate Sub delButtonEnabled(pButton As Button, pEnabled As Boolean)
''' <summary>
''' The ByRef result parameter lets a value read on the UI thread come back through the argument
''' array given to Control.Invoke.
''' </summary>
Friend Delegate Sub delComboBoxSelectedIndex(pCombo As ComboBox, ByRef pReturn As Integer)
Friend Delegate Sub delComboBoxSelectedObject(pCombo As ComboBox, ByRef pReturn As Object)
Friend Delegate Sub delLabelLeft(pLabel As Label, pLeft As Integer)
Friend Delegate Sub delLabelText(pLabel As Label, pText As String)
Friend Delegate Sub delLabelVisible(pLabel As Label, pVisible As Boolean)
Friend Delegate Sub delPictureBoxValue(pPicture As PictureBox, pImage As Image)
Friend Delegate Sub delPictureBoxVisible(pPicture As PictureBox, pVisible As Boolean)
Friend Delegate Sub delSetLabelColor(pLabel As Label, pColor As Color)
Friend Delegate Sub delSetProgressBarValue(pProgress As ProgressBar, nValue As Integer)
Friend Delegate Sub delTextboxColor(pTextbox As TextBox, pColor As Color)
Friend Delegate Sub delTextboxReadonly(pTextbox As TextBox, pReadonly As Boolean)
Friend Delegate Sub delTextboxText(pTextbox As TextBox, pText As String)
Friend Delegate Sub delTrayIconText(pTrayIcon As TextBox, pText As String)

#End Region
