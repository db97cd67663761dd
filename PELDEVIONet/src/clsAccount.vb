''' <summary>
''' Account kinds by user type: the stock accounts (3, 0) may open any account through
''' GetAcctDetails2, the others (2, 1) only those in cAct. StockTradingAccount (1) is never
''' offered DSI.
''' </summary>
Public Class clsAccount
    Public Enum PELDEVIOAccountType
        FuturesStockAccount = 0
        StockTradingAccount = 1
        FuturesAccount = 2
        StockTradingStockAccount = 3
    End Enum
End Class
