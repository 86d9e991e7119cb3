' Closes or reverses a manufacturing job from an imported production-order result document,
' running every database step on the caller's connection and transaction. The method reads the
' movement date and closing flag from the XML. It expands the document through a stored procedure
' into output lines and serial or lot rows, chooses a bin per line and costs each line, either
' from standard cost or by spreading the job's work-in-progress total. It then checks serial
' assignment and variance, posts inventory and general-ledger journals, and records serial, lot,
' by-product and job-close rows. It returns an empty string on success, or the error text that
' stopped it.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports PallComLibDB.clGlobal
Imports PallComLibSt.clGlobal

Imports NorreLio.QuataRoController.clGlobal
Imports NorreLio.Obberen.Common.Settings.mEntEnums

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits Form

    ''' <summary>
    ''' Validates and posts one job-close import; docNumber is the job document id used in every
    ''' query, and strFileName is stored on each close row. It never commits or rolls back trans
    ''' itself, so on any returned error the writes already made in trans are left for the caller to
    ''' handle.
    ''' </summary>
    Private Function LoadRecordClosedJobImport(ByVal docNumber As String, ByVal XmlData As System.Xml.XmlDataDocument, ByVal cn As SqlConnection, ByVal trans As SqlTransaction, ByVal strFileName As String) As String

        ' Collects error text; every failure path appends to it and returns at once, so a
        ' non-empty result means processing stopped at that point.
        Dim rErrorsExist As String = String.Empty

        Try

            ' Total manufactured value that is posted; it starts as the sum of line values and is
            ' replaced by the spread WIP total when actual-cost lines are re-costed below.
            Dim dTotalManAmountNoBin As Decimal = 0
            Dim dTotalManAmount As Decimal = 0
            ' Manufactured total minus WIP total; a non-zero value is a variance that is either
            ' rejected or posted to the standard cost variance account.
            Dim decJobCloseAmount As Decimal = 0
            Dim bSerialExist As Boolean = False
            Dim strReference As String = String.Empty

            Dim lngJournalNumber As Long = 0
            Dim RowCount As Integer = 0

            ' True when the document's ClosingFlag converts to True; most costing and posting
            ' choices branch on this (closing versus reversing).
            Dim bClosing As Boolean = False
            ' Set once any line is a rework product, which forces WIP re-costing in actual-cost
            ' mode even when there are several lines.
            Dim HasReworkProd As Boolean = False

            ' Copy of the WIP total taken after it is read; the closing WIP journal line and the
            ' variance calculation use it.
            Dim dWipAmount As Decimal = Nothing

            Dim xSerialNumbers As New clSerialNumbers

            ' Running serial line number shared by all output lines, so serial records across
            ' different parts get consecutive numbers starting at 1.
            Dim lngLineNumber As Integer = 1

            'Read MovementDate
            Dim dateString As String = XmlData.SelectSingleNode("/ProductionOrderResults/ProductionOrderResult/MovementDate").InnerText
            Dim dYr As Integer = 0
            Dim dMth As Integer = 0
            Dim dDay As Integer = 0

            ' MovementDate is expected as yyyyMMdd, e.g. "20240315" gives year 2024, month 3, day
            ' 15; a shorter string or invalid date throws and lands in the outer Catch as an error
            ' message.
            dYr = dateString.Substring(0, 4)
            dMth = dateString.Substring(4, 2)
            dDay = dateString.Substring(6, 2)

            ' This date drives the linked-account lookup, the inventory and GL journals, and the
            ' journal date stored on each close row.
            Dim JournalDt As Date = New Date(dYr, dMth, dDay)

            ' A missing ClosingFlag node makes SelectSingleNode return Nothing and the InnerText
            ' call throws, which is reported through the outer Catch.
            bClosing = XmlData.SelectSingleNode("/ProductionOrderResults/ProductionOrderResult/ClosingFlag").InnerText

            ' The job's reference is read only to pass it on when the inventory transactions are
            ' committed after the GL journal.
            Dim cmdRef As SqlCommand = New SqlCommand("SELECT strReference FROM tblManJob WHERE strJBDocID = @SQJBDocID", cn, trans)
            cmdRef.Parameters.AddWithValue("@SQJBDocID", docNumber)
            strReference = cmdRef.ExecuteScalar

            'Query for Production Order Lines
            Dim dsResults As New DataSet
            ' The stored procedure receives the whole XML document plus the job id; the code
            ' relies on result table 0 holding one row per output line and table 1 holding the
            ' serial/lot rows, both read by column position.
            Dim cmbCommand As New SqlCommand("ReadEN_XML", cn, trans)
            'Set the command type as stored procedure
            cmbCommand.CommandType = CommandType.StoredProcedure

            ' Add Parmater to SPROC
            Dim xmlDocReader As New Xml.XmlTextReader(XmlData.InnerXml, Xml.XmlNodeType.Document, Nothing)
            ' Clearing the resolver stops the reader from fetching external resources named inside
            ' the document while it is streamed into the Xml parameter.
            xmlDocReader.XmlResolver = Nothing
            cmbCommand.Parameters.Add(New SqlParameter("@MyXML", SqlDbType.Xml, 0, ParameterDirection.Input, True, 0, 0, Nothing, DataRowVersion.Current, _
                                                        New SqlTypes.SqlXml(xmlDocReader)))
            cmbCommand.Parameters.Add(New SqlParameter("@SQJBDocID", docNumber))
            ' Timeout is in seconds, giving the procedure four minutes before the command fails
            ' into the outer Catch.
            cmbCommand.CommandTimeout = 240
            Dim adp As New SqlClient.SqlDataAdapter(cmbCommand)
            adp.Fill(dsResults)

            ' In-memory working table with one row per output line; it carries costs, bin and
            ' serial state between the costing, validation and posting stages, and its row order
            ' gives the line numbers (i + 1) used in journals and close rows.
            Dim dtHeader As New DataTable("BOM")
            dtHeader.Columns.Add("RowId", GetType(Integer))
            dtHeader.Columns.Add("Number", GetType(String))
            dtHeader.Columns.Add("Description", GetType(String))
            dtHeader.Columns.Add("Location", GetType(String))
            dtHeader.Columns.Add("OldLocation", GetType(String))
            dtHeader.Columns.Add("Unit", GetType(String))
            dtHeader.Columns.Add("ToManufacture", GetType(Decimal))
            dtHeader.Columns.Add("ManufactureQty", GetType(Decimal))
            dtHeader.Columns.Add("UnitCost", GetType(Decimal))
            dtHeader.Columns.Add("ManufactureValue", GetType(Decimal))
            dtHeader.Columns.Add("SerialLot", GetType(String))
            dtHeader.Columns.Add("InventorySerialNumber", GetType(Boolean))
            dtHeader.Columns.Add("LastReceivedCost", GetType(Decimal))
            dtHeader.Columns.Add("ActualCost", GetType(Decimal))
            dtHeader.Columns.Add("StandardCost", GetType(Decimal))
            dtHeader.Columns.Add("CloseJobStandardCost", GetType(Boolean))
            dtHeader.Columns.Add("SerialDimensionFlag", GetType(Boolean))
            dtHeader.Columns.Add("UserData", GetType(Object))
            dtHeader.Columns.Add("BinId", GetType(Long))
            dtHeader.Columns.Add("Bin", GetType(String))
            dtHeader.Columns.Add("Rework", GetType(Boolean))

            ' Sum of manufactured quantities over all lines; used as the divisor when closing
            ' spreads WIP over the lines.
            Dim dWipQty As Decimal = 0
            Dim dWIPTotalAmount As Decimal = 0

            Dim cmdTotalWip As SqlCommand
            ' Sum over lines of column 14 minus column 10; e.g. 10 and 6 give 4. It is the divisor
            ' when a non-closing run spreads WIP.
            Dim WipManOverRun As Decimal = 0

            If Not (IsNothing(dsResults)) And dsResults.Tables.Count > 0 Then

                For Each pRow As DataRow In dsResults.Tables(0).Rows

                    Dim dLineManUnitCost As Decimal = 0

                    Try

                        ' Unit cost comes from column 9 in standard-cost mode; otherwise it is
                        ' column 7 divided by column 8, rounded to 4 places (1250 / 400 gives
                        ' 3.1250). A zero divisor or a null value throws and leaves the cost at 0.
                        If PL_ManStandardCost = True Then

                            dLineManUnitCost = pRow.ItemArray(9)

                        Else

                            dLineManUnitCost = Math.Round(CType(pRow.ItemArray(7), Decimal) / CType(pRow.ItemArray(8), Decimal), 4)

                        End If

                    Catch

                        dLineManUnitCost = 0

                    End Try

                    Dim strBin As String = String.Empty
                    Dim lngBin As Long = 0
                    Dim strBinMain As String = String.Empty
                    Dim lngBinMain As Long = 0

                    ' Rework lines take the part's default bin at the line's location; other lines
                    ' take the bin whose code (column 17) matches in that location. When several
                    ' rows come back the loop keeps the last one read.
                    If CBool(pRow.ItemArray(15)) Then

                        Dim cmdBin As SqlCommand = New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId " & _
                                                                   "FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId " & _
                                                                   "WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName " & _
                                                                   "AND tblInvExtBin.bitDefault = 1", cn, trans)
                        cmdBin.Parameters.AddWithValue("@SQstrPartNumber", CType(pRow.ItemArray(0), String))
                        cmdBin.Parameters.AddWithValue("@SQstrLocName", CType(pRow.ItemArray(2), String))

                        Using rBin = cmdBin.ExecuteReader()

                            Do While rBin.Read
                                strBinMain = rBin("BinCode")
                                lngBinMain = rBin("BinId")
                            Loop
                            rBin.Close()

                        End Using

                    Else

                        Dim cmdBin As SqlCommand = New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId " & _
                                                                   "FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId " & _
                                                                   "WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName " & _
                                                                   "AND tblInvExtBin.lngBinID = (SELECT BIN.lngID FROM tblInvLocBin BIN WHERE BIN.strLocName = @SQstrLocName AND BIN.strBinCode = @SQstrBinCode)", cn, trans)
                        cmdBin.Parameters.AddWithValue("@SQstrPartNumber", CType(pRow.ItemArray(0), String))
                        cmdBin.Parameters.AddWithValue("@SQstrLocName", CType(pRow.ItemArray(2), String))
                        cmdBin.Parameters.AddWithValue("@SQstrBinCode", CType(pRow.ItemArray(17), String))

                        Using rBin = cmdBin.ExecuteReader()

                            Do While rBin.Read
                                strBinMain = rBin("BinCode")
                                lngBinMain = rBin("BinId")
                            Loop
                            rBin.Close()

                        End Using

                    End If

                    ' With no main bin found, fall back to any bin marked allowed for the part and
                    ' location; again the last row read wins, and with none the bin stays empty
                    ' with id 0.
                    If String.IsNullOrEmpty(strBinMain) Then

                        Dim cmdBin As SqlCommand = New SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId " & _
                                                                    "FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId " & _
                                                                    "WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName " & _
                                                                    "AND tblInvExtBin.bitAllowed = 1", cn, trans)
                        cmdBin.Parameters.AddWithValue("@SQstrPartNumber", CType(pRow.ItemArray(0), String))
                        cmdBin.Parameters.AddWithValue("@SQstrLocName", CType(pRow.ItemArray(2), String))

                        Using rBin = cmdBin.ExecuteReader()

                            Do While rBin.Read
                                strBin = rBin("BinCode")
                                lngBin = rBin("BinId")
                            Loop
                            rBin.Close()

                        End Using

                    End If

                    ' A main bin, when found, always replaces the fallback values, so the fallback
                    ' only matters when the first lookup returned nothing.
                    If Not String.IsNullOrEmpty(strBinMain) And Len(strBinMain) > 0 Then
                        strBin = strBinMain
                        lngBin = lngBinMain
                    End If

                    ' RowId is the 1-based position of the line in result table 0; serial rows in
                    ' table 1 are matched to lines by this number.
                    Dim nRow As DataRow = dtHeader.Rows.Add()
                    RowCount += 1

                    nRow.Item("RowId") = RowCount
                    nRow.Item("Number") = CType(pRow.ItemArray(0), String)
                    nRow.Item("Description") = CType(pRow.ItemArray(1), String)
                    nRow.Item("Location") = CType(pRow.ItemArray(2), String)
                    nRow.Item("OldLocation") = CType(pRow.ItemArray(2), String)
                    nRow.Item("Unit") = CType(pRow.ItemArray(4), String)
                    nRow.Item("ToManufacture") = CType(pRow.ItemArray(14), Decimal)
                    nRow.Item("ManufactureQty") = CType(pRow.ItemArray(3), Decimal)

                    ' Both totals are gathered while rows are built, before any re-costing,
                    ' because the spreading step below divides the WIP total by one of them.
                    dWipQty += CType(pRow.ItemArray(3), Decimal)
                    WipManOverRun += CType(pRow.ItemArray(14), Decimal) - CType(pRow.ItemArray(10), Decimal)

                    nRow.Item("UnitCost") = dLineManUnitCost
                    ' Line value is unit cost times manufactured quantity rounded to 2 places,
                    ' e.g. 3.125 × 10 = 31.25.
                    nRow.Item("ManufactureValue") = Math.Round(dLineManUnitCost * CType(pRow.ItemArray(3), Decimal), 2)

                    ' A line needs serial or lot numbers only when both column 11 and column 13
                    ' are true; it starts as Unassigned until matching serial rows are attached.
                    ' Other lines leave SerialLot null.
                    If CBool(pRow.ItemArray(11)) = True And CBool(pRow.ItemArray(13)) = True Then

                        nRow.Item("SerialLot") = "Unassigned"
                        nRow.Item("InventorySerialNumber") = CBool(pRow.ItemArray(11))

                    Else

                        nRow.Item("InventorySerialNumber") = False

                    End If

                    Try
                        ' Last received cost is column 5 divided by column 6 to 4 places; a zero
                        ' divisor or null falls back to 0, and the value is stored on the close
                        ' row.
                        nRow.Item("LastReceivedCost") = Math.Round(CType(pRow.ItemArray(5), Decimal) / CType(pRow.ItemArray(6), Decimal), 4)
                    Catch
                        nRow.Item("LastReceivedCost") = 0
                    End Try

                    Try
                        nRow.Item("ActualCost") = Math.Round(CType(pRow.ItemArray(7), Decimal) / CType(pRow.ItemArray(8), Decimal), 4)
                    Catch
                        nRow.Item("ActualCost") = 0
                    End Try

                    ' Standard cost and the costing-mode flag are kept per line only so they can
                    ' be written to the close row for this run.
                    nRow.Item("StandardCost") = CType(pRow.ItemArray(9), Decimal)
                    nRow.Item("CloseJobStandardCost") = PL_ManStandardCost

                    nRow.Item("SerialDimensionFlag") = CType(pRow.ItemArray(12), Boolean)
                    If CBool(pRow.ItemArray(12)) = True And bSerialExist = False Then
                        bSerialExist = True
                    End If

                    ' Sum of the rounded line values; it stays the posted manufactured total
                    ' unless actual-cost re-costing replaces it.
                    dTotalManAmount += CType(nRow.Item("ManufactureValue"), Decimal)

                    nRow.Item("BinId") = lngBin
                    nRow.Item("Bin") = strBin
                    ' The rework flag later decides whether the part is added to the job's
                    ' by-product list.
                    nRow.Item("Rework") = CBool(pRow.ItemArray(15))

                    If CBool(pRow.ItemArray(15)) = True And HasReworkProd = False Then
                        HasReworkProd = True
                    End If
                Next

                ' Second pass: attaches the serial or lot records from result table 1 to each line
                ' that needs them.
                For Each pRow As DataRow In dtHeader.Rows

                    ' Add Serial Number Data
                    If CType(pRow.Item("InventorySerialNumber"), Boolean) = True Then

                        ' A fresh collection per line keeps one line's serial records out of
                        ' another's UserData.
                        xSerialNumbers = New clSerialNumbers

                        Dim bSerial As New List(Of DataRow)

                        ' First narrows table 1 to rows whose ItemCode equals the line's part
                        ' number.
                        For Each xRow As DataRow In dsResults.Tables(1).Rows

                            If xRow("ItemCode") = CType(pRow.Item("Number"), String) Then

                                bSerial.Add(xRow)

                            End If

                        Next

                        If bSerial.Count > 0 Then

                            For Each sRow As DataRow In bSerial

                                ' A serial row is taken only when column 1 matches the part number
                                ' ignoring case and its RowId equals the line's RowId, so two
                                ' lines of the same part each keep their own serials.
                                If (StrComp(CType(sRow.Item(1), String), CType(pRow.Item("Number"), String), vbTextCompare) = 0) And (CType(pRow.Item("RowId"), Integer) = CType(sRow.Item("RowId"), Integer)) Then

                                    Dim xSerialNumber As New clSerialNumber
                                    xSerialNumber.LineNumber = lngLineNumber
                                    xSerialNumber.SerialNumber = CType(sRow.Item(2), String)
                                    xSerialNumber.Location = CType(pRow.Item("Location"), String)
                                    xSerialNumber.Quantity = CType(sRow.Item(3), Decimal)
                                    xSerialNumber.Unit = CType(sRow.Item(4), String)
                                    xSerialNumber.ExpiryDateExists = CBool(sRow.Item(6))

                                    ' Column 6 says an expiry date exists; column 7 then holds it
                                    ' as yyyyMMdd, parsed the same way as the movement date, and a
                                    ' bad value throws into the outer Catch.
                                    If CBool(sRow.Item(6)) = True Then

                                        Dim strDate As String = CType(sRow.Item(7), String)

                                        Dim yearPart As Integer = 0
                                        Dim monthPart As Integer = 0
                                        Dim dayPart As Integer = 0

                                        yearPart = strDate.Substring(0, 4)

                                        monthPart = strDate.Substring(4, 2)

                                        dayPart = strDate.Substring(6, 2)

                                        xSerialNumber.ExpiryDate = New Date(yearPart, monthPart, dayPart)

                                    End If

                                    xSerialNumber.InvSerialType = CType(sRow.Item(10), String)
                                    xSerialNumber.SerialLotType = CType(sRow.Item(8), Integer)

                                    ' Each serial record takes the bin chosen for its line, so
                                    ' stock and tracking rows land in that bin.
                                    xSerialNumber.BinId = pRow.Item("BinId")
                                    xSerialNumber.Bin = pRow.Item("Bin")

                                    xSerialNumbers.Add(xSerialNumber)

                                    lngLineNumber += 1

                                End If

                            Next

                        End If

                        ' Only a line with at least one matching serial row becomes Assigned and
                        ' carries the collection; otherwise it stays Unassigned and the validation
                        ' below rejects it when it has quantity.
                        If xSerialNumbers.Count > 0 Then
                            pRow.Item("UserData") = xSerialNumbers
                            pRow.Item("SerialLot") = "Assigned"
                        Else
                            If CBool(pRow.Item("InventorySerialNumber")) = True Then

                                pRow.Item("SerialLot") = "Unassigned"

                            End If
                        End If

                    End If

                Next

            End If

            ' Default posted total is the unrounded-per-line sum; the re-costing branch may
            ' overwrite it.
            dTotalManAmountNoBin = dTotalManAmount

            dWipTotalAmount = 0
            ' WIP total for the job is the sum of posted component inventory, labour, machine and
            ' overhead amounts, minus amounts already recorded in earlier close rows, so a later
            ' run only sees what is still open. ISNULL returns 0 when nothing has been posted.
            cmdTotalWip = New SqlCommand("SELECT ISNULL(SUM(Z.decPostAmount), 0) AS decPostAmount FROM (SELECT SUM(tblManWIPCompInv.decPostAmount) AS decPostAmount " & _
                                            "FROM tblManWIP INNER JOIN tblManWIPCompInv ON tblManWIP.strWIPDocID = tblManWIPCompInv.strWIPDocID " & _
                                            "WHERE tblManWIP.strJBDocID = @SQJobNumber " & _
                                            "UNION ALL " & _
                                            "SELECT SUM(tblManWIPCompLab.decPostAmount) AS decPostAmount FROM tblManWIP INNER JOIN " & _
                                            "tblManWIPCompLab ON tblManWIP.strWIPDocID = tblManWIPCompLab.strWIPDocID " & _
                                            "WHERE tblManWIP.strJBDocID = @SQJobNumber " & _
                                            "UNION ALL " & _
                                            "SELECT SUM(tblManWIPCompMach.decPostAmount) AS decPostAmount " & _
                                            "FROM tblManWIP INNER JOIN " & _
                                            "tblManWIPCompMach ON tblManWIP.strWIPDocID = tblManWIPCompMach.strWIPDocID " & _
                                            "WHERE tblManWIP.strJBDocID = @SQJobNumber " & _
                                            "UNION ALL " & _
                                            "SELECT SUM(tblManWIPCompOverhead.decPostAmount) AS decPostAmount " & _
                                            "FROM tblManWIP INNER JOIN " & _
                                            "tblManWIPCompOverhead ON tblManWIP.strWIPDocID = tblManWIPCompOverhead.strWIPDocID " & _
                                            "WHERE tblManWIP.strJBDocID = @SQJobNumber " & _
                                            "UNION ALL " & _
                                            "SELECT SUM(decManAmount * -1) FROM tblManJobClose WHERE strJBDocID = @SQJobNumber" & _
                                            ") Z", cn, trans)

            cmdTotalWip.Parameters.AddWithValue("@SQJobNumber", docNumber)

            ' Any query failure is treated as a WIP total of 0 rather than an error.
            Try
                dWipTotalAmount = cmdTotalWip.ExecuteScalar
            Catch
                dWipTotalAmount = 0
            End Try

            dWipAmount = dWipTotalAmount

            ' In actual-cost mode, a single-line job or one with rework lines is re-costed by
            ' spreading the WIP total over the lines instead of using the per-line costs from the
            ' procedure.
            If PL_ManStandardCost = False Then

                If dtHeader.Rows.Count = 1 Or HasReworkProd = True Then

                    Dim dTotalStdCost As Decimal = 0
                    Dim dTotalLineStdCost As Decimal = 0
                    Dim dRemainingAmount As Decimal = dWipTotalAmount
                    Dim dTotalStdCostAmount As Decimal = 0

                    Try

                        ' Closing divides WIP by total manufactured quantity; otherwise by the
                        ' overrun sum. E.g. WIP 100 over quantity 7 gives 14.2857. A zero divisor
                        ' throws and leaves the unit cost at 0.
                        If bClosing = True Then
                            dTotalStdCost = Math.Round(dWipTotalAmount / dWipQty, 4)
                        Else
                            dTotalStdCost = Math.Round(dWipTotalAmount / WipManOverRun, 4)
                        End If

                    Catch

                        dTotalStdCost = 0

                    End Try

                    ' Every line gets the same unit cost; each line but the last gets unit cost ×
                    ' quantity rounded to 2 places and that amount is taken off the remainder.
                    For i = 0 To dtHeader.Rows.Count - 1

                        dTotalLineStdCost = Math.Round(dTotalStdCost * CType(dtHeader.Rows(i).Item("ManufactureQty"), Decimal), 2)

                        If i = dtHeader.Rows.Count - 1 Then

                            ' The last line absorbs rounding when closing: WIP 100 over three
                            ' lines of quantity 1 gives 33.3333 each, values 33.33 and 33.33, and
                            ' the last line gets the remaining 33.34, so the values add to exactly
                            ' 100.
                            dtHeader.Rows(i).Item("UnitCost") = dTotalStdCost

                            If bClosing = True Then
                                'Closing
                                If dTotalLineStdCost <> dRemainingAmount Then
                                    dTotalLineStdCost = dRemainingAmount
                                End If
                                ' Because the last closing line takes the remainder, the spread
                                ' total equals the WIP total and the closing variance below
                                ' becomes 0.
                                dtHeader.Rows(i).Item("ManufactureValue") = dTotalLineStdCost
                            Else
                                'Reversing
                                dtHeader.Rows(i).Item("UnitCost") = dTotalStdCost
                                ' When not closing, the last line is rounded like the others
                                ' instead of taking the remainder, so the total can differ from
                                ' WIP by rounding.
                                dtHeader.Rows(i).Item("ManufactureValue") = Math.Round(dTotalStdCost * CType(dtHeader.Rows(i).Item("ManufactureQty"), Decimal), 2)
                            End If
                        Else
                            dRemainingAmount = dRemainingAmount - dTotalLineStdCost
                            dtHeader.Rows(i).Item("UnitCost") = dTotalStdCost
                            dtHeader.Rows(i).Item("ManufactureValue") = dTotalLineStdCost
                        End If

                        dTotalStdCostAmount = dTotalStdCostAmount + dTotalLineStdCost

                    Next

                    ' The spread total replaces the manufactured total used for the variance and
                    ' for the non-closing WIP journal line.
                    dTotalManAmountNoBin = dTotalStdCostAmount

                End If

            End If

            ' Variance = posted manufactured total minus WIP, e.g. 105 − 100 = 5; positive means
            ' manufactured exceeds WIP.
            decJobCloseAmount = dTotalManAmountNoBin - dWipAmount

            ' Reused here as the 1-based line position in the working table for error messages,
            ' counting lines with zero quantity too.
            lngLineNumber = 1

            For Each rRow As DataRow In dtHeader.Rows

                If CType(rRow.Item("ManufactureQty"), Decimal) > 0 Then

                    If CBool(rRow.Item("InventorySerialNumber")) = True Then

                        ' Any line with quantity and required serials that has no collection
                        ' attached, or is still Unassigned, stops processing with an error naming
                        ' the first such line.
                        If CBool(IsDBNull(rRow.Item("UserData"))) Or rRow.Item("UserData") Is Nothing Or rRow.Item("SerialLot") = "Unassigned" Then

                            rErrorsExist += String.Concat("Line #", lngLineNumber, " Does Not Have Serial / Lot Numbers Assigned.", Environment.NewLine)

                            Return rErrorsExist

                        End If

                    End If

                End If

                lngLineNumber += 1

            Next

            ' When closing with a variance, the empty branch accepts it (standard-cost mode, or a
            ' manufactured total of 0), and the variance is later posted; in actual-cost mode with
            ' a non-zero total the close is refused.
            If decJobCloseAmount <> 0 And bClosing = True Then

                If (PL_ManStandardCost = False And dTotalManAmountNoBin <> 0) = False Then

                Else

                    rErrorsExist = String.Concat(rErrorsExist, "The Job can't be Closed when a Variance exists between Manufactured and Work In Progress Totals." & vbCrLf & vbCrLf & "Variance Total: ", Math.Round(decJobCloseAmount, 2), Environment.NewLine)

                    Return rErrorsExist

                End If

            ElseIf decJobCloseAmount > 0 And bClosing = False Then

                ' A non-closing run is refused only for a positive variance (manufactured above
                ' WIP) under the same mode test; a negative variance passes.
                If (PL_ManStandardCost = False And dTotalManAmountNoBin <> 0) = False Then

                Else

                    rErrorsExist = String.Concat(rErrorsExist, "The Job can't be Closed when the Manufactured Total is Greater than the Work In Progress Total." & vbCrLf & vbCrLf & "Variance Total: ", Math.Round(decJobCloseAmount, 2), Environment.NewLine)

                    Return rErrorsExist

                End If

            End If

            ' Linked accounts are looked up for the journal date and give the standard cost
            ' variance and WIP accounts used below.
            Dim xlinks As New clLinkedAccounts(JournalDt, trans, cn, PL_ManStandardCost, PL_DAFromSO)

            'InventoryEntry
            Dim InvEntry As New clInvEntry(trans, clInvEntry.InvEntryType.Adjustments, JournalDt, cn, PL_NonIntegratedStock)

            ' One inventory adjustment and one bin entry per line with positive quantity, valued
            ' at the line's ManufactureValue; line number is the row position plus 1, so skipped
            ' zero-quantity lines leave gaps.
            For i = 0 To (dtHeader.Rows.Count - 1)

                If CType(dtHeader.Rows(i).Item("ManufactureQty"), Decimal) > 0 Then

                    InvEntry.Add(CType(dtHeader.Rows(i).Item("Number"), String), CType(dtHeader.Rows(i).Item("Location"), String), CType(dtHeader.Rows(i).Item("ManufactureQty"), Decimal), (i + 1), True, CType(dtHeader.Rows(i).Item("ManufactureValue"), Decimal), 0, 0, False, 0, 0, False, 0, False, False, False)
                    InvEntry.AddBinEntries(CType(dtHeader.Rows(i).Item("Number"), String), CType(dtHeader.Rows(i).Item("Location"), String), CType(dtHeader.Rows(i).Item("ManufactureQty"), Decimal), (i + 1), CType(dtHeader.Rows(i).Item("BinId"), Long))

                End If

            Next

            ' The inventory journal is built before the GL entries because the GL lines are taken
            ' from its entries and tracking id.
            InvEntry.uCommitJournal(False)

            Dim glEntries As New clGLEntry(trans, JournalDt, PL_HomeCurrencyCode, 1, False, cn)
            Dim glLineNo As Integer = 0

            glEntries.CallingModule = clGLEntry.JournalModule.aecjm_InventoryAndServices
            glEntries.BankReconTransType = clGLEntry.BankReconTransTransactionTypes.Misc
            glEntries.BankReconType = clGLEntry.BankReconTransModuleTypes.Inventory
            glEntries.CustVendGenInvID = InvEntry.InvTrackingID
            glEntries.EntryType = clGLEntry.JournalEntryType.aecjet_InventoryAdjustments
            glEntries.PayType = clGLEntry.JournalEntryPayType.Unclassifed

            glEntries.Comment = "Manufacturing - Job Closed"
            glEntries.Source = docNumber

            ' Each inventory entry contributes revenue and expense lines; with integrated stock it
            ' also contributes asset and variance lines.
            For i = 0 To (InvEntry.EntriesCount - 1)

                glEntries.AddEntry(InvEntry.Entries(i).RevenueAccount, InvEntry.Entries(i).AmountRevenue, InvEntry.Entries(i).AmountRevenueIsCredit, docNumber, glLineNo, 0, _
                        String.Empty, False, String.Empty, 0, False)
                glEntries.AddEntry(InvEntry.Entries(i).ExpenseAccount, InvEntry.Entries(i).AmountExp, InvEntry.Entries(i).AmountExpIsCredit, docNumber, glLineNo, 0, _
                        String.Empty, False, String.Empty, 0, False)

                If PL_NonIntegratedStock = False Then

                    glEntries.AddEntry(InvEntry.Entries(i).AssetAccount, InvEntry.Entries(i).AmountAsset, InvEntry.Entries(i).AmountAssetIsCredit, docNumber, glLineNo, 0, _
                            String.Empty, False, String.Empty, 0, False)
                    glEntries.AddEntry(InvEntry.Entries(i).VarianceAccount, InvEntry.Entries(i).AmountVariance, InvEntry.Entries(i).AmountVarianceIsCredit, docNumber, glLineNo, 0, _
                            String.Empty, False, String.Empty, 0, False)

                End If

            Next

            ' Variance is posted as a positive amount: a positive variance goes with True, a
            ' negative one is negated and goes with False.
            If decJobCloseAmount <> 0 And bClosing = True Then
                If decJobCloseAmount > 0 Then

                    glEntries.AddEntry(xlinks.StandardCostVariance, decJobCloseAmount, True, docNumber, glLineNo, 0, _
                        String.Empty, False, String.Empty, 0, False)
                Else

                    glEntries.AddEntry(xlinks.StandardCostVariance, ((decJobCloseAmount) * (-1)), False, docNumber, glLineNo, 0, _
                        String.Empty, False, String.Empty, 0, False)
                End If

            End If

            ' Closing takes the full WIP total off WIP; a non-closing run takes the manufactured
            ' total instead, so together with the variance line the journal balances against the
            ' inventory lines.
            If bClosing = True Then
                glEntries.AddEntry(xlinks.WorkInProgress, dWipAmount, True, docNumber, glLineNo, 0, _
                                     String.Empty, False, String.Empty, 0, False)

            Else
                glEntries.AddEntry(xlinks.WorkInProgress, dTotalManAmountNoBin, True, docNumber, glLineNo, 0, _
                                     String.Empty, False, String.Empty, 0, False)

            End If

            ' The GL journal must be committed first, since its journal number is needed to commit
            ' the inventory transactions and is stored on every close row.
            glEntries.uCommit(False, False)

            lngJournalNumber = glEntries.RETURNTransJournalNumber

            InvEntry.uCommitInvTrans(lngJournalNumber, NorreLio.Obberen.Common.Settings.mEnums.PL_InvTrackingModuleTypes.pl_itt_ProductionOrderResults, docNumber, strReference)

            ' Rework lines add their part to the job's by-product list when it is not already
            ' there.
            For i = 0 To (dtHeader.Rows.Count - 1)

                If CBool(dtHeader.Rows(i).Item("Rework")) = True Then

                    Dim cmdProdStock As SqlCommand = New SqlCommand("SELECT COUNT(strJBDocID) FROM tblManJobByProd " & _
                                                                    "WHERE strJBDocID = @SQDocID AND strPartNumber = @SQPartNumber", cn, trans)
                    cmdProdStock.Parameters.AddWithValue("@SQDocID", docNumber)
                    cmdProdStock.Parameters.AddWithValue("@SQPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))

                    If cmdProdStock.ExecuteScalar = 0 Then

                        ' The new by-product row copies the job id and revision date from an
                        ' existing by-product row of this job; if the job has none, the SELECT
                        ' returns nothing and no row is inserted.
                        Dim cmdProdStockAdd As New SqlCommand("INSERT INTO tblManJobByProd " & _
                                                              "SELECT TOP 1 strJBDocID, @SQPartNumber, @SQLocation, 0, @SQQty, @SQPartDesc, dteRevDate, NULL " & _
                                                              "FROM tblManJobByProd WHERE strJBDocID = @SQDocID", cn, trans)
                        cmdProdStockAdd.Parameters.AddWithValue("@SQDocID", docNumber)
                        cmdProdStockAdd.Parameters.AddWithValue("@SQPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                        cmdProdStockAdd.Parameters.AddWithValue("@SQPartDesc", CType(dtHeader.Rows(i).Item("Description"), String))
                        cmdProdStockAdd.Parameters.AddWithValue("@SQLocation", CType(dtHeader.Rows(i).Item("Location"), String))
                        cmdProdStockAdd.Parameters.AddWithValue("@SQQty", CType(dtHeader.Rows(i).Item("ManufactureQty"), String))

                        cmdProdStockAdd.ExecuteNonQuery()

                    End If

                End If


                ' For lines with attached serial records, each record is written to the job's
                ' serial list and, when it has no last document, to tracking and stock.
                If CBool(dtHeader.Rows(i).Item("InventorySerialNumber")) = True Then

                    If IsNothing(dtHeader.Rows(i).Item("UserData")) = False AndAlso IsDBNull(dtHeader.Rows(i).Item("UserData")) = False Then

                        Dim cmdSerialAdd As New SqlCommand("INSERT INTO tblManJobByProdSerial " & _
                                                                   "(strJBDocID,strPartNumber,strSerialNumber,decQty,strUnit,bitExpiryDate,dteExpiryDate,intSerialLotType,lngBinId) " & _
                                                                   "VALUES (@SQDocID,@SQstrPartNumber,@SQstrSerialNumber,@SQdecQty,@SQstrUnit,@SQbitExpiryDate,@SQdteExpiryDate,@SQintSerialLotType,@SQlngBinId)", cn, trans)

                        ' Built once per line and reused for every serial record, with parameters
                        ' cleared before each run.
                        Dim cmdISNT As New SqlCommand("INSERT INTO tblSerialNumberTracking (strPartNumber,strSerialNumber,strUserName,dteUpdatedDate,intType,strDocID,intLineNo,decQty,strLocation,intStatus," & _
                                                       "bitExpiryDate,dteExpiryDate,lngBinId) VALUES (@SQstrPartNumber,@SQstrSerialNumber,@SQstrUserName,@SQdteUpdatedDate,@SQintType,@SQstrDocID,@SQintLineNo,@SQdecQty,@SQstrLocation,@SQintStatus," & _
                                                       "@SQbitExpiryDate,@SQdteExpiryDate,@SQlngBinId)", cn, trans)

                        Dim pSerialNumbers As clSerialNumbers = CType(dtHeader.Rows(i).Item("UserData"), clSerialNumbers)

                        ' The collection is read with zero-based Item, hence count - 1 throughout
                        ' the 1-based loop.
                        For count As Integer = 1 To pSerialNumbers.Count

                            cmdSerialAdd.Parameters.Clear()

                            cmdSerialAdd.Parameters.AddWithValue("@SQDocID", docNumber)
                            cmdSerialAdd.Parameters.AddWithValue("@SQstrPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                            cmdSerialAdd.Parameters.AddWithValue("@SQstrSerialNumber", pSerialNumbers.Item(count - 1).SerialNumber)
                            cmdSerialAdd.Parameters.AddWithValue("@SQdecQty", pSerialNumbers.Item(count - 1).Quantity)
                            cmdSerialAdd.Parameters.AddWithValue("@SQstrUnit", pSerialNumbers.Item(count - 1).Unit)
                            cmdSerialAdd.Parameters.AddWithValue("@SQbitExpiryDate", pSerialNumbers.Item(count - 1).ExpiryDateExists)

                            If pSerialNumbers.Item(count - 1).ExpiryDateExists = True Then
                                cmdSerialAdd.Parameters.AddWithValue("@SQdteExpiryDate", CType(pSerialNumbers.Item(count - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00"), Date))
                            Else
                                cmdSerialAdd.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                            End If

                            cmdSerialAdd.Parameters.AddWithValue("@SQintSerialLotType", pSerialNumbers.Item(count - 1).SerialLotType)

                            cmdSerialAdd.Parameters.AddWithValue("@SQlngBinId", pSerialNumbers.Item(count - 1).BinId)

                            cmdSerialAdd.ExecuteNonQuery()

                            ' Only records whose LastDoc is empty are tracked and stocked here;
                            ' others get only the job serial row.
                            If pSerialNumbers.Item(count - 1).LastDoc.Length = 0 Then

                                ' For serial (type 0) records already in stock in the same bin, an
                                ' existing row whose status equals the available status, or whose
                                ' location differs from the line's, means the serial has moved
                                ' since and processing stops.
                                If pSerialNumbers.Item(count - 1).SerialLotType = 0 Then

                                    Dim pCmd As SqlCommand = New SqlCommand("SELECT intStatus, strLocName FROM tblInvSerialExt " & _
                                                                "WHERE strPartNumber = @SQstrPartNumber AND strSerialNumber = @SQstrSerialNumber" _
                                                                & " AND lngBinId = @SQlngBinId", cn, trans)

                                    pCmd.Parameters.AddWithValue("@SQstrPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                                    pCmd.Parameters.AddWithValue("@SQstrSerialNumber", CType(pSerialNumbers.Item(count - 1).SerialNumber, String))
                                    pCmd.Parameters.AddWithValue("@SQlngBinId", pSerialNumbers.Item(count - 1).BinId)

                                    Using pReader As SqlDataReader = pCmd.ExecuteReader()

                                        If pReader.HasRows = True Then

                                            pReader.Read()

                                            ' Both sides are compared as text: the enum value
                                            ' converted to a string against the stored integer
                                            ' status.
                                            If (StrComp(CType(PL_SerialNumberStatus.pl_sns_Available, String), CType(pReader(0), Integer), vbBinaryCompare) = 0) Or (StrComp(CType(dtHeader.Rows(i).Item("Location"), String), CType(pReader(1), String), vbTextCompare) <> 0) Then

                                                rErrorsExist = String.Concat(rErrorsExist, "Can't Adjust Serial Items that Contain Subsequent Movement - ", pSerialNumbers.Item(count - 1).SerialNumber, Environment.NewLine)

                                                Return rErrorsExist

                                            End If

                                        End If
                                        pReader.Close()
                                    End Using

                                End If

                                Dim pStockQty As Decimal = 0

                                cmdISNT.Parameters.Clear()
                                cmdISNT.Parameters.AddWithValue("@SQstrPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                                cmdISNT.Parameters.AddWithValue("@SQstrSerialNumber", CType(pSerialNumbers.Item(count - 1).SerialNumber, String))
                                cmdISNT.Parameters.AddWithValue("@SQstrUserName", "Ixnelia")

                                cmdISNT.Parameters.AddWithValue("@SQdteUpdatedDate", Date.Today)
                                ' Each tracking row records today's date, this job and the line
                                ' position, with the serial marked available at the line's
                                ' location and bin.
                                cmdISNT.Parameters.AddWithValue("@SQintType", PL_SerialNumberTypes.pl_snt_ProductionOrderResults)

                                cmdISNT.Parameters.AddWithValue("@SQstrDocID", docNumber)
                                cmdISNT.Parameters.AddWithValue("@SQintLineNo", i + 1)
                                cmdISNT.Parameters.AddWithValue("@SQdecQty", pSerialNumbers.Item(count - 1).Quantity)

                                cmdISNT.Parameters.AddWithValue("@SQstrLocation", CType(dtHeader.Rows(i).Item("Location"), String))

                                ' The record's quantity is kept for the stock update below, shared
                                ' by the lot and serial branches.
                                pStockQty = pSerialNumbers.Item(count - 1).Quantity
                                cmdISNT.Parameters.AddWithValue("@SQintStatus", PL_SerialNumberStatus.pl_sns_Available)

                                cmdISNT.Parameters.AddWithValue("@SQbitExpiryDate", pSerialNumbers.Item(count - 1).ExpiryDateExists)

                                If pSerialNumbers.Item(count - 1).ExpiryDateExists = True Then
                                    cmdISNT.Parameters.AddWithValue("@SQdteExpiryDate", CType(pSerialNumbers.Item(count - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00"), Date))
                                Else
                                    cmdISNT.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                                End If

                                cmdISNT.Parameters.AddWithValue("@SQlngBinId", pSerialNumbers.Item(count - 1).BinId)
                                cmdISNT.ExecuteNonQuery()

                                'Update Stock Location and Quantities
                                Dim cmdStock As New SqlCommand

                                cmdStock.Connection = cn
                                cmdStock.Transaction = trans

                                ' Lot records (type 1) add their quantity to an existing lot row
                                ' for the same part, lot, location and bin, or create a new lot
                                ' row with its expiry data.
                                If pSerialNumbers.Item(count - 1).SerialLotType = 1 Then

                                    Dim pCmd As SqlCommand = New SqlCommand("SELECT COUNT(strLotNumber) FROM tblInvLotExt " & _
                                                                    "WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId", cn, trans)

                                    pCmd.Parameters.AddWithValue("@SQPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                                    pCmd.Parameters.AddWithValue("@SQLotNumber", CType(pSerialNumbers.Item(count - 1).SerialNumber, String))
                                    pCmd.Parameters.AddWithValue("@SQLocName", CType(dtHeader.Rows(i).Item("Location"), String))
                                    pCmd.Parameters.AddWithValue("@SQlngBinId", CType(pSerialNumbers.Item(count - 1).BinId, String))

                                    If pCmd.ExecuteScalar > 0 Then

                                        cmdStock.CommandText = "UPDATE tblInvLotExt SET decQty = decQty + @SQQty, dteUpdatedDate = @SQUpdatedDate " & _
                                                                "WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId"

                                    Else

                                        cmdStock.CommandText = "INSERT INTO tblInvLotExt VALUES (@SQPartNumber,@SQLotNumber,@SQLocName,@SQQty,@SQbitExpiryDate,@SQdteExpiryDate,@SQUpdatedDate,@SQlngBinId,GETDATE())"

                                        cmdStock.Parameters.AddWithValue("@SQbitExpiryDate", pSerialNumbers.Item(count - 1).ExpiryDateExists)

                                        If pSerialNumbers.Item(count - 1).ExpiryDateExists = True Then
                                            cmdStock.Parameters.AddWithValue("@SQdteExpiryDate", CType(pSerialNumbers.Item(count - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00"), Date))
                                        Else
                                            cmdStock.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                                        End If

                                    End If
                                    cmdStock.Parameters.AddWithValue("@SQLotNumber", CType(pSerialNumbers.Item(count - 1).SerialNumber, String))

                                Else

                                    ' Other types are single serials keyed by part, number and
                                    ' bin, without location.
                                    Dim pCmd As SqlCommand = New SqlCommand("SELECT COUNT(strSerialNumber) FROM tblInvSerialExt " & _
                                                                    "WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber AND lngBinId = @SQlngBinId", cn, trans)

                                    pCmd.Parameters.AddWithValue("@SQPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                                    pCmd.Parameters.AddWithValue("@SQSerialNumber", CType(pSerialNumbers.Item(count - 1).SerialNumber, String))
                                    pCmd.Parameters.AddWithValue("@SQlngBinId", CType(pSerialNumbers.Item(count - 1).BinId, String))

                                    If pCmd.ExecuteScalar > 0 Then

                                        ' An existing serial row is overwritten, not added to: its
                                        ' location, quantity, status and document are replaced by
                                        ' this job's values.
                                        cmdStock.CommandText = "UPDATE tblInvSerialExt SET strLocName = @SQLocName, decQty = @SQQty, intStatus = @SQStatus, strDocID = @SQDocID, " & _
                                                                    "dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber AND lngBinId = @SQlngBinId"

                                    Else

                                        cmdStock.CommandText = "INSERT INTO tblInvSerialExt VALUES (@SQPartNumber,@SQSerialNumber,@SQLocName,@SQQty,@SQStatus,@SQDocID,@SQUpdatedDate,@SQDimensionExist,@SQDimension,@SQlngBinId,GETDATE())"

                                    End If

                                    ' Dimension parameters are added for both update and insert;
                                    ' only the insert text uses them.
                                    cmdStock.Parameters.AddWithValue("@SQSerialNumber", CType(pSerialNumbers.Item(count - 1).SerialNumber, String))
                                    cmdStock.Parameters.AddWithValue("@SQStatus", PL_SerialNumberStatus.pl_sns_Available)
                                    cmdStock.Parameters.AddWithValue("@SQDocID", docNumber)

                                    If pSerialNumbers.Item(count - 1).DimensionExists = True Then

                                        cmdStock.Parameters.AddWithValue("@SQDimensionExist", True)
                                        cmdStock.Parameters.AddWithValue("@SQDimension", CType(pSerialNumbers.Item(count - 1).Dimension, String))

                                    Else

                                        cmdStock.Parameters.AddWithValue("@SQDimensionExist", False)
                                        cmdStock.Parameters.AddWithValue("@SQDimension", "")

                                    End If

                                End If

                                ' Parameters shared by the lot and serial statements are added
                                ' last, after CommandText has been chosen.
                                cmdStock.Parameters.AddWithValue("@SQlngBinId", pSerialNumbers.Item(count - 1).BinId)
                                cmdStock.Parameters.AddWithValue("@SQPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                                cmdStock.Parameters.AddWithValue("@SQLocName", CType(dtHeader.Rows(i).Item("Location"), String))
                                cmdStock.Parameters.AddWithValue("@SQQty", CType(pStockQty, Decimal))
                                cmdStock.Parameters.AddWithValue("@SQUpdatedDate", Date.Today)

                                cmdStock.ExecuteNonQuery()

                            End If

                        Next

                    End If

                End If

            Next

            ' After all stock updates, any lot of this job whose quantity in its bin is now
            ' negative means later movement already consumed it, so processing stops with an
            ' error.
            For rRow = 0 To dtHeader.Rows.Count - 1

                If CBool(dtHeader.Rows(rRow).Item("InventorySerialNumber")) = True Then

                    If (Not dtHeader.Rows(rRow).Item("UserData") Is Nothing) AndAlso Not IsDBNull(dtHeader.Rows(rRow).Item("UserData")) Then
                        Dim pSerialNumbers As clSerialNumbers = CType(dtHeader.Rows(rRow).Item("UserData"), clSerialNumbers)

                        'Check for future serialnumber movement on Adjustment
                        For sRow = 1 To pSerialNumbers.Count

                            'Check Lot Items
                            If pSerialNumbers.Item(sRow - 1).SerialLotType = 1 Then

                                Dim pCmd As SqlCommand = New SqlCommand("SELECT decQty FROM tblInvLotExt " & _
                                                                        "WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId", cn, trans)

                                pCmd.Parameters.AddWithValue("@SQPartNumber", CType(dtHeader.Rows(rRow).Item("Number"), String))
                                pCmd.Parameters.AddWithValue("@SQLotNumber", CType(pSerialNumbers.Item(sRow - 1).SerialNumber, String))
                                pCmd.Parameters.AddWithValue("@SQLocName", CType(dtHeader.Rows(rRow).Item("Location"), String))
                                pCmd.Parameters.AddWithValue("@SQStatus", PL_SerialNumberStatus.pl_sns_Available)
                                pCmd.Parameters.AddWithValue("@SQlngBinId", pSerialNumbers.Item(sRow - 1).BinId)

                                ' A missing lot row yields Nothing, which CDec turns into 0, so it
                                ' does not trip the check.
                                If CDec(pCmd.ExecuteScalar) < 0 Then

                                    rErrorsExist = String.Concat(rErrorsExist, "Can't Change Lot Items that Contain Subsequent Movement - ", pSerialNumbers.Item(sRow - 1).SerialNumber, Environment.NewLine)

                                    Return rErrorsExist

                                End If

                            End If

                        Next

                    End If

                End If

            Next

            ' Job status written to the close rows, the job and its WIP documents: 1 when closing,
            ' 2 otherwise.
            Dim pType As Integer = 0

            If bClosing = True Then
                pType = 1
            Else
                pType = 2
            End If

            ' One close row per line with positive quantity; its decManAmount is subtracted from
            ' WIP by the total query on later runs of this job.
            For i = 0 To (dtHeader.Rows.Count - 1)

                If CType(dtHeader.Rows(i).Item("ManufactureQty"), Decimal) > 0 Then

                    Dim cmdClose As New SqlCommand("INSERT INTO tblManJobClose (strJBDocID, dteSystemDate, strUserName, intType, strPartNumber, decManQty, decManQtyClosed, " & _
                                                        "decManUnitCost, decManAmount, lngJourID, decLRC, decActualCost, decStandardCost, bitManStandardCost, dteJournalDate, strFileName) VALUES (@SQJBDocID, " & _
                                                        "@SQSystemDate, @SQUserName, @SQType, @SQPartNumber, @SQManQty, @SQManQtyClosed, @SQManUnitCost, @SQManAmount, @SQJourID, " & _
                                                        "@SQLRC, @SQActualCost, @SQStandardCost, @SQManStandardCost, @SQJournalDate, @SQstrFileName)", cn, trans)

                    cmdClose.Parameters.AddWithValue("@SQJBDocID", docNumber)
                    cmdClose.Parameters.AddWithValue("@SQSystemDate", Date.Today)
                    cmdClose.Parameters.AddWithValue("@SQJournalDate", JournalDt)
                    cmdClose.Parameters.AddWithValue("@SQUserName", "Ixnelia")

                    cmdClose.Parameters.AddWithValue("@SQType", pType)
                    cmdClose.Parameters.AddWithValue("@SQPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                    cmdClose.Parameters.AddWithValue("@SQManQty", CType(dtHeader.Rows(i).Item("ToManufacture"), Decimal))
                    cmdClose.Parameters.AddWithValue("@SQManQtyClosed", CType(dtHeader.Rows(i).Item("ManufactureQty"), Decimal))
                    cmdClose.Parameters.AddWithValue("@SQManUnitCost", CType(dtHeader.Rows(i).Item("UnitCost"), Decimal))
                    cmdClose.Parameters.AddWithValue("@SQManAmount", CType(dtHeader.Rows(i).Item("ManufactureValue"), Decimal))
                    cmdClose.Parameters.AddWithValue("@SQJourID", lngJournalNumber)

                    cmdClose.Parameters.AddWithValue("@SQLRC", CType(dtHeader.Rows(i).Item("LastReceivedCost"), Decimal))
                    cmdClose.Parameters.AddWithValue("@SQActualCost", CType(dtHeader.Rows(i).Item("ActualCost"), Decimal))
                    cmdClose.Parameters.AddWithValue("@SQStandardCost", CType(dtHeader.Rows(i).Item("StandardCost"), Decimal))
                    cmdClose.Parameters.AddWithValue("@SQManStandardCost", CType(dtHeader.Rows(i).Item("CloseJobStandardCost"), Boolean))
                    cmdClose.Parameters.AddWithValue("@SQstrFileName", strFileName)

                    cmdClose.ExecuteNonQuery()

                    ' The bin row uses the same line position (i + 1) as the inventory entry so
                    ' the two can be matched.
                    Dim pCmdCloseBin As New SqlCommand("INSERT INTO tblManJobCloseBin (strInvDocID, intLineNo, lngBinId, decQty) VALUES (@SQJBDocID, @SQintLineNo, @SQlngBinId, @SQdecQty)", cn, trans)
                    pCmdCloseBin.Parameters.AddWithValue("@SQJBDocID", docNumber)
                    pCmdCloseBin.Parameters.AddWithValue("@SQintLineNo", i + 1)
                    pCmdCloseBin.Parameters.AddWithValue("@SQlngBinId", CType(dtHeader.Rows(i).Item("BinId"), Long))
                    pCmdCloseBin.Parameters.AddWithValue("@SQdecQty", CType(dtHeader.Rows(i).Item("ManufactureQty"), Decimal))
                    pCmdCloseBin.ExecuteNonQuery()

                    ' The part's last unit cost fields both take the line's final unit cost, after
                    ' any re-costing.
                    Dim cmdInv As New SqlCommand("UPDATE tblInv SET decLastPPUnit = @SQLastPPUnit, decLastManCost = @SQLastPPUnit WHERE strPartNumber = @SQPartNumber", cn, trans)
                    cmdInv.Parameters.AddWithValue("@SQPartNumber", CType(dtHeader.Rows(i).Item("Number"), String))
                    cmdInv.Parameters.AddWithValue("@SQLastPPUnit", CType(dtHeader.Rows(i).Item("UnitCost"), Decimal))
                    cmdInv.ExecuteNonQuery()

                End If

            Next

            ' Job and WIP documents are marked with the same status only after all postings
            ' succeed; an earlier error return leaves them unchanged.
            Dim pCmdJob As SqlCommand = New SqlCommand("UPDATE tblManJob SET intType = @SQType WHERE strJBDocID = @SQJBDocID", cn, trans)
            pCmdJob.Parameters.AddWithValue("@SQJBDocID", docNumber)
            pCmdJob.Parameters.AddWithValue("@SQType", pType)
            pCmdJob.ExecuteNonQuery()

            pCmdJob = New SqlCommand("UPDATE tblManWIP SET intType = @SQType WHERE strJBDocID = @SQJBDocID", cn, trans)
            pCmdJob.Parameters.AddWithValue("@SQJBDocID", docNumber)
            pCmdJob.Parameters.AddWithValue("@SQType", pType)
            pCmdJob.ExecuteNonQuery()

        Catch ex As Exception

            ' Any exception, including bad dates, conversions or SQL failures, is returned as its
            ' message text instead of being rethrown.
            rErrorsExist = String.Concat(rErrorsExist, ex.Message, Environment.NewLine)

            Return rErrorsExist

        End Try

        ' Reaching here means every step ran; the string is then still empty.
        Return rErrorsExist

    End Function

End Class
End Namespace
