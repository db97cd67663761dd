''' <summary>
''' A simple-mode window that only loads the notes page (NOTES_URL) into its embedded browser when
''' the form loads.
''' </summary>
Public Class frmSimpleINotes
    Inherits PELDEVIO.Net.frmSimpleSlaveBase

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmSimpleINotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AxWebBrowser1.Navigate(NOTES_URL)
        Catch ex As Exception
            ' A navigation error is logged under this handler's name, and the form's load
            ' continues.
            writeError("frmSimpleINotes_Load - " & ex.Message, False)
        End Try
    End Sub
End Class
