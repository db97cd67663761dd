''' -----------------------------------------------------------------------------
''' <summary>
''' provides base class for creating custom form textboxes that are
''' used in PELDEVIO application. Assists in Validation and User INterface
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class ctlHighLightTextBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    '---------------------------------------------------------
    '   PROPERTIES
    '---------------------------------------------------------
    Private WithEvents tmrCheckMouseDown As System.Timers.Timer


    '---------------------------------------------------------
    '   EVENTS
    '---------------------------------------------------------
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' The focusing click arrives within the 200 ms window; stopping the timer keeps it from
        ' changing state afterwards.
        Me.tmrCheckMouseDown.Stop()

        ' When the box is empty, SelectedText stays empty, so every click takes this branch.
        If _SelectedText = "" Then       'still not selected
            _SelecttionStart = MyBase.SelectionStart()
            MyBase.SelectAll()          'select all content in text on first hit
            _SelectedText = MyBase.SelectedText     'store it
        Else
            ' next clicks just clear selection
            Me.SelectionLength = 0
            _SelectedText = ""
            If e.Clicks() > 1 Then       'double clicking restores the cursor position
                MyBase.SelectionStart = _SelecttionStart
            End If
        End If

        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        Me.SelectionLength = 0
        _SelectedText = ""
        MyBase.OnLostFocus(e)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)

        ' Saved before SelectAll moves the cursor, for the double-click restore.
        _SelecttionStart = MyBase.SelectionStart()
        MyBase.SelectAll()
        Me.tmrCheckMouseDown.Start()

        MyBase.OnGotFocus(e)
    End Sub


    Protected Overrides Sub OnCreateControl()
        Me.tmrCheckMouseDown = New System.Timers.Timer
        Me.tmrCheckMouseDown.AutoReset = False
        Me.tmrCheckMouseDown.Interval = 200
        Me.tmrCheckMouseDown.Enabled = False
        ' Raises Elapsed on the control's thread so the handler can read SelectedText.
        Me.tmrCheckMouseDown.SynchronizingObject = Me
    End Sub

    Private Sub DisposeMouseDownTimer(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Me.tmrCheckMouseDown IsNot Nothing Then
            Me.tmrCheckMouseDown.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Runs once, 200 ms after focus. Storing the selection here makes a later click clear it
    ''' instead of selecting all again.
    ''' </summary>
    Private Sub tmrCheckMouseDown_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrCheckMouseDown.Elapsed
        _SelectedText = MyBase.SelectedText

    End Sub


    Private _SelectedText As String = ""
    Private _SelecttionStart As Integer = 0

End Class
