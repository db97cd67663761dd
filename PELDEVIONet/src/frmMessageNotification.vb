''' <summary>
''' Shows non-modal notifications in a cascade. Each Show moves the form 20 pixels right and down
''' from the previous one, and wraps back to a start point when the form would leave the working
''' area. The positions are kept in shared fields, so all instances continue one cascade, and
''' OnLocationChanged feeds each move back into it.
''' </summary>
Public Class frmMessageNotification
    Inherits frmTransparentMoveResize
    Implements iSetText
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private scr As System.Windows.Forms.Screen

    Public Const LayoutX = 20
    Public Const LayoutY = 20
    Public Shared layX As Integer = 0
    Public Shared layY As Integer = 0
    Public Shared StartlayX As Integer = 0
    Public Shared StartlayY As Integer = 0
    Public Shared LastlayX As Integer = 0
    Public Shared LastlayY As Integer = 0

    Public Sub init(ByVal inMessage As String)
        setText(langCode)
        txtMessage.Text = inMessage
    End Sub

    Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText

    End Sub

    Overloads Sub Show(ByVal inMessage As String)
        init(inMessage)
        If IsNothing(scr) Then
            If fFull.Created Then
                scr = System.Windows.Forms.Screen.FromControl(fFull)
            ElseIf fSimple.Created Then
                scr = System.Windows.Forms.Screen.FromControl(fSimple)
            Else
                scr = useScreen
            End If
        End If

        ' Zero counts as unset, so the first notification is centred on the screen and that centre
        ' becomes the start point.
        If layX = 0 Then
            layX = scr.WorkingArea.Left + (scr.WorkingArea.Width - Me.Width) / 2
            StartlayX = scr.WorkingArea.Left + (scr.WorkingArea.Width - Me.Width) / 2
        End If
        If layY = 0 Then
            layY = scr.WorkingArea.Top + (scr.WorkingArea.Height - Me.Height) / 2
            StartlayY = scr.WorkingArea.Top + (scr.WorkingArea.Height - Me.Height) / 2
        End If

        ' A jump of more than 20 pixels since the last Show, such as a dragged form, makes the
        ' current spot the new start. For example, a last value of 400 and a current value of 420
        ' keep the old start.
        If Math.Abs(LastlayX - layX) > LayoutX Then
            StartlayX = layX
        End If
        If Math.Abs(LastlayY - layY) > LayoutY Then
            StartlayY = layY
        End If
        LastlayX = layX
        LastlayY = layY

        layX = layX + LayoutX
        layY = layY + LayoutY

        ' The form stays at the offset spot only if it fits. Otherwise it falls through and resets
        ' to the start point.
        If layX + Me.Width <= scr.WorkingArea.Right AndAlso layY + Me.Height <= scr.WorkingArea.Bottom Then GoTo 2

1:
        layX = StartlayX
        layY = StartlayY

2:
        Me.SetBounds(layX, layY, Me.Width, Me.Height)

        MyBase.Show()
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        MyBase.OnLocationChanged(e)
        ' SetBounds in Show also triggers this, so the next Show offsets from the shown or dragged
        ' position.
        layX = Me.Left
        layY = Me.Top
    End Sub

End Class
