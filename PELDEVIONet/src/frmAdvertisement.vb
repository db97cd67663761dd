''' <summary>
''' Shows a promotional web page in an embedded browser when the form loads. It hides the browser
''' toolbar and turns off resizing, and silently ignores any failure while loading.
''' </summary>
Public Class frmAdvertisement
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    Private Sub frmAdvertisement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            ieBrowser.Navigate2("http://www.quotes.example/promotion/ATS_ExcelRT.html")

            ieBrowser.ToolBar = False
            ieBrowser.Resizable = False

            ieBrowser.Visible = True

            Cursor.Current = Cursors.Default
        Catch ex As Exception

        End Try
    End Sub

End Class
