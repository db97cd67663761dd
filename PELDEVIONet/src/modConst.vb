''' <summary>
''' Holds the shared literal values the client compares against and formats with: grid style keys,
''' full type names of loadable controls, .NET numeric and date format strings, display, permission
''' and period codes, message, login, order-status and short-sell codes, server field delimiters,
''' external page addresses, configuration file names and colours. Nothing here runs code. Every
''' member is a Public Const except the feed-type strings and the colours, which are module-level
''' fields that any code can reassign. Because a Module's members are visible project-wide, other
''' files use these names unqualified. Groups reuse the same letters, so a code has meaning only
''' within its own group.
''' </summary>
Module modConst

#Region "Common Constant -- change whenever port between differenct AP"
    Public Const APP_NAME As String = "PELDEVIO.NET"
    Public Const LAUNCHER_NAME As String = "LAUNCHER"

    ''' <summary>
    ''' Kept as a Const, while the sibling feed names SEHKFeed, STKADV and MAIADV further down are
    ''' mutable fields. The same word is the first token of the sample record shown beside
    ''' FID_HKFE_Time in modFids.
    ''' </summary>
    Public Const HKFEFeed As String = "HKFEFeed"
    Public Const STATUS As String = "STATUS"

    Public Const HSI_INDEX As String = "HSI_INDEX"
    Public Const HHI_INDEX As String = "HHI_INDEX"
    Public Const HSI As String = "HSI"

#End Region

#Region "C1FlexGrid Style Constant (HK_Market)"
    '/********** Security List Constant (HK_Market) *************************/
    Public Const C1FGSTYLE_UP As String = "Up"
    ''' <summary>
    ''' Each value in this region is a key into a C1FlexGrid's collection of named cell styles, so
    ''' values must stay distinct: two constants with one value would address one shared style.
    ''' </summary>
    Public Const C1FGSTYLE_DOWN As String = "Down"
    Public Const C1FGSTYLE_NOCHANGE As String = "NoChange"
    Public Const C1FGSTYLE_SPREAD As String = "Spread"

    '/********** Broker Queue Constant (HK_Teletext) ***********************/
    Public Const C1FGSTYLE_NORMAL As String = "Normal"
    Public Const C1FGSTYLE_ANTERNATE As String = "Anternate"
    Public Const C1FGSTYLE_CYRIREL_BROKER As String = "CyrirelBroker"

    '/********** Order Book Constant (HK_Order) ******************************/
    Public Const C1FGSTYLE_BID As String = "Bid"
    ''' <summary>
    ''' Each side pairs a base style with a Sub style, and the partial-fill styles below repeat that
    ''' pairing; of the two sides, only Ask has a short-sell variant.
    ''' </summary>
    Public Const C1FGSTYLE_BID_SUB As String = "BidSub"
    Public Const C1FGSTYLE_ASK As String = "Ask"
    Public Const C1FGSTYLE_ASK_SUB As String = "AskSub"
    Public Const C1FGSTYLE_ASK_SHORTSELL As String = "AskShortSell"

    Public Const C1FGSTYLE_BID_PARTIAL As String = "BidPartial"
    Public Const C1FGSTYLE_BID_PARTIAL_SUB As String = "BidPartialSub"
    Public Const C1FGSTYLE_ASK_PARTIAL As String = "AskPartial"
    Public Const C1FGSTYLE_ASK_PARTIAL_SUB As String = "AskPartialSub"

    ''' <summary>
    ''' Reduced and Rejected each come with ShortSell and Sub variants, while Processed and Accepted
    ''' have neither.
    ''' </summary>
    Public Const C1FGSTYLE_REDUCED As String = "Reduced"
    Public Const C1FGSTYLE_PROCESSED As String = "Processed"
    Public Const C1FGSTYLE_REDUCED_SHORTSELL As String = "ReducedShortSell"
    Public Const C1FGSTYLE_ACCEPTED As String = "Accepted"
    Public Const C1FGSTYLE_REJECTED As String = "Rejected"
    Public Const C1FGSTYLE_REJECTED_SHORTSELL As String = "RejectedShortSell"
    Public Const C1FGSTYLE_REDUCED_SUB As String = "ReducedSub"
    Public Const C1FGSTYLE_REJECTED_SUB As String = "RejectedSub"

    Public Const C1FGSTYLE_NEXTDAY As String = "NextDay"
    Public Const C1FGSTYLE_NEXTDAYCANCEL As String = "NextDayCancel"
    Public Const C1FGSTYLE_FULL As String = "FULL"

    '/********** Portfolio Constant (HK_Portfolio) ***************************/
    Public Const C1FGSTYLE_MARGIN_90 As String = "Margin90"
    Public Const C1FGSTYLE_MARGIN_95 As String = "Margin95"
    Public Const C1FGSTYLE_MARGIN_100 As String = "Margin100"

    Public Const C1FGSTYLE_MONEY As String = "Money"
    Public Const C1FGSTYLE_ADJUSTMENT As String = "Adjustment"

    Public Const C1FGSTYLE_ABSOLUTE As String = "Absolute"
    Public Const C1FGSTYLE_INDEX As String = "Index"

    '/********** Trading Constant **************************************/
    Public Const C1FGSTYLE_AUTOREJECT As String = "AutoReject"

    '/********** Stock Atcion Constant (HK_Trading) **************************/
    Public Const C1FGSTYLE_MARGIN_PERCENT As String = "MarginPercent"
#End Region

#Region "Control Name (Only use when controls load/reload)"
    ''' <summary>
    ''' Each value has the form namespace.type, the shape of a .NET full type name. Renaming a
    ''' control class or the PELDEVIO.Net namespace means this string must change with it.
    ''' </summary>
    Public Const CTRL_TELETEXT_NAME As String = "PELDEVIO.Net.ctlTeletext"
    Public Const CTRL_ORDER_NAME As String = "PELDEVIO.Net.ctlOrder"
    Public Const CTRL_PORTFOLIO_NAME As String = "PELDEVIO.Net.ctlPortfolio"
    Public Const CTRL_TRADING_NAME As String = "PELDEVIO.Net.ctlTrading"
    Public Const CTRL_POSITIONS_NAME As String = "PELDEVIO.Net.ctlPositions"
    Public Const CTRL_WARRANT_NAME As String = "PELDEVIO.Net.ctlWarrant"

    ''' <summary>
    ''' Unlike the values above, this is the full type name of the grid class in the
    ''' C1.Win.C1FlexGrid library, not a class in this application's namespace, so it follows that
    ''' library's naming.
    ''' </summary>
    Public Const CTRL_C1FG_NAME As String = "C1.Win.C1FlexGrid.C1FlexGrid"
