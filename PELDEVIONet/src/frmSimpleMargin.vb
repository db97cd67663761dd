''' <summary>
''' A simple-mode window that only loads the margin page (MARGIN_URL) into its embedded browser when
''' the form loads.
''' </summary>
Public Class frmSimpleMargin
    Inherits PELDEVIO.Net.frmSimpleSlaveBase

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmSimpleMargin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AxWebBrowser1.Navigate(MARGIN_URL)
        Catch ex As Exception
            ' A navigation error is logged under this handler's name, and the form's load
            ' continues.
            writeError("frmSimpleMargin_Load - " & ex.Message, False)
        End Try
    End Sub
End Class
