' Stand-in for the launcher of the Excel RealTime add-on (Launcher.exe in the folder that the registry
' value HKLM\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\Excel RealTime.exe "Path" names),
' which PELDEVIO.NET starts with "-o PELDEVIO <user>". It is not that program: a small window
' showing the command line it was given.
Module modExcelRT

    Sub Main(ByVal args() As String)
        Dim f As New Form() With {.Text = "Excel RealTime", .Width = 480, .Height = 120}
        f.Controls.Add(New TextBox() With {.Text = String.Join(" ", args), .ReadOnly = True, .Dock = DockStyle.Top})
        Application.Run(f)
    End Sub

End Module
