' Stand-in for the Internet Explorer web browser ActiveX control (AxSHDocVw.AxWebBrowser) that
' PELDEVIO.NET's forms embed. A plain control, not an AxHost: it takes what the designers set and shows the
' address it was last sent to. No address is ever fetched.
Namespace Global.AxSHDocVw
    Public Class AxWebBrowser
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private txtAddress As New TextBox()

        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl
        Public Property ToolBar As Integer
        Public Property Resizable As Boolean

        Public Sub New()
            BackColor = Color.White
            txtAddress.ReadOnly = True
            txtAddress.Dock = DockStyle.Top
            Controls.Add(txtAddress)
        End Sub

        Public Sub Navigate(ByVal URL As String)
            txtAddress.Text = URL
        End Sub

        Public Sub Navigate2(ByVal URL As Object)
            Navigate(CStr(URL))
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
