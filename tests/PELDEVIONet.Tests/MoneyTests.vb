Imports System.Collections.Generic
Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports Xunit

' Money: withdrawal and transfer requests through frmMoney, for today or a later day, stored
' and sent later, amended and cancelled through frmMoneyCancel, and the Cash tab of the book (ctlTrading)
' following them, against the stand-in server's money book. ae01 (permission M) uses AE01's accounts;
' C1002 has 80,000 of settled cash and its bank account on file is 004-234567-838.
Public Class MoneyTests

    Private Shared Sub StartAs(ByVal ParamArray storedMoney() As String)
        For Each name As String In {"DEFINE.CFG", "STORED.CFG", "OALERT.CFG", "SLIMIT.CFG", "ACCOUNT.CFG", "LAYOUT.CFG", "C1FGLAYOUT.CFG", "POSITIONS.CFG"}
            Program.Config(name)
        Next
        Program.Config("SETTING.CFG", "langCode=0")
        Program.Config("STOREDM.CFG", storedMoney)
        Program.Start()
        Program.Login("ae01", "pass01")
        Program.UI(Sub() fFull.CtlTrading1.tabMain.SelectedTab = fFull.CtlTrading1.tpCash)
        Program.UI(Sub() fFull.CtlTrading1.btnMoneyWithdarw.PerformClick())
        Program.WaitFor(Function() fMoney.Visible, "the money form")
    End Sub

    ' Fills the form as a user does: the account (leaving the box loads it), then the amount.
    Private Shared Sub Request(ByVal account As String, ByVal amount As String)
        Program.UI(Sub() fMoney.cbbInACCode.Focus())
        Program.UI(Sub() fMoney.cbbInACCode.Text = account)
        Program.UI(Sub() fMoney.txtInAmount.Focus())
        Program.WaitFor(Function() fMoney.labACCodeD.Text = account, "the account")
        Program.UI(Sub() fMoney.txtInAmount.Text = amount)
    End Sub

    ' Fills the form as Request does, but presses the button while the account is still looked up.
    Private Shared Sub PressDuringLookup(ByVal account As String, ByVal amount As String, ByVal button As Button)
        Program.UI(Sub() fMoney.cbbInACCode.Focus())
        Program.UI(Sub()
                       fMoney.cbbInACCode.Text = account
                       fMoney.txtInAmount.Focus()
                       fMoney.txtInAmount.Text = amount
                       button.PerformClick()
                   End Sub)
    End Sub

    ' Clicks the button and waits for the message it ends with (after the account has loaded).
    Private Shared Function Click(ByVal button As Button) As String
        Dim shown As Integer = Program.Messages.Count
        Program.UI(Sub() button.PerformClick())
        Program.WaitFor(Function() Program.Messages.Count > shown, "the message")
        Return Program.Messages.Last()
    End Function

    ' A next-day request: the transfer of the amount from the stock account to the futures account given.
    Private Shared Sub NextDay(ByVal account As String, ByVal amount As String, ByVal futures As String)
        Request(account, amount)
        Program.UI(Sub()
                       fMoney.cbNextDay.Checked = True
                       fMoney.rbtnToFutures.Checked = True
                       fMoney.txtToACCode.Text = futures
                   End Sub)
    End Sub

    ' A double-click on the row of the grid whose column col holds the value, as a user's.
    Private Shared Sub DoubleClick(ByVal grid As C1FlexGrid, ByVal col As Integer, ByVal value As Object)
        Program.WaitFor(Function() grid.FindRow(value, grid.Rows.Fixed, col, False) > 0, "the request's row")
        Program.UI(Sub()
                       grid.RowSel = grid.FindRow(value, grid.Rows.Fixed, col, False)
                       GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
                   End Sub)
        Program.WaitFor(Function() fMoneyCancel.Visible, "the amend form")
    End Sub

    ' A withdrawal to the bank on file and a next-day transfer to a futures account (from the day
    ' after the server's date) show in the Cash tab; of the stored requests (STOREDM.CFG, Store), one is
    ' removed, the other sent from the stored list and comes to the tab on the feed.
    <Fact>
    Public Sub RequestsShowInTheCashTab()
        If Program.InRunner() Then Return
        StartAs("C1002~:~5000~:~False~:~S~:~C~:~C1002(HKD)~:~~:~AE01")
        Dim book As ctlTrading = fFull.CtlTrading1
        Request("C1002", "30000")
        Assert.Equal(linputWithdrawSuccess(0), Click(fMoney.btnInSubmit))
        Program.WaitFor(Function() Program.Rows(book.c1fgCashTrading).Any(Function(r) r.StartsWith("C1002|WONG SIU MING|30,000.00|O|False|" & lprocessing(0) & "|" & lstock(0) & "|" & lbank(0) & _
            "|C1002(HKD)|004-234567-838|AE01|ae01|")), "the request")

        NextDay("C1002", "20000", "F1002")
        Assert.Equal(Today.AddDays(1), Program.UI(Function() fMoney.MonthCalendar1.MinDate))
        Assert.Equal(linputWithdrawSuccess(0), Click(fMoney.btnInSubmit))
        Program.WaitFor(Function() book.c1fgCashNextDayTrading.Rows.Count = 2, "the next-day request")
        Assert.Matches("^C1002\|WONG SIU MING\|20,000.00\|N\|False\|[0-9:]+\|" & lNextDay(0) & "\|" & lstock(0) & "\|" & lfutures(0) & "\|C1002\(HKD\)\|F1002\|AE01\|ae01\|", Program.Rows(book.c1fgCashNextDayTrading)(0))

        Request("C1002", "1000")
        Assert.Equal(linputWithdrawStored(0), Click(fMoney.btnInStore))
        Program.UI(Sub() fMoney.tabMain.SelectedTab = fMoney.tpStoredMoneyWithdraw)
        Assert.Equal({"C1002|5000|False|S|C|C1002(HKD)||AE01", "C1002|1000|False|S|D|C1002(HKD)|004-234567-838|AE01"}, Program.Rows(fMoney.c1fgStoredMoney).Select(Function(r) r.Substring(r.IndexOf("|"c) + 1)))
        Program.UI(Sub() fMoney.c1fgStoredMoney.RowSel = 2)
        Program.UI(Sub() fMoney.btnStoredDelete.PerformClick())
        Program.UI(Sub() fMoney.c1fgStoredMoney.RowSel = 1)
        Assert.Equal(linputWithdrawSuccess(0), Click(fMoney.btnStoredSubmit))
        Assert.Empty(Program.Rows(fMoney.c1fgStoredMoney))
        Program.WaitFor(Function() book.c1fgCashTrading.Rows.Count = 3, "the stored request")
        Assert.StartsWith("C1002|WONG SIU MING|5,000.00|O|False|" & lprocessing(0) & "|" & lstock(0) & "|" & lchequeClient(0) & "|C1002(HKD)||", Program.Rows(book.c1fgCashTrading)(0))

        ' Store pressed while the account is still being looked up stores the request, and sends nothing.
        Program.UI(Sub() fMoney.tabMain.SelectedTab = fMoney.tpMoneyWithdarw)
        Dim shown As Integer = Program.Messages.Count
        PressDuringLookup("C1002", "2000", fMoney.btnInStore)
        Program.WaitFor(Function() Program.Messages.Count > shown, "the message")
        Assert.Equal({linputWithdrawStored(0)}, Program.Messages.Skip(shown))
        Assert.Equal(1, Program.UI(Function() fMoney.c1fgStoredMoney.Rows.Count - 1))
    End Sub

    ' A double-click on a request in the Cash tab opens it in frmMoneyCancel; Amend sends the new
    ' amount, Remove cancels it, for today and for the next day alike, and the tab follows.
    <Fact>
    Public Sub RequestsAreAmendedAndCancelled()
        If Program.InRunner() Then Return
        StartAs()
        Dim book As ctlTrading = fFull.CtlTrading1
        Request("C1002", "30000")
        Click(fMoney.btnInSubmit)
        NextDay("C1002", "20000", "F1002")
        Click(fMoney.btnInSubmit)
        Program.WaitFor(Function() book.c1fgCashTrading.Rows.Count = 2 AndAlso book.c1fgCashNextDayTrading.Rows.Count = 2, "the requests")

        ' A next-day request opened and closed unchanged leaves the next request opened as today's.
        DoubleClick(book.c1fgCashNextDayTrading, 15, 2)
        Program.UI(Sub() fMoneyCancel.Close())
        DoubleClick(book.c1fgCashTrading, 14, 1)
        Assert.False(Program.UI(Function() fMoneyCancel.cbNextDay.Checked))
        Assert.Equal("C1002|30,000.00|True|True|True|004-234567-838", Program.UI(Function() String.Join("|", fMoneyCancel.cbbInACCode.Text, fMoneyCancel.txtInAmount.Text, _
            fMoneyCancel.rbtnFromStock.Checked, fMoneyCancel.rbtnToBank.Checked, fMoneyCancel.rbtnBankDefault.Checked, fMoneyCancel.labToBankAccount.Text)))
        Program.UI(Sub() fMoneyCancel.txtInAmount.Text = "25000")
        Assert.Equal(linputWithdrawSuccess(0), Click(fMoneyCancel.btnInModify))
        Program.WaitFor(Function() Program.Rows(book.c1fgCashTrading).Any(Function(r) r.StartsWith("C1002|WONG SIU MING|25,000.00|O|") AndAlso r.EndsWith("|ae01|1")), "the amended request")

        DoubleClick(book.c1fgCashNextDayTrading, 15, 2)
        Assert.True(Program.UI(Function() fMoneyCancel.cbNextDay.Checked AndAlso fMoneyCancel.rbtnToFutures.Checked AndAlso fMoneyCancel.txtToACCode.Text = "F1002"))
        Program.UI(Sub() fMoneyCancel.txtInAmount.Text = "15000")
        Click(fMoneyCancel.btnInModify)
        Program.WaitFor(Function() Program.Rows(book.c1fgCashNextDayTrading).Any(Function(r) r.StartsWith("C1002|WONG SIU MING|15,000.00|N|")), "the amended next-day request")
        DoubleClick(book.c1fgCashNextDayTrading, 15, 2)
        Assert.Equal(linputWithdrawCancelled(0), Click(fMoneyCancel.btnInDelete))
        Program.WaitFor(Function() Program.Rows(book.c1fgCashNextDayTrading).Any(Function(r) r.Contains("|C|False|")), "the cancelled next-day request")
        DoubleClick(book.c1fgCashTrading, 14, 1)
        Click(fMoneyCancel.btnInDelete)
        Program.WaitFor(Function() book.c1fgCashTrading.Rows.Count = 1 AndAlso Program.Rows(book.c1fgCashComplete).Any(Function(r) r.Contains("|C|False|" & lcancel(0) & "|")), "the cancelled request")
        Assert.Empty(Program.ErrorLog().Where(Function(l) {"Money", "Cash", "setIPOData", "clsSimpleOrder", "processUpdate"}.Any(Function(w) l.Contains(w))))
    End Sub

    ' A request for more than the settled cash the account's outstanding requests leave is refused: of
    ' C1002's 80,000, 90,000 is refused; after 50,000 requested, 40,000 is, and all of it (amount 0) is
    ' taken; then nothing is left.
    <Fact>
    Public Sub RequestsOverTheSettledCashAreRefused()
        If Program.InRunner() Then Return
        StartAs()
        ' Submit pressed while an account that is not available is looked up goes with it: the 50,000
        ' typed then is not sent when C1002 is loaded below.
        PressDuringLookup("C9999", "50000", fMoney.btnInSubmit)
        Program.WaitFor(Function() Program.Messages.Contains(laccountNotAvailable(0)), "the message")
        For Each amount As String In {"90000", "50000", "40000", "all", "1"}
            Request("C1002", amount)
            If amount = "all" Then Program.UI(Sub() fMoney.cbInAll.Checked = True)
            Click(fMoney.btnInSubmit)
        Next
        Assert.Equal({linputWithdrawFail(0), linputWithdrawSuccess(0), linputWithdrawFail(0), linputWithdrawSuccess(0), linputWithdrawFail(0)}, Program.Messages.Skip(Program.Messages.Count - 5))
    End Sub

    ' Each pair of a source and another type of destination passes isValidWithdraw and gives its type,
    ' W to a bank or by cheque, T to an account, and its string: from->to->source account ("(HKD)" for
    ' stock)->the bank account on file (D), the bank code and account typed (B), nothing for a cheque
    ' (C to the client, A to the AE), or the account typed.
    <Fact>
    Public Sub EachPairGivesItsTransferString()
        If Program.InRunner() Then Return
        StartAs()
        Request("C1002", "100")
        Dim m As frmMoney = fMoney
        Dim froms() As RadioButton = {m.rbtnFromStock, m.rbtnFromFutures, m.rbtnFromStockOption, m.rbtnFromForeignFutures, m.rbtnFromForeignStock, m.rbtnFromLoan}
        Dim tos() As RadioButton = {m.rbtnToBank, m.rbtnToBank, m.rbtnToChequeClient, m.rbtnToChequeAE, m.rbtnToStock, m.rbtnToFutures, m.rbtnToStockOption, _
            m.rbtnToForeignFutures, m.rbtnToForeignStock, m.rbtnToLoan}
        Dim expected, actual As New List(Of String)
        For f As Integer = 0 To 5
            For t As Integer = 0 To 9
                Dim from As Char = "SFOVKL"(f), [to] As Char = "DBCASFOVKL"(t)
                If from = [to] Then Continue For
                expected.Add(from & [to] & " True " & If("DBCA".Contains([to]), "W", "T") & " " & from & "->" & [to] & "->" & If(from = "S", "C1002(HKD)", "F1002") & "->" & _
                    If([to] = "D", "004-234567-838", If([to] = "B", "024-999", If([to] = "C" OrElse [to] = "A", "", "K1002"))))
                Dim i As Integer = f, j As Integer = t
                actual.Add(Program.UI(Function()
                                          froms(i).Checked = True
                                          If from <> "S" Then m.txtFromACCode.Text = "F1002"
                                          tos(j).Checked = True
                                          m.rbtnBankOther.Checked = [to] = "B"
                                          m.rbtnBankDefault.Checked = [to] <> "B"
                                          m.txtToBankCode.Text = "024"
                                          m.txtToBankAccount.Text = "999"
                                          m.txtToACCode.Text = "K1002"
                                          Dim args() As Object = {"", ""}
                                          Dim valid As Object = GetType(frmMoney).GetMethod("isValidWithdraw", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, Nothing)
                                          GetType(frmMoney).GetMethod("prepareTransferString", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, args)
                                          Return from & [to] & " " & CStr(valid) & " " & CStr(args(0)) & " " & CStr(args(1))
                                      End Function))
            Next
        Next
        Assert.Equal(expected, actual)
    End Sub

End Class
