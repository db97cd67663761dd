Partial Class frmSBLBooking
    Inherits frmTransparentMoveResize
    Implements iSetText

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnInACSearch As System.Windows.Forms.Button
    Friend WithEvents btnInSubmit As System.Windows.Forms.Button
    Friend WithEvents labInQuantity As System.Windows.Forms.Label
    Friend WithEvents labInStock As System.Windows.Forms.Label
    Friend WithEvents labInACCode As System.Windows.Forms.Label
    Friend WithEvents labRequirementNote As System.Windows.Forms.Label
    Friend WithEvents labInterestRateNote As System.Windows.Forms.Label
    Friend WithEvents cbbInAccount As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents cbbInStock As System.Windows.Forms.ComboBox
    Friend WithEvents labLoading As System.Windows.Forms.Label
    Friend WithEvents c1fgSBLAvil As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents labSBLPriceD As System.Windows.Forms.Label
    Friend WithEvents labSBLLotD As System.Windows.Forms.Label
    Friend WithEvents cbbCancelAccount As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents labCancelQuantity As System.Windows.Forms.Label
    Friend WithEvents labCancelStock As System.Windows.Forms.Label
    Friend WithEvents labCancelACCode As System.Windows.Forms.Label
    Friend WithEvents labCancelLoading As System.Windows.Forms.Label
    Friend WithEvents btnCancelACSearch As System.Windows.Forms.Button
    Friend WithEvents cbbCancelStock As System.Windows.Forms.ComboBox
    Friend WithEvents labReturnDrawback As System.Windows.Forms.Label
    Friend WithEvents labReturnDrawbackD As System.Windows.Forms.Label
    Friend WithEvents labDrawbackNote As System.Windows.Forms.Label
    Friend WithEvents gbSBLReturnData As System.Windows.Forms.GroupBox
    Friend WithEvents labSBLReturnPriceD As System.Windows.Forms.Label
    Friend WithEvents labSBLReturnLotD As System.Windows.Forms.Label
    Friend WithEvents labSBLReturnStockNameD As System.Windows.Forms.Label
    Friend WithEvents labSBLReturnStockD As System.Windows.Forms.Label
    Friend WithEvents labSBLReturnPrice As System.Windows.Forms.Label
    Friend WithEvents labSBLReturnLot As System.Windows.Forms.Label
    Friend WithEvents labSBLReturnStockName As System.Windows.Forms.Label
    Friend WithEvents gbBookingReturn As System.Windows.Forms.GroupBox
    Friend WithEvents c1fgPositionAvil As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents labSBLReturnStock As System.Windows.Forms.Label
    Friend WithEvents gbBookingInput As System.Windows.Forms.GroupBox
    Friend WithEvents txtCancelQuantityNum As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents tpCollateral As System.Windows.Forms.TabPage
    Friend WithEvents c1fgSBLCollateral As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents labCollaterlACCode As System.Windows.Forms.Panel
    Friend WithEvents labCollateralAECode As System.Windows.Forms.Label
    Friend WithEvents labCollateralName As System.Windows.Forms.Label
    Friend WithEvents labCollateralNameD As System.Windows.Forms.Label
    Friend WithEvents labCollateralACCodeD As System.Windows.Forms.Label
    Friend WithEvents labCollateralToday As System.Windows.Forms.Label
    Friend WithEvents labCollateralUnsettled As System.Windows.Forms.Label
    Friend WithEvents labCollateralSettled As System.Windows.Forms.Label
    Friend WithEvents labCollateralTodayD As System.Windows.Forms.Label
    Friend WithEvents labReturnNameD As System.Windows.Forms.Label
    Friend WithEvents labCollateralUnsettledD As System.Windows.Forms.Label
    Friend WithEvents labCollateralSettledD As System.Windows.Forms.Label
    Friend WithEvents labCollateralTotalD As System.Windows.Forms.Label
    Friend WithEvents labCollateralTotal As System.Windows.Forms.Label
    Friend WithEvents labCollateralACCode As System.Windows.Forms.Label
    Friend WithEvents labColLoading As System.Windows.Forms.Label
    Friend WithEvents btnColACSearch As System.Windows.Forms.Button
    Friend WithEvents cbbColAccount As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents labColACCode As System.Windows.Forms.Label
    Friend WithEvents labCollateralAECodeD As System.Windows.Forms.Label
    Friend WithEvents labMoreBooking As System.Windows.Forms.Label
    Friend WithEvents txtPromote As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents tpPosition As System.Windows.Forms.TabPage
    Friend WithEvents c1fgCombinePosition As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents labPosLoading As System.Windows.Forms.Label
    Friend WithEvents btnPosACSearch As System.Windows.Forms.Button
    Friend WithEvents labInputRequirementD As System.Windows.Forms.Label
    Friend WithEvents cbbPosAccount As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents labPosACCode As System.Windows.Forms.Label
    Friend WithEvents labCombinedNameD As System.Windows.Forms.Label
    Friend WithEvents labCombinedACCodeD As System.Windows.Forms.Label
    Friend WithEvents labCombinedAECode As System.Windows.Forms.Label
    Friend WithEvents labCombinedName As System.Windows.Forms.Label
    Friend WithEvents labCombinedACCode As System.Windows.Forms.Label
    Friend WithEvents labCombinedAECodeD As System.Windows.Forms.Label
    Friend WithEvents btnPosRefresh As System.Windows.Forms.Button
    Friend WithEvents btnColRefresh As System.Windows.Forms.Button
    Friend WithEvents txtInQuantityNum As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents palInAcct As System.Windows.Forms.Panel
    Friend WithEvents palCancelAcct As System.Windows.Forms.Panel
    Friend WithEvents palMsg As System.Windows.Forms.Panel
    Friend WithEvents labInputAvailableD As System.Windows.Forms.Label
    Friend WithEvents labCancelType As System.Windows.Forms.Label
    Friend WithEvents cbbCancelType As System.Windows.Forms.ComboBox
    Friend WithEvents labInLargeNote As System.Windows.Forms.Label
    Friend WithEvents labCancelLargeNote As System.Windows.Forms.Label
    Friend WithEvents btnShowConsign As System.Windows.Forms.Button
    Friend WithEvents labReturnAECodeD As System.Windows.Forms.Label
    Friend WithEvents labSBLStockNameD As System.Windows.Forms.Label
    Friend WithEvents labSBLStockD As System.Windows.Forms.Label
    Friend WithEvents labSBLPrice As System.Windows.Forms.Label
    Friend WithEvents labSBLLot As System.Windows.Forms.Label
    Friend WithEvents labSBLStockName As System.Windows.Forms.Label
    Friend WithEvents labSBLStock As System.Windows.Forms.Label
    Friend WithEvents gbSBLData As System.Windows.Forms.GroupBox
    Friend WithEvents tpBookingInput As System.Windows.Forms.TabPage
    Friend WithEvents tpBookingReturn As System.Windows.Forms.TabPage
    Friend WithEvents labReturnStockD As System.Windows.Forms.Label
    Friend WithEvents labInputAvailable As System.Windows.Forms.Label
    Friend WithEvents labInputRequirement As System.Windows.Forms.Label
    Friend WithEvents labInputAmount As System.Windows.Forms.Label
    Friend WithEvents cbIncludeOutstanding As System.Windows.Forms.CheckBox
    Friend WithEvents labInputQuantity As System.Windows.Forms.Label
    Friend WithEvents labInputPrice As System.Windows.Forms.Label
    Friend WithEvents labInputStock As System.Windows.Forms.Label
    Friend WithEvents labInputAECode As System.Windows.Forms.Label
    Friend WithEvents btnCancelSubmit As System.Windows.Forms.Button
    Friend WithEvents labInputName As System.Windows.Forms.Label
    Friend WithEvents labInputACCode As System.Windows.Forms.Label
    Friend WithEvents labInputNameD As System.Windows.Forms.Label
    Friend WithEvents labInputACCodeD As System.Windows.Forms.Label
    Friend WithEvents labReturnPriceD As System.Windows.Forms.Label
    Friend WithEvents labInputAmountD As System.Windows.Forms.Label
    Friend WithEvents labInputQuantityD As System.Windows.Forms.Label
    Friend WithEvents labInputPriceD As System.Windows.Forms.Label
    Friend WithEvents labInputStockD As System.Windows.Forms.Label
    Friend WithEvents labInputAECodeD As System.Windows.Forms.Label
    Friend WithEvents labInType As System.Windows.Forms.Label
    Friend WithEvents labReturnACCodeD As System.Windows.Forms.Label
    Friend WithEvents labReturnAmount As System.Windows.Forms.Label
    Friend WithEvents cbbInType As System.Windows.Forms.ComboBox
    Friend WithEvents labReturnQuantity As System.Windows.Forms.Label
    Friend WithEvents labReturnQuantityD As System.Windows.Forms.Label
    Friend WithEvents labReturnPrice As System.Windows.Forms.Label
    Friend WithEvents labReturnStock As System.Windows.Forms.Label
    Friend WithEvents labReturnAECode As System.Windows.Forms.Label
    Friend WithEvents labReturnName As System.Windows.Forms.Label
    Friend WithEvents labReturnACCode As System.Windows.Forms.Label
    Friend WithEvents labReturnAmountD As System.Windows.Forms.Label
