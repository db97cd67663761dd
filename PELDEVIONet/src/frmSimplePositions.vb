Public Class frmSimplePositions
    Inherits PELDEVIO.Net.frmSimpleSlaveBase
    Implements iSetText

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        CtlPositionsS1.setText(langcode)
    End Sub

    ''' <summary>
    ''' Fills the simple order ticket. The stock goes in before side and quantity, because a new
    ''' stock blanks them. An account change comes with empty side, stock and quantity.
    ''' </summary>
    Private Sub CtlPositionsS1_OrderInfoUpdated(ByVal accode As String, ByVal side As String, ByVal code As String, ByVal quantity As String) Handles CtlPositionsS1.OrderInfoUpdated
        Try
            With fSimpleOrder
                .cbbO1Account.Text = accode
                .txtO1Stock.Text = code
                .txtO1Side.Text = side
                .txtO1Quantity.Text = quantity
                .Focus()
                .FocusNextField(.cbbO1Account)
                .GetAcct(.cbbO1Account.Text)
            End With
        Catch ex As Exception
            writeError("frmSimplePositions:CtlPositionsS1_OrderInfoUpdated - " & ex.Message, False)
        End Try
    End Sub
End Class
