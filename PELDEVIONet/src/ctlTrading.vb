' Declares the state of a user control that holds tabs, buttons and C1FlexGrid grids grouped by
' names for local stock, SBL, IPO, cash and placement, and implements iSetText and iRequester. The
' designer-generated constructor builds the child controls, so every WithEvents field stays
' Nothing until InitializeComponent has run. Grid cells are addressed through the integer column
' constants, one set per grid layout, so moving a grid column must be matched by changing its
' constant. Two Shared mutexes are common to every instance of the control. Option Strict Off
' allows late binding and implicit narrowing conversions here, so such type errors surface only at
' run time.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Threading
Imports PELDEVIO.Net.phisix
Imports System.globalization
Imports System.Drawing.Printing

Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText 'to handle remote update
    Implements iRequester 'to handle remote data request
    ''' <summary>
    ''' Declared WithEvents, so each Handles clause for these controls is attached to whatever
    ''' object the field currently holds; assigning a new object to a field moves its handlers to
    ''' the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents c1fgLStkOutstanding As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnMoneyWithdrawPrint As System.Windows.Forms.Button
    Friend WithEvents btnIPOPrint As System.Windows.Forms.Button
    Friend WithEvents btnMoneyWithdrawPrintO As System.Windows.Forms.Button
    Friend WithEvents labIPOTurnover As System.Windows.Forms.Label
    Friend WithEvents btnIPOPrintO As System.Windows.Forms.Button
    Friend WithEvents btnPrintO As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents tpSBL As System.Windows.Forms.TabPage
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents panLStkComplete As System.Windows.Forms.Panel

    Friend WithEvents btnStore As System.Windows.Forms.Button
    Friend WithEvents labLoading As System.Windows.Forms.Label
    Friend WithEvents tpSBLTrading As System.Windows.Forms.TabPage
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    ''' <summary>
    ''' Hosts subscribe to these events; they fire only where this class calls RaiseEvent, and a
    ''' RaiseEvent with no subscriber does nothing.
    ''' </summary>
    Public Event StockChanged As StockChangedEventHandler
    Public Event OrderStored As OrderStoredEventHandler
    Public Event AccountSelected As AccountSelectedEventHandler
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents tabSBLPosition As System.Windows.Forms.TabControl
    Friend WithEvents tpSBLPosition As System.Windows.Forms.TabPage
    Friend WithEvents labTurnover As System.Windows.Forms.Label
    Friend WithEvents btnPlacement As System.Windows.Forms.Button
    Friend WithEvents c1fgSBLPosition As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnMoneyWithdarw As System.Windows.Forms.Button
    Friend WithEvents btnApplyIPO As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents tpSBLReturn As System.Windows.Forms.TabPage
    Friend WithEvents cbAcct As System.Windows.Forms.CheckBox
    Friend WithEvents cbMyOrder As System.Windows.Forms.CheckBox
    Friend WithEvents c1fgSBLReturn As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cbDone As System.Windows.Forms.CheckBox
    Friend WithEvents c1fgLStkComplete As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tpCashNextDayOutstand As System.Windows.Forms.TabPage
    Friend WithEvents tpCashOutstand As TabPage
    Friend WithEvents tpCashComplete As System.Windows.Forms.TabPage
    Friend WithEvents btnRefresh As System.Windows.Forms.Button

    Friend WithEvents c1fgCashNextDayTrading As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tpPlcOutstand As System.Windows.Forms.TabPage
    Friend WithEvents tpPlcComplete As System.Windows.Forms.TabPage
    Friend WithEvents c1fgCashTrading As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnSBLBooking As System.Windows.Forms.Button
    Friend WithEvents tabCashTrading As System.Windows.Forms.TabControl
    Friend WithEvents c1fgCashComplete As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents c1fgSBLComplete As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tabCashComplete As TabControl
    Friend WithEvents c1fgPlcTrading As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tabPlcTrading As System.Windows.Forms.TabControl
    Friend WithEvents c1fgPlcComplete As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents c1fgSBLOutstanding As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tabPlcComplete As System.Windows.Forms.TabControl
    Friend WithEvents tabLStkTrading As System.Windows.Forms.TabControl
    Friend WithEvents tabLStkComplete As TabControl
    Friend WithEvents tpSBLOutstand As System.Windows.Forms.TabPage
    Friend WithEvents tabIPOTrading As System.Windows.Forms.TabControl
    Friend WithEvents tabIPOComplete As System.Windows.Forms.TabControl
    Friend WithEvents tpIPOOutstand As System.Windows.Forms.TabPage
    Friend WithEvents c1fgIPOComplete As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents c1fgIPOOutstanding As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tabSBLComplete As System.Windows.Forms.TabControl
    Friend WithEvents tpIPOComplete As System.Windows.Forms.TabPage
    Friend WithEvents c1fgLStkPending As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tpLStkPending As System.Windows.Forms.TabPage
    Friend WithEvents tpLStkOutstand As System.Windows.Forms.TabPage
    Friend WithEvents txtAccount As ctlComboBoxAccount
    Friend WithEvents tpLStkComplete As System.Windows.Forms.TabPage
    Friend WithEvents tpPlacement As System.Windows.Forms.TabPage
    Friend WithEvents tpSBLPending As System.Windows.Forms.TabPage
    Friend WithEvents c1fgSBLPending As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tpCash As System.Windows.Forms.TabPage
    Friend WithEvents tpIPO As System.Windows.Forms.TabPage
    Friend WithEvents tpLocalStock As System.Windows.Forms.TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A class-level Dim is Private, so only this class reaches this collection directly; each
    ''' instance gets its own empty collection at creation.
    ''' </summary>
    Dim updateBuffer As New Specialized.StringCollection
    ''' <summary>
    ''' Public and False on creation, so code outside the control can set it at any time.
    ''' </summary>
    Public ctlUpdateBlocked As Boolean = False
    ''' <summary>
    ''' Public array that callers may read or replace; it starts with a single element.
    ''' </summary>
    Public requestingFIDs() As Integer = {1}
    ''' <summary>
    ''' Public and created empty with each instance, so callers can add keys before any request is
    ''' made.
    ''' </summary>
    Public requestKeys As New Specialized.StringCollection
    ''' <summary>
    ''' Starts at zero for a new instance.
    ''' </summary>
    Dim lastInputNo As Integer = 0
    ''' <summary>
    ''' Both connection flags start False for each new instance.
    ''' </summary>
    Dim isWDSconnected As Boolean = False
    Dim isMAIWDSconnected As Boolean = False
    Private cancelMark As Integer = 0
    ''' <summary>
    ''' Count and turnover start at zero per instance; the IPO pair is held in separate fields, so
    ''' stock and IPO totals are accumulated apart.
    ''' </summary>
    Private ordCnt As Integer = 0
    Private turnover As Double = 0
    Private IpoOrdCnt As Integer = 0
    Private IpoTurnover As Double = 0
    Private NeedPopup As Boolean
    ''' <summary>
    ''' Win32 ShowWindow from user32; nCmdShow takes values such as the constants below, where 1
    ''' activates and shows a window at its normal size and position, and 4 shows it at its most
    ''' recent size and position without activating it.
    ''' </summary>
    Private Declare Function ShowWindow Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal nCmdShow As Int32) As Int32
    Private Const SW_NORMAL As Int32 = 1
    Private Const SW_SHOWNOACTIVATE As Int32 = 4
    ''' <summary>
    ''' Nothing until assigned.
    ''' </summary>
    Private ordCancel As clsCompoundOrder

    ''' <summary>
    ''' Column indices for the local stock trading grid. This layout puts a tick column at 0, so
    ''' each column it shares with the other layouts sits higher: the stock is column 1 here but 0
    ''' in the pending and completed layouts.
    ''' </summary>
    Private Const LSTK_TRD_COL_TICK As Integer = 0
    Private Const LSTK_TRD_COL_STOCK As Integer = 1
    Private Const LSTK_TRD_COL_SIDE As Integer = 2
    Private Const LSTK_TRD_COL_PRICE As Integer = 3
    Private Const LSTK_TRD_COL_QUANTITY As Integer = 4
    Private Const LSTK_TRD_COL_FQTY As Integer = 5
    Private Const LSTK_TRD_COL_RQTY As Integer = 6
    Private Const LSTK_TRD_COL_ACCODE As Integer = 7
    Private Const LSTK_TRD_COL_NAME As Integer = 8
    Private Const LSTK_TRD_COL_PROGRESS As Integer = 9
    Private Const LSTK_TRD_COL_INPUTER As Integer = 10
    Private Const LSTK_TRD_COL_WITHDRAW As Integer = 11
    Private Const LSTK_TRD_COL_IN_TIME As Integer = 12
    Private Const LSTK_TRD_COL_FIN_TIME As Integer = 13
    Private Const LSTK_TRD_COL_BROKER_ID As Integer = 14
    Private Const LSTK_TRD_COL_REASON As Integer = 15
    Private Const LSTK_TRD_COL_ORDER_NO As Integer = 16
    Private Const LSTK_TRD_COL_SPECIAL As Integer = 17
    Private Const LSTK_TRD_COL_AECODE As Integer = 18
    ''' <summary>
    ''' Completed layout: most indices follow the declaration order, but progress is at 18, special
    ''' at 19 and AE code at 20, after the input number at 17, so declaration order is not column
    ''' order and cells must be reached only through these names.
    ''' </summary>
    Private Const LSTK_DON_COL_STOCK As Integer = 0
    Private Const LSTK_DON_COL_SIDE As Integer = 1
    Private Const LSTK_DON_COL_PRICE As Integer = 2
    Private Const LSTK_DON_COL_QUANTITY As Integer = 3
    Private Const LSTK_DON_COL_FQTY As Integer = 4
    Private Const LSTK_DON_COL_RQTY As Integer = 5
    Private Const LSTK_DON_COL_ACCODE As Integer = 6
    Private Const LSTK_DON_COL_NAME As Integer = 7
    Private Const LSTK_DON_COL_PROGRESS As Integer = 18
    Private Const LSTK_DON_COL_INPUTER As Integer = 9
    Private Const LSTK_DON_COL_WITHDRAW As Integer = 10
    Private Const LSTK_DON_COL_IN_TIME As Integer = 11
    Private Const LSTK_DON_COL_FIN_TIME As Integer = 12
    Private Const LSTK_DON_COL_OP_BROKER_ID As Integer = 13
    Private Const LSTK_DON_COL_OP_BROKER_NAME As Integer = 14
    Private Const LSTK_DON_COL_REASON As Integer = 15
    Private Const LSTK_DON_COL_ORDER_NO As Integer = 16
    Private Const LSTK_DON_COL_INPUT_NO As Integer = 17
    Private Const LSTK_DON_COL_SPECIAL As Integer = 19
    Private Const LSTK_DON_COL_AECODE As Integer = 20
    ''' <summary>
    ''' Pending layout runs 0 to 15 without gaps; with no tick or broker ID column, later columns
    ''' sit two below their trading counterparts, for example the reason is 15 in trading and 13
    ''' here.
    ''' </summary>
    Private Const LSTK_PEN_COL_STOCK As Integer = 0
    Private Const LSTK_PEN_COL_SIDE As Integer = 1
    Private Const LSTK_PEN_COL_PRICE As Integer = 2
    Private Const LSTK_PEN_COL_QUANTITY As Integer = 3
    Private Const LSTK_PEN_COL_FQTY As Integer = 4
    Private Const LSTK_PEN_COL_RQTY As Integer = 5
    Private Const LSTK_PEN_COL_ACCODE As Integer = 6
    Private Const LSTK_PEN_COL_NAME As Integer = 7
    Private Const LSTK_PEN_COL_PROGRESS As Integer = 8
    Private Const LSTK_PEN_COL_INPUTER As Integer = 9
    Private Const LSTK_PEN_COL_WITHDRAW As Integer = 10
    Private Const LSTK_PEN_COL_IN_TIME As Integer = 11
    Private Const LSTK_PEN_COL_FIN_TIME As Integer = 12
    Private Const LSTK_PEN_COL_REASON As Integer = 13
    Private Const LSTK_PEN_COL_ORDER_NO As Integer = 14
    Private Const LSTK_PEN_COL_SPECIAL As Integer = 15
    ''' <summary>
    ''' Type and status each have a column of their own followed by a separate display column, 4 and
    ''' 5 for type and 8 and 9 for status.
    ''' </summary>
    Private Const IPO_COL_ACCODE As Integer = 0
    Private Const IPO_COL_NAME As Integer = 1
    Private Const IPO_COL_STOCK As Integer = 2
    Private Const IPO_COL_QUANTITY As Integer = 3
    Private Const IPO_COL_TYPE As Integer = 4
    Private Const IPO_COL_TYPE_DISPLAY As Integer = 5
    Private Const IPO_COL_AMOUNT As Integer = 6
    Private Const IPO_COL_INTEREST As Integer = 7
    Private Const IPO_COL_STATUS As Integer = 8
    Private Const IPO_COL_STATUS_DISPLAY As Integer = 9
    Private Const IPO_COL_TIME As Integer = 10
    Private Const IPO_COL_INPUTER As Integer = 11
    Private Const IPO_COL_AE As Integer = 12
    Private Const IPO_COL_WITHDRAW As Integer = 13
    Private Const IPO_COL_INPUT_NO As Integer = 14
    ''' <summary>
    ''' The ALL column at 4 sits between the status at 3 and its display column at 5.
    ''' </summary>
    Private Const CASH_COL_ACCODE As Integer = 0
    Private Const CASH_COL_NAME As Integer = 1
    Private Const CASH_COL_AMOUNT As Integer = 2
    Private Const CASH_COL_STATUS As Integer = 3
    Private Const CASH_COL_ALL As Integer = 4
    Private Const CASH_COL_STATUS_DISPLAY As Integer = 5
    Private Const CASH_COL_FROM As Integer = 6
    Private Const CASH_COL_TO As Integer = 7
    Private Const CASH_COL_FROM_ACCOUNT As Integer = 8
    Private Const CASH_COL_TO_ACCOUNT As Integer = 9
    Private Const CASH_COL_AE As Integer = 10
    Private Const CASH_COL_INPUTER As Integer = 11
    Private Const CASH_COL_TIME As Integer = 12
    Private Const CASH_COL_WITHDRAW As Integer = 13
    Private Const CASH_COL_INPUT_NO As Integer = 14
    ''' <summary>
    ''' Matches the cash layout up to ALL at 4, then the delay date at 5 pushes every later column
    ''' up by one: the status display moves from 5 to 6 and the input number from 14 to 15.
    ''' </summary>
    Private Const CASH_NEXTDAY_COL_ACCODE As Integer = 0
    Private Const CASH_NEXTDAY_COL_NAME As Integer = 1
    Private Const CASH_NEXTDAY_COL_AMOUNT As Integer = 2
    Private Const CASH_NEXTDAY_COL_STATUS As Integer = 3
    Private Const CASH_NEXTDAY_COL_ALL As Integer = 4
    Private Const CASH_NEXTDAY_COL_DELAYDATE As Integer = 5
    Private Const CASH_NEXTDAY_COL_STATUS_DISPLAY As Integer = 6
    Private Const CASH_NEXTDAY_COL_FROM As Integer = 7
    Private Const CASH_NEXTDAY_COL_TO As Integer = 8
    Private Const CASH_NEXTDAY_COL_FROM_ACCOUNT As Integer = 9
    Private Const CASH_NEXTDAY_COL_TO_ACCOUNT As Integer = 10
    Private Const CASH_NEXTDAY_COL_AE As Integer = 11
    Private Const CASH_NEXTDAY_COL_INPUTER As Integer = 12
    Private Const CASH_NEXTDAY_COL_TIME As Integer = 13
    Private Const CASH_NEXTDAY_COL_WITHDRAW As Integer = 14
    Private Const CASH_NEXTDAY_COL_INPUT_NO As Integer = 15

    ''' <summary>
    ''' Same indices as the local stock trading layout from 0 to 17, column for column, without an
    ''' AE code column.
    ''' </summary>
    Private Const SBL_TRD_COL_TICK As Integer = 0
    Private Const SBL_TRD_COL_STOCK As Integer = 1
    Private Const SBL_TRD_COL_SIDE As Integer = 2
    Private Const SBL_TRD_COL_PRICE As Integer = 3
    Private Const SBL_TRD_COL_QUANTITY As Integer = 4
    Private Const SBL_TRD_COL_FQTY As Integer = 5
    Private Const SBL_TRD_COL_RQTY As Integer = 6
    Private Const SBL_TRD_COL_ACCODE As Integer = 7
    Private Const SBL_TRD_COL_NAME As Integer = 8
    Private Const SBL_TRD_COL_PROGRESS As Integer = 9
    Private Const SBL_TRD_COL_INPUTER As Integer = 10
    Private Const SBL_TRD_COL_WITHDRAW As Integer = 11
    Private Const SBL_TRD_COL_IN_TIME As Integer = 12
    Private Const SBL_TRD_COL_FIN_TIME As Integer = 13
    Private Const SBL_TRD_COL_BROKER_ID As Integer = 14
    Private Const SBL_TRD_COL_REASON As Integer = 15
    Private Const SBL_TRD_COL_ORDER_NO As Integer = 16
    Private Const SBL_TRD_COL_SPECIAL As Integer = 17


    ''' <summary>
    ''' Same indices as the local stock pending layout, 0 to 15.
    ''' </summary>
    Private Const SBL_PEN_COL_STOCK As Integer = 0
    Private Const SBL_PEN_COL_SIDE As Integer = 1
    Private Const SBL_PEN_COL_PRICE As Integer = 2
    Private Const SBL_PEN_COL_QUANTITY As Integer = 3
    Private Const SBL_PEN_COL_FQTY As Integer = 4
    Private Const SBL_PEN_COL_RQTY As Integer = 5
    Private Const SBL_PEN_COL_ACCODE As Integer = 6
    Private Const SBL_PEN_COL_NAME As Integer = 7
    Private Const SBL_PEN_COL_PROGRESS As Integer = 8
    Private Const SBL_PEN_COL_INPUTER As Integer = 9
    Private Const SBL_PEN_COL_WITHDRAW As Integer = 10
    Private Const SBL_PEN_COL_IN_TIME As Integer = 11
    Private Const SBL_PEN_COL_FIN_TIME As Integer = 12
    Private Const SBL_PEN_COL_REASON As Integer = 13
    Private Const SBL_PEN_COL_ORDER_NO As Integer = 14
    Private Const SBL_PEN_COL_SPECIAL As Integer = 15
    ''' <summary>
    ''' Six columns; the hidden status at 5 sits right after the visible status at 4.
    ''' </summary>
    Private Const SBL_POS_COL_ACCODE As Integer = 0
    Private Const SBL_POS_COL_STOCK As Integer = 1
    Private Const SBL_POS_COL_QTY As Integer = 2
    Private Const SBL_POS_COL_PRICE As Integer = 3
    Private Const SBL_POS_COL_STATUS As Integer = 4
    Private Const SBL_POS_COL_HIDDEN_STATUS As Integer = 5

    ''' <summary>
    ''' Eight columns, 0 to 7, with the hidden status last at 7.
    ''' </summary>
    Private Const SBL_RETURN_COL_ACCODE As Integer = 0
    Private Const SBL_RETURN_COL_STOCK As Integer = 1
    Private Const SBL_RETURN_COL_QTY As Integer = 2
    Private Const SBL_RETURN_COL_STATUS As Integer = 3
    Private Const SBL_RETURN_COL_ORDER_NO As Integer = 4
    Private Const SBL_RETURN_COL_ORDER_TIME As Integer = 5
    Private Const SBL_RETURN_COL_AECODE As Integer = 6
    Private Const SBL_RETURN_COL_HIDDEN_STATUS As Integer = 7

    ''' <summary>
    ''' Same indices as the local stock completed layout up to special at 19, with progress likewise
    ''' at 18, but without an AE code column.
    ''' </summary>
    Private Const SBL_DON_COL_STOCK As Integer = 0
    Private Const SBL_DON_COL_SIDE As Integer = 1
    Private Const SBL_DON_COL_PRICE As Integer = 2
    Private Const SBL_DON_COL_QUANTITY As Integer = 3
    Private Const SBL_DON_COL_FQTY As Integer = 4
    Private Const SBL_DON_COL_RQTY As Integer = 5
    Private Const SBL_DON_COL_ACCODE As Integer = 6
    Private Const SBL_DON_COL_NAME As Integer = 7
    Private Const SBL_DON_COL_PROGRESS As Integer = 18
    Private Const SBL_DON_COL_INPUTER As Integer = 9
    Private Const SBL_DON_COL_WITHDRAW As Integer = 10
    Private Const SBL_DON_COL_IN_TIME As Integer = 11
    Private Const SBL_DON_COL_FIN_TIME As Integer = 12
    Private Const SBL_DON_COL_OP_BROKER_ID As Integer = 13
    Private Const SBL_DON_COL_OP_BROKER_NAME As Integer = 14
    Private Const SBL_DON_COL_REASON As Integer = 15
    Private Const SBL_DON_COL_ORDER_NO As Integer = 16
    Private Const SBL_DON_COL_INPUT_NO As Integer = 17
    Private Const SBL_DON_COL_SPECIAL As Integer = 19

    ''' <summary>
    ''' False on creation.
    ''' </summary>
    Private initiateByMe As Boolean = False

    Public Event HaveNewMessage As HaveNewMessageEventHandler
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Every WithEvents field is Nothing until InitializeComponent assigns it, so any setup that
    ''' touches child controls must come after this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'UserControl1 overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are disposed only on an explicit Dispose; during finalization other
        ' managed objects may already be collected, so they are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called in both cases, after the components container has been released, so the base
        ' control always runs its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary>
    ''' Shared, so one pair of unnamed Mutex objects exists for all instances of the control in the
    ''' process; a Mutex is owned by the thread that waited on it, which must release it as many
    ''' times as it acquired it, or other threads using it stay blocked.
    ''' </summary>
    Public Shared muxUpdateBuffer As Mutex = New Mutex
    Public Shared muxUpdateSBL As Mutex = New Mutex
End Class
