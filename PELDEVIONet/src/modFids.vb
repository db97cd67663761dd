''' <summary>
''' Maps quote-feed field names to the numeric ids that mark values inside feed messages: string ids
''' for stock, index and teletext messages, and Integer ids for the futures feed. An id is unique
''' only within one message kind. "1" is at once the security code, the index code, the page code
''' and FID_STKADV, so a lookup must first know which kind of message it holds. Repeating fields are
''' declared only by their slot-0 id, with the slot count in the name, and the next declared id
''' leaves exactly that many numbers free.
''' </summary>
Module modFids

#Region "FIX ID (HK_Market)"
    '/********** Stock Message Header ************************************************/
    Public Const FID_MSG_TYPE As String = "300"
    Public Const FID_MSG_TIME As String = "200"
    ''' <summary>
    ''' The futures feed uses the same number 201 for FID_HKFE_Time, but as an Integer. Comparing it
    ''' with this String id needs a conversion, such as CInt(FID_FEEDER_TIME).
    ''' </summary>
    Public Const FID_FEEDER_TIME As String = "201"

    '/********** SYMBOL BASIC  - Read from HKEX ************************************/
    Public Const FID_SECU_CODE As String = "1"
    Public Const FID_SECU_NAME As String = "2"
    Public Const FID_SECU_BIG5_NAME As String = "3"
    Public Const FID_SECU_GB_NAME As String = "4"
    Public Const FID_NOMI_PRICE As String = "5"
    Public Const FID_PREV_CLOSE As String = "6"
    Public Const FID_PERC_CHANG As String = "7"
    Public Const FID_DOLL_CHANG As String = "8"
    Public Const FID_OPEN_PRICE As String = "9"
    Public Const FID_DAY_HIGH As String = "10"
    Public Const FID_DAY_LOW As String = "11"
    Public Const FID_TRANSACTION As String = "12"
    Public Const FID_SHAR_TRADED As String = "13"
    Public Const FID_TURNOVER As String = "14"
    Public Const FID_LOT_SIZE As String = "15"

    '/********** LAST DONE - DEFAULT 4 ROWS LAST DONE **********************************************/
    Public Const FID_4TICK_TIME0 As String = "16"   ':5
    ''' <summary>
    ''' The last-done block gives each field four ids: tick times 16–19, prices 20–23, quantities
    ''' 24–27 and trade types 28–31. For example, the price of row 2 (counting from 0) lies at 20 +
    ''' 2 = 22. Because the ids are strings, that arithmetic needs a conversion such as
    ''' CInt(FID_4DONE_PRICE0) + 2.
    ''' </summary>
    Public Const FID_4DONE_PRICE0 As String = "20"  ':5
    Public Const FID_4DONE_QTY0 As String = "24"    ':5
    Public Const FID_4PUB_TRADE_TYP0 As String = "28"   ':5

    '/********** BID & ASK INFOMATION *************************************************************/
    Public Const FID_BID_PRICE As String = "32"
    Public Const FID_ASK_PRICE As String = "33"

    '/********** BID & ASK QUEUE **********************************************/
    '*** Preserve 34-53 fid for order driven route ***

    Public Const FID_5BID_ORDER0 As String = "34"   ':15
    ''' <summary>
    ''' Five levels per side fill the 34–53 range reserved above: bid orders 34–38, ask orders
    ''' 39–43, bid shares 44–48 and ask shares 49–53. For example, level 3 bid shares, counting from
    ''' 0, lies at 44 + 3 = 47.
    ''' </summary>
    Public Const FID_5ASK_ORDER0 As String = "39"   ':15

    Public Const FID_5BID_SHARE0 As String = "44"   ':15
    Public Const FID_5ASK_SHARE0 As String = "49"   ':15


    '/********** BROKER FEED - POPUP BROKER NO. *********************/

    Public Const FID_40BID_BROKER0 As String = "54" ':127
    ''' <summary>
    ''' Forty broker ids per side: bid slots 54–93 and ask slots 94–133. The per-side counts then
    ''' follow at 134 and 135.
    ''' </summary>
    Public Const FID_40ASK_BROKER0 As String = "94" ':127

    Public Const FID_BID_BROKER_CNT As String = "134"
    Public Const FID_ASK_BROKER_CNT As String = "135"

    '/********** CR DATA *****************************************************/

    Public Const FID_2FREETEXT0 As String = "136"   ':2
    ''' <summary>
    ''' Follows the two free-text ids, 136 and 137.
    ''' </summary>
    Public Const FID_WR_CP_FLAG As String = "138"

    Public Const FID_SECU_SHORT_NAME As String = "320"
    Public Const FID_52_HIGH As String = "321"
    Public Const FID_52_LOW As String = "322"
    Public Const FID_EARN_VALUE As String = "323"
    Public Const FID_DIVIDEND As String = "324"
    Public Const FID_CURRENCY As String = "325"
    Public Const FID_CURRENCY_RATE As String = "326"

    '/********** WARRANT DATA ************************************************/
    Public Const FID_UNDERLYING As String = "330"
    Public Const FID_CONVERSION_RATIO As String = "331"
    Public Const FID_STRIKE As String = "332"
    Public Const FID_MATURITY As String = "333"
    Public Const FID_PREMIUM As String = "334"
    Public Const FID_GEARING As String = "335"
    Public Const FID_VOLATILITY As String = "336"
    Public Const FID_DELTA As String = "337"
    Public Const FID_CALL_WARRANT As String = "338"
    Public Const FID_PUT_WARRANT As String = "339"
