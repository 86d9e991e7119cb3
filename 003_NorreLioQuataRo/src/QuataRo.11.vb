' Imports a stock-adjustment XML document into the inventory and ledger tables, working entirely
' inside a connection and transaction the caller supplies. LoadRecordInvAdjustmentImport has
' ReadCS_XML split the XML into item rows and serial/lot rows. It then builds an in-memory line
' table with bins, costs and serial collections, and validates it. It posts the lines through
' clInvEntry, builds a clGLEntry journal from the entries that object produces, and writes the
' adjustment header, detail, serial and tracking rows. The returned string is empty on success and
' otherwise holds the first error met; nothing here commits or rolls back the transaction, so
' writes already made stay pending for the caller. lngNextDocNumber is not declared in the method
' and carries the numeric document id from the first query to the header insert.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.XPath
Imports System.ServiceProcess
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Data.OleDb

Imports NorreLio.QuataRoValidation
Imports System.Web.Services.Protocols

Imports NorreLio.Obberen.Common
Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.Obberen.Common.Settings.mEnums
Imports NorreLio.Obberen.Common.Settings.mEntEnums

Partial Public Class QuataRo : Inherits System.ServiceProcess.ServiceBase


#Region " MAIN "

#Region " PM IMPORT "

#Region " ADJUSTMENT PM IMPORT "

    ''' <summary>
    ''' Steps run in a fixed order: build lines, validate, post inventory, post the journal, record
    ''' inventory tracking, write document and serial rows, then recheck lot balances. Any
    ''' validation failure or exception ends the method at once and returns the accumulated message.
    ''' </summary>
    Private Function LoadRecordInvAdjustmentImport(ByVal xmlDataDoc As XmlDataDocument, ByVal cn As SqlConnection, ByVal trans As SqlTransaction, ByVal strFileName As String) As String
        Dim strErrorMessage As String = String.Empty
        Dim strReturnErrorMessage As String

        Try

            Dim lngLineNo As Integer = 0
            Dim lngMaxLine As Integer = 1
            Dim strDocCmt As String = String.Empty
            Dim strReference As String = String.Empty

            Dim lngReturnTransID As Long = 0

            Dim cmd As SqlCommand

            ' The numeric id is one above the highest intAdjDocID, or 1 when tblInvAdjDoc is
            ' empty; running inside trans, the query also sees rows this transaction has already
            ' inserted.
            cmd = New SqlCommand("SELECT ISNULL(MAX(intAdjDocID), 0) + 1 FROM tblInvAdjDoc", cn, trans)
            lngNextDocNumber = cmd.ExecuteScalar()
            ' This text reference becomes strAdjDocID on every document row written below; after a
            ' duplicate-key failure on the header it is requested again with 1 instead of 0.
            strReference = GetNextDocNumber("ADJUSTMENT", 0)

            ' get doc cmt
            strDocCmt = xmlDataDoc.SelectSingleNode("/StockMoves/StockMove/ReasonCode").InnerText

            ' Replaced by a fresh collection for each serial-tracked line below, so each line's
            ' UserData holds only its own items.
            Dim oSerialNumbers As New clSerialNumbers

            Dim ds As New DataSet()

            Dim sdaImportXML As SqlDataAdapter
            Dim sprocImportXML As SqlCommand

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            ' ReadCS_XML returns the parsed document as result sets: table 0 is read by position
            ' as one row per item, and table 1 as serial/lot rows keyed by OriginItemCode.
            sprocImportXML = New SqlCommand("ReadCS_XML", cn, trans)
            sprocImportXML.CommandType = CommandType.StoredProcedure

            ' create paramater
            sprocImportXML.Parameters.Add(New SqlClient.SqlParameter("@XMLFile", SqlDbType.Xml, 0, ParameterDirection.Input, True, 0, 0, Nothing, DataRowVersion.Current, New SqlTypes.SqlXml(New XmlTextReader(xmlDataDoc.InnerXml, XmlNodeType.Document, Nothing))))

            ' Allows 240 seconds for the procedure instead of SqlCommand's 30-second default.
            sprocImportXML.CommandTimeout = 240
            sdaImportXML = New SqlDataAdapter(sprocImportXML)

            sdaImportXML.Fill(ds)

            ' create store table
            Dim dt As New DataTable("InvAdjustment")
            ' One row per imported item; RowId is the 1-based position that also serves as the
            ' line number for the inventory entry, the detail rows and the validation messages.
            dt.Columns.Add("RowId", System.Type.GetType("System.Int32"))
            dt.Columns.Add("Number", System.Type.GetType("System.String"))
            dt.Columns.Add("Desc", System.Type.GetType("System.String"))
            dt.Columns.Add("ReqQty", System.Type.GetType("System.Decimal"))
            dt.Columns.Add("Qty", System.Type.GetType("System.Decimal"))

            dt.Columns.Add("Cost", System.Type.GetType("System.Decimal"))
            dt.Columns.Add("Amount", System.Type.GetType("System.Decimal"))
            dt.Columns.Add("SerialLot", System.Type.GetType("System.String"))
            dt.Columns.Add("InventorySerialNumber", System.Type.GetType("System.Boolean"))
            dt.Columns.Add("Project", System.Type.GetType("System.String"))
            dt.Columns.Add("SerDimExist", System.Type.GetType("System.Boolean"))
            dt.Columns.Add("OldQty", System.Type.GetType("System.Decimal"))

            dt.Columns.Add("BinId", System.Type.GetType("System.Int64"))
            dt.Columns.Add("Bin", System.Type.GetType("System.String"))
            ' Holds the clSerialNumbers collection of a serial/lot line; it stays DBNull for other
            ' lines and for serial lines with no matching serial rows, which validation then
            ' rejects.
            dt.Columns.Add("UserData", GetType(Object))
            dt.Columns.Add("Location", System.Type.GetType("System.String"))

            ' get serial/lot number
            If Not IsNothing(ds) And ds.Tables.Count > 0 Then
                ' An empty item table skips line building, but the serial pass below still runs
                ' over the then-empty line table.
                If ds.Tables(0).Rows.Count > 0 Then

                    ' Item columns are read by position: 0 part number, 1 description, 2 location,
                    ' 3 quantity, 5 to 8 the two cost pairs, 10 and 12 the serial flags, 11 the
                    ' dimension flag.
                    For Each HeaderRow As DataRow In ds.Tables(0).Rows

                        Dim lngValue As Decimal = 0
                        Dim strBinCode As String = String.Empty
                        Dim lngBin As Long = 0
                        Dim strBinCode1 As String = String.Empty
                        Dim lngBin1 As Long = 0
                        ' get default bin position
                        Dim cmdbin As SqlCommand = New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.bitDefault = 1", cn, trans)
                        cmdbin.Parameters.AddWithValue("@SQstrPartNumber", CType(HeaderRow(0), String))
                        cmdbin.Parameters.AddWithValue("@SQstrLocName", CType(HeaderRow(2), String))

                        Using resbin As SqlDataReader = cmdbin.ExecuteReader()
                            While resbin.Read()
                                strBinCode1 = resbin("BinCode")
                                lngBin1 = resbin("BinId")
                            End While
                            resbin.Close()
                        End Using

                        ' The allowed-bin query runs only when no default bin was found; with
                        ' neither, the line keeps an empty bin code and BinId 0.
                        If String.IsNullOrEmpty(strBinCode1) Then
                            ' get first allowed bin position
                            cmdbin = New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.bitAllowed = 1", cn, trans)
                            cmdbin.Parameters.AddWithValue("@SQstrPartNumber", CType(HeaderRow(0), String))
                            cmdbin.Parameters.AddWithValue("@SQstrLocName", CType(HeaderRow(2), String))
                            Using resbin As SqlDataReader = cmdbin.ExecuteReader()
                                While resbin.Read()
                                    strBinCode = resbin("BinCode")
                                    lngBin = resbin("BinId")
                                End While
                                resbin.Close()
                            End Using
                        End If

                        ' A found default bin takes precedence; since the allowed query ran only
                        ' when the default was empty, this step just moves the default values into
                        ' the variables used below.
                        If Not String.IsNullOrEmpty(strBinCode1) And Len(strBinCode1) > 0 Then
                            strBinCode = strBinCode1
                            lngBin = lngBin1
                        End If

                        Dim objRow As Data.DataRow = dt.Rows.Add()
                        lngLineNo = lngLineNo + 1
                        objRow.Item("RowId") = lngLineNo
                        objRow.Item("Number") = CType(HeaderRow(0), String)
                        objRow.Item("Desc") = CType(HeaderRow(1), String)
                        objRow.Item("ReqQty") = 0
                        objRow.Item("BinId") = lngBin
                        objRow.Item("Bin") = strBinCode

                        ' Columns 5 and 6 are divided only when column 8 is zero, because the
                        ' column 7/8 ratio is used otherwise. For example, 125.50 / 4
                        ' = 31.375, stored as 31.3750.
                        If CDec(HeaderRow(8)) = 0 Then lngValue = Math.Round(CDec(HeaderRow(5)) / CDec(HeaderRow(6)), 4)

                        ' Qty keeps its sign from the XML; a negative value later selects the
                        ' stock-in status and makes lot quantities decrease.
                        objRow.Item("Qty") = CDec(HeaderRow(3))
                        objRow.Item("OldQty") = CDec(HeaderRow(3))

                        ' When columns 8 and 6 are both zero, the earlier division throws and the
                        ' outer Catch returns the message before anything is posted.
                        If CDec(HeaderRow(8)) = 0 Then
                            objRow.Item("Cost") = lngValue
                        Else
                            objRow.Item("Cost") = Math.Round(CDec(HeaderRow(7)) / CDec(HeaderRow(8)), 4)
                        End If

                        ' Amount is rounded to 2 places with Math.Round's default to-even rule:
                        ' Qty 3 at Cost 31.375 gives 94.125, stored as 94.12.
                        objRow.Item("Amount") = Math.Round(CDec(objRow.Item("Qty")) * CDec(objRow.Item("Cost")), 2)

                        ' A line is serial/lot tracked only when columns 10 and 12 are both true;
                        ' it starts as Unassigned until matching serial rows are attached below.
                        If CBool(HeaderRow(10)) = True And CBool(HeaderRow(12)) = True Then
                            objRow.Item("SerialLot") = "Unassigned"
                            objRow.Item("InventorySerialNumber") = CBool(HeaderRow(10))
                        Else
                            objRow.Item("InventorySerialNumber") = False
                        End If

                        objRow.Item("SerDimExist") = CBool(HeaderRow(11))
                        objRow.Item("Location") = CStr(HeaderRow(2))

                    Next
                End If

                ' get serial/lot items
                For Each LotRow As DataRow In dt.Rows
                    ' is serial/lot item
                    If CBool(LotRow.Item("InventorySerialNumber")) = True Then
                        ' Table 1 is read only when some line is flagged, so a file without serial
                        ' items needs no second result set.
                        Dim colSerialNumbers As New List(Of DataRow)
                        oSerialNumbers = New clSerialNumbers

                        ' get serial/lot items
                        For Each SerRow As DataRow In ds.Tables(1).Rows
                            ' Serial rows are matched to a line by part number alone, so two lines
                            ' for the same part would each collect every serial row for that part.
                            If SerRow.Item("OriginItemCode") = CType(LotRow.Item("Number"), String) Then
                                colSerialNumbers.Add(SerRow)
                            End If
                        Next

                        ' has serial/lot items
                        If colSerialNumbers.Count > 0 Then
                            For Each SerRow As DataRow In colSerialNumbers

                                Dim aItem As New clSerialNumber
                                ' lngMaxLine runs across the whole import and does not restart per
                                ' line, so LineNumber is a document-wide sequence starting at 1.
                                aItem.LineNumber = lngMaxLine
                                aItem.SerialNumber = CType(SerRow.Item(1), String)
                                ' Quantities are stored unsigned; the direction comes from the
                                ' sign of the line's Qty, not from the serial row.
                                If CDec(SerRow.Item(2)) < 0 Then
                                    aItem.Quantity = CDec(SerRow.Item(2) * -1)
                                Else
                                    aItem.Quantity = CDec(SerRow.Item(2))
                                End If
                                aItem.Unit = CType(SerRow.Item(3), String)
                                aItem.ExpiryDateExists = CBool(SerRow.Item(5))
                                If CBool(SerRow.Item(5)) = True Then
                                    ' Column 6 is read only when the expiry flag in column 5 is
                                    ' true.
                                    aItem.ExpiryDate = CDate(SerRow.Item(6))
                                End If
                                ' Every serial item inherits the line's resolved bin rather than
                                ' taking a bin from the serial row.
                                aItem.Bin = CType(LotRow.Item("Bin"), String)
                                aItem.BinId = CType(LotRow.Item("BinId"), Long)
                                aItem.InvSerialType = CStr(SerRow.Item(8))

                                ' Column 7 becomes the PL_SerialLotTypes value that later chooses
                                ' between the lot and serial paths; column 8 is kept as text in
                                ' InvSerialType.
                                aItem.SerialLotType = CType(CInt(SerRow.Item(7)), PL_SerialLotTypes)

                                aItem.DimensionExists = CBool(SerRow.Item(9))
                                aItem.Dimension = CStr(SerRow.Item(10))

                                oSerialNumbers.Add(aItem)

                                lngMaxLine = lngMaxLine + 1
                            Next
                        End If

                        ' Only a non-empty collection is stored in UserData; an empty one leaves
                        ' UserData DBNull and the line Unassigned.
                        If oSerialNumbers.Count > 0 Then
                            LotRow.Item("UserData") = oSerialNumbers
                            LotRow.Item("SerialLot") = "Assigned"
                        Else
                            If CBool(LotRow.Item("InventorySerialNumber")) = True Then
                                LotRow.Item("SerialLot") = "Unassigned"
                            End If
                        End If
                    End If
                Next
            End If

            Dim strPostAccount As String = String.Empty
            Dim strPostDesc As String = String.Empty
            Dim strPostLocation As String = String.Empty
            Dim strIncExLocation As String = String.Empty
            ' The session date is used for the journal and inventory postings, while the header's
            ' system date is today's date.
            Dim dtJournalDate As Date = mSysVariables.dteSessionDate

            Dim clSecurity As clAcctSecurity = New clAcctSecurity(trans, cn)


            Dim clLnkAccts As New clLinkedAccounts(mSysVariables.dteSessionDate, trans, cn, PL_ManStandardCost, PL_DAFromSO)
            ' The adjustment write-off account is used only when the access check for the user
            ' name Promtek passes; otherwise postings go to the literal account 0000-0000.
            If clSecurity.GLAccountAccess(clLnkAccts.AdjustmentWriteoff, "Promtek") = True Then
                strPostAccount = clLnkAccts.AdjustmentWriteoff ' if change update it in accounts.asmx as well
                strPostDesc = clLnkAccts.AdjustmentWriteoffDESC
            Else
                strPostAccount = "0000-0000"
            End If

            ' This catches a linked write-off account that is empty but passed the access check;
            ' the fallback string is never empty.
            If Len(strPostAccount) = 0 Then
                strErrorMessage &= "Please Select an Expense Account." & Environment.NewLine
                strReturnErrorMessage = strErrorMessage
                Return strReturnErrorMessage
            End If

            ' Every inventory, serial and header posting uses this company-level location,
            ' whatever the Location column of each line says.
            strPostLocation = CStr(New SqlCommand("SELECT strManPromtekLoc FROM tblCoOpts", cn, trans).ExecuteScalar())

            'Validation check for Adjustment Edits when Qty = 0 or Serial/Lot User data is empty
            lngLineNo = 1
            ' Stops at the first failing line, so a file with several bad lines reports only one;
            ' the counter advances for every row, matching RowId.
            For Each HeaderRow As Data.DataRow In dt.Rows
                If Len(CStr(HeaderRow("Number"))) > 0 And CDec(HeaderRow("Qty")) = 0 Then
                    strErrorMessage &= "Line " & lngLineNo & " has no quantity for adjustment." & Environment.NewLine
                    strReturnErrorMessage = strErrorMessage
                    Return strReturnErrorMessage
                ElseIf CBool(HeaderRow("InventorySerialNumber")) And (IsDBNull(HeaderRow("UserData")) Or HeaderRow("UserData") Is Nothing) Then
                    strErrorMessage &= "Line #" & lngLineNo & " Does Not Have Serial / Lot Numbers Assigned."
                    strReturnErrorMessage = strErrorMessage
                    Return strReturnErrorMessage
                End If
                lngLineNo = lngLineNo + 1
            Next


            ' clInvEntry collects one entry per line with quantity, total amount and bin; its
            ' InvTrackingID and its AddEntries, RemoveEntries and Entries lists are read after
            ' uCommitJournal to build the journal and header.
            Dim clInvEntryAdj As New clInvEntry(trans, clInvEntry.InvEntryType.Adjustments, dtJournalDate, cn, PL_NonIntegratedStock)

            ' add to store
            For lngIndex As Integer = 0 To dt.Rows.Count - 1

                If Len(CStr(dt.Rows(lngIndex).Item("Number"))) > 0 Then
                    ' Rows with an empty part number are skipped, but lngIndex + 1 still advances,
                    ' so the line number passed here equals RowId.
                    clInvEntryAdj.Add(CStr(dt.Rows(lngIndex).Item("Number")), strPostLocation, CDec(dt.Rows(lngIndex).Item("Qty")), lngIndex + 1, True, CDec(dt.Rows(lngIndex).Item("Amount")), 0, 0, False, 0, 0, False, 0, False, False, False)
                    clInvEntryAdj.AddBinEntries(CStr(dt.Rows(lngIndex).Item("Number")), strPostLocation, CDec(dt.Rows(lngIndex).Item("Qty")), lngIndex + 1, CLng(dt.Rows(lngIndex).Item("BinId")))
                End If
            Next

            clInvEntryAdj.uCommitJournal(False)

            'Stock Journal
            Dim clStockJournalEntry As clGLEntry
            Dim lngLCost As Integer = 0

            ' The journal is in home currency at rate 1 and dated with the session date.
            clStockJournalEntry = New clGLEntry(trans, dtJournalDate, PL_HomeCurrencyCode, 1, False, cn)
            clStockJournalEntry.CallingModule = clGLEntry.JournalModule.aecjm_InventoryAndServices
            clStockJournalEntry.BankReconTransType = clGLEntry.BankReconTransTransactionTypes.Misc
            clStockJournalEntry.BankReconType = clGLEntry.BankReconTransModuleTypes.Inventory

            clStockJournalEntry.CustVendGenInvID = CStr(clInvEntryAdj.InvTrackingID)
            clStockJournalEntry.EntryType = clGLEntry.JournalEntryType.aecjet_InventoryAdjustments

            clStockJournalEntry.PayType = clGLEntry.JournalEntryPayType.Unclassifed
            ' strDocCmt is the text of the first ReasonCode element; if the XML has none,
            ' SelectSingleNode returns Nothing, reading InnerText throws, and the outer Catch
            ' returns the message before anything is written.
            clStockJournalEntry.Comment = strDocCmt
            clStockJournalEntry.Source = strReference

            ' The third AddEntry argument is the slot the Entries loop fills with IsCredit flags,
            ' so add-entries post to the write-off account with True and remove-entries with
            ' False, each for its SpecifiedValue.
            For lngNumberSV As Integer = 0 To clInvEntryAdj.AddEntriesCount - 1
                clStockJournalEntry.AddEntry(mSysFunctions.GetAccountNumber(strPostAccount), clInvEntryAdj.AddEntries(lngNumberSV).SpecifiedValue, True, strReference, lngLCost, 0, "", False, "", 0, False)
            Next lngNumberSV

            For lngNumberSV As Integer = 0 To clInvEntryAdj.RemoveEntriesCount - 1
                clStockJournalEntry.AddEntry(mSysFunctions.GetAccountNumber(strPostAccount), clInvEntryAdj.RemoveEntries(lngNumberSV).SpecifiedValue, False, strReference, lngLCost, 0, "", False, "", 0, False)
            Next lngNumberSV

            ' Revenue and expense pairs are always added; asset and variance entries are added
            ' only for integrated stock, the same condition that decides whether the journal is
            ' committed.
            For lngCounter As Integer = 0 To clInvEntryAdj.EntriesCount - 1
                clStockJournalEntry.AddEntry(clInvEntryAdj.Entries(lngCounter).RevenueAccount, clInvEntryAdj.Entries(lngCounter).AmountRevenue, clInvEntryAdj.Entries(lngCounter).AmountRevenueIsCredit, strReference, lngLCost, 0, "", False, "", 0, False)
                clStockJournalEntry.AddEntry(clInvEntryAdj.Entries(lngCounter).ExpenseAccount, clInvEntryAdj.Entries(lngCounter).AmountExp, clInvEntryAdj.Entries(lngCounter).AmountExpIsCredit, strReference, lngLCost, 0, "", False, "", 0, False)
                If Not PL_NonIntegratedStock Then
                    clStockJournalEntry.AddEntry(clInvEntryAdj.Entries(lngCounter).AssetAccount, clInvEntryAdj.Entries(lngCounter).AmountAsset, clInvEntryAdj.Entries(lngCounter).AmountAssetIsCredit, strReference, lngLCost, 0, "", False, "", 0, False)
                    clStockJournalEntry.AddEntry(clInvEntryAdj.Entries(lngCounter).VarianceAccount, clInvEntryAdj.Entries(lngCounter).AmountVariance, clInvEntryAdj.Entries(lngCounter).AmountVarianceIsCredit, strReference, lngLCost, 0, "", False, "", 0, False)
                End If
            Next lngCounter

            ' Only for integrated stock is the journal committed; otherwise lngReturnTransID stays
            ' 0, and that 0 is what uCommitInvTrans and the header's journal id receive.
            If Not PL_NonIntegratedStock Then
                clStockJournalEntry.uCommit(False, False)
                lngReturnTransID = clStockJournalEntry.RETURNTransJournalNumber
            End If
            ' Called after the journal so it can receive the journal number along with the
            ' reference and comment.
            clInvEntryAdj.uCommitInvTrans(lngReturnTransID, PL_InvTrackingModuleTypes.gclmAdjustment, strReference, strDocCmt)

            ' The header total sums Amount over lines with a part number and non-zero Qty; for
            ' example, amounts 94.12 and -20.00 give 74.12.
            Dim decTotal As Decimal = 0

            For Each row As DataRow In dt.Rows
                If Len(CStr(row("Number"))) > 0 Then
                    If CDec(row("Qty")) <> 0 Then
                        decTotal = decTotal + CDec(row("Amount"))
                    End If
                End If
            Next row

            ' insert to header table
            Dim sqlcmdHD As SqlCommand
            Try
                ' VALUES is positional, so the parameter order must match tblInvAdjDoc's column
                ' order; the last four columns are written as 0 and three NULLs.
                sqlcmdHD = New SqlCommand("INSERT INTO tblInvAdjDoc VALUES (@SQstrAdjDocID,@SQintAdjDocID,@SQlngInvTrackID,@SQlngJourID,@SQdteSystemDate,@SQdteJournalDate,@SQstrUserName,@SQstrLocName,@SQstrComment,@SQintAccount,@SQdecTotal,@SQintDept,@SQstrFileName,0,NULL,NULL,NULL)", cn, trans)
                sqlcmdHD.Parameters.AddWithValue("@SQstrAdjDocID", strReference)
                sqlcmdHD.Parameters.AddWithValue("@SQintAdjDocID", lngNextDocNumber)
                sqlcmdHD.Parameters.AddWithValue("@SQlngInvTrackID", clInvEntryAdj.InvTrackingID)
                sqlcmdHD.Parameters.AddWithValue("@SQlngJourID", lngReturnTransID)
                ' SystemDate is today's date while JournalDate is the session date; the user name
                ' is the literal Promtek.
                sqlcmdHD.Parameters.AddWithValue("@SQdteSystemDate", DateTime.Today)
                sqlcmdHD.Parameters.AddWithValue("@SQdteJournalDate", dtJournalDate)
                sqlcmdHD.Parameters.AddWithValue("@SQstrUserName", "Promtek")
                sqlcmdHD.Parameters.AddWithValue("@SQstrLocName", strPostLocation)
                sqlcmdHD.Parameters.AddWithValue("@SQstrComment", strDocCmt)
                sqlcmdHD.Parameters.AddWithValue("@SQintAccount", mSysFunctions.GetAccountNumber(strPostAccount))
                sqlcmdHD.Parameters.AddWithValue("@SQdecTotal", decTotal)
                sqlcmdHD.Parameters.AddWithValue("@SQintDept", DBNull.Value)
                sqlcmdHD.Parameters.AddWithValue("@SQstrFileName", strFileName)
                sqlcmdHD.ExecuteNonQuery()
            Catch sqlex As SqlException When sqlex.Number = 2627 ' MUST detect sql exception
                strErrorMessage &= sqlex.Message & Environment.NewLine
                strReference = GetNextDocNumber("ADJUSTMENT", 1)
                strReturnErrorMessage = strErrorMessage

                Return strReturnErrorMessage
            Catch ex As Exception
                strErrorMessage &= ex.Message & Environment.NewLine
                strReturnErrorMessage = strErrorMessage
                Return strReturnErrorMessage
            End Try

            ' insert to detail table

            lngLineNo = 1

            ' lngLineNo advances for every row, including rows skipped for an empty part number,
            ' so detail, project and serial rows share the RowId numbering.
            For Each row As DataRow In dt.Rows
                If Len(CStr(row("Number"))) > 0 Then

                    ' Positional insert into tblInvAdjDocDT; the trailing three columns are always
                    ' 0.
                    Dim sqlcmdDT As New SqlCommand("INSERT INTO tblInvAdjDocDT VALUES (@SQstrAdjDocID,@SQintLineNo,@SQstrPartNumber,@SQdecQty,@SQdecUnitCost,@SQdecAmount,@SQlngBinId,0,0,0)", cn, trans)
                    sqlcmdDT.Parameters.AddWithValue("@SQstrAdjDocID", strReference)
                    sqlcmdDT.Parameters.AddWithValue("@SQintLineNo", lngLineNo)
                    sqlcmdDT.Parameters.AddWithValue("@SQstrPartNumber", CStr(row("Number")))

                    sqlcmdDT.Parameters.AddWithValue("@SQdecQty", CDec(row("Qty")))
                    sqlcmdDT.Parameters.AddWithValue("@SQdecUnitCost", CDec(row("Cost")))
                    sqlcmdDT.Parameters.AddWithValue("@SQdecAmount", CDec(row("Amount")))
                    sqlcmdDT.Parameters.AddWithValue("@SQlngBinId", CLng(row("BinId")))
                    sqlcmdDT.ExecuteNonQuery()

                    ' insert project
                    If Not IsDBNull(row("Project")) AndAlso (Not IsNothing(CStr(row("Project"))) And Len(CStr(row("Project"))) > 0) Then
                        Dim sqlcmdProject As New SqlCommand("INSERT INTO tblInvAdjDocDTPrj (strAdjDocID,intLineNo,strProjNumber,strStage) VALUES (@SQstrAdjDocID,@SQintLineNo,@SQstrProjNumber,'')", cn, trans)
                        sqlcmdProject.Parameters.AddWithValue("@SQstrAdjDocID", strReference)
                        sqlcmdProject.Parameters.AddWithValue("@SQintLineNo", lngLineNo)
                        sqlcmdProject.Parameters.AddWithValue("@SQstrProjNumber", CStr(row("Project")))
                        sqlcmdProject.ExecuteNonQuery()
                    End If

                    '*******************SERIAL NUMBER TRACKING****************************************
                    'insert serial number
                    If CBool(row("InventorySerialNumber")) = True Then
                        ' Validation already returned for any serial line whose UserData is
                        ' DBNull, so every serial line reaching here carries a clSerialNumbers
                        ' collection.
                        If Not IsNothing(row("UserData")) Then
                            ' Both commands are built once per line and reused for each item;
                            ' clearing their parameters before each item keeps names from being
                            ' added twice.
                            Dim sqlcmdSerialLotNumbers As New SqlCommand("INSERT INTO tblInvAdjDocDTSerial (strAdjDocID,intLineNo,strSerialNumber,decQty,strUnit,bitExpiryDate,dteExpiryDate,intSerialLotType,lngBinId) VALUES (@SQDocID,@SQintLineNo,@SQstrSerialNumber,@SQdecQty,@SQstrUnit,@SQbitExpiryDate,@SQdteExpiryDate,@SQintSerialLotType,@SQlngBinId)", cn, trans)

                            Dim sqlcmdSerialNumberTracking As New SqlCommand("INSERT INTO tblSerialNumberTracking (strPartNumber,strSerialNumber,strUserName,dteUpdatedDate,intType,strDocID,intLineNo,decQty,strLocation,intStatus,bitExpiryDate,dteExpiryDate,lngBinId) VALUES (@SQstrPartNumber,@SQstrSerialNumber,@SQstrUserName,@SQdteUpdatedDate,@SQintType,@SQstrDocID,@SQintLineNo,@SQdecQty,@SQstrLocation,@SQintStatus,@SQbitExpiryDate,@SQdteExpiryDate,@SQlngBinId)", cn, trans)

                            Dim colSerialNumbers As clSerialNumbers = CType(row("UserData"), clSerialNumbers)
                            Dim lngSerialCount As Integer = colSerialNumbers.Count
                            ' The collection is indexed from 0 inside a 1-based loop, hence
                            ' lngCount - 1.
                            For lngCount As Integer = 1 To lngSerialCount
                                sqlcmdSerialLotNumbers.Parameters.Clear()
                                sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQDocID", strReference)
                                sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQintLineNo", lngLineNo)
                                sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQstrSerialNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                                sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQdecQty", colSerialNumbers(lngCount - 1).Quantity)
                                sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQstrUnit", colSerialNumbers(lngCount - 1).Unit)
                                sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQbitExpiryDate", colSerialNumbers(lngCount - 1).ExpiryDateExists)

                                If colSerialNumbers(lngCount - 1).ExpiryDateExists = True Then
                                    ' Formatting to a midnight string and converting back drops
                                    ' the time part, so an expiry carrying 15:30 is stored at
                                    ' 00:00 of the same day.
                                    sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQdteExpiryDate", CDate(colSerialNumbers(lngCount - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                                Else
                                    sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                                End If

                                sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQintSerialLotType", colSerialNumbers(lngCount - 1).SerialLotType)
                                sqlcmdSerialLotNumbers.Parameters.AddWithValue("@SQlngBinId", colSerialNumbers(lngCount - 1).BinId)
                                sqlcmdSerialLotNumbers.ExecuteNonQuery()

                                ' Only items with an empty LastDoc get tracking history and
                                ' stock-location updates; every item still gets its adjustment
                                ' serial row above.
                                If colSerialNumbers(lngCount - 1).LastDoc.Length = 0 Then
                                    Dim lngStatus As Integer = 0
                                    Dim decValue As Decimal = 0

                                    ' A negative line quantity marks the item as stock in and any
                                    ' other quantity as stock out; this status is checked against
                                    ' the current one and written to the tracking and serial rows.
                                    If CDec(row("Qty")) < 0 Then
                                        lngStatus = PL_SerialLotNumTypes.gcslntStockIn
                                    Else
                                        lngStatus = PL_SerialLotNumTypes.gcslntStockOut
                                    End If

                                    ' ics16857 check if serial in inventory
                                    If colSerialNumbers(lngCount - 1).SerialLotType = PL_SerialLotTypes.gclsltSerial Then

                                        Dim cmdExits As SqlCommand = New SqlCommand("SELECT intStatus, strLocName FROM tblInvSerialExt WHERE strPartNumber = @SQstrPartNumber AND strSerialNumber = @SQstrSerialNumber AND lngBinId = @SQlngBinId", cn, trans)
                                        cmdExits.Parameters.AddWithValue("@SQstrPartNumber", CStr(row("Number")))
                                        cmdExits.Parameters.AddWithValue("@SQstrSerialNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                                        cmdExits.Parameters.AddWithValue("@SQlngBinId", CStr(colSerialNumbers(lngCount - 1).BinId))
                                        Using resExits As SqlDataReader = cmdExits.ExecuteReader()
                                            If resExits.HasRows Then
                                                resExits.Read()
                                                If StrComp(CStr(lngStatus), CStr(CInt(resExits(0))), CompareMethod.Binary) = 0 Or StrComp(strPostLocation, resExits(1), CompareMethod.Text) <> 0 Then
                                                    strErrorMessage &= "Can't Adjust Serial Items that Contain Subsequent Movement - " & colSerialNumbers(lngCount - 1).SerialNumber
                                                    strReturnErrorMessage = strErrorMessage
                                                    Return strReturnErrorMessage
                                                End If
                                            End If
                                            resExits.Close()
                                        End Using
                                    End If


                                    decValue = 0

                                    sqlcmdSerialNumberTracking.Parameters.Clear()
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrPartNumber", CStr(row("Number")))
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrSerialNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrUserName", "Promtek")
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQdteUpdatedDate", Today())
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQintType", PL_SerialNumberTypes.gclsntAdjustment)
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrDocID", strReference)
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQintLineNo", lngLineNo)
                                    ' The tracking row records the unsigned item quantity; the
                                    ' signed change goes into decValue for the stock-location
                                    ' tables.
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQdecQty", colSerialNumbers(lngCount - 1).Quantity)


                                    ' decValue is the change applied to tblInvLotExt or stored in
                                    ' tblInvSerialExt. On a negative line a lot gives minus its
                                    ' quantity and a serial gives 0; otherwise it is the item
                                    ' quantity. For example, a lot item of 4 on a Qty -4 line
                                    ' gives -4.
                                    If CDec(row("Qty")) < 0 Then
                                        If colSerialNumbers(lngCount - 1).SerialLotType = PL_SerialLotTypes.gclsltLot Then
                                            decValue = colSerialNumbers(lngCount - 1).Quantity * -1
                                        Else
                                            decValue = 0
                                        End If
                                    Else
                                        decValue = colSerialNumbers(lngCount - 1).Quantity
                                    End If

                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrLocation", strPostLocation)
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQintStatus", lngStatus)


                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQbitExpiryDate", colSerialNumbers(lngCount - 1).ExpiryDateExists)

                                    If colSerialNumbers(lngCount - 1).ExpiryDateExists = True Then
                                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQdteExpiryDate", CDate(colSerialNumbers(lngCount - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                                    Else
                                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                                    End If

                                    ' Tracking takes the bin from the line, which equals the
                                    ' item's BinId since every item inherited the line's bin.
                                    sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQlngBinId", CStr(row("BinId")))
                                    sqlcmdSerialNumberTracking.ExecuteNonQuery()

                                    ' cmd1 gets its text from the branch below and its parameters
                                    ' by name, so the shared parameters added after the branch
                                    ' serve both the UPDATE and the INSERT forms.
                                    Dim cmd1 As SqlCommand
                                    ' insert or update inventory serial/lot numbers location
                                    cmd1 = New SqlCommand
                                    cmd1.Connection = cn
                                    cmd1.Transaction = trans

                                    ' Lots accumulate: an existing row for the same part, lot,
                                    ' location and bin has decValue added to it, otherwise a new
                                    ' row is inserted with it. Serials are matched by part, serial
                                    ' and bin only, and an existing row is overwritten with the
                                    ' new location, quantity, status and document.
                                    If colSerialNumbers(lngCount - 1).SerialLotType = PL_SerialLotTypes.gclsltLot Then
                                        Dim cmdExistsLot As SqlCommand = New SqlCommand("SELECT COUNT(strLotNumber) FROM tblInvLotExt WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId", cn, trans)
                                        cmdExistsLot.Parameters.AddWithValue("@SQPartNumber", CStr(row("Number")))
                                        cmdExistsLot.Parameters.AddWithValue("@SQLotNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                                        cmdExistsLot.Parameters.AddWithValue("@SQLocName", strPostLocation)
                                        cmdExistsLot.Parameters.AddWithValue("@SQlngBinId", CStr(colSerialNumbers(lngCount - 1).BinId))
                                        If CInt(cmdExistsLot.ExecuteScalar()) > 0 Then
                                            cmd1.CommandText = "UPDATE tblInvLotExt SET decQty = decQty + @SQQty, dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName  AND lngBinId = @SQlngBinId"

                                        Else
                                            ' Positional insert, so the values must follow
                                            ' tblInvLotExt's column order; GETDATE() fills the
                                            ' last column.
                                            cmd1.CommandText = "INSERT INTO tblInvLotExt VALUES (@SQPartNumber,@SQLotNumber,@SQLocName,@SQQty,@SQbitExpiryDate,@SQdteExpiryDate,@SQUpdatedDate,@SQlngBinId,GETDATE())"
                                            cmd1.Parameters.AddWithValue("@SQbitExpiryDate", colSerialNumbers(lngCount - 1).ExpiryDateExists)

                                            If colSerialNumbers(lngCount - 1).ExpiryDateExists = True Then
                                                cmd1.Parameters.AddWithValue("@SQdteExpiryDate", CDate(colSerialNumbers(lngCount - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                                            Else
                                                cmd1.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)

                                            End If
                                        End If
                                        cmd1.Parameters.AddWithValue("@SQLotNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                                    Else
                                        Dim cmdExists As SqlCommand = New SqlCommand("SELECT COUNT(strSerialNumber) FROM tblInvSerialExt WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber AND lngBinId = @SQlngBinId", cn, trans)
                                        cmdExists.Parameters.AddWithValue("@SQPartNumber", CStr(row("Number")))
                                        cmdExists.Parameters.AddWithValue("@SQSerialNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                                        cmdExists.Parameters.AddWithValue("@SQlngBinId", CStr(colSerialNumbers(lngCount - 1).BinId))
                                        If CInt(cmdExists.ExecuteScalar()) > 0 Then
                                            cmd1.CommandText = "UPDATE tblInvSerialExt SET strLocName = @SQLocName, decQty = @SQQty, intStatus = @SQStatus, strDocID = @SQDocID, dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber  AND lngBinId = @SQlngBinId"
                                        Else
                                            ' Positional insert in tblInvSerialExt's column order;
                                            ' dimension values are used only by this form, and
                                            ' GETDATE() fills the last column.
                                            cmd1.CommandText = "INSERT INTO tblInvSerialExt VALUES (@SQPartNumber,@SQSerialNumber,@SQLocName,@SQQty,@SQStatus,@SQDocID,@SQUpdatedDate,@SQDimensionExist,@SQDimension,@SQlngBinId,GETDATE())"
                                        End If
                                        cmd1.Parameters.AddWithValue("@SQSerialNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                                        cmd1.Parameters.AddWithValue("@SQStatus", lngStatus)
                                        cmd1.Parameters.AddWithValue("@SQDocID", strReference)

                                        ' An item without a dimension is written as False with an
                                        ' empty string.
                                        If colSerialNumbers(lngCount - 1).DimensionExists = True Then
                                            cmd1.Parameters.AddWithValue("@SQDimensionExist", CBool(True))
                                            cmd1.Parameters.AddWithValue("@SQDimension", CStr(colSerialNumbers(lngCount - 1).Dimension))
                                        Else
                                            cmd1.Parameters.AddWithValue("@SQDimensionExist", CBool(False))
                                            cmd1.Parameters.AddWithValue("@SQDimension", "")
                                        End If
                                    End If
                                    ' BinId, part, location, quantity and date are used by all
                                    ' four statement forms, so they are added once after the
                                    ' branch.
                                    cmd1.Parameters.AddWithValue("@SQlngBinId", colSerialNumbers(lngCount - 1).BinId)


                                    cmd1.Parameters.AddWithValue("@SQPartNumber", CStr(row("Number")))
                                    cmd1.Parameters.AddWithValue("@SQLocName", strPostLocation)
                                    cmd1.Parameters.AddWithValue("@SQQty", decValue)
                                    cmd1.Parameters.AddWithValue("@SQUpdatedDate", DateTime.Today)
                                    cmd1.ExecuteNonQuery()
                                End If ' end if last doc

                            Next lngCount

                        End If
                    End If
                    '*******************End SERIAL NUMBER TRACKING****************************************

                End If

                lngLineNo = lngLineNo + 1
            Next row
            'update inventory EXT table
            lngLineNo = 1

            ' Runs after every line has been written, so the check sees final lot balances,
            ' including several items of one lot in the same file; for example, a lot row holding
            ' 5 that receives -8 ends at -3 and fails here.
            For Each row As DataRow In dt.Rows

                If Len(CStr(row("Number"))) > 0 Then
                    If CBool(row("InventorySerialNumber")) = True Then
                        If Not IsNothing(row("UserData")) Then

                            Dim colSerialNumbers As clSerialNumbers = CType(row("UserData"), clSerialNumbers)
                            Dim lngSerialCount As Integer = colSerialNumbers.Count
                            Dim cmdExistsLot As SqlCommand

                            For lngCount As Integer = 1 To lngSerialCount
                                If colSerialNumbers(lngCount - 1).SerialLotType = PL_SerialLotTypes.gclsltLot Then
                                    ' The lot is matched by part, lot number, posting location and
                                    ' the item's bin, the same keys used when the row was updated
                                    ' or inserted.
                                    cmdExistsLot = New SqlCommand("SELECT decQty FROM tblInvLotExt WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @lngBinId", cn, trans)
                                    cmdExistsLot.Parameters.AddWithValue("@SQPartNumber", CStr(row("Number")))
                                    cmdExistsLot.Parameters.AddWithValue("@SQLotNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                                    cmdExistsLot.Parameters.AddWithValue("@SQLocName", strPostLocation)
                                    cmdExistsLot.Parameters.AddWithValue("@SQStatus", PL_SerialNumberStatus.gclsntStockOut)
                                    cmdExistsLot.Parameters.AddWithValue("@lngBinId", colSerialNumbers(lngCount - 1).BinId)
                                    ' When no lot row is found, ExecuteScalar returns Nothing and
                                    ' CDec gives 0, so the check passes.
                                    Dim decLotQty = CDec(cmdExistsLot.ExecuteScalar())

                                    ' A negative balance ends the method with an error, leaving
                                    ' every earlier write inside the open transaction for the
                                    ' caller.
                                    If decLotQty < 0 Then
                                        strErrorMessage &= "Can't Change Lot Items that Contain Subsequent Movement - " & colSerialNumbers(lngCount - 1).SerialNumber
                                        strReturnErrorMessage = strErrorMessage
                                        Return strReturnErrorMessage
                                    End If
                                End If
                            Next

                        End If
                    End If
                End If
                lngLineNo = lngLineNo + 1
            Next row

        Catch ex As Exception
            ' Any exception, including a failed cast of an XML value or a missing result set, is
            ' turned into the returned message.
            strErrorMessage &= ex.Message & Environment.NewLine
            strReturnErrorMessage = strErrorMessage
            Return strReturnErrorMessage
        End Try

        ' Reaching here means no step failed, and strErrorMessage is still the empty string it
        ' started as.
        Return strErrorMessage
    End Function

#End Region

#End Region

#End Region

End Class
