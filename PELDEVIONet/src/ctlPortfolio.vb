' Shows a grid of securities from one of three user-defined lists and keeps each row live from a
' market data feed. A Show button passes the chosen list to toShowList, which compares it with
' ViewingList: dropped codes lose their subscription and row, new codes get a row and a field
' request, then quantity and group are filled in. Feed values reach updateCallback, which filters
' them and queues updatePortfolio on the control's thread to write each field id into its column.
' setText relabels everything for a language, and clicking a row raises StockSelected.
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System
Imports System.Collections.Specialized

Public Class ctlPortfolio
    Inherits System.Windows.Forms.UserControl
    Implements iRequester
    Implements iSetText

    ''' <summary>
    ''' Raised from a grid click with the row's code, a price and the row's quantity; the price is
    ''' the clicked cell when it is a price column, otherwise the nominal.
    ''' </summary>
    Public Event StockSelected(ByVal code As String, ByVal pp As Double, ByVal qty As Long)

    ''' <summary>
    ''' Grid column indexes; row 0 holds the headers written by setText, and every row lookup
    ''' searches POT_COL_STOCK for the security code.
    ''' </summary>
    Private Const POT_COL_GROUP As Integer = 0
    Private Const POT_COL_STOCK As Integer = 1
    Private Const POT_COL_NAME As Integer = 2
    Private Const POT_COL_NOMINAL As Integer = 3
    Private Const POT_COL_CHANGE As Integer = 4
    Private Const POT_COL_BID As Integer = 5
    Private Const POT_COL_ASK As Integer = 6
    Private Const POT_COL_HIGH As Integer = 7
    Private Const POT_COL_LOW As Integer = 8
    Private Const POT_COL_PRE_CLS As Integer = 9
    Private Const POT_COL_TOVER As Integer = 10
    Private Const POT_COL_QTY As Integer = 11
    Private Const POT_COL_CURRENCY As Integer = 12

    ''' <summary>
    ''' Field ids passed whole to both request and release, so a security is unsubscribed from
    ''' exactly the set it was subscribed to.
    ''' </summary>
    Private PortfolioFids(16) As Integer

    ''' <summary>
    ''' Codes that currently have a grid row and an open subscription; updateCallback drops any
    ''' update whose key is not here.
    ''' </summary>
    Private ViewingList As New StringCollection
    ''' <summary>
    ''' Stays 0 until a Show button is pressed; setText uses it to pick the caption for labDisplay.
    ''' </summary>
    Private ViewingListNum As Integer = 0

    ''' <summary>
    ''' Matches updatePortfolio's signature so updateCallback can queue that method through
    ''' BeginInvoke.
    ''' </summary>
    Private Delegate Sub _updatePortfolio(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
    ''' <summary>
    ''' The field ids must be filled before toShowList runs below, because it hands this array to
    ''' the feed request.
    ''' </summary>
    Private Sub ctlPortfolio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PortfolioFids(0) = "300"
        PortfolioFids(1) = "138"
        PortfolioFids(2) = "200"
        PortfolioFids(3) = "201"
        PortfolioFids(4) = "1"
        PortfolioFids(5) = "2"
        PortfolioFids(6) = "3"
        PortfolioFids(7) = "4"
        PortfolioFids(8) = "5"
        PortfolioFids(9) = "7"
        PortfolioFids(POT_COL_TOVER) = "32"
        PortfolioFids(POT_COL_QTY) = "33"
        PortfolioFids(POT_COL_CURRENCY) = "10"
        PortfolioFids(13) = "11"
        PortfolioFids(14) = "6"
        PortfolioFids(15) = "14"
        PortfolioFids(16) = "325"

        ' In the End period the lists cannot be edited or switched, and the grid shows only
        ' defineListGrey without the quantity and group columns.
        If periodType = PeldevioNetPeriod.End Then
            btnSet1.Enabled = False
            btnSet2.Enabled = False
            btnSet3.Enabled = False
            btnShow1.Enabled = False
            btnShow2.Enabled = False
            btnShow3.Enabled = False

            toShowList(defineListGrey)
            c1fgMain.Cols(POT_COL_QTY).Visible = False
            c1fgMain.Cols(POT_COL_GROUP).Visible = False
            c1fgMain.Height = 360
        End If
    End Sub

    ''' <summary>
    ''' Writes header captions and button texts from the label tables indexed by lang, then reloads
    ''' each row's name in that language from the feed's stored records.
    ''' </summary>
    Public Sub setText(ByVal lang As Integer) Implements iSetText.setText

        c1fgMain.SetData(0, POT_COL_STOCK, lstock(lang))
        c1fgMain.SetData(0, POT_COL_NAME, lstockName(lang))
        c1fgMain.SetData(0, POT_COL_NOMINAL, lnominal(lang))
        c1fgMain.SetData(0, POT_COL_CHANGE, lchange(lang))
        c1fgMain.SetData(0, POT_COL_BID, lbid(lang))
        c1fgMain.SetData(0, POT_COL_ASK, lask(lang))
        c1fgMain.SetData(0, POT_COL_HIGH, lhigh(lang))
        c1fgMain.SetData(0, POT_COL_LOW, llow(lang))
        c1fgMain.SetData(0, POT_COL_PRE_CLS, lprevClose(lang))
        c1fgMain.SetData(0, POT_COL_TOVER, lTOMoney(lang))
        c1fgMain.SetData(0, POT_COL_QTY, lquantity(lang))
        c1fgMain.SetData(0, POT_COL_GROUP, lgroup(lang))
        c1fgMain.SetData(0, POT_COL_CURRENCY, lcurrency(lang))

        btnSet1.Text = lsetDefine1(lang)
        btnSet2.Text = lsetDefine2(lang)
        btnSet3.Text = lsetDefine3(lang)

        btnShow1.Text = lshowDefine1(lang)
        btnShow2.Text = lshowDefine2(lang)
        btnShow3.Text = lshowDefine3(lang)

        ' With ViewingListNum at 0 no list has been shown yet, so labDisplay is left unchanged.
        If ViewingListNum = 1 Then
            labDisplay.Text = lDefine1(lang)
        ElseIf ViewingListNum = 2 Then
            labDisplay.Text = lDefine2(lang)
        ElseIf ViewingListNum = 3 Then
            labDisplay.Text = lDefine3(lang)
        End If

        Dim i As Integer
        ' Language 0 uses SCTY_NAME_1, 2 uses SCTY_NAME_3 and any other value SCTY_NAME_2, the
        ' same mapping updatePortfolio applies to langCode; the loops start at row 1, just below
        ' the header row.
        If lang = 0 Then
            For i = 1 To c1fgMain.Rows.Count - 1
                c1fgMain.SetData(i, POT_COL_NAME, cDCr.getRecord(Nothing, SEHKFeed, c1fgMain.GetData(i, POT_COL_STOCK), FrmFids.SCTY_NAME_1))
            Next
        ElseIf lang = 2 Then
            For i = 1 To c1fgMain.Rows.Count - 1
                c1fgMain.SetData(i, POT_COL_NAME, cDCr.getRecord(Nothing, SEHKFeed, c1fgMain.GetData(i, POT_COL_STOCK), FrmFids.SCTY_NAME_3))
            Next
        Else
            For i = 1 To c1fgMain.Rows.Count - 1
                c1fgMain.SetData(i, POT_COL_NAME, cDCr.getRecord(Nothing, SEHKFeed, c1fgMain.GetData(i, POT_COL_STOCK), FrmFids.SCTY_NAME_2))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs on the control's thread through BeginInvoke; a key with no matching row, such as a code
    ''' removed after the update was queued, is ignored.
    ''' </summary>
    Public Sub updatePortfolio(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
        Try
            If Me.IsDisposed Then Return
            If IsNothing(c1fgMain) Then Return
            Dim row As Integer
            ' Searches the stock column from row 0 with a case-insensitive, whole-cell match; -1
            ' means no row holds this key.
            row = c1fgMain.FindRow(key, 0, POT_COL_STOCK, False, True, True)
            If row = -1 Then Return

            Select Case fid

                Case FrmFids.CODE
                    c1fgMain.SetData(row, POT_COL_STOCK, value)
                Case FrmFids.SCTY_NAME_1
                    ' Each name field is written only when it matches the current language, so
                    ' names in the other languages never overwrite the shown one.
                    If langCode = 0 Then
                        c1fgMain.SetData(row, POT_COL_NAME, value)
                    End If
                Case FrmFids.SCTY_NAME_2
                    If langCode = 1 Then
                        c1fgMain.SetData(row, POT_COL_NAME, value)
                    End If

                Case FrmFids.SCTY_NAME_3
                    If langCode = 2 Then
                        c1fgMain.SetData(row, POT_COL_NAME, value)
                    End If

                Case FrmFids.NOMINAL
                    c1fgMain.SetData(row, POT_COL_NOMINAL, value)

                Case FrmFids.NOMINAL_CHG
                    ' Keeps at most the first five characters and appends a percent sign, e.g.
                    ' "-1.2345" becomes "-1.23%" and "0.5" becomes "0.5%"; the owner-draw handler
                    ' strips the sign again to choose a colour.
                    c1fgMain.SetData(row, POT_COL_CHANGE, value.Substring(0, Math.Min(5, value.Length)) & "%")
                Case FrmFids.BUY_PRICE
                    c1fgMain.SetData(row, POT_COL_BID, value)
                Case FrmFids.SELL_PRICE
                    c1fgMain.SetData(row, POT_COL_ASK, value)
                Case FrmFids.DAY_HIGH
                    c1fgMain.SetData(row, POT_COL_HIGH, value)
                Case FrmFids.DAY_LOW
                    c1fgMain.SetData(row, POT_COL_LOW, value)
                Case FrmFids.CLOSE_PRICE
                    c1fgMain.SetData(row, POT_COL_PRE_CLS, value)
                Case FrmFids.TURNOVERS
                    c1fgMain.SetData(row, POT_COL_TOVER, value)

                Case FrmFids.CCY_CODE
                    c1fgMain.SetData(row, POT_COL_CURRENCY, value)

            End Select
        Catch ex As Exception
            writeError("updatePortfolio - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Feed callback: empty values and keys not in ViewingList are dropped, the rest are queued to
    ''' the control's thread, and any exception here is swallowed.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Try
            If IsDisposed Then Return
            If IsNothing(Me.Handle) Then Return
            If value.Equals("") Then Return
            If Not ViewingList.Contains(key) Then Return

            ' Argument order must match the _updatePortfolio delegate.
            Dim args() As Object = {feeder, key, fid, value}
            BeginInvoke(New _updatePortfolio(AddressOf Me.updatePortfolio), args)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Only opens the definition dialog for list 1; the grid stays as it is until a Show button is
    ''' pressed.
    ''' </summary>
    Private Sub btnSet1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet1.Click
        fDefine.initBeforeShown(1, defineList1)
        fDefine.ShowDialog(Me)
    End Sub

    Private Sub btnSet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet2.Click
        fDefine.initBeforeShown(2, defineList2)
        fDefine.ShowDialog(Me)
    End Sub

    Private Sub btnSet3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet3.Click
        fDefine.initBeforeShown(3, defineList3)
        fDefine.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Brings the grid and the subscriptions in line with the given list: removals first, then
    ''' insertions, then quantity and group for every matching row.
    ''' </summary>
    Private Sub toShowList(ByVal list As clsUserDefine)
        Dim i, j As Integer
        j = 0
        Dim netList As New StringCollection
        ' Copied into a StringCollection so Contains and IndexOf can be used; an empty list gives
        ' a zero-length array and removes every shown row.
        Dim netArray(list.SctyCodes.Count - 1) As String
        list.SctyCodes.CopyTo(netArray, 0)
        netList.AddRange(netArray)

        Dim sName As StringEnumerator
        sName = ViewingList.GetEnumerator
        'remove those duplicate
        While sName.MoveNext
            ' Removing from ViewingList invalidates the enumerator, so after each removal
            ' enumeration restarts from the first element.
            If Not netList.Contains(sName.Current) Then
                cDCr.release(Me, SEHKFeed, sName.Current, PortfolioFids, True)
                j = c1fgMain.FindRow(sName.Current, c1fgMain.Rows.Fixed, POT_COL_STOCK, False, True, True)
                If j <> -1 Then
                    c1fgMain.Rows.Remove(j)
                End If
                ViewingList.Remove(sName.Current)
                sName = ViewingList.GetEnumerator
            End If
        End While

        sName = netList.GetEnumerator
        'add new item
        While sName.MoveNext
            If Not ViewingList.Contains(sName.Current) Then
                ViewingList.Add(sName.Current)
                ' Inserts at the code's position in the new list after the fixed rows, e.g. list
                ' A,B,C with A and C already shown and one fixed row puts B at row 2, between A
                ' and C.
                Dim nRow As Row = c1fgMain.Rows.Insert(netList.IndexOf(sName.Current) + c1fgMain.Rows.Fixed)
                Try
                    nRow.Item(POT_COL_STOCK) = sName.Current
                Catch ex As Exception
                    writeError("POS_COL_STOCK" & ex.Message, False)
                End Try

                ' Updates for this code now arrive through updateCallback, which accepts them
                ' because the code was added to ViewingList above.
                cDCr.request(Me, SEHKFeed, sName.Current, PortfolioFids)
            End If
        End While

        Dim iDefine As clsUserDefine.eachDefine
        ' The list is indexed from 1 to Count; codes with no grid row are skipped.
        For i = 1 To list.Count
            iDefine = list(i)
            j = c1fgMain.FindRow(iDefine.sctyCode, c1fgMain.Rows.Fixed, POT_COL_STOCK, False, True, True)
            If j <> -1 Then
                c1fgMain.SetData(j, POT_COL_QTY, iDefine.qty)
                c1fgMain.SetData(j, POT_COL_GROUP, iDefine.group)
            End If
        Next
        c1fgMain.Refresh()

    End Sub

    ''' <summary>
    ''' The caption is chosen through ViewingListNum, so setText can later relabel it in another
    ''' language.
    ''' </summary>
    Private Sub btnShow1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow1.Click
        toShowList(defineList1)
        ViewingListNum = 1
        labDisplay.Text = lDefine1(langCode)
    End Sub

    Private Sub btnShow2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow2.Click
        toShowList(defineList2)
        ViewingListNum = 2
        labDisplay.Text = lDefine2(langCode)
    End Sub

    Private Sub btnShow3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow3.Click
        toShowList(defineList3)
        ViewingListNum = 3
        labDisplay.Text = lDefine3(langCode)
    End Sub

    ''' <summary>
    ''' If a cell needed for the event cannot be converted, such as an empty quantity, the exception
    ''' is swallowed and no event is raised.
    ''' </summary>
    Private Sub c1fgMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgMain.Click
        Try
            If c1fgMain.ColSel = POT_COL_NOMINAL OrElse c1fgMain.ColSel = POT_COL_ASK OrElse c1fgMain.ColSel = POT_COL_BID OrElse c1fgMain.ColSel = POT_COL_HIGH OrElse c1fgMain.ColSel = POT_COL_LOW Then
                RaiseEvent StockSelected(c1fgMain.GetData(c1fgMain.RowSel, POT_COL_STOCK), CDbl(c1fgMain.GetData(c1fgMain.RowSel, c1fgMain.ColSel)), CLng(c1fgMain.GetData(c1fgMain.RowSel, POT_COL_QTY)))
            Else
                RaiseEvent StockSelected(c1fgMain.GetData(c1fgMain.RowSel, POT_COL_STOCK), CDbl(c1fgMain.GetData(c1fgMain.RowSel, POT_COL_NOMINAL)), CLng(c1fgMain.GetData(c1fgMain.RowSel, POT_COL_QTY)))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Colours data rows only: the change cell by the sign of its percentage, other cells by a
    ''' style named after the row's group.
    ''' </summary>
    Private Sub c1fgMain_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgMain.OwnerDrawCell
        Try
            Dim flexGrid As C1FlexGrid = CType(sender, C1FlexGrid)
            If e.Row >= Me.c1fgMain.Rows.Fixed Then
                If e.Col = POT_COL_CHANGE AndAlso IsNumeric(e.Text.Replace("%", "")) Then
                    ' E.g. "-0.5%" gives -0.005, which is below zero and picks the Down style;
                    ' exactly zero picks NoChange.
                    Dim value As Double = CDbl(e.Text.Replace("%", "")) / 100
                    If value < 0.0 Then
                        e.Style = Me.c1fgMain.Styles("Down")
                    ElseIf value > 0.0 Then
                        e.Style = Me.c1fgMain.Styles("Up")
                    Else
                        e.Style = Me.c1fgMain.Styles("NoChange")
                    End If
                End If

                Dim grpNum As Object = Me.c1fgMain.GetData(e.Row, POT_COL_GROUP)
                ' Group "0" or an empty group keeps the default style; any other value is used as
                ' a style name, and the change column keeps its sign colour.
                If Not IsNothing(grpNum) AndAlso e.Col <> POT_COL_CHANGE AndAlso CStr(grpNum) <> "0" Then
                    e.Style = Me.c1fgMain.Styles(CStr(grpNum))
                End If

            End If
        Catch ex As Exception
            writeError("c1fgMain_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub

End Class
