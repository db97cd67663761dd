''' <summary>
''' Starts the launcher form unless more than one process named LAUNCHER is running; the count
''' includes this process, so one match still starts the form.
''' </summary>
Module modMain

    Private Const APP_NAME As String = "LAUNCHER"
    Private fMain As New frmMain

    <STAThread()> _
    Sub main()

        Dim proc() As Diagnostics.Process
        proc = Diagnostics.Process.GetProcessesByName(APP_NAME)
        If proc.Length > 1 Then
            MsgBox("PELDEVIO.NET is already running.")
        Else
            Application.Run(fMain)
        End If

    End Sub
End Module
