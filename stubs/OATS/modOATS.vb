' Stand-in for OATS.exe, the stock-options trading program that PELDEVIO.NET starts from its own folder
' with "user~:~token~:~language~:~stock code". It is not that program: a small window showing the
' command line it was given.
Module modOATS

    Sub Main(ByVal args() As String)
        Dim f As New Form() With {.Text = "OATS", .Width = 480, .Height = 120}
        f.Controls.Add(New TextBox() With {.Text = String.Join(" ", args), .ReadOnly = True, .Dock = DockStyle.Top})
        Application.Run(f)
    End Sub

End Module