#End Region

#Region "Format String (HK_Market)"
    '/********** Index Format ************************************************/
    '<ctlOrder> <ctlPortfolio> <ctlTrading> <frmIPO> <frmTeletext>
    '<frmTradingAuto> <modFunc>
    Public Const IDX_FORMAT As String = "+#,##0;-#,##0"

    '/********** Qty Format **************************************************/
    '<frmChangeOrder> <frmDQ> <frmMultiLoading> <frmOrdConfirm> <frmQuoteFuturePut> <frmQuotePut>
    '<frmTeletext> <frmTradingMulti> <frmTradingSingle> <ctlOrder> <ctlPortfolio> <ctlTrading>
    '<modFunc> <rptIPOReceive> <rptIPOReceive2> <rptPFStock>

    Public Const QTY_FORMAT As String = "#,##0"

    '/********** Price Format ************************************************/
    '<ctlPositions> <ctlTrading> <ctlWarrant> <frmChangeOrder> <frmContractNote> <frmDQ> <frmFutureOption>
    '<frmLoginDouble> <frmMultiLoading> <frmOrdConfirm> <frmQuoteFuturePut> <frmQuotePut> <frmShortSell>
    '<frmStock> <frmTeletext> <frmTradingMulti> <frmTradingSingle> <ctlPortfolio> <ctlTeletext> <modFunc>
    '<rptBracket> <rptContractNote> <rptIPOReceive> <rptIPOReceive2> <rptOptions> <rptPFStock> <rptShortSell>
    '<ctlOrder>
    Public Const PRC_FORMAT As String = "#,##0.00#"

    '/********** Warrant Friendly Price Format *******************************/
    '<ctlOrder> <frmChangeOrder> <frmOrdConfirm> <frmQuoteFuturePut> <frmQuotePut> <frmTradingMulti>
    '<frmTradingSingle>
    Public Const DEEP_PRC_FORMAT As String = "#,##0.00###"

    '/********** Amount Formatt **********************************************/
    '<frmFutureOption> <frmMultiLoading> <frmQuoteFuturePut> <frmQuotePut> <frmStock> <ctlPortfolio>
    '<rptPFStock>
    Public Const AMT_FORMAT As String = "#,##0.###"

    '/********** Date Formatt ************************************************/
    '<frmStock> <frmTeletext>
    Public Const DATE_FORMAT As String = "MMddyyyy"

    '/********** Cash Formatt ************************************************/
    '<ctlPortfolio> <ctlTrading>
    Public Const CASH_FORMAT As String = "#,##0.00"

