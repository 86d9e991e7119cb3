' Imports an inventory adjustment document delivered as XML and posts it inside a SQL transaction
' that the caller opened. A stored procedure turns the XML into item rows and serial/lot rows.
' These are copied into an in-memory table that gives each line a bin, a unit cost and an amount,
' and the serial rows are grouped into one collection per line. After validation, the lines go
' through clInvEntry for stock movements and clGLEntry for journal entries. Then the adjustment
' header, detail, project, serial and tracking rows are written and lot balances are rechecked.
' Every command shares cn and trans, and the only failure signal is the returned message text.
#Region "Imports"
Imports System.Data.SqlClient
Imports NorreLio.Obberen.Common
Imports NorreLio.Obberen.Common.Settings.mEntEnums
Imports NorreLio.Obberen.Common.Settings.mEnums
#End Region

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu

#Region "Load Record"

#Region "Load Record - InvAdjustment Import"
    ''' <summary>
    ''' Returns an empty string when every step completes, otherwise one error message. It never
    ''' commits or rolls back trans itself, so the caller decides what happens to the writes made
    ''' before a failure. strFileName is stored on the header row only.
    ''' </summary>
    Private Function LoadRecordInvAdjustmentImport( _
                                                    ByVal xmlDataDoc As Xml.XmlDataDocument, _
                                                    ByVal cn As SqlClient.SqlConnection, _
                                                    ByVal trans As SqlClient.SqlTransaction _
                                                    , ByVal strFileName As String _
                                                    ) As String
        ' Each failure path appends to this and returns at once, so it holds at most one message
        ' when it comes back non-empty.
        Dim strBadMsg As String = String.Empty

        Try
            Dim RowId As Integer = 0
            ' A running counter that numbers serial entries across the whole document while they
            ' are collected. It is reset to 1 before the validation pass and again before each
            ' detail pass, where it counts every row, including rows with a blank part number.
            Dim LineNumber As Integer = 1
            Dim strRefNo As String = String.Empty
            Dim strAdjDocID As String = String.Empty
            Dim lngJournalNumber As Long = 0

            ' Yields the next integer document ID within the transaction. An empty table gives
            ' ISNULL(NULL, 0) + 1 = 1, and a current maximum of 41 gives 42.
            Dim cmd As SqlCommand = New SqlClient.SqlCommand("SELECT ISNULL(MAX(intAdjDocID), 0) + 1 FROM tblInvAdjDoc", cn, trans)
            ' lngNextDocNumber is not declared in this method, so the value outlives the call; it
            ' is written later as the header's integer ID.
            lngNextDocNumber = cmd.ExecuteScalar
            strAdjDocID = GetNextDocNumber("ADJUSTMENT", 0)
            ' Reads the reason code from the first StockMove node and later uses it as the GL
            ' comment and the header comment. If the node is missing, SelectSingleNode returns
            ' Nothing, and the resulting exception is caught by the outer handler and returned as
            ' the message.
            strRefNo = xmlDataDoc.SelectSingleNode("/StockMoves/StockMove/ReasonCode").InnerText

            Dim SerialNumbers As New clSerialNumbers
            Dim InvAdjDS As DataSet = New DataSet

            'Open Connection
            If cn.State <> ConnectionState.Open Then cn.Open()
            ' The stored procedure receives the whole XML document as one xml parameter and is
            ' given 240 seconds. Its first result table must hold the item rows and its second the
            ' serial/lot rows, because both are read by index below.
            Dim command As SqlCommand = New SqlCommand("ReadCS_XML", cn, trans)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.Add(New SqlParameter("@XMLFile", SqlDbType.Xml, 0, ParameterDirection.Input, True, 0, 0, Nothing, DataRowVersion.Current, New SqlTypes.SqlXml(New Xml.XmlTextReader(xmlDataDoc.InnerXml, Xml.XmlNodeType.Document, Nothing))))
            command.CommandTimeout = 240

            'Run Command
            Dim da As New SqlDataAdapter(command)
            ' Fill adds one DataTable per result set in the order the procedure returns them.
            da.Fill(InvAdjDS)

            ' In-memory grid that carries each line from parsing through posting. ReqQty is always
            ' 0 here, OldQty copies Qty, and UserData later holds the line's clSerialNumbers
            ' collection.
            Dim IADT As New DataTable("InvAdjustment")
            IADT.Columns.Add("RowId", GetType(Integer))
            IADT.Columns.Add("Number", GetType(String))
            IADT.Columns.Add("Desc", GetType(String))
            IADT.Columns.Add("ReqQty", GetType(Decimal))
            IADT.Columns.Add("Qty", GetType(Decimal))
            IADT.Columns.Add("Cost", GetType(Decimal))
            IADT.Columns.Add("Amount", GetType(Decimal))
            IADT.Columns.Add("SerialLot", GetType(String))
            IADT.Columns.Add("InventorySerialNumber", GetType(Boolean))
            IADT.Columns.Add("Project", GetType(String))
            IADT.Columns.Add("SerDimExist", GetType(Boolean))
            IADT.Columns.Add("OldQty", GetType(Decimal))
            IADT.Columns.Add("BinId", GetType(Long))
            IADT.Columns.Add("Bin", GetType(String))
            IADT.Columns.Add("UserData", GetType(Object))
            IADT.Columns.Add("Location", GetType(String))

            ' A missing first table skips both the item loop and the serial grouping, leaving IADT
            ' empty. The later passes then post nothing and return success.
            If Not IsNothing(InvAdjDS) _
            And InvAdjDS.Tables.Count > 0 Then
                If InvAdjDS.Tables(0).Rows.Count > 0 Then
                    ' Column positions of the first result table used here: 0 part number, 1
                    ' description, 2 location name, 3 quantity, 5 to 8 cost inputs, and 10 to 12
                    ' serial flags.
                    For Each row As DataRow In InvAdjDS.Tables(0).Rows
                        Dim LineCost As Decimal = 0
                        Dim BinCode As String = String.Empty
                        Dim BinID As Long = 0
                        Dim BinCodeCorrespondLoc As String = String.Empty
                        Dim BinIdCorrespondLoc As Long = 0

                        'Check Default Bin For Corresponding Location First
                        Dim subcmdDefaultBinCorrespondLoc As SqlCommand = New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.bitDefault = 1", cn, trans)
                        ' The bin search is keyed by part number and the row's own location
                        ' (column 2), whereas posting further down uses the company-wide location
                        ' instead.
                        subcmdDefaultBinCorrespondLoc.Parameters.AddWithValue("@SQstrPartNumber", CStr(row(0)))
                        subcmdDefaultBinCorrespondLoc.Parameters.AddWithValue("@SQstrLocName", CStr(row(2)))
                        Using subrdrDefaultBinCorrespondLoc As SqlDataReader = subcmdDefaultBinCorrespondLoc.ExecuteReader()
                            ' With several matching rows the loop keeps the last one read, and the
                            ' query has no ORDER BY, so which bin wins is up to the server.
                            While subrdrDefaultBinCorrespondLoc.Read()
                                'Indicate Part Has Bins ... Only Part That Has Default Assignment
                                BinCodeCorrespondLoc = subrdrDefaultBinCorrespondLoc("BinCode")
                                BinIdCorrespondLoc = subrdrDefaultBinCorrespondLoc("BinId")
                            End While
                            subrdrDefaultBinCorrespondLoc.Close()
                        End Using

                        ' Falls back to any allowed bin only when no default bin was found. When
                        ' neither query returns a row, the line keeps BinID 0 and an empty bin
                        ' code.
                        If String.IsNullOrEmpty(BinCodeCorrespondLoc) Then
                            ' Get Default Bin & BinId
                            Dim subcmdDefaultBin As SqlCommand = New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.bitAllowed = 1", cn, trans)
                            subcmdDefaultBin.Parameters.AddWithValue("@SQstrPartNumber", CStr(row(0)))
                            subcmdDefaultBin.Parameters.AddWithValue("@SQstrLocName", CStr(row(2)))
                            Using subrdrDefaultBin As SqlDataReader = subcmdDefaultBin.ExecuteReader()
                                While subrdrDefaultBin.Read()
                                    'Indicate Part Has Bins ... Only Part That Has Default Assignment
                                    BinCode = subrdrDefaultBin("BinCode")
                                    BinID = subrdrDefaultBin("BinId")
                                End While
                                subrdrDefaultBin.Close()
                            End Using
                        End If
                        ' Applies the default bin found first, overriding nothing because the
                        ' fallback query did not run in that case.
                        If Not String.IsNullOrEmpty(BinCodeCorrespondLoc) And Len(BinCodeCorrespondLoc) > 0 Then
                            BinCode = BinCodeCorrespondLoc
                            BinID = BinIdCorrespondLoc
                        End If


                        ' Rows.Add() with no arguments appends an empty row, which is then filled
                        ' column by column.
                        Dim Itmrow As DataRow = IADT.Rows.Add()
                        ' RowId is 1-based and follows the order of the result table.
                        RowId += 1
                        Itmrow("RowId") = RowId
                        Itmrow("Number") = CStr(row(0))
                        Itmrow("Desc") = CStr(row(1))
                        Itmrow("ReqQty") = 0
                        Itmrow("BinId") = BinID
                        Itmrow("Bin") = BinCode
                        ' Columns 5 and 6 are divided only when column 8 is zero, because the
                        ' column 7/8 ratio is used otherwise. For example, 125.50 / 3 = 41.8333.
                        If CDec(row(8)) = 0 Then LineCost = Math.Round(CDec(row(5)) / CDec(row(6)), 4)
                        ' The signed quantity is kept as given: a negative value is a decrease and
                        ' a positive one an increase. Later stages branch on that sign.
                        Itmrow("Qty") = CDec(row(3))
                        Itmrow("OldQty") = CDec(row(3))
                        Dim QtyCheck As Decimal = CDec(row(8))
                        If QtyCheck = 0 Then
                            Itmrow("Cost") = LineCost
                        Else
                            ' Example: column 7 = 100 and column 8 = 3 give a cost of
                            ' Round(33.3333…, 4) = 33.3333.
                            Itmrow("Cost") = Math.Round(CDec(row(7)) / QtyCheck, 4)
                        End If
                        ' Amount is rounded to cents after the cost was rounded to four places. A
                        ' quantity of -2 at 33.3333 gives -66.6666, which becomes -66.67 and keeps
                        ' the sign of the quantity.
                        Itmrow("Amount") = Math.Round(CDec(Itmrow("Qty")) * CDec(Itmrow("Cost")), 2)
                        ' A line is serial-tracked only when columns 10 and 12 are both true. It
                        ' then starts as "Unassigned", and the grouping pass below may change it
                        ' to "Assigned".
                        If CBool(row(10)) = True And CBool(row(12)) = True Then
                            Itmrow("SerialLot") = "Unassigned"
                            Itmrow("InventorySerialNumber") = CBool(row(10))
                        Else
                            Itmrow("InventorySerialNumber") = False
                        End If
                        Itmrow("SerDimExist") = CBool(row(11))
                        Itmrow("Location") = CStr(row(2))
                    Next

                End If

                ' Second pass: attaches serial/lot rows to each serial-tracked line. It needs a
                ' second result table whenever any line is serial-tracked.
                For Each AdjRow As DataRow In IADT.Rows
                    If CBool(AdjRow("InventorySerialNumber")) = True Then
                        ' A fresh collection for each line, so lines never share serial entries.
                        SerialNumbers = New clSerialNumbers
                        Dim Temp As New List(Of DataRow)
                        For Each row As DataRow In InvAdjDS.Tables(1).Rows
                            ' Matches on part number alone, so two lines with the same part number
                            ' would each collect the same serial rows.
                            If row("OriginItemCode") = CStr(AdjRow("Number")) Then
                                Temp.Add(row)
                            End If
                        Next
                        If Temp.Count > 0 Then
                            For Each snrow As DataRow In Temp
                                ' Walk Through Each movement row!
                                Dim InvSerialNumber As New clSerialNumber
                                ' Column positions of the second result table: 1 serial or lot
                                ' number, 2 quantity, 3 unit, 5 expiry flag, 6 expiry date, 7
                                ' serial/lot type, 8 type text, 9 dimension flag, 10 dimension.
                                InvSerialNumber.LineNumber = LineNumber 'decInvAdjDTSNLineNo
                                InvSerialNumber.SerialNumber = CStr(snrow(1)) 'strInvAdjDTSNSerialNumber
                                ' Serial quantities are stored unsigned, so -5 becomes 5. The
                                ' direction of the movement comes from the line's Qty sign in the
                                ' later passes.
                                If CDec(snrow(2)) < 0 Then
                                    InvSerialNumber.Quantity = CDec(snrow(2) * -1)
                                Else
                                    InvSerialNumber.Quantity = CDec(snrow(2)) 'decInvAdjDTSNQty
                                End If
                                InvSerialNumber.Unit = CStr(snrow(3)) 'strInvAdjDTSNUnit
                                InvSerialNumber.ExpiryDateExists = CBool(snrow(5)) 'bitInvAdjDTSNExpiryDate
                                If CBool(snrow(5)) = True Then
                                    InvSerialNumber.ExpiryDate = CDate(snrow(6)) 'dteInvAdjDTSNExpiryDate
                                End If
                                ' Every serial entry inherits the bin chosen for its line, and the
                                ' extension tables are later keyed on that bin.
                                InvSerialNumber.Bin = CStr(AdjRow("Bin"))
                                InvSerialNumber.BinId = CLng(AdjRow("BinId"))
                                InvSerialNumber.InvSerialType = CStr(snrow(8))
                                InvSerialNumber.SerialLotType = CInt(snrow(7))
                                InvSerialNumber.DimensionExists = CBool(snrow(9))
                                InvSerialNumber.Dimension = CStr(snrow(10))
                                SerialNumbers.Add(InvSerialNumber)
                                LineNumber += 1
                            Next
                        End If
                        If SerialNumbers.Count > 0 Then
                            ' Stores the collection object itself in the Object column. The detail
                            ' and lot-check passes cast it back with CType.
                            AdjRow("UserData") = SerialNumbers
                            AdjRow("SerialLot") = "Assigned"
                        Else
                            ' With no matching serial rows, UserData stays DBNull, which makes the
                            ' validation pass reject the line.
                            If CBool(AdjRow("InventorySerialNumber")) = True Then
                                AdjRow("SerialLot") = "Unassigned"
                            End If
                        End If
                    End If

                Next

            End If

            Dim ExpenseAccount As String = String.Empty
            Dim strExpenseAccountDesc As String = String.Empty
            Dim strLocation As String = String.Empty
            Dim strLocationDesc As String = String.Empty
            ' The session date, not today's date, is used for the inventory entry, the GL entry
            ' and the header's journal date. Today's date is used only for system, updated and
            ' tracking dates.
            Dim TransDate As Date = Settings.mSysVariables.dteSessionDate

            ' Check User / Expense Account
            Dim Security As New clAcctSecurity(trans, cn)

            ' Supplies the adjustment write-off account that is offered to the access check below.
            Dim LinkedAccount As New clLinkedAccounts(Settings.mSysVariables.dteSessionDate, trans, cn, PL_ManStandardCost, PL_DAFromSO)


            ' Access is checked under a fixed user name. When access is denied, a fixed account
            ' string is used in place of the linked account.
            If Security.GLAccountAccess(LinkedAccount.AdjustmentWriteoff, "Promtek") Then
                ExpenseAccount = LinkedAccount.AdjustmentWriteoff
                strExpenseAccountDesc = LinkedAccount.AdjustmentWriteoffDESC
            Else
                ExpenseAccount = "0000-0000"
            End If
            ' This only fails when the linked account itself is an empty string while access is
            ' granted.
            If Len(ExpenseAccount) = 0 Then
                strBadMsg = strBadMsg & "Please Select an Expense Account." & Environment.NewLine
                Return strBadMsg
            End If

            Dim subcmdLoadRetailLocation As SqlCommand = New SqlCommand("SELECT strManPromtekLoc FROM tblCoOpts", cn, trans)
            ' A single company-wide location from tblCoOpts is used for every posting, header,
            ' tracking and lot row, regardless of each row's own Location value.
            strLocation = CStr(subcmdLoadRetailLocation.ExecuteScalar)

            ' Load Record - Check Quantities
            LineNumber = 1
            For Each Itemrow As DataRow In IADT.Rows
                ' Rows with a blank part number are skipped by every later pass. A named row with
                ' zero quantity stops the whole import and reports its 1-based position.
                If Len(CStr(Itemrow("Number"))) > 0 And CDec(Itemrow("Qty")) = 0 Then
                    strBadMsg = strBadMsg & "Line " & CStr(LineNumber) & " has no quantity for adjustment." & Environment.NewLine
                    Return strBadMsg
                End If
                ' Check MD Serial Lot Numbers
                If CBool(Itemrow("InventorySerialNumber")) = True And (IsDBNull(Itemrow("UserData")) Or Itemrow("UserData") Is Nothing) Then
                    ' Reached when a serial-tracked line ended the grouping pass without a
                    ' collection, such as when the second table had no rows for its part number.
                    strBadMsg = strBadMsg & "Line #" & CStr(LineNumber) & " Does Not Have Serial / Lot Numbers Assigned."
                    Return strBadMsg
                End If

                LineNumber += 1
            Next

            ' Create InvEntry Class
            Dim InvEntries As New clInvEntry(trans, clInvEntry.InvEntryType.Adjustments, TransDate, cn, PL_NonIntegratedStock)
            ' Add Lines
            For i As Integer = 0 To IADT.Rows.Count - 1
                ' The line number passed is the row's 1-based position, i + 1. This matches the
                ' LineNumber counter in the detail pass, because that counter also advances on
                ' skipped rows.
                If Len(CStr(IADT.Rows(i)("Number"))) > 0 Then
                    InvEntries.Add(CStr(IADT.Rows(i)("Number")), strLocation, CDec(IADT.Rows(i)("Qty")), i + 1, True, _
                                   CDec(IADT.Rows(i)("Amount")), 0, 0, False, 0, 0, False, 0, False, False, False)
                    'strPartNumber,strWareHouse,lngQty,intLineNumber,lngBinId
                    InvEntries.AddBinEntries(CStr(IADT.Rows(i)("Number")), strLocation, CDec(IADT.Rows(i)("Qty")), i + 1, CLng(IADT.Rows(i)("BinId")))
                End If
            Next

            'Commit To Memory
            InvEntries.uCommitJournal(False)
            'Commit To GL
            Dim intJournalNumber As Integer = 0
            ' The journal is built in the home currency. Its source is the adjustment document ID
            ' and its cross-reference is the inventory tracking ID.
            Dim GLEntry As New clGLEntry(trans, TransDate, PL_HomeCurrencyCode, 1, False, cn)

            GLEntry.CallingModule = clGLEntry.JournalModule.aecjm_InventoryAndServices
            GLEntry.BankReconTransType = clGLEntry.BankReconTransTransactionTypes.Misc
            GLEntry.BankReconType = clGLEntry.BankReconTransModuleTypes.Inventory

            GLEntry.CustVendGenInvID = CStr(InvEntries.InvTrackingID)
            GLEntry.EntryType = clGLEntry.JournalEntryType.aecjet_InventoryAdjustments
            GLEntry.PayType = clGLEntry.JournalEntryPayType.Unclassifed
            GLEntry.Comment = strRefNo
            GLEntry.Source = strAdjDocID
            ' Every entry here goes to the expense account. Going by the position of the IsCredit
            ' flags further down, added stock is posted with True and removed stock with False, so
            ' the two directions land on opposite sides.
            For i As Integer = 0 To InvEntries.AddEntriesCount - 1
                GLEntry.AddEntry(Settings.mSysFunctions.GetAccountNumber(ExpenseAccount), InvEntries.AddEntries(i).SpecifiedValue, True, strAdjDocID, intJournalNumber, 0, "", False, "", 0, False)
            Next
            For i As Integer = 0 To InvEntries.RemoveEntriesCount - 1
                GLEntry.AddEntry(Settings.mSysFunctions.GetAccountNumber(ExpenseAccount), InvEntries.RemoveEntries(i).SpecifiedValue, False, strAdjDocID, intJournalNumber, 0, "", False, "", 0, False)
            Next
            ' Revenue and expense lines are always added. Asset and variance lines are added only
            ' when stock is integrated with the GL.
            For i As Integer = 0 To InvEntries.EntriesCount - 1
                GLEntry.AddEntry(InvEntries(i).RevenueAccount, InvEntries(i).AmountRevenue, InvEntries(i).AmountRevenueIsCredit, strAdjDocID, intJournalNumber, 0, "", False, "", 0, False)
                GLEntry.AddEntry(InvEntries(i).ExpenseAccount, InvEntries(i).AmountExp, InvEntries(i).AmountExpIsCredit, strAdjDocID, intJournalNumber, 0, "", False, "", 0, False)
                If Not PL_NonIntegratedStock Then
                    GLEntry.AddEntry(InvEntries(i).AssetAccount, InvEntries(i).AmountAsset, InvEntries(i).AmountAssetIsCredit, strAdjDocID, intJournalNumber, 0, "", False, "", 0, False)
                    GLEntry.AddEntry(InvEntries(i).VarianceAccount, InvEntries(i).AmountVariance, InvEntries(i).AmountVarianceIsCredit, strAdjDocID, intJournalNumber, 0, "", False, "", 0, False)
                End If
            Next

            ' With non-integrated stock the journal is never committed, so lngJournalNumber stays
            ' 0. That 0 is passed to the inventory commit and stored as the header's journal ID.
            If Not PL_NonIntegratedStock Then
                GLEntry.uCommit(False, False)
                lngJournalNumber = GLEntry.RETURNTransJournalNumber
            End If

            ' Must run after the GL commit so that the inventory transactions carry the journal
            ' number just returned.
            InvEntries.uCommitInvTrans(lngJournalNumber, Settings.mEnums.PL_InvTrackingModuleTypes.itmt_Adjustments, strAdjDocID, strRefNo)

            'Insert Transaction Into DT
            Dim strTotal As Decimal = 0.0

            ' Zero-quantity named lines were already rejected, so in practice this sums the Amount
            ' of every line with a part number. Despite its name, strTotal is a Decimal.
            For Each Itemrow As DataRow In IADT.Rows
                If Len(CStr(Itemrow("Number"))) > 0 Then
                    If CDec(Itemrow("Qty")) <> 0 Then
                        strTotal += CDec(Itemrow("Amount"))
                    End If
                End If
            Next

            ' Inner handler for the header insert only. Error 2627 is SQL Server's unique-key
            ' violation: for it, GetNextDocNumber is called with 1 before the message is returned,
            ' while any other error just returns its message.
            Try
                'Insert Header
                Dim cmdInsertDoc As SqlCommand = New SqlCommand("INSERT INTO tblInvAdjDoc VALUES (@SQstrAdjDocID,@SQintAdjDocID,@SQlngInvTrackID,@SQlngJourID,@SQdteSystemDate,@SQdteJournalDate,@SQstrUserName,@SQstrLocName,@SQstrComment,@SQintAccount,@SQdecTotal,@SQintDept,@SQstrFileName,0,NULL,NULL,NULL)", cn, trans)
                ' The INSERT has no column list, so its 17 values must follow the table's column
                ' order. The last four are filled with 0 and NULLs.
                cmdInsertDoc.Parameters.AddWithValue("@SQstrAdjDocID", strAdjDocID)
                cmdInsertDoc.Parameters.AddWithValue("@SQintAdjDocID", lngNextDocNumber)
                cmdInsertDoc.Parameters.AddWithValue("@SQlngInvTrackID", InvEntries.InvTrackingID)
                cmdInsertDoc.Parameters.AddWithValue("@SQlngJourID", lngJournalNumber)
                cmdInsertDoc.Parameters.AddWithValue("@SQdteSystemDate", Date.Today)
                cmdInsertDoc.Parameters.AddWithValue("@SQdteJournalDate", TransDate)
                cmdInsertDoc.Parameters.AddWithValue("@SQstrUserName", "Promtek")
                cmdInsertDoc.Parameters.AddWithValue("@SQstrLocName", strLocation)
                cmdInsertDoc.Parameters.AddWithValue("@SQstrComment", strRefNo)
                cmdInsertDoc.Parameters.AddWithValue("@SQintAccount", Settings.mSysFunctions.GetAccountNumber(ExpenseAccount))
                cmdInsertDoc.Parameters.AddWithValue("@SQdecTotal", strTotal)
                cmdInsertDoc.Parameters.AddWithValue("@SQintDept", DBNull.Value)
                cmdInsertDoc.Parameters.AddWithValue("@SQstrFileName", strFileName)
                cmdInsertDoc.ExecuteNonQuery()
            Catch ex As SqlException When ex.Number = 2627
                strBadMsg = strBadMsg & ex.Message & Environment.NewLine
                strAdjDocID = GetNextDocNumber("ADJUSTMENT", 1)
                Return strBadMsg
            Catch ex As Exception
                strBadMsg = strBadMsg & ex.Message & Environment.NewLine
                Return strBadMsg
            End Try

            'Insert Detail
            LineNumber = 1
            ' Detail rows use the running LineNumber, which stays in step with the line numbers
            ' given to InvEntries.
            Dim cmdInsertDocDT As SqlCommand
            For Each Itemrow As DataRow In IADT.Rows
                If Len(CStr(Itemrow("Number"))) > 0 Then
                    ' The statement is built once per named row. Its 10 positional values end with
                    ' three zeros that this import does not set.
                    cmdInsertDocDT = New SqlCommand("INSERT INTO tblInvAdjDocDT VALUES (@SQstrAdjDocID,@SQintLineNo,@SQstrPartNumber,@SQdecQty,@SQdecUnitCost,@SQdecAmount,@SQlngBinId,0,0,0)", cn, trans)
                    cmdInsertDocDT.Parameters.AddWithValue("@SQstrAdjDocID", strAdjDocID)
                    cmdInsertDocDT.Parameters.AddWithValue("@SQintLineNo", LineNumber)
                    cmdInsertDocDT.Parameters.AddWithValue("@SQstrPartNumber", CStr(Itemrow("Number")))
                    cmdInsertDocDT.Parameters.AddWithValue("@SQdecQty", CDec(Itemrow("Qty")))
                    cmdInsertDocDT.Parameters.AddWithValue("@SQdecUnitCost", CDec(Itemrow("Cost")))
                    cmdInsertDocDT.Parameters.AddWithValue("@SQdecAmount", CDec(Itemrow("Amount")))
                    cmdInsertDocDT.Parameters.AddWithValue("@SQlngBinId", CLng(Itemrow("BinId")))
                    cmdInsertDocDT.ExecuteNonQuery()
                    ' A project row is written only for a non-null, non-empty Project value, and
                    ' it reuses the same document ID and line number as the detail row.
                    If Not IsDBNull(Itemrow("Project")) AndAlso (Not IsNothing(CStr(Itemrow("Project"))) And Len(CStr(Itemrow("Project"))) > 0) Then
                        Dim cmdInsertProj As SqlCommand = New SqlCommand("INSERT INTO tblInvAdjDocDTPrj (strAdjDocID,intLineNo,strProjNumber,strStage) VALUES (@SQstrAdjDocID,@SQintLineNo,@SQstrProjNumber,'')", cn, trans)
                        cmdInsertProj.Parameters.AddWithValue("@SQstrAdjDocID", strAdjDocID)
                        cmdInsertProj.Parameters.AddWithValue("@SQintLineNo", LineNumber)
                        cmdInsertProj.Parameters.AddWithValue("@SQstrProjNumber", CStr(Itemrow("Project")))
                        cmdInsertProj.ExecuteNonQuery()
                    End If
                    ' The validation pass already returned for serial rows without a collection,
                    ' so the cast below receives a clSerialNumbers.
                    If CBool(Itemrow("InventorySerialNumber")) = True AndAlso Not IsNothing(Itemrow("UserData")) Then
                        'Insert Serial Numbers - Only Insert Actual ones if they have a Last Doc available
                        Dim subcmdInvAdjDTSN As SqlCommand = New SqlCommand("INSERT INTO tblInvAdjDocDTSerial (strAdjDocID,intLineNo,strSerialNumber,decQty,strUnit,bitExpiryDate,dteExpiryDate,intSerialLotType,lngBinId) VALUES (@SQDocID,@SQintLineNo,@SQstrSerialNumber,@SQdecQty,@SQstrUnit,@SQbitExpiryDate,@SQdteExpiryDate,@SQintSerialLotType,@SQlngBinId)", cn, trans)
                        ' Both commands are built once per line and reused for each serial entry,
                        ' which is why their parameters are cleared on every iteration.
                        Dim subcmdInsertSerialNumberTracking As SqlCommand = New SqlCommand("INSERT INTO tblSerialNumberTracking (strPartNumber,strSerialNumber,strUserName,dteUpdatedDate,intType,strDocID,intLineNo,decQty,strLocation,intStatus,bitExpiryDate,dteExpiryDate,lngBinId) VALUES (@SQstrPartNumber,@SQstrSerialNumber,@SQstrUserName,@SQdteUpdatedDate,@SQintType,@SQstrDocID,@SQintLineNo,@SQdecQty,@SQstrLocation,@SQintStatus,@SQbitExpiryDate,@SQdteExpiryDate,@SQlngBinId)", cn, trans)
                        Dim RowSerialNumbers As clSerialNumbers = CType(Itemrow("UserData"), clSerialNumbers)
                        ' The collection is indexed from 0, so the 1-based loop reads entry i - 1.
                        For i As Integer = 1 To RowSerialNumbers.Count
                            subcmdInvAdjDTSN.Parameters.Clear()
                            subcmdInvAdjDTSN.Parameters.AddWithValue("@SQDocID", strAdjDocID)
                            subcmdInvAdjDTSN.Parameters.AddWithValue("@SQintLineNo", LineNumber)
                            subcmdInvAdjDTSN.Parameters.AddWithValue("@SQstrSerialNumber", RowSerialNumbers(i - 1).SerialNumber)
                            subcmdInvAdjDTSN.Parameters.AddWithValue("@SQdecQty", RowSerialNumbers(i - 1).Quantity)
                            subcmdInvAdjDTSN.Parameters.AddWithValue("@SQstrUnit", RowSerialNumbers(i - 1).Unit)
                            subcmdInvAdjDTSN.Parameters.AddWithValue("@SQbitExpiryDate", RowSerialNumbers(i - 1).ExpiryDateExists)
                            If RowSerialNumbers(i - 1).ExpiryDateExists = True Then
                                ' Formatting with a midnight time and converting back drops the
                                ' time part, so only the date is stored. The same conversion is
                                ' used in every expiry parameter in this method.
                                subcmdInvAdjDTSN.Parameters.AddWithValue("@SQdteExpiryDate", CDate(RowSerialNumbers(i - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                            Else
                                subcmdInvAdjDTSN.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                            End If
                            subcmdInvAdjDTSN.Parameters.AddWithValue("@SQintSerialLotType", RowSerialNumbers(i - 1).SerialLotType)
                            subcmdInvAdjDTSN.Parameters.AddWithValue("@SQlngBinId", RowSerialNumbers(i - 1).BinId)
                            subcmdInvAdjDTSN.ExecuteNonQuery()
                            ' The tracking row and the serial/lot extension updates happen only
                            ' for entries whose LastDoc is empty. Other entries get just the
                            ' serial detail row written above.
                            If RowSerialNumbers(i - 1).LastDoc.Length = 0 Then 'Check to Update SerialExt
                                Dim intStatus As Integer = 0
                                If CDec(Itemrow("Qty")) < 0 Then ' If Document Is Return then Status = Sold BOTH Serial Numbers and Lot Numbers (2)
                                    intStatus = 2
                                Else 'Otherwise Status = Received (1)
                                    intStatus = 1
                                End If
                                'Check Status
                                If RowSerialNumbers(i - 1).SerialLotType = 0 Then
                                    ' Checked only for serial numbers (type 0), not for lots. It
                                    ' reads the serial's current status and location in its bin.
                                    Dim subcmdSerialNumberExt As SqlCommand = New SqlCommand("SELECT intStatus, strLocName FROM tblInvSerialExt WHERE strPartNumber = @SQstrPartNumber AND strSerialNumber = @SQstrSerialNumber AND lngBinId = @SQlngBinId", cn, trans)
                                    subcmdSerialNumberExt.Parameters.AddWithValue("@SQstrPartNumber", CStr(Itemrow("Number")))
                                    subcmdSerialNumberExt.Parameters.AddWithValue("@SQstrSerialNumber", RowSerialNumbers(i - 1).SerialNumber)
                                    subcmdSerialNumberExt.Parameters.AddWithValue("@SQlngBinId", CStr(RowSerialNumbers(i - 1).BinId))
                                    Using subrdrSerialNumberExt As SqlDataReader = subcmdSerialNumberExt.ExecuteReader()
                                        If subrdrSerialNumberExt.HasRows Then
                                            subrdrSerialNumberExt.Read()
                                            ' Rejects the serial when its stored status already
                                            ' equals the status this line would set, or when its
                                            ' stored location differs from the posting location
                                            ' (compared case-insensitively). For example, a
                                            ' decrease sets status 2, so a serial already at
                                            ' status 2 is refused.
                                            If StrComp(CStr(intStatus), CStr(CInt(subrdrSerialNumberExt(0))), CompareMethod.Binary) = 0 Or StrComp(strLocation, CStr(subrdrSerialNumberExt(1)), CompareMethod.Text) <> 0 Then
                                                strBadMsg = strBadMsg & "Can't Adjust Serial Items that Contain Subsequent Movement - " & RowSerialNumbers(i - 1).SerialNumber
                                                Return strBadMsg
                                            End If
                                        End If
                                        ' Anything other than those two conditions falls through
                                        ' to the tracking insert.
                                        subrdrSerialNumberExt.Close()
                                    End Using
                                End If
                                'Do Serial Number Tracking
                                Dim decAdjustQty As Decimal = 0
                                ' Cleared because the same command serves every serial entry of
                                ' this line.
                                subcmdInsertSerialNumberTracking.Parameters.Clear()
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQstrPartNumber", CStr(Itemrow("Number")))
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQstrSerialNumber", RowSerialNumbers(i - 1).SerialNumber)
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQstrUserName", "Promtek")
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQdteUpdatedDate", Date.Today)
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQintType", PL_SerialNumberTypes.Adjustments)
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQstrDocID", strAdjDocID)
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQintLineNo", LineNumber)
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQdecQty", RowSerialNumbers(i - 1).Quantity)
                                ' Examples for the quantity applied to the extension tables: a
                                ' decrease of a lot of 5 gives -5, a decrease of a serial gives 0,
                                ' and any increase gives +5 for a quantity of 5.
                                If CDec(Itemrow("Qty")) < 0 Then 'If Decrease Quantity Then Check Decimal Places else don't zero!
                                    If RowSerialNumbers(i - 1).SerialLotType = 1 Then ' Lot Number Quantity has to change
                                        decAdjustQty = RowSerialNumbers(i - 1).Quantity * -1 ' It's Negative Don't Switch!
                                    Else
                                        decAdjustQty = 0
                                    End If
                                Else
                                    decAdjustQty = RowSerialNumbers(i - 1).Quantity
                                End If
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQstrLocation", strLocation)
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQintStatus", intStatus)
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQbitExpiryDate", RowSerialNumbers(i - 1).ExpiryDateExists)
                                If RowSerialNumbers(i - 1).ExpiryDateExists = True Then
                                    subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQdteExpiryDate", CDate(RowSerialNumbers(i - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                                Else
                                    subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                                End If
                                ' This is the line's bin rather than the entry's, which is the
                                ' same value because each entry copied its BinId from its line.
                                subcmdInsertSerialNumberTracking.Parameters.AddWithValue("@SQlngBinId", CStr(Itemrow("BinId")))
                                subcmdInsertSerialNumberTracking.ExecuteNonQuery()
                                'Insert / Update SerialLotNew
                                Dim subcmdUpdateSerialLotNew As New SqlCommand
                                ' One command object serves whichever statement is chosen below.
                                ' The parameters that both statements need are added after the
                                ' branch, and extra parameters that a statement does not reference
                                ' are sent without effect.
                                subcmdUpdateSerialLotNew.Connection = cn
                                subcmdUpdateSerialLotNew.Transaction = trans
                                If RowSerialNumbers(i - 1).SerialLotType = 1 Then
                                    ' Looks for an existing lot balance at this part, lot,
                                    ' location and bin before deciding between update and insert.
                                    Dim subCmdCheckDoesLotExtRowExist As SqlCommand = New SqlCommand("SELECT COUNT(strLotNumber) FROM tblInvLotExt WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId", cn, trans)
                                    subCmdCheckDoesLotExtRowExist.Parameters.AddWithValue("@SQPartNumber", CStr(Itemrow("Number")))
                                    subCmdCheckDoesLotExtRowExist.Parameters.AddWithValue("@SQLotNumber", RowSerialNumbers(i - 1).SerialNumber)
                                    subCmdCheckDoesLotExtRowExist.Parameters.AddWithValue("@SQLocName", strLocation)
                                    subCmdCheckDoesLotExtRowExist.Parameters.AddWithValue("@SQlngBinId", CStr(RowSerialNumbers(i - 1).BinId))
                                    If CInt(subCmdCheckDoesLotExtRowExist.ExecuteScalar) > 0 Then
                                        ' Adds the signed delta to the stored balance. For
                                        ' example, 10 + (-5) leaves 5, and a decrease larger than
                                        ' the balance leaves a negative number, which the final
                                        ' pass catches.
                                        subcmdUpdateSerialLotNew.CommandText = "UPDATE tblInvLotExt SET decQty = decQty + @SQQty, dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName  AND lngBinId = @SQlngBinId" 'Adjust lot numbers when status changes
                                    Else
                                        ' A new lot row starts at the delta itself, so an increase
                                        ' of 4 inserts a quantity of 4. The trailing GETDATE()
                                        ' fills the last positional column.
                                        subcmdUpdateSerialLotNew.CommandText = "INSERT INTO tblInvLotExt VALUES (@SQPartNumber,@SQLotNumber,@SQLocName,@SQQty,@SQbitExpiryDate,@SQdteExpiryDate,@SQUpdatedDate,@SQlngBinId,GETDATE())"
                                        subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQbitExpiryDate", RowSerialNumbers(i - 1).ExpiryDateExists)
                                        If RowSerialNumbers(i - 1).ExpiryDateExists = True Then
                                            subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQdteExpiryDate", CDate(RowSerialNumbers(i - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                                        Else
                                            subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                                        End If
                                    End If
                                    subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQLotNumber", RowSerialNumbers(i - 1).SerialNumber)
                                Else
                                    Dim subCmdCheckDoesSerialExtRowExist As SqlCommand = New SqlCommand("SELECT COUNT(strSerialNumber) FROM tblInvSerialExt WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber AND lngBinId = @SQlngBinId", cn, trans)
                                    subCmdCheckDoesSerialExtRowExist.Parameters.AddWithValue("@SQPartNumber", CStr(Itemrow("Number")))
                                    subCmdCheckDoesSerialExtRowExist.Parameters.AddWithValue("@SQSerialNumber", RowSerialNumbers(i - 1).SerialNumber)
                                    subCmdCheckDoesSerialExtRowExist.Parameters.AddWithValue("@SQlngBinId", CStr(RowSerialNumbers(i - 1).BinId))
                                    If CInt(subCmdCheckDoesSerialExtRowExist.ExecuteScalar) > 0 Then
                                        ' Unlike lots, a serial's quantity is overwritten rather
                                        ' than added to. Its location, status and document ID are
                                        ' also replaced, giving quantity 0 with status 2 after a
                                        ' decrease, or the entry's quantity with status 1 after an
                                        ' increase.
                                        subcmdUpdateSerialLotNew.CommandText = "UPDATE tblInvSerialExt SET strLocName = @SQLocName, decQty = @SQQty, intStatus = @SQStatus, strDocID = @SQDocID, dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber  AND lngBinId = @SQlngBinId"
                                    Else
                                        ' New serial rows take the dimension from the entry, or
                                        ' False and an empty string when it has none.
                                        subcmdUpdateSerialLotNew.CommandText = "INSERT INTO tblInvSerialExt VALUES (@SQPartNumber,@SQSerialNumber,@SQLocName,@SQQty,@SQStatus,@SQDocID,@SQUpdatedDate,@SQDimensionExist,@SQDimension,@SQlngBinId,GETDATE())"
                                    End If
                                    subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQSerialNumber", RowSerialNumbers(i - 1).SerialNumber)
                                    subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQStatus", intStatus)
                                    subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQDocID", strAdjDocID)
                                    If RowSerialNumbers(i - 1).DimensionExists = True Then
                                        subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQDimensionExist", True)
                                        subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQDimension", RowSerialNumbers(i - 1).Dimension)
                                    Else
                                        subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQDimensionExist", False)
                                        subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQDimension", "")
                                    End If
                                End If
                                ' These parameters are shared by both branches, and they are all
                                ' added before the single execute.
                                subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQlngBinId", RowSerialNumbers(i - 1).BinId)
                                subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQPartNumber", CStr(Itemrow("Number")))
                                subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQLocName", strLocation)
                                subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQQty", decAdjustQty)
                                subcmdUpdateSerialLotNew.Parameters.AddWithValue("@SQUpdatedDate", Date.Today)
                                subcmdUpdateSerialLotNew.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
                LineNumber += 1
            Next

            ' Final pass, run after every write: it re-reads each lot balance touched by this
            ' document.
            LineNumber = 1
            For Each Itemrow As DataRow In IADT.Rows
                If Len(CStr(Itemrow("Number"))) > 0 Then
                    If CBool(Itemrow("InventorySerialNumber")) = True AndAlso Not IsNothing(Itemrow("UserData")) Then
                        Dim RowSerialNumbers As clSerialNumbers = CType(Itemrow("UserData"), clSerialNumbers)
                        For i As Integer = 1 To RowSerialNumbers.Count
                            If RowSerialNumbers(i - 1).SerialLotType = 1 Then
                                Dim subcmdCheckForLotQty As SqlCommand = New SqlCommand("SELECT decQty FROM tblInvLotExt WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @lngBinId", cn, trans)
                                subcmdCheckForLotQty.Parameters.AddWithValue("@SQPartNumber", CStr(Itemrow("Number")))
                                subcmdCheckForLotQty.Parameters.AddWithValue("@SQLotNumber", RowSerialNumbers(i - 1).SerialNumber)
                                subcmdCheckForLotQty.Parameters.AddWithValue("@SQLocName", strLocation)
                                subcmdCheckForLotQty.Parameters.AddWithValue("@SQStatus", PL_SerialNumberStatus.Tied)
                                subcmdCheckForLotQty.Parameters.AddWithValue("@lngBinId", RowSerialNumbers(i - 1).BinId)
                                ' If no lot row matches, ExecuteScalar returns Nothing, which VB
                                ' converts to 0, so the check passes.
                                Dim decCheckLotQty As Decimal = subcmdCheckForLotQty.ExecuteScalar
                                ' A negative balance means the decrease took more than the lot
                                ' held. The import then stops with a message, and the writes
                                ' already made stay inside trans for the caller to handle.
                                If decCheckLotQty < 0 Then
                                    strBadMsg = strBadMsg & "Can't Change Lot Items that Contain Subsequent Movement - " & RowSerialNumbers(i - 1).SerialNumber
                                    Return strBadMsg
                                End If
                            End If
                        Next
                    End If
                End If
                LineNumber += 1
            Next

        Catch ex As Exception
            ' Any unexpected exception, including missing nodes, casts or failed commands, becomes
            ' the returned message instead of propagating to the caller.
            strBadMsg = strBadMsg & ex.Message & Environment.NewLine
            Return strBadMsg
        End Try

        ' Success path: strBadMsg is still empty here.
        Return strBadMsg

    End Function

#End Region


#End Region

End Class
End Namespace
