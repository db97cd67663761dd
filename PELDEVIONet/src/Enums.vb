''' <summary>
''' Feed ids the portfolio asks for (values as in modFids).
''' </summary>
Public Enum FrmFids As Short
    CODE = 1
    SCTY_NAME_1 = 2
    SCTY_NAME_2 = 3
    SCTY_NAME_3 = 4
    NOMINAL = 5
    CLOSE_PRICE = 6
    NOMINAL_CHG = 7
    DAY_HIGH = 10
    DAY_LOW = 11
    TURNOVERS = 14
    BUY_PRICE = 32
    SELL_PRICE = 33
    CCY_CODE = 325
End Enum

''' <summary>
''' displayType: 0 = full (frmFull), 1 = simple (frmSimple).
''' </summary>
Public Enum DisplayEnum
    Full = 0
    Simple = 1
End Enum
Public Enum WSsuffix
    Full = 0
    Simple = 1
End Enum

Public Enum LanguageCode
    English = 0
    TradChn = 1
    SimpChn = 2
End Enum

''' <summary>
''' periodType: 0 = normal session, 1 = extended (grey market) session.
''' </summary>
Public Enum WSperiod
    Normal = 0
    Extend = 1
End Enum
Public Enum TranPeriod
    Normal = 0
    WeekEnd = 1
End Enum
Public Enum tradingPeriodType
    NORMAL_PERIOD = 0
    GREY_PERIOD = 1
End Enum
Public Enum PeldevioNetPeriod
    Normal = 0
    [End] = 1
End Enum

''' <summary>
''' userType: 0 = supervisor, 1 = client, 2 = AE, 3 = dealer (modConst USER_*).
''' </summary>
Public Enum operatorType
    SUPERVISOR = 0
    CLIENT = 1
    AE = 2
    DEALER = 3
End Enum
