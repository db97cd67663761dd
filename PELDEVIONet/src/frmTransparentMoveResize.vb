' Base form for the program's dialogs. On load it captions the window with the product name and
' the running application's version. It stores two opacity settings, one for moving and one for
' resizing, both starting at one half. When a modally shown instance is hidden, it re-enables
' every open form.
Option Strict Off
Option Explicit On

Partial Public Class frmTransparentMoveResize
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The setter stores any Double as given, with no range check, so values outside 0 to 1 are
    ''' kept unchanged.
    ''' </summary>
    Public Overloads Property OpacityMove() As Double
        Get
            Return _OpacityMove
        End Get
        Set(ByVal NewvalOpacity As Double)
            _OpacityMove = NewvalOpacity
        End Set
    End Property
    Public Overloads Property OpacityResize() As Double
        Get
            Return _OpacityResize
        End Get
        Set(ByVal NewvalOpacity As Double)
            _OpacityResize = NewvalOpacity
        End Set
    End Property
    ''' <summary>
    ''' Move and resize opacities start at half. The original opacity starts fully opaque.
    ''' </summary>
    Private _OpacityResize As Double = 0.5
    Private _OpacityMove As Double = 0.5
    Private _OpacityOriginal As Double = 1
    Const WM_NCLBUTTONDOWN As Long = &HA1
    Const WM_NCLBUTTONUP As Long = &HA0
    Const WM_MOVING As Long = &H216
    Const WM_SIZE As Long = &H5
    Const WM_ACTIVATEAPP As Long = &H1C
    Const WM_NCPAINT As Long = &H85
    Const WM_SHOWWINDOW As Long = 24
    Const WM_MOVE As Long = &H3
    Const WM_GETICON As Long = &H7F
    Const WM_WINDOWPOSCHANGING As Long = &H46
    Const WM_WINDOWPOSCHANGED As Long = &H47

    Private seq As Integer = 0

    Private Sub frmTransparentMoveResize_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption is a fixed product name plus Application.ProductVersion, so every derived
        ' form gets this caption unless it sets Text after Load.
        Me.Text = "PELDEVIO.NET " & System.Windows.Forms.Application.ProductVersion
    End Sub

    ''' <summary>
    ''' The dialogs end by hiding. Mono disables the other forms while a form is shown modal and
    ''' enables them again only when it closes, so they are enabled here when a modal form hides.
    ''' </summary>
    Private Sub frmTransparentMoveResize_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Modal is true only for a form shown with ShowDialog, so hiding a form opened with Show
        ' leaves other forms untouched.
        If Modal AndAlso Not Visible Then
            For Each f As Form In Application.OpenForms
                f.Enabled = True
            Next
        End If
    End Sub

End Class
