' Posts work in progress against a manufacturing job from an imported results file, with one
' function for issued components and one for labour and machine time. Both follow the same path:
' read the job's reference and type, take the next WIP number from tblManWIP and pass it through
' the lngNextWIPNumber field to GetNextDocNumber, turn the XML into tables with a stored
' procedure, post a ledger journal, and then write the tblManWIP header and its detail rows. Every
' statement runs on the caller's connection and transaction. The caller reads the returned text to
' decide whether to commit. When a function returns early, whatever it has already written is
' still inside that transaction.
Imports System.Data.SqlClient
Imports System.Xml

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits Form

#Region "Load Record - WIP Import"

    ''' <summary>
    ''' Issues the components of one component-results file to a job inside the caller's connection
    ''' and transaction. ReadDO_XML returns the component lines in table 0 (0 part number, 1
    ''' description, 2 location, 3 quantity issued, 5/6 and 7/8 cost ratio pairs, 10 serial flag, 11
    ''' dimension flag, 12 serial required) and their serial and lot numbers in table 1, tied to a
    ''' line by OriginItemCode and its 1-based RowId. The stock leaves at cost, the job's WIP account
    ''' is debited with the same value, and the WIP document, its lines and serial movements are
    ''' recorded. It returns an empty string on success and error text otherwise, and it never
    ''' commits or rolls back the transaction itself.
    ''' </summary>
    Private Function LoadRecordWIPImport(ByVal docNumber As String, ByVal XmlData As XmlDataDocument, ByVal cn As SqlConnection, ByVal trans As SqlTransaction, ByVal strFileName As String) As String
        ' Each failure path appends one line to this text and returns straight away, so it holds
        ' at most one message when it is handed back.
        Dim strBadMsg As String = String.Empty

        Try
            Dim strJobDesc As String = String.Empty
            Dim intJobType As Integer = 0
            Dim lngJourID As Long = 0
            Dim lngLineNo As Integer = 0
            ' This counter runs across every line of the file and starts at 1, so each serial or
            ' lot entry gets a LineNumber that is unique within the document, not within its line.
            Dim lngMaxLine As Integer = 1
            ' The journal, the linked accounts, the inventory entry and the header's
            ' dteJournalDate all use the session date, while dteSystemDate on the header uses
            ' DateTime.Today.
            Dim dtJournalDate As Date = mSysVariables.dteSessionDate

            ' The WIP document takes the job's current type, which the job close later overwrites
            ' on every WIP document of the job.
            Dim cmdJob As New SqlCommand("SELECT strReference, intType FROM tblManJob WHERE strJBDocID = @SQJBDocID", cn, trans)
            cmdJob.Parameters.AddWithValue("@SQJBDocID", docNumber)
            ' If no job matches, the loop body does not run, so the description stays empty and
            ' the type stays 0. If several rows match, the last one read wins. A NULL in either
            ' column fails the cast and ends in the Catch below.
            Using rdrJob As SqlDataReader = cmdJob.ExecuteReader()
                While rdrJob.Read()
                    strJobDesc = CStr(rdrJob(0))
                    intJobType = CInt(rdrJob(1))
                End While
                rdrJob.Close()
            End Using

            ' The next number is the current maximum plus one, or 1 on an empty table. For
            ' example, a maximum of 41 gives "WP-000000042".
            Dim cmd As New SqlCommand("SELECT ISNULL(MAX(lngID), 0) + 1 FROM tblManWIP", cn, trans)
            ' The number is stored in the form-level field, not passed as an argument.
            ' GetNextDocNumber is called on the next line, so these two lines keep their order.
            lngNextWIPNumber = CLng(cmd.ExecuteScalar())
            Dim strWIPDocID As String = GetNextDocNumber("WIP", 0)

            Dim ds As New DataSet()
            Dim sprocImportXML As New SqlCommand("ReadDO_XML", cn, trans)
            sprocImportXML.CommandType = CommandType.StoredProcedure
            ' The procedure receives the document's InnerXml, read as a whole XML document,
            ' together with the job number. The 240-second timeout gives large files time to be
            ' shredded.
            sprocImportXML.Parameters.Add(New SqlParameter("@MyXML", SqlDbType.Xml, 0, ParameterDirection.Input, True, 0, 0, Nothing, DataRowVersion.Current, New System.Data.SqlTypes.SqlXml(New XmlTextReader(XmlData.InnerXml, XmlNodeType.Document, Nothing))))
            sprocImportXML.Parameters.AddWithValue("@SQJBDocID", docNumber)
            sprocImportXML.CommandTimeout = 240
            Dim sdaImportXML As New SqlDataAdapter(sprocImportXML)
            ' Fill puts each result set of the procedure into its own table in order. That is why
            ' the code below addresses Tables(0) and Tables(1) by position.
            sdaImportXML.Fill(ds)

            ' create store table
            Dim dt As New DataTable("WIPIssue")
            ' RowId is the line's 1-based position in table 0. It is the key that ties serial rows
            ' from table 1 to their line, because the part number alone could appear on several
            ' lines.
            dt.Columns.Add("RowId", GetType(Integer))
            dt.Columns.Add("Number", GetType(String))
            dt.Columns.Add("Desc", GetType(String))
            dt.Columns.Add("Location", GetType(String))
            dt.Columns.Add("Qty", GetType(Decimal))
            dt.Columns.Add("Cost", GetType(Decimal))
            dt.Columns.Add("Amount", GetType(Decimal))
            dt.Columns.Add("SerialLot", GetType(String))
            dt.Columns.Add("InventorySerialNumber", GetType(Boolean))
            dt.Columns.Add("SerDimExist", GetType(Boolean))
            dt.Columns.Add("BinId", GetType(Long))
            dt.Columns.Add("Bin", GetType(String))
            ' UserData holds the line's clSerialNumbers collection once serial rows are matched.
            ' It stays DBNull for untracked lines and for tracked lines with no matching serials.
            dt.Columns.Add("UserData", GetType(Object))

            ' Table 1 is read only for lines flagged as tracked, so a file without tracked
            ' components needs just table 0.
            If Not IsNothing(ds) And ds.Tables.Count > 0 Then
                For Each HeaderRow As DataRow In ds.Tables(0).Rows

                    Dim strBinCode As String = String.Empty
                    Dim lngBin As Long = 0
                    ' get default bin position, then the first allowed bin. If neither exists the
                    ' line keeps BinId 0 and an empty Bin.
                    Dim cmdbin As New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.bitDefault = 1", cn, trans)
                    ' CStr on a DBNull part number or location throws, and that ends in the Catch
                    ' with the conversion message.
                    cmdbin.Parameters.AddWithValue("@SQstrPartNumber", CStr(HeaderRow(0)))
                    cmdbin.Parameters.AddWithValue("@SQstrLocName", CStr(HeaderRow(2)))
                    Using resbin As SqlDataReader = cmdbin.ExecuteReader()
                        While resbin.Read()
                            ' If more than one default bin matches, the last row read is the one
                            ' kept.
                            strBinCode = resbin("BinCode")
                            lngBin = resbin("BinId")
                        End While
                        resbin.Close()
                    End Using

                    ' The allowed-bin lookup runs only when the default lookup produced no code.
                    ' Among several allowed bins, the last one read wins.
                    If String.IsNullOrEmpty(strBinCode) Then
                        cmdbin = New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.bitAllowed = 1", cn, trans)
                        cmdbin.Parameters.AddWithValue("@SQstrPartNumber", CStr(HeaderRow(0)))
                        cmdbin.Parameters.AddWithValue("@SQstrLocName", CStr(HeaderRow(2)))
                        Using resbin As SqlDataReader = cmdbin.ExecuteReader()
                            While resbin.Read()
                                strBinCode = resbin("BinCode")
                                lngBin = resbin("BinId")
                            End While
                            resbin.Close()
                        End Using
                    End If

                    Dim objRow As DataRow = dt.Rows.Add()
                    ' At this point lngLineNo numbers the working rows to give RowId. It is reset
                    ' to 1 for validation messages and reassigned per index when the detail rows
                    ' are written.
                    lngLineNo = lngLineNo + 1
                    objRow.Item("RowId") = lngLineNo
                    objRow.Item("Number") = CStr(HeaderRow(0))
                    objRow.Item("Desc") = CStr(HeaderRow(1))
                    objRow.Item("Location") = CStr(HeaderRow(2))
                    objRow.Item("Qty") = CDec(HeaderRow(3))
                    objRow.Item("BinId") = lngBin
                    objRow.Item("Bin") = strBinCode

                    ' The unit cost is the 7/8 ratio when column 8 is non-zero, otherwise the 5/6
                    ' ratio, rounded to 4 places. With both divisors zero the cost is 0.
                    Dim decCost As Decimal = 0
                    If CDec(HeaderRow(8)) <> 0 Then
                        decCost = Math.Round(CDec(HeaderRow(7)) / CDec(HeaderRow(8)), 4)
                    ElseIf CDec(HeaderRow(6)) <> 0 Then
                        decCost = Math.Round(CDec(HeaderRow(5)) / CDec(HeaderRow(6)), 4)
                    End If
                    ' Worked example: columns 7 and 8 of 250 and 100 give a cost of 2.5000. With
                    ' column 8 at 0 and columns 5 and 6 of 90 and 30, the cost is 3.0000. Qty 3 at
                    ' 2.5000 then gives an Amount of 7.50, and Qty -3 gives -7.50.
                    objRow.Item("Cost") = decCost

                    ' Amount keeps the sign of Qty: an issue adds to WIP, a return takes from it.
                    objRow.Item("Amount") = Math.Round(CDec(objRow.Item("Qty")) * decCost, 2)

                    ' A line is serial/lot tracked only when both column 10 and column 12 are true.
                    If CBool(HeaderRow(10)) = True And CBool(HeaderRow(12)) = True Then
                        ' Validation does not check this text. It checks the InventorySerialNumber
                        ' flag and whether UserData was filled.
                        objRow.Item("SerialLot") = "Unassigned"
                        objRow.Item("InventorySerialNumber") = True
                    Else
                        ' Untracked lines leave SerialLot and UserData as DBNull, and the later
                        ' serial steps skip them.
                        objRow.Item("InventorySerialNumber") = False
                    End If
                    objRow.Item("SerDimExist") = CBool(HeaderRow(11))
                Next

                ' get serial/lot items
                For Each LotRow As DataRow In dt.Rows
                    ' For every tracked line, the whole of table 1 is scanned, so the work grows
                    ' with lines times serial rows.
                    If CBool(LotRow.Item("InventorySerialNumber")) = True Then
                        Dim oSerialNumbers As New clSerialNumbers

                        ' Serial rows are matched to a line by part number and RowId, so a part on
                        ' two lines gets only its own serials on each.
                        For Each SerRow As DataRow In ds.Tables(1).Rows
                            ' The part number comparison ignores case because of
                            ' CompareMethod.Text. RowId must match exactly.
                            If StrComp(CStr(SerRow.Item("OriginItemCode")), CStr(LotRow.Item("Number")), CompareMethod.Text) = 0 And CInt(SerRow.Item("RowId")) = CInt(LotRow.Item("RowId")) Then
                                Dim aItem As New clSerialNumber
                                aItem.LineNumber = lngMaxLine
                                ' The serial row is read by position: 1 is the serial or lot
                                ' number, 2 the quantity, 3 the unit, 5 the expiry flag, 6 the
                                ' expiry date, 7 the serial/lot type, 8 the type text, 9 the
                                ' dimension flag and 10 the dimension.
                                aItem.SerialNumber = CStr(SerRow.Item(1))
                                ' The quantity is stored as an absolute value. The direction comes
                                ' from the sign of the line's Qty.
                                aItem.Quantity = Math.Abs(CDec(SerRow.Item(2)))
                                aItem.Unit = CStr(SerRow.Item(3))
                                aItem.ExpiryDateExists = CBool(SerRow.Item(5))
                                If aItem.ExpiryDateExists = True Then
                                    ' Column 6 is converted only when the flag is true, so it may
                                    ' be NULL for items without expiry.
                                    aItem.ExpiryDate = CDate(SerRow.Item(6))
                                End If
                                aItem.SerialLotType = CInt(SerRow.Item(7))
                                aItem.InvSerialType = CStr(SerRow.Item(8))
                                aItem.DimensionExists = CBool(SerRow.Item(9))
                                aItem.Dimension = CStr(SerRow.Item(10))
                                ' Location and bin come from the line, not from the serial row, so
                                ' every serial of a line moves at the line's bin, which is BinId 0
                                ' when no bin was found.
                                aItem.Location = CStr(LotRow.Item("Location"))
                                aItem.Bin = CStr(LotRow.Item("Bin"))
                                aItem.BinId = CLng(LotRow.Item("BinId"))
                                oSerialNumbers.Add(aItem)
                                lngMaxLine = lngMaxLine + 1
                            End If
                        Next

                        ' A tracked line with no matching serial rows keeps DBNull in UserData and
                        ' stays "Unassigned". The validation loop then rejects it.
                        If oSerialNumbers.Count > 0 Then
                            LotRow.Item("UserData") = oSerialNumbers
                            LotRow.Item("SerialLot") = "Assigned"
                        End If
                    End If
                Next
            End If

            ' Validation stops at the first failing line, numbered 1-based in file order, before
            ' anything is posted.
            lngLineNo = 1
            For Each HeaderRow As DataRow In dt.Rows
                If CDec(HeaderRow("Qty")) = 0 Then
                    strBadMsg &= "Line " & lngLineNo & " has no quantity for work in progress." & Environment.NewLine
                    Return strBadMsg
                ElseIf CBool(HeaderRow("InventorySerialNumber")) And (IsDBNull(HeaderRow("UserData")) Or HeaderRow("UserData") Is Nothing) Then
                    strBadMsg &= "Line #" & lngLineNo & " Does Not Have Serial / Lot Numbers Assigned." & Environment.NewLine
                    Return strBadMsg
                End If
                lngLineNo = lngLineNo + 1
            Next

            ' The linked accounts supply the WorkInProgress account that is debited or credited
            ' below. They are built for the session date inside the same transaction.
            Dim clLnkAccts As New clLinkedAccounts(dtJournalDate, trans, cn, PL_ManStandardCost, PL_DAFromSO)
            Dim clInvEntryWIP As New clInvEntry(trans, clInvEntry.InvEntryType.Adjustments, dtJournalDate, cn, PL_NonIntegratedStock)

            ' An issue is a negative adjustment at the line's value. Entry line numbers are the
            ' line position plus one, as are the detail and serial line numbers below.
            For lngIndex As Integer = 0 To dt.Rows.Count - 1
                ' The negation flips the sign. Qty 3 worth 7.50 is entered as -3 at -7.50, which
                ' takes stock out. A return line of Qty -2 is entered as +2, which puts stock
                ' back. The line number is the index plus one.
                clInvEntryWIP.Add(CStr(dt.Rows(lngIndex).Item("Number")), CStr(dt.Rows(lngIndex).Item("Location")), CDec(dt.Rows(lngIndex).Item("Qty")) * -1, lngIndex + 1, True, CDec(dt.Rows(lngIndex).Item("Amount")) * -1, 0, 0, False, 0, 0, False, 0, False, False, False)
                ' The bin entry uses the same line number and the line's BinId, which is 0 when
                ' neither bin lookup found a bin.
                clInvEntryWIP.AddBinEntries(CStr(dt.Rows(lngIndex).Item("Number")), CStr(dt.Rows(lngIndex).Item("Location")), CDec(dt.Rows(lngIndex).Item("Qty")) * -1, lngIndex + 1, CLng(dt.Rows(lngIndex).Item("BinId")))
            Next

            ' The ledger lines below, and the InvTrackingID they use, are read from the inventory
            ' entry only after this call.
            clInvEntryWIP.uCommitJournal(False)

            Dim clWIPJournalEntry As New clGLEntry(trans, dtJournalDate, PL_HomeCurrencyCode, 1, False, cn)
            clWIPJournalEntry.CallingModule = clGLEntry.JournalModule.aecjm_InventoryAndServices
            clWIPJournalEntry.BankReconTransType = clGLEntry.BankReconTransTransactionTypes.Misc
            clWIPJournalEntry.BankReconType = clGLEntry.BankReconTransModuleTypes.Inventory
            ' The inventory tracking ID links this journal to the stock movements just committed.
            clWIPJournalEntry.CustVendGenInvID = CStr(clInvEntryWIP.InvTrackingID)
            clWIPJournalEntry.EntryType = clGLEntry.JournalEntryType.aecjet_InventoryAdjustments
            clWIPJournalEntry.PayType = clGLEntry.JournalEntryPayType.Unclassifed
            clWIPJournalEntry.Comment = "Manufacturing - Issue Work In Progress"
            clWIPJournalEntry.Source = strWIPDocID

            ' Stock issued is debited to WIP and stock returned is credited, each at the value
            ' specified for its line. The inventory lines carry the other side.
            For lngNumberSV As Integer = 0 To clInvEntryWIP.RemoveEntriesCount - 1
                clWIPJournalEntry.AddEntry(clLnkAccts.WorkInProgress, clInvEntryWIP.RemoveEntries(lngNumberSV).SpecifiedValue, False, strWIPDocID, 0, 0, "", False, "", 0, False)
            Next lngNumberSV

            For lngNumberSV As Integer = 0 To clInvEntryWIP.AddEntriesCount - 1
                clWIPJournalEntry.AddEntry(clLnkAccts.WorkInProgress, clInvEntryWIP.AddEntries(lngNumberSV).SpecifiedValue, True, strWIPDocID, 0, 0, "", False, "", 0, False)
            Next lngNumberSV

            ' Each inventory entry adds a revenue and an expense posting. The asset and variance
            ' postings are added only when stock is integrated with the ledger.
            For lngCounter As Integer = 0 To clInvEntryWIP.EntriesCount - 1
                clWIPJournalEntry.AddEntry(clInvEntryWIP.Entries(lngCounter).RevenueAccount, clInvEntryWIP.Entries(lngCounter).AmountRevenue, clInvEntryWIP.Entries(lngCounter).AmountRevenueIsCredit, strWIPDocID, 0, 0, "", False, "", 0, False)
                clWIPJournalEntry.AddEntry(clInvEntryWIP.Entries(lngCounter).ExpenseAccount, clInvEntryWIP.Entries(lngCounter).AmountExp, clInvEntryWIP.Entries(lngCounter).AmountExpIsCredit, strWIPDocID, 0, 0, "", False, "", 0, False)
                If Not PL_NonIntegratedStock Then
                    clWIPJournalEntry.AddEntry(clInvEntryWIP.Entries(lngCounter).AssetAccount, clInvEntryWIP.Entries(lngCounter).AmountAsset, clInvEntryWIP.Entries(lngCounter).AmountAssetIsCredit, strWIPDocID, 0, 0, "", False, "", 0, False)
                    clWIPJournalEntry.AddEntry(clInvEntryWIP.Entries(lngCounter).VarianceAccount, clInvEntryWIP.Entries(lngCounter).AmountVariance, clInvEntryWIP.Entries(lngCounter).AmountVarianceIsCredit, strWIPDocID, 0, 0, "", False, "", 0, False)
                End If
            Next lngCounter

            ' The ledger journal is committed first, because its number is stamped on the
            ' inventory transactions and on the WIP document.
            clWIPJournalEntry.uCommit(False, False)
            ' The journal number read here is passed to the inventory transactions and stored on
            ' the WIP header.
            lngJourID = clWIPJournalEntry.RETURNTransJournalNumber

            ' The job's reference becomes the description on the inventory transactions. It is
            ' empty if the job lookup found nothing.
            clInvEntryWIP.uCommitInvTrans(lngJourID, PL_InvTrackingModuleTypes.aetim_InventoryAndServices, strWIPDocID, strJobDesc)

            ' insert to header table
            Dim sqlcmdHD As New SqlCommand("INSERT INTO tblManWIP (strWIPDocID, strJBDocID, lngInvTrackID, lngJourID, dteSystemDate, dteJournalDate, strUserName, intType, strFileName) VALUES (@SQstrWIPDocID, @SQstrJBDocID, @SQlngInvTrackID, @SQlngJourID, @SQdteSystemDate, @SQdteJournalDate, @SQstrUserName, @SQintType, @SQstrFileName)", cn, trans)
            sqlcmdHD.Parameters.AddWithValue("@SQstrWIPDocID", strWIPDocID)
            sqlcmdHD.Parameters.AddWithValue("@SQstrJBDocID", docNumber)
            ' This header row ties the WIP document to the job, to its stock movements through
            ' lngInvTrackID, and to its journal through lngJourID.
            sqlcmdHD.Parameters.AddWithValue("@SQlngInvTrackID", clInvEntryWIP.InvTrackingID)
            sqlcmdHD.Parameters.AddWithValue("@SQlngJourID", lngJourID)
            sqlcmdHD.Parameters.AddWithValue("@SQdteSystemDate", DateTime.Today)
            sqlcmdHD.Parameters.AddWithValue("@SQdteJournalDate", dtJournalDate)
            sqlcmdHD.Parameters.AddWithValue("@SQstrUserName", "Promtek")
            ' intType stores the job type read at the start, so the document records the type the
            ' job had when it was imported.
            sqlcmdHD.Parameters.AddWithValue("@SQintType", intJobType)
            sqlcmdHD.Parameters.AddWithValue("@SQstrFileName", strFileName)
            sqlcmdHD.ExecuteNonQuery()

            ' insert to detail table. decPostAmount is what the job close sums as the job's WIP.
            For lngIndex As Integer = 0 To dt.Rows.Count - 1
                Dim row As DataRow = dt.Rows(lngIndex)
                ' Detail, inventory and serial lines all use index plus one, so the same line
                ' number identifies a component in every table.
                lngLineNo = lngIndex + 1

                Dim sqlcmdDT As New SqlCommand("INSERT INTO tblManWIPCompInv (strWIPDocID, intLineNo, strPartNumber, strLocName, decQty, decUnitCost, decPostAmount, lngBinId) VALUES (@SQstrWIPDocID, @SQintLineNo, @SQstrPartNumber, @SQstrLocName, @SQdecQty, @SQdecUnitCost, @SQdecPostAmount, @SQlngBinId)", cn, trans)
                sqlcmdDT.Parameters.AddWithValue("@SQstrWIPDocID", strWIPDocID)
                sqlcmdDT.Parameters.AddWithValue("@SQintLineNo", lngLineNo)
                sqlcmdDT.Parameters.AddWithValue("@SQstrPartNumber", CStr(row("Number")))
                sqlcmdDT.Parameters.AddWithValue("@SQstrLocName", CStr(row("Location")))
                sqlcmdDT.Parameters.AddWithValue("@SQdecQty", CDec(row("Qty")))
                sqlcmdDT.Parameters.AddWithValue("@SQdecUnitCost", CDec(row("Cost")))
                sqlcmdDT.Parameters.AddWithValue("@SQdecPostAmount", CDec(row("Amount")))
                sqlcmdDT.Parameters.AddWithValue("@SQlngBinId", CLng(row("BinId")))
                sqlcmdDT.ExecuteNonQuery()

                '*******************SERIAL NUMBER TRACKING****************************************
                If CBool(row("InventorySerialNumber")) = True Then
                    ' The cast succeeds because validation has already rejected every tracked line
                    ' whose UserData was not filled.
                    Dim colSerialNumbers As clSerialNumbers = CType(row("UserData"), clSerialNumbers)

                    ' An issue takes the serial out of stock and a return puts it back.
                    Dim lngStatus As Integer = PL_SerialNumberStatus.gclsntStockOut
                    ' Example: a line of Qty 5 marks its serials as stock out, and a line of Qty
                    ' -5 marks them as in stock.
                    If CDec(row("Qty")) < 0 Then
                        lngStatus = PL_SerialNumberStatus.intInStock
                    End If

                    ' One command is built per line and reused for each of its serials. Its
                    ' parameters are rebuilt on each pass.
                    Dim sqlcmdSerialNumberTracking As New SqlCommand("INSERT INTO tblSerialNumberTracking (strPartNumber,strSerialNumber,strUserName,dteUpdatedDate,intType,strDocID,intLineNo,decQty,strLocation,intStatus,bitExpiryDate,dteExpiryDate,lngBinId) VALUES (@SQstrPartNumber,@SQstrSerialNumber,@SQstrUserName,@SQdteUpdatedDate,@SQintType,@SQstrDocID,@SQintLineNo,@SQdecQty,@SQstrLocation,@SQintStatus,@SQbitExpiryDate,@SQdteExpiryDate,@SQlngBinId)", cn, trans)

                    For lngCount As Integer = 1 To colSerialNumbers.Count
                        Dim aItem As clSerialNumber = colSerialNumbers(lngCount - 1)

                        ' A serial already recorded at this bin is refused when it already has the
                        ' status this movement would set, or sits at another location.
                        If aItem.SerialLotType = PL_SerialLotTypes.gclsltSerial Then
                            ' Only serials are checked here, and only serials already recorded at
                            ' this bin. A new serial passes. Lots are checked by the balance loop
                            ' after all updates.
                            Dim cmdExits As New SqlCommand("SELECT intStatus, strLocName FROM tblInvSerialExt WHERE strPartNumber = @SQstrPartNumber AND strSerialNumber = @SQstrSerialNumber AND lngBinId = @SQlngBinId", cn, trans)
                            cmdExits.Parameters.AddWithValue("@SQstrPartNumber", CStr(row("Number")))
                            cmdExits.Parameters.AddWithValue("@SQstrSerialNumber", aItem.SerialNumber)
                            cmdExits.Parameters.AddWithValue("@SQlngBinId", aItem.BinId)
                            Using resExits As SqlDataReader = cmdExits.ExecuteReader()
                                If resExits.HasRows Then
                                    resExits.Read()
                                    ' Example: issuing a serial whose stored status is already
                                    ' stock out is refused. So is one recorded at location B while
                                    ' the line is at location A, whatever its status.
                                    If CInt(resExits(0)) = lngStatus Or StrComp(CStr(row("Location")), CStr(resExits(1)), CompareMethod.Text) <> 0 Then
                                        strBadMsg &= "Can't Adjust Serial Items that Contain Subsequent Movement - " & aItem.SerialNumber & Environment.NewLine
                                        ' This return leaves the earlier inserts of this call
                                        ' inside the caller's transaction. Whether they are kept
                                        ' depends on the caller acting on the returned text.
                                        Return strBadMsg
                                    End If
                                End If
                                resExits.Close()
                            End Using
                        End If

                        ' Without clearing, each pass would add a second set of parameters with
                        ' the same names, and the command would then fail to run.
                        sqlcmdSerialNumberTracking.Parameters.Clear()
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrPartNumber", CStr(row("Number")))
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrSerialNumber", aItem.SerialNumber)
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrUserName", "Promtek")
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQdteUpdatedDate", Date.Today)
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQintType", PL_SerialNumberTypes.pl_snt_ProductionOrderResults)
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrDocID", strWIPDocID)
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQintLineNo", lngLineNo)
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQdecQty", aItem.Quantity)
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQstrLocation", CStr(row("Location")))
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQintStatus", lngStatus)
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQbitExpiryDate", aItem.ExpiryDateExists)
                        If aItem.ExpiryDateExists = True Then
                            ' Formatting to a date-only string and converting it back stores the
                            ' expiry date at midnight.
                            sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQdteExpiryDate", CDate(aItem.ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                        Else
                            sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                        End If
                        sqlcmdSerialNumberTracking.Parameters.AddWithValue("@SQlngBinId", aItem.BinId)
                        sqlcmdSerialNumberTracking.ExecuteNonQuery()

                        ' A lot balance moves by the quantity; a serial holds 0 once issued and its
                        ' quantity once returned.
                        Dim decValue As Decimal = aItem.Quantity
                        ' Example: issuing a lot quantity of 4 adds -4 to the lot balance, while
                        ' an issued serial is stored with quantity 0. On a return (Qty -4), the
                        ' lot gains 4 and the serial holds 4, because the quantity is stored as an
                        ' absolute value.
                        If CDec(row("Qty")) > 0 Then
                            If aItem.SerialLotType = PL_SerialLotTypes.gclsltLot Then
                                decValue = aItem.Quantity * -1
                            Else
                                decValue = 0
                            End If
                        End If

                        ' The command text is chosen below by item type and by whether a record
                        ' exists. Parameters shared by both statements are added after the branch.
                        Dim cmd1 As New SqlCommand()
                        cmd1.Connection = cn
                        cmd1.Transaction = trans
                        If aItem.SerialLotType = PL_SerialLotTypes.gclsltLot Then
                            ' A lot record is keyed by part, lot number, location and bin.
                            Dim cmdExistsLot As New SqlCommand("SELECT COUNT(strLotNumber) FROM tblInvLotExt WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId", cn, trans)
                            cmdExistsLot.Parameters.AddWithValue("@SQPartNumber", CStr(row("Number")))
                            cmdExistsLot.Parameters.AddWithValue("@SQLotNumber", aItem.SerialNumber)
                            cmdExistsLot.Parameters.AddWithValue("@SQLocName", CStr(row("Location")))
                            cmdExistsLot.Parameters.AddWithValue("@SQlngBinId", aItem.BinId)
                            ' An existing lot has decValue added to its balance. An unknown lot is
                            ' inserted with decValue as its starting quantity, so issuing an
                            ' unrecorded lot creates a negative balance that the final loop
                            ' rejects.
                            If CInt(cmdExistsLot.ExecuteScalar()) > 0 Then
                                cmd1.CommandText = "UPDATE tblInvLotExt SET decQty = decQty + @SQQty, dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId"
                            Else
                                ' The INSERT has no column list, so the values follow the table's
                                ' column order. GETDATE() fills the last column with the server's
                                ' time.
                                cmd1.CommandText = "INSERT INTO tblInvLotExt VALUES (@SQPartNumber,@SQLotNumber,@SQLocName,@SQQty,@SQbitExpiryDate,@SQdteExpiryDate,@SQUpdatedDate,@SQlngBinId,GETDATE())"
                                cmd1.Parameters.AddWithValue("@SQbitExpiryDate", aItem.ExpiryDateExists)
                                If aItem.ExpiryDateExists = True Then
                                    cmd1.Parameters.AddWithValue("@SQdteExpiryDate", CDate(aItem.ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                                Else
                                    cmd1.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                                End If
                            End If
                            cmd1.Parameters.AddWithValue("@SQLotNumber", aItem.SerialNumber)
                        Else
                            ' A serial record is keyed by part, serial number and bin, without
                            ' location. The update below therefore moves the serial to the line's
                            ' location.
                            Dim cmdExists As New SqlCommand("SELECT COUNT(strSerialNumber) FROM tblInvSerialExt WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber AND lngBinId = @SQlngBinId", cn, trans)
                            cmdExists.Parameters.AddWithValue("@SQPartNumber", CStr(row("Number")))
                            cmdExists.Parameters.AddWithValue("@SQSerialNumber", aItem.SerialNumber)
                            cmdExists.Parameters.AddWithValue("@SQlngBinId", aItem.BinId)
                            If CInt(cmdExists.ExecuteScalar()) > 0 Then
                                ' The update overwrites location, quantity, status and document,
                                ' so the record reflects only the latest movement.
                                cmd1.CommandText = "UPDATE tblInvSerialExt SET strLocName = @SQLocName, decQty = @SQQty, intStatus = @SQStatus, strDocID = @SQDocID, dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber AND lngBinId = @SQlngBinId"
                            Else
                                cmd1.CommandText = "INSERT INTO tblInvSerialExt VALUES (@SQPartNumber,@SQSerialNumber,@SQLocName,@SQQty,@SQStatus,@SQDocID,@SQUpdatedDate,@SQDimensionExist,@SQDimension,@SQlngBinId,GETDATE())"
                            End If
                            cmd1.Parameters.AddWithValue("@SQSerialNumber", aItem.SerialNumber)
                            cmd1.Parameters.AddWithValue("@SQStatus", lngStatus)
                            cmd1.Parameters.AddWithValue("@SQDocID", strWIPDocID)
                            cmd1.Parameters.AddWithValue("@SQDimensionExist", aItem.DimensionExists)
                            ' The dimension is stored as an empty string when the serial has none.
                            cmd1.Parameters.AddWithValue("@SQDimension", IIf(aItem.DimensionExists, aItem.Dimension, ""))
                        End If
                        ' The parameters are bound by name, so adding them after the command text
                        ' is chosen works for all four statements.
                        cmd1.Parameters.AddWithValue("@SQlngBinId", aItem.BinId)
                        cmd1.Parameters.AddWithValue("@SQPartNumber", CStr(row("Number")))
                        cmd1.Parameters.AddWithValue("@SQLocName", CStr(row("Location")))
                        cmd1.Parameters.AddWithValue("@SQQty", decValue)
                        cmd1.Parameters.AddWithValue("@SQUpdatedDate", DateTime.Today)
                        cmd1.ExecuteNonQuery()
                    Next lngCount
                End If
                '*******************End SERIAL NUMBER TRACKING****************************************
            Next

            ' Lot balances are read after all the updates above, so a lot issued twice in one file
            ' is caught too.
            For Each row As DataRow In dt.Rows
                If CBool(row("InventorySerialNumber")) = True Then
                    Dim colSerialNumbers As clSerialNumbers = CType(row("UserData"), clSerialNumbers)
                    For lngCount As Integer = 1 To colSerialNumbers.Count
                        If colSerialNumbers(lngCount - 1).SerialLotType = PL_SerialLotTypes.gclsltLot Then
                            ' ExecuteScalar gives Nothing when no lot row exists, and
                            ' CDec(Nothing) is 0, so a missing row passes this check.
                            Dim cmdLotQty As New SqlCommand("SELECT decQty FROM tblInvLotExt WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId", cn, trans)
                            cmdLotQty.Parameters.AddWithValue("@SQPartNumber", CStr(row("Number")))
                            cmdLotQty.Parameters.AddWithValue("@SQLotNumber", colSerialNumbers(lngCount - 1).SerialNumber)
                            cmdLotQty.Parameters.AddWithValue("@SQLocName", CStr(row("Location")))
                            cmdLotQty.Parameters.AddWithValue("@SQlngBinId", colSerialNumbers(lngCount - 1).BinId)
                            ' Example: a lot with a balance of 3 that the file issues twice, 2 on
                            ' each of two lines, ends at -1 and is refused.
                            If CDec(cmdLotQty.ExecuteScalar()) < 0 Then
                                strBadMsg &= "Can't Change Lot Items that Contain Subsequent Movement - " & colSerialNumbers(lngCount - 1).SerialNumber & Environment.NewLine
                                Return strBadMsg
                            End If
                        End If
                    Next
                End If
            Next

        Catch ex As Exception
            ' Failures are reported through the returned text, not thrown. No rollback happens here.
            strBadMsg &= ex.Message & Environment.NewLine
            Return strBadMsg
        End Try

        ' An empty string means success.
        Return strBadMsg
    End Function

    ''' <summary>
    ''' Records the labour and machine time of one operating-time results file against a job inside
    ''' the caller's connection and transaction. ReadOP_XML returns labour lines in table 0 and
    ''' machine lines in table 1, each with 0 code, 1 description, 2 time and 3 unit rate. The value
    ''' of the time is debited to the job's WIP account and credited to the assembly costs account,
    ''' and the WIP document and its lines are recorded. It returns an empty string on success and
    ''' error text otherwise, and it never commits or rolls back the transaction itself.
    ''' </summary>
    Private Function LoadRecordWIPTimeImport(ByVal docNumber As String, ByVal XmlData As XmlDataDocument, ByVal cn As SqlConnection, ByVal trans As SqlTransaction, ByVal strFileName As String) As String
        ' As in the component import, this text holds at most one message, because each failure
        ' path returns as soon as it appends.
        Dim strBadMsg As String = String.Empty

        Try
            Dim strJobDesc As String = String.Empty
            Dim intJobType As Integer = 0
            Dim lngJourID As Long = 0
            ' The total is the sum of each line's value rounded to 2 places, which is the same
            ' figure written as decPostAmount on the lines below, so the journal matches the
            ' detail rows.
            Dim decTotal As Decimal = 0
            Dim dtJournalDate As Date = mSysVariables.dteSessionDate

            Dim cmdJob As New SqlCommand("SELECT strReference, intType FROM tblManJob WHERE strJBDocID = @SQJBDocID", cn, trans)
            cmdJob.Parameters.AddWithValue("@SQJBDocID", docNumber)
            ' A missing job leaves the type at 0 and the description empty, and the import still
            ' goes ahead.
            Using rdrJob As SqlDataReader = cmdJob.ExecuteReader()
                While rdrJob.Read()
                    strJobDesc = CStr(rdrJob(0))
                    intJobType = CInt(rdrJob(1))
                End While
                rdrJob.Close()
            End Using

            Dim cmd As New SqlCommand("SELECT ISNULL(MAX(lngID), 0) + 1 FROM tblManWIP", cn, trans)
            lngNextWIPNumber = CLng(cmd.ExecuteScalar())
            ' The numbering works as in the component import: the field is set first and
            ' GetNextDocNumber is called right after.
            Dim strWIPDocID As String = GetNextDocNumber("WIP", 0)

            Dim ds As New DataSet()
            Dim sprocImportXML As New SqlCommand("ReadOP_XML", cn, trans)
            sprocImportXML.CommandType = CommandType.StoredProcedure
            sprocImportXML.Parameters.Add(New SqlParameter("@MyXML", SqlDbType.Xml, 0, ParameterDirection.Input, True, 0, 0, Nothing, DataRowVersion.Current, New System.Data.SqlTypes.SqlXml(New XmlTextReader(XmlData.InnerXml, XmlNodeType.Document, Nothing))))
            sprocImportXML.Parameters.AddWithValue("@SQJBDocID", docNumber)
            sprocImportXML.CommandTimeout = 240
            Dim sdaImportXML As New SqlDataAdapter(sprocImportXML)
            ' Labour arrives as the first result set and machine time as the second, and Fill
            ' keeps that order.
            sdaImportXML.Fill(ds)

            ' Each line's value is its time at its rate, rounded to 2 places. For example, 1.5 hours
            ' at 120.00 gives 180.00.
            For Each tblTime As DataTable In ds.Tables
                ' Every returned table counts toward the total, in the same way every table is
                ' written as detail rows further down.
                For Each row As DataRow In tblTime.Rows
                    decTotal = decTotal + Math.Round(CDec(row(2)) * CDec(row(3)), 2)
                Next
            Next

            Dim clLnkAccts As New clLinkedAccounts(dtJournalDate, trans, cn, PL_ManStandardCost, PL_DAFromSO)

            ' No stock moves here, so no inventory tracking ID is set on this journal.
            Dim clWIPJournalEntry As New clGLEntry(trans, dtJournalDate, PL_HomeCurrencyCode, 1, False, cn)
            clWIPJournalEntry.CallingModule = clGLEntry.JournalModule.aecjm_InventoryAndServices
            clWIPJournalEntry.BankReconTransType = clGLEntry.BankReconTransTransactionTypes.Misc
            clWIPJournalEntry.BankReconType = clGLEntry.BankReconTransModuleTypes.Inventory
            clWIPJournalEntry.EntryType = clGLEntry.JournalEntryType.aecjet_InventoryAdjustments
            clWIPJournalEntry.PayType = clGLEntry.JournalEntryPayType.Unclassifed
            clWIPJournalEntry.Comment = "Manufacturing - Work In Progress Time"
            clWIPJournalEntry.Source = strWIPDocID

            ' A negative total, from time taken off the job, posts the other way round.
            If decTotal >= 0 Then
                ' Example: a total of -45.00 credits WIP and debits assembly costs by 45.00 in the
                ' Else branch. A total of exactly 0 still posts two lines of 0.
                clWIPJournalEntry.AddEntry(clLnkAccts.WorkInProgress, decTotal, False, strWIPDocID, 0, 0, "", False, "", 0, False)
                clWIPJournalEntry.AddEntry(clLnkAccts.AssemblyCosts, decTotal, True, strWIPDocID, 0, 0, "", False, "", 0, False)
            Else
                clWIPJournalEntry.AddEntry(clLnkAccts.WorkInProgress, decTotal * -1, True, strWIPDocID, 0, 0, "", False, "", 0, False)
                clWIPJournalEntry.AddEntry(clLnkAccts.AssemblyCosts, decTotal * -1, False, strWIPDocID, 0, 0, "", False, "", 0, False)
            End If

            clWIPJournalEntry.uCommit(False, False)
            ' The journal is committed before the header is written, so its number can be stored
            ' as lngJourID.
            lngJourID = clWIPJournalEntry.RETURNTransJournalNumber

            ' No stock moves, so the document has no inventory tracking ID.
            Dim sqlcmdHD As New SqlCommand("INSERT INTO tblManWIP (strWIPDocID, strJBDocID, lngInvTrackID, lngJourID, dteSystemDate, dteJournalDate, strUserName, intType, strFileName) VALUES (@SQstrWIPDocID, @SQstrJBDocID, 0, @SQlngJourID, @SQdteSystemDate, @SQdteJournalDate, @SQstrUserName, @SQintType, @SQstrFileName)", cn, trans)
            sqlcmdHD.Parameters.AddWithValue("@SQstrWIPDocID", strWIPDocID)
            sqlcmdHD.Parameters.AddWithValue("@SQstrJBDocID", docNumber)
            sqlcmdHD.Parameters.AddWithValue("@SQlngJourID", lngJourID)
            sqlcmdHD.Parameters.AddWithValue("@SQdteSystemDate", DateTime.Today)
            sqlcmdHD.Parameters.AddWithValue("@SQdteJournalDate", dtJournalDate)
            sqlcmdHD.Parameters.AddWithValue("@SQstrUserName", "Promtek")
            sqlcmdHD.Parameters.AddWithValue("@SQintType", intJobType)
            sqlcmdHD.Parameters.AddWithValue("@SQstrFileName", strFileName)
            sqlcmdHD.ExecuteNonQuery()

            ' Table 0 holds labour lines for tblManWIPCompLab and any later table machine lines for
            ' tblManWIPCompMach. Line numbers run 1-based through both. decPostAmount is what the
            ' job close sums as the job's WIP.
            Dim lngLineNo As Integer = 1
            For intTable As Integer = 0 To ds.Tables.Count - 1
                Dim strTable As String = "tblManWIPCompMach"
                If intTable = 0 Then strTable = "tblManWIPCompLab"
                For Each row As DataRow In ds.Tables(intTable).Rows
                    Dim sqlcmdDT As New SqlCommand("INSERT INTO " & strTable & " (strWIPDocID, intLineNo, strCode, strDesc, decQty, decUnitCost, decPostAmount) VALUES (@SQstrWIPDocID, @SQintLineNo, @SQstrCode, @SQstrDesc, @SQdecQty, @SQdecUnitCost, @SQdecPostAmount)", cn, trans)
                    sqlcmdDT.Parameters.AddWithValue("@SQstrWIPDocID", strWIPDocID)
                    sqlcmdDT.Parameters.AddWithValue("@SQintLineNo", lngLineNo)
                    sqlcmdDT.Parameters.AddWithValue("@SQstrCode", CStr(row(0)))
                    sqlcmdDT.Parameters.AddWithValue("@SQstrDesc", CStr(row(1)))
                    sqlcmdDT.Parameters.AddWithValue("@SQdecQty", CDec(row(2)))
                    sqlcmdDT.Parameters.AddWithValue("@SQdecUnitCost", CDec(row(3)))
                    ' The post amount is recomputed with the same rounding as the total, so the
                    ' detail rows add up to the amount posted in the journal.
                    sqlcmdDT.Parameters.AddWithValue("@SQdecPostAmount", Math.Round(CDec(row(2)) * CDec(row(3)), 2))
                    sqlcmdDT.ExecuteNonQuery()
                    lngLineNo = lngLineNo + 1
                Next
            Next

        Catch ex As Exception
            ' Failures are reported through the returned text, not thrown. No rollback happens here.
            strBadMsg &= ex.Message & Environment.NewLine
            Return strBadMsg
        End Try

        ' An empty string means success.
        Return strBadMsg
    End Function

#End Region

End Class
End Namespace