#End Region

#Region "FIX ID for HSI and HHI (HK_Market)"
    ''' <summary>
    ''' These ids reuse 1–9 with different meanings from the stock block. Here "3" is the index
    ''' value, whereas in a stock message it is FID_SECU_BIG5_NAME.
    ''' </summary>
    Public Const FID_HSI_CODE As String = "1"
    Public Const FID_HSI_NAME As String = "2"
    Public Const FID_HSI_VALUE As String = "3"
    Public Const FID_HSI_OPEN As String = "4"
    Public Const FID_HSI_HIGH As String = "5"
    Public Const FID_HSI_LOW As String = "6"
    Public Const FID_HSI_PRE_CLOSE As String = "7"
    Public Const FID_HSI_DIFF As String = "8"
    Public Const FID_HSI_TURNOVER As String = "9"
#End Region

#Region "Teletext MSG FIDs (HK_Teletext)"
    Public Const FID_PAGE_CODE As String = "1"
    ''' <summary>
    ''' Slot 0 of the 23 page-line ids, which run from 2 to 24. The count matches TEXT_PAGE_LINE_NUM
    ''' in modConst.
    ''' </summary>
    Public Const FID_23PAGE_NUM0 As String = "2"    ':23
    Public Const FID_STKADV As String = "1"
#End Region

#Region "HKFE FIDS"
    ''' <summary>
    ''' Futures ids are Integers numbered 1 to 44 without gaps, so they can serve directly as
    ''' indexes. FID_HKFE_Time jumps to 201, however, so an array indexed by id must have at least
    ''' 202 elements to reach it.
    ''' </summary>
    Public Const FID_HKFE_Code As Integer = 1
    Public Const FID_HKFE_Open_Inrst As Integer = 2
    Public Const FID_HKFE_PrevClose As Integer = 3
    Public Const FID_HKFE_Year As Integer = 4
    Public Const FID_HKFE_Month As Integer = 5
    Public Const FID_HKFE_Day As Integer = 6
    Public Const FID_HKFE_Poems As Integer = 7
    Public Const FID_HKFE_ContractType As Integer = 8
    Public Const FID_HKFE_ContractName As Integer = 9
    Public Const FID_HKFE_Dec As Integer = 10
    Public Const FID_HKFE_Last As Integer = 11
    Public Const FID_HKFE_Open As Integer = 12
    Public Const FID_HKFE_High As Integer = 13
    Public Const FID_HKFE_Low_NoUse As Integer = 14 'DO NOT USE
    Public Const FID_HKFE_SettlePrice As Integer = 15
    Public Const FID_HKFE_LastVol As Integer = 16 'current day total traded vol
    Public Const FID_HKFE_Turnover As Integer = 17
    ''' <summary>
    ''' The five depth levels run in blocks of five: bid prices 18–22, ask prices 23–27, bid
    ''' quantities 28–32 and ask quantities 33–37. Level n (1 to 5) has its bid price at 17 + n and
    ''' its bid quantity at 27 + n; for level 3 these are 20 and 30.
    ''' </summary>
    Public Const FID_HKFE_Bid_P_1 As Integer = 18
    Public Const FID_HKFE_Bid_P_2 As Integer = 19
    Public Const FID_HKFE_Bid_P_3 As Integer = 20
    Public Const FID_HKFE_Bid_P_4 As Integer = 21
    Public Const FID_HKFE_Bid_P_5 As Integer = 22
    Public Const FID_HKFE_Ask_P_1 As Integer = 23
    Public Const FID_HKFE_Ask_P_2 As Integer = 24
    Public Const FID_HKFE_Ask_P_3 As Integer = 25
    Public Const FID_HKFE_Ask_P_4 As Integer = 26
    Public Const FID_HKFE_Ask_P_5 As Integer = 27
    Public Const FID_HKFE_Bid_Q_1 As Integer = 28
    Public Const FID_HKFE_Bid_Q_2 As Integer = 29
    Public Const FID_HKFE_Bid_Q_3 As Integer = 30
    Public Const FID_HKFE_Bid_Q_4 As Integer = 31
    Public Const FID_HKFE_Bid_Q_5 As Integer = 32
    Public Const FID_HKFE_Ask_Q_1 As Integer = 33
    Public Const FID_HKFE_Ask_Q_2 As Integer = 34
    Public Const FID_HKFE_Ask_Q_3 As Integer = 35
    Public Const FID_HKFE_Ask_Q_4 As Integer = 36
    Public Const FID_HKFE_Ask_Q_5 As Integer = 37
    Public Const FID_HKFE_Open_Bal As Integer = 38
    Public Const FID_HKFE_Pre_Close_2 As Integer = 39
    Public Const FID_HKFE_Change As Integer = 40
    Public Const FID_HKFE_Low As Integer = 41
    Public Const FID_HKFE_Type As Integer = 42
    Public Const FID_HKFE_ChiType As Integer = 43
    Public Const FID_HKFE_Pre_Change As Integer = 44
    'HKFEFeed,221343,201,139
    Public Const FID_HKFE_Time As Integer = 201
#End Region
End Module
