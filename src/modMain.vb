''' <summary>
''' Entry point creates the shared cGlobal before frmMain, then blocks in ShowDialog until it
''' closes.
''' </summary>
Module modMain

    Public oGlobal As cGlobal = Nothing

    Public Sub main()

        Dim pForm As frmMain = Nothing

        Application.EnableVisualStyles()

        oGlobal = New cGlobal
        pForm = New frmMain
        pForm.ShowDialog()

    End Sub

End Module
