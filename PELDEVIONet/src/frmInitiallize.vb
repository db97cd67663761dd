''' <summary>
''' Splash form shown at startup that loads startup data from the SATSws web service on a background
''' thread while fading itself in, then opens the main window. The Load handler sizes pbTask, starts
''' getFromWS and increasingOpacity as asynchronous delegates, and centres the form. getFromWS fills
''' shared globals in a fixed order: spread table, accounts, securities, names, futures months,
''' permissions, IPOs, index closings, brokers, warrant issuers and feed addresses. It logs each
''' failed fetch with writeError, moves on, and steps pbTask through Invoke after each group.
''' Finally it marshals ShowMainForm to the UI thread, which hides this form and shows fFull or
''' fSimple with the dialogs it owns.
''' </summary>
Public Class frmInitiallize
    Implements iSetText

    ''' <summary>
    ''' Load sets the progress bar's maximum to Step times this count, and ShowMainForm only opens
    ''' the main window once the bar's value reaches that maximum.
    ''' </summary>
    Private Const NUM_OF_TASK As Integer = 7

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText

    End Sub

    Private Delegate Sub _increasingOpacity()
    Private Delegate Sub _setOpacity(ByVal value As Double)
    ''' <summary>
    ''' Target of the _setOpacity delegate, so background threads can change Opacity through Invoke.
    ''' </summary>
    Private Sub setOpacity(ByVal value As Double)
        Opacity = value
    End Sub
    ''' <summary>
    ''' Runs on a pool thread. It resets Opacity to 0.0, then raises it by 0.1 ten times with 100 ms
    ''' pauses, so the form reaches full opacity after about one second. Each change goes through
    ''' Invoke because the form belongs to the UI thread.
    ''' </summary>
    Private Sub increasingOpacity()
        Invoke(New _setOpacity(AddressOf setOpacity), 0.0)
        For i As Integer = 0 To 9
            Invoke(New _setOpacity(AddressOf setOpacity), Opacity + 0.1)
            Threading.Thread.Sleep(100)
        Next
    End Sub

    Private Delegate Sub _getFromWS()
    ''' <summary>
    ''' Runs on a pool thread started from the Load handler. Each web call sits in its own Try, so a
    ''' failure is logged and the later groups still load, leaving that group's global unset or
    ''' partly filled.
    ''' </summary>
    Private Sub getFromWS()
        Dim strQty As String
        Dim strArray() As String, strTemp As String = ""
        Dim strTemp1() As String, i As Integer

        Try
            strTemp = SATSws.GetSpreadTable
            ' The spread table reply is split on the literal ~:~ separator, and the pieces are
            ' handed to clsSpread.
            cSpd = New clsSpread(Split(strTemp, "~:~", , CompareMethod.Binary))
        Catch ex As Exception
            writeError("GetSpreadTable failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            ' userType 0 gets an empty clsAccounts without calling GetAcct.
            If userType <> 0 Then
                strTemp = SATSws.GetAcct(userID)
                ' ~:~ is swapped for ChrW(4) so String.Split on one character can cut the reply;
                ' for example "A~:~B~:~C" becomes {"A","B","C"}.
                strTemp = strTemp.Replace("~:~", ChrW(4))
                strArray = strTemp.Split(ChrW(4))
                cAct = New clsAccounts(strArray)
            Else
                cAct = New clsAccounts()
            End If
        Catch ex As Exception
            writeError("GetAcct failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            strTemp = SATSws.GetSctyInfo2()
            strTemp = strTemp.Replace("~:~", ChrW(4))
            strArray = strTemp.Split(ChrW(4))
            ' Each security takes 9 consecutive fields, the first being its code; 18 fields give
            ' two passes, at i = 0 and i = 9. The code goes into tradableStock, and into
            ' defineListGrey when periodType is 1, and all nine fields are stored under that code
            ' in cDCr for SEHKFeed.
            For i = 0 To strArray.Length - 1 Step 9
                tradableStock.Add(strArray(i))
                If periodType = 1 Then
                    defineListGrey.Add(strArray(i), 0, 0)
                End If
                cDCr.putRecord(0, SEHKFeed, strArray(i), "1", strArray(i))
                cDCr.putRecord(0, SEHKFeed, strArray(i), "320", strArray(i + 1))
                cDCr.putRecord(0, SEHKFeed, strArray(i), "15", strArray(i + 2)) ' Short Name
                cDCr.putRecord(0, SEHKFeed, strArray(i), "321", strArray(i + 3))
                cDCr.putRecord(0, SEHKFeed, strArray(i), "322", strArray(i + 4))
                cDCr.putRecord(0, SEHKFeed, strArray(i), "323", strArray(i + 5))
                cDCr.putRecord(0, SEHKFeed, strArray(i), "324", strArray(i + 6))
                cDCr.putRecord(0, SEHKFeed, strArray(i), "325", strArray(i + 7)) ' Small / Big Qty
                cDCr.putRecord(0, SEHKFeed, strArray(i), "326", strArray(i + 8)) ' SB Scty Code
            Next
        Catch ex As Exception
            writeError("GetSctyInfo failed : [" & strTemp & "]", False)
        End Try

        Try
            strTemp = SATSws.GetChineseName()
            strTemp = strTemp.Replace("~:~", ChrW(4))
            ' A fresh list replaces any earlier one. The reply is read as code and name pairs, so
            ' index i is the key and i + 1 its name.
            ChineseStockList = New clsSctyList
            strArray = strTemp.Split(ChrW(4))
            For i = 0 To strArray.Length - 1 Step 2
                ChineseStockList.Add(strArray(i), strArray(i + 1))
            Next
        Catch ex As Exception
            writeError("GetChineseName failed : [" & strTemp & "]", False)
        End Try

        Try
            strTemp = SATSws.GetStockName()
            strTemp = strTemp.Replace("~:~", ChrW(4))
            ' Same pairing as the Chinese names, filling EnglishStockList.
            EnglishStockList = New clsSctyList
            strArray = strTemp.Split(ChrW(4))
            For i = 0 To strArray.Length - 1 Step 2
                EnglishStockList.Add(strArray(i), strArray(i + 1))
            Next
        Catch ex As Exception
            writeError("GetStockName failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            ' Futures months are only fetched when periodType is not 1, as are IPOs, brokers and
            ' warrant issuers below.
            If periodType <> 1 Then
                strTemp = SATSws.GetFuturesContract()
                futuresMonth.AddRange(Split(strTemp, "~:~"))
            End If
        Catch ex As Exception
            writeError("GetfuturesMonth failed : [" & strTemp & "]", False)
        End Try

        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            strTemp = SATSws.GetPermission(userID)
            ' The reply holds five flags, three limits, then two more flags, and each "T" flag
            ' appends one letter to permission. For example
            ' "T~:~F~:~T~:~F~:~F~:~5~:~10~:~100~:~T~:~K" with periodType 0 gives "IMSK". It also
            ' sets maxCancelNum, maxOrderLot and singleTradeLimit from 5, 10 and 100.
            strTemp1 = Split(strTemp, "~:~", , CompareMethod.Binary)
            If strTemp1(0).Equals("T") Then permission &= "I"
            If strTemp1(1).Equals("T") Then permission &= "P"
            If strTemp1(2).Equals("T") Then permission &= "M"
            If strTemp1(3).Equals("T") Then permission &= "L"
            If strTemp1(4).Equals("T") Then permission &= "D"

            maxCancelNum = strTemp1(5)
            maxOrderLot = strTemp1(6)
            singleTradeLimit = strTemp1(7)

            If strTemp1(8).Equals("T") Then permission &= "S"
            ' The tenth field is read only when periodType is 0: "T" adds N and "K" adds K.
            If periodType = 0 Then
                If strTemp1(9).Equals("T") Then
                    permission &= "N"
                ElseIf strTemp1(9).Equals("K") Then
                    permission &= "K"
                End If
            End If
            ' With periodType 1 the letters I, P, M, N and S are stripped, so only L and D can
            ' remain.
            If periodType = 1 Then
                permission = permission.Replace("I", "")
                permission = permission.Replace("P", "")
                permission = permission.Replace("M", "")
                permission = permission.Replace("N", "")
                permission = permission.Replace("S", "")
            End If

        Catch ex As Exception
            writeError("GetPermission failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            If periodType <> 1 Then
                strTemp = SATSws.GetIPOInfo()
                cIPO = New clsIPO
                Dim strArray2(), strArray3() As String
                Dim k As Integer
                Dim obj As clsIPOEntry
                Dim obj2 As clsIPOQty
                strTemp = strTemp.Replace("~:~", ChrW(4))
                strArray2 = strTemp.Split(ChrW(4))
                ' Each IPO takes 13 fields, and a reply shorter than 13 leaves cIPO empty. Every
                ' block is copied into a 13-element array (ReDim 12) for clsIPOEntry.
                If strArray2.Length >= 13 Then
                    For i = 0 To strArray2.Length - 1 Step 13
                        ReDim strArray3(12)
                        Array.Copy(strArray2, i, strArray3, 0, 13)
                        obj = New clsIPOEntry(strArray3)
                        ' Entries whose status is "S" are added without querying quantities.
                        ' Others get a GetIPOQty call whose own Try keeps a bad reply from
                        ' dropping the entry.
                        If Not obj.status = "S" Then
                            Try
                                strQty = SATSws.GetIPOQty(obj.sctycode)
                                strQty = strQty.Replace("~:~", ChrW(4))
                                strArray3 = strQty.Split(ChrW(4))
                                If strArray3.Length >= 3 Then
                                    ' Quantities come in triples of qty, interest90 and
                                    ' interest95; 6 fields give two clsIPOQty items.
                                    For k = 0 To strArray3.Length - 1 Step 3
                                        obj2 = New clsIPOQty()
                                        obj2.qty = strArray3(k)
                                        obj2.interest90 = strArray3(k + 1)
                                        obj2.interest95 = strArray3(k + 2)
                                        obj.availableQtyInterest.Add(obj2)
                                    Next
                                End If
                            Catch ex As Exception
                                writeError("GetIPOQTy failed : [" & strQty & "]", False)
                            End Try
                        End If
                        cIPO.Add(obj)
                    Next
                End If
            End If
        Catch ex As Exception
            writeError("GetIPOInfo failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            'getting hsi hhi closing
            strTemp = SATSws.GetIndexClosing()
            strTemp = strTemp.Replace("~:~", ChrW(4))
            strArray = strTemp.Split(ChrW(4))
            ' The first value is stored as field 3 of HSI_INDEX and the second as field 3 of
            ' HHI_INDEX on HKFEFeed.
            cDCr.putRecord(0, "HKFEFeed", "HSI_INDEX", CShort(3), strArray(0))
            cDCr.putRecord(0, "HKFEFeed", "HHI_INDEX", CShort(3), strArray(1))
        Catch ex As Exception
            writeError("GetIndexClosing failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            If periodType <> 1 Then
                strTemp = SATSws.GetBrokerName
                cBkr = New clsBrokers(Split(strTemp, "~:~", , CompareMethod.Binary))
            End If
        Catch ex As Exception
            writeError("GetBrokerName failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            If periodType <> 1 Then

                strTemp = SATSws.GetWarrantIssuer
                ' An empty reply is skipped, so nothing is added to warrantIssuer.
                If strTemp <> "" Then
                    warrantIssuer.AddRange(Split(strTemp, "~:~"))
                End If

            End If
        Catch ex As Exception
            writeError("GetWarrantIssuer failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Try
            If periodType <> 1 Then
                ' STKADV picks the feed name later passed to GetWDSIP. It is "STKADV25" for broker
                ' "6825", "STKADV" for other brokers, and "PADV" when periodType is 1.
                If brokerID = "6825" Then
                    STKADV = "STKADV25"
                Else
                    STKADV = "STKADV"
                End If
            Else
                STKADV = "PADV"
            End If
            ' In test mode fixed addresses are used; otherwise each feed's address is requested
            ' from GetWDSIP for userLocation.
            If isTesting Then
                STKADVIP = "http://203.0.113.11:80"
                MAIADVIP = "http://203.0.113.11:80"
                SEHKFeedIP = "http://203.0.113.87:80"
                HKFEFeedIP = "http://203.0.113.14:80"
            Else
                SEHKFeedIP = SATSws.GetWDSIP(SEHKFeed, userLocation)
                HKFEFeedIP = SATSws.GetWDSIP("HKFEFeed", userLocation)
                STKADVIP = SATSws.GetWDSIP(STKADV, userLocation)
                MAIADVIP = SATSws.GetWDSIP(MAIADV, userLocation)
            End If
        Catch ex As Exception
            writeError("GetWDSIP failed : [" & strTemp & "]", False)
        End Try
        Invoke(New MethodInvoker(AddressOf pbTask.PerformStep))

        Dim fDele As _ShowMainForm
        fDele = New _ShowMainForm(AddressOf ShowMainForm)
        ' Control.BeginInvoke queues ShowMainForm on the UI thread, and EndInvoke blocks this
        ' worker until it has run.
        EndInvoke(BeginInvoke(fDele))
    End Sub

    Private Delegate Sub _ShowMainForm()
    ''' <summary>
    ''' Does nothing unless pbTask has reached its Maximum, so the switch to the main window depends
    ''' on the steps having filled the bar.
    ''' </summary>
    Private Sub ShowMainForm()
        'This function shows the main form  if pbTask is already in maximum value.
        If pbTask.Value >= pbTask.Maximum Then
            Me.Hide()
            'check is inital loading have been completed, then show the windows form required

            'Show Main Form
            If periodType = 1 OrElse displayType = 0 Then
                fDefine.Owner = fFull
                fOrdCancel.Owner = fFull
                fOrdConfirm.Owner = fFull
                fOrderPriceConfirm.Owner = fFull
                fAccounts.Owner = fFull
                fOrdResubmit.Owner = fFull
                fSBLReturn.Owner = fFull
                fOrdDetails.Owner = fFull
                fSOrdAmend.Owner = fFull
                fIPO.Owner = fFull
                fGreyTran.Owner = fFull
                fIPOChange.Owner = fFull
                fIPOTerm.Owner = fFull
                fIPOResubmit.Owner = fFull
                fMoney.Owner = fFull
                fSctySearch.Owner = fFull
                fFull.Show()
            Else
                fOrdCancel.Owner = fSimple
                fSimpleFutures.Owner = fSimple
                fAccounts.Owner = fSimple
                fOrdResubmit.Owner = fSimple
                fSBLReturn.Owner = fSimple
                fOrdDetails.Owner = fSimple
                fSOrdAmend.Owner = fSimple
                fIPO.Owner = fSimple
                fGreyTran.Owner = fSimple
                fIPOChange.Owner = fSimple
                fIPOTerm.Owner = fSimple
                fIPOResubmit.Owner = fSimple
                fMoney.Owner = fSimple
                fSimple.Show()
            End If
        End If
    End Sub

    Private Sub frmInitiallize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load data from WebService
        Dim fDele As _getFromWS
        ' For example, with a Step of 10 the maximum is 10 * 7 = 70.
        pbTask.Maximum = pbTask.Step * NUM_OF_TASK
        fDele = New _getFromWS(AddressOf getFromWS)
        ' Delegate BeginInvoke runs getFromWS on a thread-pool thread, so the form can paint while
        ' the web calls block.
        fDele.BeginInvoke(Nothing, Nothing)
        CenterScreen(Left, Top, Width, Height)
        Opacity = 1.0
        Dim increasingOpacity As New _increasingOpacity(AddressOf Me.increasingOpacity)
        increasingOpacity.BeginInvoke(Nothing, Nothing)

    End Sub

End Class
