''' <summary>
''' Form that hosts a trading control and relays its events to other forms: a selected account code
''' goes into the order entry form's account box, and a stored order's key is added to the
''' stored-order list.
''' </summary>
Public Class frmSimpleOrderBook
    Inherits PELDEVIO.Net.frmSimpleSlaveBase
    Implements iSetText

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call if needed.

    End Sub

    Public Sub setParent(ByVal iParent As frmSimple)

    End Sub

    ''' <summary>
    ''' Language switching is handed entirely to the hosted trading control.
    ''' </summary>
    Public Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        CtlTrading1.setText(langcode)
    End Sub

    Private Sub frmSimpleOrderBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmSimpleOrderBook_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

    ''' <summary>
    ''' The order form takes focus first so FocusNextField and GetAcct act on it, then focus returns
    ''' to the trading control.
    ''' </summary>
    Private Sub CtlTrading1_AccountSelected(ByVal accode As String) Handles CtlTrading1.AccountSelected
        With fSimpleOrder
            .cbbO1Account.Text = accode
            .Focus()
            .FocusNextField(.cbbO1Account)
            .GetAcct(.cbbO1Account.Text)
        End With
        CtlTrading1.Focus()
    End Sub

    Private Sub CtlTrading1_OrderStored(ByVal key As Integer) Handles CtlTrading1.OrderStored
        Try
            ' Errors are logged rather than raised out of the event handler.
            fSimpleStore.CtlStoredOrder1.AddOrder(key)
        Catch ex As Exception
            writeError("frmSimple_orderBook:CtlTrading1_OrderStored - " & ex.Message, False)
        End Try
    End Sub
End Class
