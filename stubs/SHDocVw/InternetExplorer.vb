' Stand-in for the Internet Explorer COM server (SHDocVw.InternetExplorer, ProgId
' "InternetExplorer.Application") that PELDEVIO.NET opens with CreateObject: a small window of the size set,
' showing the address it was sent to. No address is ever fetched.
Public Interface InternetExplorer
    Sub Navigate2(ByVal URL As Object)
    Property ToolBar As Integer
    Property Visible As Boolean
    Property Resizable As Boolean
    Property Width As Integer
    Property Height As Integer
    Property AddressBar As Boolean
End Interface

<Runtime.InteropServices.ProgId("InternetExplorer.Application")>
Public Class InternetExplorerClass
    Implements InternetExplorer

    Private frmIE As New Form()
    Private wbPage As New AxSHDocVw.AxWebBrowser()

    Public Sub New()
        frmIE.Size = New Size(640, 480)
        frmIE.StartPosition = FormStartPosition.CenterScreen
        wbPage.Dock = DockStyle.Fill
        frmIE.Controls.Add(wbPage)
    End Sub

    Public Sub Navigate2(ByVal URL As Object) Implements InternetExplorer.Navigate2
        wbPage.Navigate2(URL)
        frmIE.Text = CStr(URL)
    End Sub

    ''' <summary>
    ''' ToolBar and AddressBar are only kept here, whereas in Internet Explorer they show or hide
    ''' the window's toolbar and address bar.
    ''' </summary>
    Public Property ToolBar As Integer Implements InternetExplorer.ToolBar
    Public Property AddressBar As Boolean Implements InternetExplorer.AddressBar

    Public Property Visible As Boolean Implements InternetExplorer.Visible
        Get
            Return frmIE.Visible
        End Get
        Set(ByVal value As Boolean)
            frmIE.Visible = value
        End Set
    End Property

    Public Property Resizable As Boolean Implements InternetExplorer.Resizable
        Get
            Return frmIE.FormBorderStyle = FormBorderStyle.Sizable
        End Get
        Set(ByVal value As Boolean)
            frmIE.FormBorderStyle = If(value, FormBorderStyle.Sizable, FormBorderStyle.FixedSingle)
        End Set
    End Property

    Public Property Width As Integer Implements InternetExplorer.Width
        Get
            Return frmIE.Width
        End Get
        Set(ByVal value As Integer)
            frmIE.Width = value
        End Set
    End Property

    Public Property Height As Integer Implements InternetExplorer.Height
        Get
            Return frmIE.Height
        End Get
        Set(ByVal value As Integer)
            frmIE.Height = value
        End Set
    End Property
End Class