#End Region

    Private Const SBL_INPUT_COL_CODE As Integer = 0
    Private Const SBL_INPUT_COL_QTY As Integer = 1
    Private Const SBL_INPUT_COL_CONSIGN As Integer = 2
    Private Const SBL_INPUT_COL_CONSIGNMLF As Integer = 3
    Private Const SBL_RETURN_COL_CODE As Integer = 0
    Private Const SBL_RETURN_COL_QTY As Integer = 1
    Private Const SBL_RETURN_COL_PRICE As Integer = 2
    Private Const SBL_COLLATERAL_COL_REF_ID As Integer = 0
    Private Const SBL_COLLATERAL_COL_SCTYCODE As Integer = 1
    Private Const SBL_COLLATERAL_COL_QTY As Integer = 2
    Private Const SBL_COLLATERAL_COL_TYPE As Integer = 3
    Private Const SBL_COLLATERAL_COL_HIDDEN_TYPE As Integer = 4
    Private Const SBL_COMBINE_COL_SCTYCODE As Integer = 0
    Private Const SBL_COMBINE_COL_BOOKED As Integer = 1
    Private Const SBL_COMBINE_COL_SHORTSELL As Integer = 2
    Private Const SBL_COMBINE_COL_BUYBACK As Integer = 3
    Private Const SBL_COMBINE_COL_OUTSTANDING_SELL As Integer = 4
    Private Const SBL_COMBINE_COL_DONE_SELL As Integer = 5
    Private Const SBL_COMBINE_COL_OUTSTANDING_BUY As Integer = 6
    Private Const SBL_COMBINE_COL_DONE_BUY As Integer = 7
    Private Const SBL_COMBINE_COL_PRICE_BOOKED As Integer = 8
    Private Const SBL_COMBINE_COL_PRICE_SHORTSELL As Integer = 9
    Private Const SBL_COMBINE_COL_PRICE_BUYBACK As Integer = 10
    Private Const SBL_COMBINE_COL_PRICE_OUTSTANDING_SELL As Integer = 11
    Private Const SBL_COMBINE_COL_PRICE_DONE_SELL As Integer = 12
    Private Const SBL_COMBINE_COL_PRICE_OUTSTANDING_BUY As Integer = 13
    Private Const SBL_COMBINE_COL_PRICE_DONE_BUY As Integer = 14
    Private Const SBL_COMBINE_COL_SETTLE As Integer = 15
    Private Const SBL_COMBINE_COL_UNSETTLE As Integer = 16
    Private Const SBL_LOADING_AVAIL As Integer = 0
    Private Const SBL_LOADING_CANCEL As Integer = 1
    Private Const SBL_LOADING_COL As Integer = 2
    Private Const SBL_LOADING_COMBINE As Integer = 3

    Private mRatio As Integer = 0

End Class