#End Region

#Region "Commom Setting Value (HK_Client)"
    '/********** Display Panel ***********************************************/
    Public Const DISPLAY_FULL As Integer = 0
    ''' <summary>
    ''' Zero is the full panel, so an Integer left at its default value of 0 selects DISPLAY_FULL.
    ''' </summary>
    Public Const DISPLAY_SIMPLE As Integer = 1

    '/********** User Permission *********************************************/
    Public Const USER_SUPER As Integer = 0
    ''' <summary>
    ''' The codes are not in declaration order (dealer is 3, AE is 2). An unset Integer holds 0,
    ''' which equals USER_SUPER rather than USER_CLIENT.
    ''' </summary>
    Public Const USER_DEALER As Integer = 3
    Public Const USER_AE As Integer = 2
    Public Const USER_CLIENT As Integer = 1


    '/********** Period ******************************************************/
    Public Const PERIOD_NORMAL As Integer = 0
    ''' <summary>
    ''' As with the display codes, 0 is the default Integer value, so an unset period variable reads
    ''' as PERIOD_NORMAL.
    ''' </summary>
    Public Const PERIOD_EXTEND As Integer = 1

#End Region

#Region "Screen Size (Should Not Use)"
    Public Const FULL_HEIGHT As Integer = 752
    Public Const FULL_WIDTH As Integer = 1024
#End Region

#Region "Common Constants (HK_Teletext)"
    '/********** Message Type ************************************************/
    Public Const MSG_TYPE_STOCK As String = "S"
    ''' <summary>
    ''' These letters are reused elsewhere: "S" is also LOGIN_SUSPEND and SBL_SHORTSELL, and "I" is
    ''' also LOCATION_INTERNET, so compare a code only against the group it belongs to.
    ''' </summary>
    Public Const MSG_TYPE_INDEX As String = "I"
    Public Const MSG_TYPE_PAGE As String = "T"

    '/********** Teletext Size ***********************************************/
    Public Const TEXT_PAGE_LINE_NUM As Integer = 23
    ''' <summary>
    ''' The 23 lines of TEXT_PAGE_LINE_NUM match the 23 line ids that start at FID_23PAGE_NUM0 ("2")
    ''' in modFids, so a page spans ids 2 to 24 and the two numbers must change together.
    ''' </summary>
    Public Const TELETEXT_FULL_WIDTH As Integer = 656
    ''' <summary>
    ''' Exactly half of TELETEXT_FULL_WIDTH (656 / 2 = 328); keep that 1:2 ratio if either width
    ''' changes.
    ''' </summary>
    Public Const TELETEXT_HALF_WIDTH As Integer = 328
#End Region

#Region "Login Result Value (Login System)"
    '/*********** Login Result Value (PASS/FAIL/DOUBLE) **********************/
    Public Const LOGIN_PASS As String = "P"
    ''' <summary>
    ''' Each login result is a single character, so a reply is matched by exact comparison of one
    ''' letter; "S" also serves as a message type and a short-sell code.
    ''' </summary>
    Public Const LOGIN_FAIL As String = "F"
    Public Const LOGIN_DOUBLE As String = "X"
    Public Const LOGIN_SUSPEND As String = "S"
#End Region

#Region "Server Data Delimiter String (System Connection)"
    '/********** CORE Delimiter **********************************************/
    Public Const DELIMITER As String = "~:~"
    ''' <summary>
    ''' Both delimiters are several characters long, so splitting must use the whole string:
    ''' Split("A~:~B", DELIMITER) gives "A" and "B", while splitting on single characters would also
    ''' break at every "~" or ":" inside a value.
    ''' </summary>
    Public Const DELIMITER_MONEY As String = "->"
