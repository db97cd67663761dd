Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Columns of the IPO grids (c1fgIPOOutstanding, c1fgIPOComplete), as setText captions them.
    ''' Side (4) and progress (8) are hidden; RefNo (14) is the key into cIpoOrd.
    ''' </summary>
    Private Enum columnName
        account = 0
        name = 1
        stockCode = 2
        qty = 3
        Side = 4
        Margin = 5
        amount = 6
        discount = 7
        progress = 8
        status = 9
        orderTime = 10
        inputter = 11
        ae = 12
        withdrawBy = 13
        RefNo = 14
    End Enum

    ''' <summary>
    ''' Columns of the money withdrawal grids (c1fgCashTrading, c1fgCashComplete). progress (3) is
    ''' hidden; RefNo (14) is the key into cMoneyOrd.
    ''' </summary>
    Private Enum colNameCash
        account = 0
        name = 1
        amount = 2
        progress = 3
        All = 4
        status = 5
        fromAccount = 6
        toAccount = 7
        grossAmount = 8
        charges = 9
        ae = 10
        inputter = 11
        orderTime = 12
        withdrawBy = 13
        RefNo = 14
    End Enum

    ''' <summary>
    ''' Columns of c1fgSBLPosition. ordstatus (5, "Hidden Status") is hidden.
    ''' </summary>
    Private Enum colNameSBL
        account = 0
        sctycode = 1
        quantity = 2
        amount = 3
        position = 4
        ordstatus = 5
    End Enum

    ''' <summary>
    ''' Columns of c1fgSBLReturn. status (7) keeps the one-letter code that condition (3) shows
    ''' as text.
    ''' </summary>
    Private Enum colNameSBLRT
        account = 0
        stockCode = 1
        quantity = 2
        condition = 3
        orderNo = 4
        time = 5
        AE = 6
        status = 7
    End Enum

End Class
