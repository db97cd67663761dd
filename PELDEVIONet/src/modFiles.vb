' Loads the program's settings and saved data from text files in a CONFIG folder beside the
' executable into shared module-level state, and writes the same files back from that state.
' SETTING.CFG holds key=value lines; the other files hold one record per line, with fields joined
' by "~:~". getConfig reads the files one after another. A file that fails to parse is truncated,
' its state reset and the user told, while a missing file ends the whole load with False. The
' remaining routines append to per-weekday debug and error logs whose first line carries a date,
' so the Reset routines can restart a file when its weekday comes round again.
Imports System.IO

Module modFiles
    ''' <summary>
    ''' Reads SETTING, DEFINE, STORED, STOREDM, OALERT, SLIMIT, ACCOUNT, LAYOUT, C1FGLAYOUT and
    ''' POSITIONS in that order. Returns False only when an error escapes the inner Try blocks, such
    ''' as a missing file, and then every later file is left unread. A file that is reset inside its
    ''' own section still leads to True.
    ''' </summary>
    Public Function getConfig() As Boolean
        Try
            Dim strInput As FileStream
            Dim sr As StreamReader
            Dim s As String
            Dim config() As String
            Dim c1fglayout() As String

            ' Only the folder is created here; FileMode.Open below still throws for any file that
            ' does not exist yet.
            If Not Directory.Exists(Application.StartupPath & "\CONFIG") Then Directory.CreateDirectory(Application.StartupPath & "\CONFIG")

            ' A missing SETTING.CFG throws here, before the defaults below are assigned, so the
            ' outer Catch returns False with no setting touched.
            strInput = New FileStream(Application.StartupPath & "\CONFIG\SETTING.CFG", FileMode.Open)
            sr = New StreamReader(strInput)

            ' Defaults are assigned before the file is read, so any key absent from the file keeps
            ' these values. brokerID and displayType get no default here and keep whatever they
            ' already held.
            quickQty = Split("1,2,3,4,*2K,+1,+10,-1,-10,$40K", ",")
            cyrirelBrokers = Split("6825,6835,6839,,,,,,,", ",")
            checkTradeLimit = True
            TradeLimit = 500000
            checkSpreadLimit = True
            SpreadLimit = 15
            orderReconfirm = True
            keepAccount = True
            popDone = True
            playSound = True
            popReject = True
            popMessage = False
            includeDone = False
            includeOutstanding = True
            enableKM = True
            enableDefaultOrderLot = True
            defaultOrderLot = 1
            langCode = 1
            orderReconfirmMaxLot = True

            Try
                s = sr.ReadLine
                Do Until IsNothing(s)
                    ' Only the text between the first and second "=" is used as the value. A line
                    ' with no "=" gives a one-element array, which throws at config(1) only if its
                    ' key matches.
                    config = Split(s, "=")
                    ' Key matching is case-sensitive, and lines whose key matches nothing,
                    ' including blank lines, are skipped without error.
                    If config(0).Equals("quickQty") Then
                        quickQty = Split(config(1), "~:~")
                    ElseIf config(0).Equals("cyrirelBrokers") Then
                        cyrirelBrokers = Split(config(1), "~:~")
                    ElseIf config(0).Equals("checkTradeLimit") Then
                        ' CBool reads back the "True"/"False" text that setConfig writes; any
                        ' other text throws and sends control to the Catch below.
                        checkTradeLimit = CBool(config(1))
                    ElseIf config(0).Equals("TradeLimit") Then
                        ' CLng and the CInt calls below throw on non-numeric or out-of-range text,
                        ' which also ends the read through the Catch.
                        TradeLimit = CLng(config(1))
                    ElseIf config(0).Equals("checkSpreadLimit") Then
                        checkSpreadLimit = CBool(config(1))
                    ElseIf config(0).Equals("SpreadLimit") Then
                        SpreadLimit = CInt(config(1))
                    ElseIf config(0).Equals("orderReconfirm") Then
                        orderReconfirm = CBool(config(1))
                    ElseIf config(0).Equals("keepAccount") Then
                        keepAccount = CBool(config(1))
                    ElseIf config(0).Equals("popDone") Then
                        popDone = CBool(config(1))
                    ElseIf config(0).Equals("playSound") Then
                        playSound = CBool(config(1))
                    ElseIf config(0).Equals("popReject") Then
                        popReject = CBool(config(1))
                    ElseIf config(0).Equals("popMessage") Then
                        popMessage = CBool(config(1))
                    ElseIf config(0).Equals("includeDone") Then
                        includeDone = CBool(config(1))
                    ElseIf config(0).Equals("includeOutstanding") Then
                        includeOutstanding = CBool(config(1))
                    ElseIf config(0).Equals("enableKM") Then
                        enableKM = CBool(config(1))
                    ElseIf config(0).Equals("enableDefaultOrderQty") Then
                        ' The file key is enableDefaultOrderQty while the variable is
                        ' enableDefaultOrderLot; setConfig writes the same key, so both sides must
                        ' change together.
                        enableDefaultOrderLot = CBool(config(1))
                    ElseIf config(0).Equals("defaultOrderQty") Then
                        defaultOrderLot = CInt(config(1))
                    ElseIf config(0).Equals("langCode") Then
                        langCode = CInt(config(1))
                    ElseIf config(0).Equals("BrokerID") Then
                        brokerID = config(1)
                    ElseIf config(0).Equals("displayType") Then
                        displayType = CInt(config(1))
                    ElseIf config(0).Equals("orderReconfirmMaxLot") Then
                        orderReconfirmMaxLot = CBool(config(1))
                    End If
                    s = sr.ReadLine
                Loop
                sr.Close()
            Catch ex As Exception
                ' Settings parsed before the failing line keep their file values, and those after
                ' it keep the defaults set above.
                sr.Close()
                ' FileMode.Create truncates the file to zero length, so the next load reads it as
                ' empty and uses only the defaults.
                strInput = New FileStream(Application.StartupPath & "\CONFIG\SETTING.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "Setting file is colapsed. Default setting will be used.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\DEFINE.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            Try
                Do Until IsNothing(s)
                    ' Each key's value is split on "~:~" and the pieces go straight to the
                    ' clsUserDefine constructor.
                    config = Split(s, "=")
                    If config(0) = "defineList1" Then
                        defineList1 = New clsUserDefine(Split(config(1), "~:~"))
                    ElseIf config(0) = "defineList2" Then
                        defineList2 = New clsUserDefine(Split(config(1), "~:~"))
                    ElseIf config(0) = "defineList3" Then
                        defineList3 = New clsUserDefine(Split(config(1), "~:~"))
                    End If
                    s = sr.ReadLine
                Loop
                ' Lists with no line in the file are created empty, so callers can use all four
                ' without a null check.
                If IsNothing(defineList1) Then defineList1 = New clsUserDefine
                If IsNothing(defineList2) Then defineList2 = New clsUserDefine
                If IsNothing(defineList3) Then defineList3 = New clsUserDefine
                ' defineListGrey has no key in DEFINE.CFG; it is only created here when it is
                ' still Nothing.
                If IsNothing(defineListGrey) Then defineListGrey = New clsUserDefine
                sr.Close()
            Catch ex As Exception
                ' All four lists are replaced, so lists already parsed from earlier lines of the
                ' file are discarded too.
                defineList1 = New clsUserDefine
                defineList2 = New clsUserDefine
                defineList3 = New clsUserDefine
                defineListGrey = New clsUserDefine
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\DEFINE.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "DefineList file colapsed. Default setting will be used.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\STORED.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            ' Cleared before reading, so only the file's lines remain after a successful load.
            cSOrd.Clear()
            Try
                Do Until IsNothing(s)
                    ' Each whole line is passed to Add unparsed; any exception Add raises lands in
                    ' the Catch below.
                    cSOrd.Add(s)
                    s = sr.ReadLine
                Loop
                sr.Close()
            Catch ex As Exception
                ' A new empty collection replaces the one partly filled by the loop.
                cSOrd = New clsStoredOrders
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\STORED.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "StoredOrder file is colasped. All stored order are cleared.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\STOREDM.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            cSMoney.Clear()
            Try
                Do Until IsNothing(s)
                    cSMoney.Add(s)
                    s = sr.ReadLine
                Loop
                sr.Close()
            Catch ex As Exception
                cSMoney = New clsStoredMoney
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\STOREDM.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "StoredMoneyOrder file is colasped. All stored order are cleared.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\OALERT.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            ' setConfig writes only alerts whose active flag is set, so only those come back here.
            cOAlert.Clear()
            Try
                Do Until IsNothing(s)
                    cOAlert.Add(s)
                    s = sr.ReadLine
                Loop
                sr.Close()
            Catch ex As Exception
                cOAlert = New clsOrderAlert
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\OALERT.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "OrderAlert file is colasped. All order alert rules are cleared.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\SLIMIT.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            cSLimit.Clear()
            Try
                Do Until IsNothing(s)
                    cSLimit.Add(s)
                    s = sr.ReadLine
                Loop
                sr.Close()
            Catch ex As Exception
                cSLimit = New clsStopLimit
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\SLIMIT.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "StopLimit file is colasped. All stop limit rules are cleared.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            Dim objAliasEntry As clsAliasEntry
            ' A fresh collection is made before reading, so no entry from an earlier load
            ' survives.
            cAlias = New clsAlias
            Try
                ' ACCOUNT.CFG is truncated below if it fails to parse, so its last contents are
                ' copied to ACCOUNT2.CFG first. An empty file, as a failed parse leaves it, is not
                ' copied, so the backup keeps the contents. A failed copy, such as on a first run
                ' with no file, is ignored.
                If New FileInfo(Application.StartupPath & "\CONFIG\ACCOUNT.CFG").Length > 0 Then File.Copy(Application.StartupPath & "\CONFIG\ACCOUNT.CFG", Application.StartupPath & "\CONFIG\ACCOUNT2.CFG", True)
            Catch ex As Exception
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\ACCOUNT.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            Try
                Do Until IsNothing(s)
                    ' The line's "~:~" fields go to the clsAliasEntry constructor, and any
                    ' exception there triggers the reset below.
                    objAliasEntry = New clsAliasEntry(Split(s, "~:~"))
                    ' Each entry is stored under its own _Alias value through the collection's
                    ' indexer.
                    cAlias.Item(objAliasEntry._Alias) = objAliasEntry
                    s = sr.ReadLine
                Loop
                sr.Close()
            Catch ex As Exception
                cAlias = New clsAlias
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\ACCOUNT.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "StoredOrder file is colasped. All stored order are cleared.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\LAYOUT.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            Try
                ' Reading stops at the first blank line as well as at end of file, so anything
                ' after a blank line is ignored.
                Do Until IsNothing(s) OrElse s = ""
                    ' Each line is appended with a leading separator onto whatever
                    ' LayoutInformation already holds.
                    LayoutInformation &= "~:~" & s
                    s = sr.ReadLine
                Loop
                ' Drops the one leading separator. For lines "a~:~b" and "c", the string builds to
                ' "~:~a~:~b~:~c" and becomes "a~:~b~:~c".
                If LayoutInformation.Length > "~:~".Length Then LayoutInformation = LayoutInformation.Substring("~:~".Length)
                sr.Close()
                If LayoutInformation <> "" Then
                    ' For example, 12 fields pass the check below, while 13 fields reset both the
                    ' layout and the file.
                    Dim cfgLayout() As String = Split(LayoutInformation, "~:~")
                    ' Layout data must come in groups of 6 fields. Any other count resets the file
                    ' and the layout to empty.
                    If cfgLayout.Length Mod 6 <> 0 Then
                        LayoutInformation = ""
                        sr.Close()
                        strInput = New FileStream(Application.StartupPath & "\CONFIG\LAYOUT.CFG", FileMode.Create)
                        strInput.Close()
                        Msgbox(Nothing, "Layout file is colasped. Layout is reset.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    End If
                End If
            Catch ex As Exception
                ' Only the file is truncated here; LayoutInformation keeps whatever it held when
                ' the exception was raised.
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\LAYOUT.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "Layout file is colasped. Layout is reset.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\C1FGLAYOUT.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            Try
                Do Until IsNothing(s)
                    ' Field 0 names a form, field 1 a control on it, field 2 a grid, and fields 3
                    ' onward hold column widths. VB names are case-insensitive, so this local
                    ' array hides the shared c1fgLayout dictionary that setConfig writes.
                    c1fglayout = Split(s, "~:~")
                    ' Reset on every line, so a line naming no known grid leaves it Nothing and is
                    ' skipped below.
                    Dim c1fg As C1.Win.C1FlexGrid.C1FlexGrid = Nothing
                    If c1fglayout(0) = "fAccounts" Then
                        ' For these standalone forms, field 1 is not checked; only the form and
                        ' grid names select the target.
                        If c1fglayout(2) = "c1fgMain" Then c1fg = fAccounts.c1fgMain
                    ElseIf c1fglayout(0) = "fIPO" Then
                        If c1fglayout(2) = "c1fgIPO" Then c1fg = fIPO.c1fgIPO
                    ElseIf c1fglayout(0) = "fMoney" Then
                        If c1fglayout(2) = "c1fgStoredMoney" Then c1fg = fMoney.c1fgStoredMoney
                    ElseIf c1fglayout(0) = "fOrdDetails" Then
                        If c1fglayout(2) = "c1fgMain" Then c1fg = fOrdDetails.c1fgMain
                    ElseIf c1fglayout(0) = "fDefine" Then
                        If c1fglayout(2) = "c1fgList" Then c1fg = fDefine.c1fgList
                    ElseIf c1fglayout(0) = "fFull" Then
                        ' For fFull and the simple forms, field 1 must name the user control that
                        ' holds the grid.
                        If c1fglayout(1) = "CtlPortfolio1" Then
                            If c1fglayout(2) = "c1fgMain" Then c1fg = fFull.CtlPortfolio1.c1fgMain
                        ElseIf c1fglayout(1) = "CtlPositions1" Then
                            If c1fglayout(2) = "c1fgPositions" Then c1fg = fFull.CtlPositions1.c1fgPositions
                        ElseIf c1fglayout(1) = "CtlSetting1" Then
                            If c1fglayout(2) = "c1fgAcctList" Then c1fg = fFull.CtlSetting1.c1fgAcctList
                        ElseIf c1fglayout(1) = "CtlStoredOrder1" Then
                            If c1fglayout(2) = "c1fgMain" Then c1fg = fFull.CtlStoredOrder1.c1fgMain
                        ElseIf c1fglayout(1) = "CtlTrading1" Then
                            If c1fglayout(2) = "c1fgCashComplete" Then
                                c1fg = fFull.CtlTrading1.c1fgCashComplete
                            ElseIf c1fglayout(2) = "c1fgCashTrading" Then
                                c1fg = fFull.CtlTrading1.c1fgCashTrading
                            ElseIf c1fglayout(2) = "c1fgIPOComplete" Then
                                c1fg = fFull.CtlTrading1.c1fgIPOComplete
                            ElseIf c1fglayout(2) = "c1fgIPOOutstanding" Then
                                c1fg = fFull.CtlTrading1.c1fgIPOOutstanding
                            ElseIf c1fglayout(2) = "c1fgLStkComplete" Then
                                c1fg = fFull.CtlTrading1.c1fgLStkComplete
                            ElseIf c1fglayout(2) = "c1fgLStkOutstanding" Then
                                c1fg = fFull.CtlTrading1.c1fgLStkOutstanding
                            ElseIf c1fglayout(2) = "c1fgLStkPending" Then
                                c1fg = fFull.CtlTrading1.c1fgLStkPending
                            ElseIf c1fglayout(2) = "c1fgPlcComplete" Then
                                c1fg = fFull.CtlTrading1.c1fgPlcComplete
                            ElseIf c1fglayout(2) = "c1fgPlcTrading" Then
                                c1fg = fFull.CtlTrading1.c1fgPlcTrading
                            ElseIf c1fglayout(2) = "c1fgSBLOutstanding" Then
                                c1fg = fFull.CtlTrading1.c1fgSBLOutstanding
                            ElseIf c1fglayout(2) = "c1fgSBLPosition" Then
                                c1fg = fFull.CtlTrading1.c1fgSBLPosition
                            ElseIf c1fglayout(2) = "c1fgSBLReturn" Then
                                c1fg = fFull.CtlTrading1.c1fgSBLReturn
                            ElseIf c1fglayout(2) = "c1fgSBLComplete" Then
                                c1fg = fFull.CtlTrading1.c1fgSBLComplete
                            End If
                        ElseIf c1fglayout(1) = "CtlWarrant1" Then
                            If c1fglayout(2) = "c1fgUnderlying" Then
                                c1fg = fFull.CtlWarrant1.c1fgUnderlying
                            ElseIf c1fglayout(2) = "c1fgWarrant" Then
                                c1fg = fFull.CtlWarrant1.c1fgWarrant
                            End If
                        ElseIf c1fglayout(1) = "CtlOrderAlert1" Then
                            If c1fglayout(2) = "c1fgMain" Then c1fg = fFull.CtlOrderAlert1.c1fgMain
                        End If
                    ElseIf c1fglayout(0) = "fSimpleOrderBook" Then
                        If c1fglayout(1) = "CtlTrading1" Then
                            If c1fglayout(2) = "c1fgCashComplete" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgCashComplete
                            ElseIf c1fglayout(2) = "c1fgCashTrading" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgCashTrading
                            ElseIf c1fglayout(2) = "c1fgIPOComplete" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgIPOComplete
                            ElseIf c1fglayout(2) = "c1fgIPOOutstanding" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgIPOOutstanding
                            ElseIf c1fglayout(2) = "c1fgLStkComplete" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgLStkComplete
                            ElseIf c1fglayout(2) = "c1fgLStkOutstanding" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgLStkOutstanding
                            ElseIf c1fglayout(2) = "c1fgLStkPending" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgLStkPending
                            ElseIf c1fglayout(2) = "c1fgPlcComplete" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgPlcComplete
                            ElseIf c1fglayout(2) = "c1fgPlcTrading" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgPlcTrading
                            ElseIf c1fglayout(2) = "c1fgSBLOutstanding" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgSBLOutstanding
                            ElseIf c1fglayout(2) = "c1fgSBLPosition" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgSBLPosition
                            ElseIf c1fglayout(2) = "c1fgSBLReturn" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgSBLReturn
                            ElseIf c1fglayout(2) = "c1fgSBLComplete" Then
                                c1fg = fSimpleOrderBook.CtlTrading1.c1fgSBLComplete
                            End If
                        End If
                    ElseIf c1fglayout(0) = "fSimplePositions" Then
                        If c1fglayout(1) = "CtlPositionsS1" Then
                            If c1fglayout(2) = "c1fgPositions" Then c1fg = fSimplePositions.CtlPositionsS1.c1fgPositions
                        End If
                    ElseIf c1fglayout(0) = "fSimpleSetting" Then
                        If c1fglayout(1) = "CtlSetting1" Then
                            If c1fglayout(2) = "c1fgAcctList" Then c1fg = fSimpleSetting.CtlSetting1.c1fgAcctList
                        End If
                    ElseIf c1fglayout(0) = "fSimpleStore" Then
                        If c1fglayout(1) = "CtlStoredOrder1" Then
                            If c1fglayout(2) = "c1fgMain" Then c1fg = fSimpleStore.CtlStoredOrder1.c1fgMain
                        End If
                    End If

                    ' Lines that matched no grid are skipped without error.
                    If Not IsNothing(c1fg) Then
                        ' Column i takes field i+3. A 4-column grid with the line
                        ' "fIPO~:~x~:~c1fgIPO~:~80~:~120" sets columns 0 and 1 to 80 and 120 and
                        ' leaves columns 2 and 3 unchanged.
                        For i As Integer = 0 To c1fg.Cols.Count - 1
                            Try
                                ' A missing or non-numeric field throws here and is swallowed, so
                                ' only that column keeps its current width.
                                c1fg.Cols(i).Width = CInt(c1fglayout(i + 3))
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                    s = sr.ReadLine
                Loop
                sr.Close()
            Catch ex As Exception
                ' Reached when, for example, a line's form name matches but it has fewer than
                ' three fields, so c1fglayout(2) is out of range.
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\C1FGLAYOUT.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "Layout file is colasped. Layout is reset.", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Try

            strInput = New FileStream(Application.StartupPath & "\CONFIG\POSITIONS.CFG", FileMode.Open)
            sr = New StreamReader(strInput)
            s = sr.ReadLine
            Try
                ' The first line of the file is the date setConfig wrote, in MMddyyyy form.
                Dim flagPositionUpdate As Boolean = False
                If Not IsNothing(s) Then
                    ' True only when the file was saved today. For a file saved on an earlier day,
                    ' every entry's fourth field is forced to False below, whatever the file says.
                    flagPositionUpdate = s = Now.ToString("MMddyyyy")
                    s = sr.ReadLine
                    ' cPData is replaced only when the file has a date line, so an empty file
                    ' leaves the existing table as it was.
                    cPData = New Hashtable
                    Do Until IsNothing(s)
                        Dim positionData() As String = Split(s, "~:~")
                        ' Entries are grouped by their first field, and a group is created the
                        ' first time its key appears.
                        If IsNothing(cPData(positionData(0))) Then cPData(positionData(0)) = New clsPositionData
                        ' A line with four fields gets an empty fifth argument. A line with fewer
                        ' than four fields throws at positionData(3) and resets the file.
                        If positionData.Length < 5 Then
                            cPData(positionData(0)).Add(New clsPositionDataEntry(positionData(0), positionData(1), positionData(2), flagPositionUpdate AndAlso CBool(positionData(3)), ""))
                        Else
                            ' CBool is evaluated only when flagPositionUpdate is True, because
                            ' AndAlso short-circuits.
                            cPData(positionData(0)).Add(New clsPositionDataEntry(positionData(0), positionData(1), positionData(2), flagPositionUpdate AndAlso CBool(positionData(3)), positionData(4)))
                        End If
                        s = sr.ReadLine
                    Loop
                End If
                sr.Close()
            Catch ex As Exception
                ' All position data is dropped, including groups already read from earlier lines.
                cPData = New Hashtable
                sr.Close()
                strInput = New FileStream(Application.StartupPath & "\CONFIG\POSITIONS.CFG", FileMode.Create)
                strInput.Close()
                Msgbox(Nothing, "Positions Data file is colasped. All positions price are cleared.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
        Catch ex As Exception
            ' Reached mainly when FileMode.Open fails for a missing or locked file; state loaded
            ' by earlier sections is kept.
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes every file that getConfig reads, from the current shared state. There is no Try, so
    ''' an exception stops the save and leaves the remaining files as they were on disk.
    ''' </summary>
    Public Sub setConfig()
        If Not Directory.Exists(Application.StartupPath & "\CONFIG") Then Directory.CreateDirectory(Application.StartupPath & "\CONFIG")
        ' FileMode.Create truncates an existing file, so the file is fully rewritten on each save.
        Dim strOutput As New FileStream(Application.StartupPath & "\CONFIG\SETTING.CFG", FileMode.Create)
        Dim sw As New StreamWriter(strOutput)

        sw.Write("quickQty=")
        Dim tempstring As String = ""
        ' Joins the array with a separator prefix, then strips the first one: {"1","2"} gives
        ' "~:~1~:~2", which becomes "1~:~2", the form getConfig splits back.
        For i As Integer = 0 To quickQty.Length - 1
            tempstring &= "~:~" & quickQty(i)
        Next
        If tempstring.Length > "~:~".Length Then
            tempstring = tempstring.Substring("~:~".Length)
            sw.WriteLine(tempstring)
        End If

        sw.Write("cyrirelBrokers=")
        tempstring = ""
        For i As Integer = 0 To cyrirelBrokers.Length - 1
            tempstring &= "~:~" & cyrirelBrokers(i)
        Next
        If tempstring.Length > "~:~".Length Then
            tempstring = tempstring.Substring("~:~".Length)
            sw.WriteLine(tempstring)
        End If

        ' Concatenating a Boolean gives "True" or "False", which CBool in getConfig reads back.
        sw.WriteLine("checkTradeLimit=" & checkTradeLimit)
        sw.WriteLine("TradeLimit=" & TradeLimit)

        sw.WriteLine("checkSpreadLimit=" & checkSpreadLimit)
        sw.WriteLine("SpreadLimit=" & SpreadLimit)

        sw.WriteLine("keepAccount=" & keepAccount)
        sw.WriteLine("orderReconfirm=" & orderReconfirm)
        sw.WriteLine("popDone=" & popDone)
        sw.WriteLine("playSound=" & playSound)
        sw.WriteLine("popReject=" & popReject)
        sw.WriteLine("popMessage=" & popMessage)
        sw.WriteLine("includeDone=" & includeDone)
        sw.WriteLine("includeOutstanding=" & includeOutstanding)
        sw.WriteLine("enableKM=" & enableKM)
        sw.WriteLine("enableDefaultOrderQty=" & enableDefaultOrderLot)
        sw.WriteLine("defaultOrderQty=" & defaultOrderLot)
        sw.WriteLine("langCode=" & langCode)
        sw.WriteLine("BrokerID=" & brokerID)
        sw.WriteLine("displayType=" & displayType)
        sw.WriteLine("orderReconfirmMaxLot=" & orderReconfirmMaxLot)
        sw.Flush()
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\DEFINE.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        ' getConfig splits the text after "=" on "~:~" and passes the pieces to the clsUserDefine
        ' constructor, so ToString has to produce that form.
        sw.WriteLine("defineList1=" & defineList1.ToString)
        sw.WriteLine("defineList2=" & defineList2.ToString)
        sw.WriteLine("defineList3=" & defineList3.ToString)
        sw.Flush()
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\STORED.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        ' Only the stored objects are written; on load each line goes back through Add.
        Dim cSOrderEnum As IEnumerator = cSOrd.Values.GetEnumerator
        Dim tempSO As clsAStoredOrder
        Do Until Not cSOrderEnum.MoveNext
            tempSO = CType(cSOrderEnum.Current, clsAStoredOrder)
            sw.WriteLine(tempSO.ToString)
        Loop
        sw.Flush()
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\STOREDM.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        Dim cSMoneyEnum As IEnumerator = cSMoney.Values.GetEnumerator
        Dim tempSM As clsAStoredMoney
        Do Until Not cSMoneyEnum.MoveNext
            tempSM = CType(cSMoneyEnum.Current, clsAStoredMoney)
            sw.WriteLine(tempSM.ToString)
        Loop
        sw.Flush()
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\OALERT.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        Dim cOAlertEnum As IEnumerator = cOAlert.Values.GetEnumerator
        Dim tempOAlert As clsAnOrderAlert
        Do Until Not cOAlertEnum.MoveNext
            tempOAlert = CType(cOAlertEnum.Current, clsAnOrderAlert)
            ' Inactive alerts are not written, so they disappear at the next load.
            If (tempOAlert.active) Then sw.WriteLine(tempOAlert.ToString)
        Loop
        sw.Flush()
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\SLIMIT.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        Dim cSLimitEnum As IEnumerator = cSLimit.Values.GetEnumerator
        Dim tempSL As clsAStopLimit
        Do Until Not cSLimitEnum.MoveNext
            tempSL = CType(cSLimitEnum.Current, clsAStopLimit)
            sw.WriteLine(tempSL.ToString)
        Loop
        sw.Flush()
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\ACCOUNT.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        ' Each entry's ToString is one line; getConfig splits it on "~:~" to rebuild the entry.
        Dim cAliasEnum As IEnumerator = cAlias.Values.GetEnumerator
        Dim objAliasEntry As clsAliasEntry
        While (cAliasEnum.MoveNext())
            objAliasEntry = CType(cAliasEnum.Current, clsAliasEntry)
            sw.WriteLine(objAliasEntry.ToString)
        End While
        sw.Flush()
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\LAYOUT.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        ' The whole layout string is written as one line, and getConfig reads it back through its
        ' single-line path. An empty layout leaves an empty file.
        If LayoutInformation <> "" Then
            sw.WriteLine(LayoutInformation)
            sw.Flush()
        End If
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\C1FGLAYOUT.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        ' This is the shared c1fgLayout dictionary, not getConfig's local array. Each line is the
        ' key followed directly by its value, with nothing inserted between them. getConfig
        ' expects form, control and grid fields followed by widths, all joined by "~:~".
        Dim layoutEnum As IEnumerator = c1fgLayout.Keys.GetEnumerator
        Do Until Not layoutEnum.MoveNext
            sw.WriteLine(layoutEnum.Current & c1fgLayout(layoutEnum.Current))
        Loop
        sw.Flush()
        sw.Close()

        strOutput = New FileStream(Application.StartupPath & "\CONFIG\POSITIONS.CFG", FileMode.Create)
        sw = New StreamWriter(strOutput)
        ' The date header lets getConfig tell whether the saved flags are from today.
        sw.WriteLine(Now.ToString("MMddyyyy"))
        Dim posOne As Hashtable
        Dim posOneEnum As IEnumerator
        Dim posOneEnt As clsPositionDataEntry

        ' cPData maps a key to a group, and each group is read here as a Hashtable whose values
        ' are written one per line.
        Dim posTwoEnum As IEnumerator = cPData.Values.GetEnumerator
        Do Until Not posTwoEnum.MoveNext
            posOne = CType(posTwoEnum.Current, Hashtable)
            posOneEnum = posOne.Values.GetEnumerator
            Do Until Not posOneEnum.MoveNext
                posOneEnt = CType(posOneEnum.Current, clsPositionDataEntry)
                sw.WriteLine(posOneEnt.ToString)
            Loop
        Loop
        sw.Flush()
        sw.Close()

    End Sub

    ''' <summary>
    ''' Returns the grid's column widths joined by "~:~", such as "50~:~80" for two columns. Returns
    ''' an empty string for a grid with no columns, or when any exception is raised, such as for a
    ''' Nothing grid.
    ''' </summary>
    Public Function GetColumnWidthString(ByVal c1fg As C1.Win.C1FlexGrid.C1FlexGrid) As String
        Dim strReturn As String = ""
        Try
            For i As Integer = 0 To c1fg.Cols.Count - 1
                strReturn &= "~:~" & c1fg.Cols(i).Width
            Next
            ' Strips the leading separator added by the loop.
            If strReturn.Length > "~:~".Length Then strReturn = strReturn.Substring("~:~".Length)
        Catch ex As Exception

        End Try
        Return strReturn
    End Function

    ''' <summary>
    ''' Appends one line, with no timestamp added, to the debug log for the current weekday, and
    ''' only while doDebugLogging is set.
    ''' </summary>
    Public Sub writeDebug(ByVal debugMsg As String)
        ' Any failing statement is skipped and the next one runs, so a logging failure never
        ' reaches the caller.
        On Error Resume Next
        If (doDebugLogging = False) Then Exit Sub

        ' The file name depends only on the weekday, so at most seven debug files exist, each
        ' reused in the following week.
        Dim fsDebug As New FileStream(Application.StartupPath & "\Debug_" + WeekdayName(Weekday(Today, FirstDayOfWeek.Monday)) & ".log", FileMode.Append)
        Dim sw As New StreamWriter(fsDebug)
        sw.WriteLine(debugMsg)
        sw.Flush()
        sw.Close()
    End Sub

    ''' <summary>
    ''' Starts the current weekday's debug file afresh unless its first line already holds today's
    ''' date. The file saved on the same weekday of the previous week carries that earlier date, so
    ''' it is truncated.
    ''' </summary>
    Public Sub ResetDebugLog()
        Dim errLogFileLoc As String
        Dim sr As StreamReader
        Dim s As String

        Try
            If (doDebugLogging = False) Then Exit Sub
            errLogFileLoc = Application.StartupPath & "\Debug_" + WeekdayName(Weekday(Today, FirstDayOfWeek.Monday)) & ".log"
            ' A missing log file throws here and ends in the message box below, not in a new file.
            sr = New StreamReader(New FileStream(errLogFileLoc, FileMode.Open))
            s = sr.ReadLine

            sr.Close()
            ' The first line is compared as text with today's MMddyyyy date.
            If (s <> Now.ToString("MMddyyyy")) Then

                ' FileMode.Create empties the file, and the date written next becomes its new
                ' first line.
                Dim fsLogin As New FileStream(errLogFileLoc, FileMode.Create)
                Dim sw As New StreamWriter(fsLogin)
                sw.WriteLine(Now.ToString("MMddyyyy"))
                sw.Close()
            End If
        Catch ex As Exception
            Msgbox(Nothing, "Error on reset debug log file. Program resumed." & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Completes the asynchronous web-service call that writeError starts.
    ''' </summary>
    Public Sub writeErrorCallback(ByVal iResult As IAsyncResult)
        SATSws.EndWriteErrorLog(iResult)
    End Sub
    ''' <summary>
    ''' Prefixes the message with the current time and appends it to the current weekday's error
    ''' log. When logToDB is True, it also sends the message with userID to the web service without
    ''' waiting.
    ''' </summary>
    Public Sub writeError(ByVal errMsg As String, Optional ByVal logToDB As Boolean = False)
        ' Because of Resume Next, a failed file write does not stop the web-service call at the
        ' end.
        On Error Resume Next
        errMsg = Now.ToLongTimeString & " - " & errMsg
        Dim sw As New StreamWriter(New FileStream(Application.StartupPath & "\Error_" + WeekdayName(Weekday(Today, FirstDayOfWeek.Monday)) & ".log", FileMode.Append))
        sw.WriteLine(errMsg)
        sw.Flush()
        sw.Close()

        ' writeErrorCallback receives the result and calls EndWriteErrorLog.
        If (logToDB) Then SATSws.BeginWriteErrorLog(userID, errMsg, AddressOf writeErrorCallback, Nothing)
    End Sub

    ''' <summary>
    ''' Works like ResetDebugLog for the error log, but runs whether or not doDebugLogging is set.
    ''' </summary>
    Public Sub ResetErrorLog()
        Dim errLogFileLoc As String
        Dim sr As StreamReader
        Dim s As String

        Try
            errLogFileLoc = Application.StartupPath & "\Error_" + WeekdayName(Weekday(Today, FirstDayOfWeek.Monday)) & ".log"
            sr = New StreamReader(New FileStream(errLogFileLoc, FileMode.Open))
            s = sr.ReadLine

            sr.Close()
            If (s <> Now.ToString("MMddyyyy")) Then

                Dim fsLogin As New FileStream(errLogFileLoc, FileMode.Create)
                Dim sw As New StreamWriter(fsLogin)
                sw.WriteLine(Now.ToString("MMddyyyy"))
                sw.Close()
            End If
        Catch ex As Exception
            Msgbox(Nothing, "Error on reset error log file. Program resumed." & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Module