#End Region

#Region "Image Slider Explorer URL"
    Public Const QUARAREL_NEWS_URL As String = "http://www.quotenews.example/afxNews/index.asp"
    Public Const ECHECK_URL As String = "http://www.quotenews.example/redirect.asp"
    Public Const MARGIN_URL As String = "http://www.brokerhouse.example/htm/start/c_margin_ratio.asp"
    Public Const NOTES_URL As String = "http://research.quotenews.example/page/htm/kc/researchnews/index.asp"
    Public Const SHORT_SELL_URL As String = "http://www.brokerhouse.example/page/htm/stockoption/daily_shortsell.asp"
    ''' <summary>
    ''' Unlike the other addresses, this one ends in a path separator, so text appended to it needs
    ''' no leading slash.
    ''' </summary>
    Public Const IPO_URL As String = "http://research.quotenews.example/page/htm/kc/share_recommend/pdf/"
    Public Const COMING_IPO_URL As String = "http://research.brokerhouse.example/page/research/share_recommend/IPO.asp"
#End Region

#Region "User Define Item"
    Public Const MAX_USER_DEFINE_ITEM As Integer = 10

#End Region

#Region "COnfiguration Path Constant"
    ''' <summary>
    ''' PATH_CONFIG and PATH_REPORT carry a leading backslash, so they attach straight onto a base
    ''' directory given without a trailing separator. The .CFG names carry none, so joining one to a
    ''' folder needs a separator, as in base &amp; PATH_CONFIG &amp; "\" &amp; PATH_SETTING.
    ''' </summary>
    Public Const PATH_CONFIG As String = "\CONFIG"
    Public Const PATH_SETTING As String = "SETTING.CFG"
    Public Const PATH_DEFINE As String = "DEFINE.CFG"
    Public Const PATH_STORED As String = "STORED.CFG"
    Public Const PATH_STORED_M As String = "STOREDM.CFG"
    Public Const PATH_O_ALERT As String = "OALERT.CFG"
    Public Const PATH_S_LIMIT As String = "SLIMIT.CFG"
    Public Const PATH_ACCOUNT As String = "ACCOUNT.CFG"
    Public Const PATH_REPORT As String = "\REPORT"
    Public Const PATH_LAYOUT As String = "LAYOUT.CFG"
    Public Const PATH_POSITION As String = "POSITIONS.CFG"
    Public Const PATH_C1FGLAYOUT As String = "C1FGLAYOUT.CFG"
    Public Const PATH_WEB As String = "WEB.CFG"
    Public Const PATH_ACCOUNT2 As String = "ACCOUNT2.CFG"
#End Region

#Region "New Order Status Define"
    'trading status
    Public Const TRADING_STATUS_OI As String = "OI" 'Opening (Initial Day)
    Public Const TRADING_STATUS_NC As String = "NC" 'Normal Close
    Public Const TRADING_STATUS_CT As String = "CT" 'Close Trading (Closing Period)
    Public Const TRADING_STATUS_DC As String = "DC" 'Deep Close

    'order status
    Public Const ORD_RECEIVE_OK As String = "RECEIVE_OK" 'Recieve From Leased Line
    ''' <summary>
    ''' Status words are upper case with underscores, while the reject codes further down are lower
    ''' case with an "_err" suffix. A comparison that ignores case would still keep the two sets
    ''' apart.
    ''' </summary>
    Public Const ORD_PENDING As String = "PENDING"  'Order Pending due to market closed
    Public Const ORD_INPUT_OK As String = "INPUT_OK" 'Input Into SBL
    Public Const ORD_MODIFY_OC As String = "MODIFY_OC" 'Modifing Order due to market close
    Public Const ORD_MODIFY_OK As String = "MODIFY_OK" 'Modify Into SBL
    Public Const ORD_MODIFY_RJ As String = "MODIFY_RJ" 'Modify Reject
    Public Const ORD_CANCEL_OK As String = "CANCEL_OK" 'Order Cancel Into SBL
    Public Const ORD_CANCEL_RJ As String = "CANCEL_RJ" 'Order Cancel Reject
    Public Const ORD_REJECT As String = "REJECT" 'Order Reject
    Public Const ORD_DONE As String = "DONE" 'Order Complete
#End Region

#Region "Security Type Define"
    Public Const SCTY_EQTY As String = "EQTY" 'Equity
    Public Const SCTY_WRNT As String = "WRNT" 'Warrant
    Public Const SCTY_BOND As String = "BOND" 'Bond 
    Public Const SCTY_TRST As String = "TRST" 'Trust
#End Region

#Region "Reject Error Code"
    Public Const ORD_ERR_ACCODE As String = "accode_err"
    Public Const ORD_ERR_INPUTER As String = "inputer_err"
    Public Const ORD_ERR_SCTYCODE As String = "sctycode_err"
    Public Const ORD_ERR_MARKET As String = "market_err"
    Public Const ORD_ERR_STATUS As String = "status_err"
    Public Const ORD_ERR_SIDE As String = "side_err"
    Public Const ORD_ERR_MISC As String = "misc_err"
#End Region

#Region "IPO Booking Receive Limit"
    Public Const IPOLimit As Integer = 500000
#End Region

    Public Const LOCATION_H_OFFICE As String = "H"
    Public Const LOCATION_INTERNET As String = "I"

#Region "Short Sell Type Constant"
    ''' <summary>
    ''' One-letter codes; "S" and "B" here share letters with the message and login codes above, so
    ''' read them only where a short-sell type is expected.
    ''' </summary>
    Public Const SBL_SHORTSELL As String = "S"
    Public Const SBL_BUYBACK As String = "B"
    Public Const SBL_NORMALSELL As String = "N"
#End Region

#Region "Quote Feed Type Define"
    ''' <summary>
    ''' These are declared as fields rather than Const, unlike HKFEFeed, so any code can reassign
    ''' them at run time and every later reader sees the new value.
    ''' </summary>
    Public SEHKFeed As String = "SEHKFeed"
    Public STKADV As String = "STKADV"
    Public MAIADV As String = "MAIADV"
#End Region

#Region "Color Constant"
    ''' <summary>
    ''' Color is a structure, so each field holds its own value and assigning it copies that value.
    ''' As Public fields, though, any code can replace a colour for the whole application. For
    ''' COLOR_NORMAL, each channel of the dark form is two thirds of the base: 192 becomes 128 and
    ''' 255 becomes 170.
    ''' </summary>
    Public COLOR_NORMAL As Color = Color.FromArgb(192, 192, 255)
    Public COLOR_NORMAL_DARK As Color = Color.FromArgb(128, 128, 170)

    Public COLOR_EXTEND As Color = Color.FromArgb(197, 220, 197)
    Public COLOR_EXTEND_DARK As Color = Color.FromArgb(128, 170, 128)

    Public COLOR_BID As Color = Color.FromArgb(255, 192, 192)
    Public COLOR_BID_PARTIAL As Color = Color.FromArgb(255, 128, 128)

    Public COLOR_ASK As Color = Color.FromArgb(255, 255, 192)
    Public COLOR_ASK_PARTIAL As Color = Color.FromArgb(255, 255, 128)

    Public COLOR_REDUCED As Color = Color.FromArgb(224, 224, 224)
    Public COLOR_REJECTED As Color = Color.FromArgb(128, 128, 128)

    Public COLOR_WARNING_RED As Color = Color.FromArgb(255, 170, 170)
    Public COLOR_SAFETY_GREEN As Color = Color.FromArgb(170, 255, 170)
#End Region

End Module
