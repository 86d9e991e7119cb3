' Closes or partially closes a manufacturing job from an XML production result, running every
' command on the caller's connection and transaction. The XML and the job ID go to the ReadEN_XML
' procedure. Its first result table becomes an in-memory BOM table of output lines, with bins,
' costs and serial flags, and its second supplies the serial/lot rows attached to those lines.
' Line values are checked against the job's remaining work-in-progress postings, then an inventory
' adjustment and a general-ledger journal are posted through clInvEntry and clGLEntry before the
' serial, lot, by-product and close records are written. Failures come back as text in the
' returned string rather than as exceptions.
Imports NorreLio.Obberen.Common.Settings
Imports System.Data.SqlClient
Imports System.Xml

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

#Region "Load Procedure For Job Close"

    ''' <summary>
    ''' Returns an empty string when every step ran, or text naming the first check that stopped it
    ''' or the exception caught. The function never commits or rolls back trans, so on an early
    ''' return the statements already run stay in the caller's transaction. Every read goes through
    ''' cn and trans, so later queries see this call's own earlier inserts and updates. strFileName
    ''' is only stored on the close records.
    ''' </summary>
    Private Function LoadRecordClosedJobImport(ByVal docNumber As String, ByVal XmlData As XmlDataDocument, ByVal cn As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction, ByVal strFileName As String) As String
        ' Collects the text returned to the caller; each check that fails appends to it and
        ' returns at once.
        Dim msg As String = String.Empty

        Try

            Dim ManAmount As Decimal = 0.0 'running value of the manufactured units
            Dim WIPAmount As Decimal = 0.0 'value of the manufactured units to post
            Dim RWIPAmount As Decimal = 0.0 'Actual Val of Movements
            Dim WORValWithVar As Decimal = 0.0 'WIPAmount minus RWIPAmount (variance)
            Dim AllIn As Boolean = False 'indicates that unlimited production variance will be allocated
            Dim JobDesc As String = String.Empty
            ' Journal number produced by the GL posting; it is passed to the inventory
            ' transactions and stored on every close record, linking them to that journal.
            Dim JourID As Long = 0
            ' Gives each BOM line a 1-based RowId in the row order of the first result table;
            ' serial rows from the second table are matched to lines on this value.
            Dim LineRowID As Integer = 0
            Dim ClosingFlag As Boolean = False 'indicates that job is closing
            Dim ReworkFlag As Boolean = False 'indicates that at least one rework item exists
            ' Sum of ManufactureQty over all lines; it divides the remaining WIP when the job is
            ' closing.
            Dim TotalClosingManQty As Decimal = 0.0
            ' Sum over all lines of column 14 less column 10; it divides the remaining WIP when
            ' the job is not closing.
            Dim TotalWIPQty As Decimal = 0.0

            ' Replaced with a new instance for each serial-tracked line in the serial pass, so
            ' each line's UserData holds only its own collection.
            Dim SerialNumbers As New clSerialNumbers 'Main Array List that saves unallocated serial lot numbers
            ' Numbers serial entries continuously across all lines, then is reset and reused as
            ' the 1-based line number in the serial assignment check.
            Dim CurrentLine As Integer = 1 'Unallocated serial lot numbers current line number

            'Movement date comes as yyyyMMdd
            Dim MovementDateText As String = XmlData.SelectSingleNode("/ProductionOrderResults/ProductionOrderResult/MovementDate").InnerText
            ' Characters 0-3, 4-5 and 6-7 become year, month and day; text that is too short or
            ' forms an invalid date throws, and the outer Catch returns the exception message.
            Dim JournalYear As Integer = 0
            Dim JournalMonth As Integer = 0
            Dim JournalDay As Integer = 0
            JournalYear = CInt(MovementDateText.Substring(0, 4))
            JournalMonth = CInt(MovementDateText.Substring(4, 2))
            JournalDay = CInt(MovementDateText.Substring(6, 2))
            Dim JournalDate As New Date(JournalYear, JournalMonth, JournalDay)

            ' True means a full close, which clears the job's WIP and books any variance; False
            ' means a partial receipt. Text that CBool cannot convert throws into the outer Catch.
            ClosingFlag = CBool(XmlData.SelectSingleNode("/ProductionOrderResults/ProductionOrderResult/ClosingFlag").InnerText)

            ' The job's reference becomes the description passed with the inventory transactions.
            Dim JobRefCommand As New SqlClient.SqlCommand("SELECT strReference FROM tblManJob WHERE strJBDocID = @SQJBDocID", cn, trans)
            JobRefCommand.Parameters.AddWithValue("@SQJBDocID", docNumber)
            JobDesc = CStr(JobRefCommand.ExecuteScalar)

            ' The whole XML document is streamed to the procedure as an xml parameter along with
            ' the job ID; the code below reads table 0 as output lines and table 1 as serial/lot
            ' detail, both mostly by column position.
            Dim IXResult As New DataSet
            Dim IXCommand As New SqlClient.SqlCommand("ReadEN_XML", cn, trans)
            IXCommand.CommandType = CommandType.StoredProcedure

            IXCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MyXML", SqlDbType.Xml, 0, ParameterDirection.Input, True, 0, 0, Nothing, DataRowVersion.Current, New System.Data.SqlTypes.SqlXml(New System.Xml.XmlTextReader(XmlData.InnerXml, XmlNodeType.Document, Nothing))))
            IXCommand.Parameters.Add(New SqlClient.SqlParameter("@SQJBDocID", docNumber))

            ' Allows the procedure up to 240 seconds before the command times out.
            IXCommand.CommandTimeout = 240

            Dim IXConn As New SqlClient.SqlDataAdapter(IXCommand)
            IXConn.Fill(IXResult)

            'Create a copy of the BOM table in memory
            Dim BOM As New DataTable("BOM")
            ' UserData holds the line's clSerialNumbers collection, and BinId/Bin hold the bin
            ' chosen by the lookups below.
            BOM.Columns.Add("RowId", GetType(Integer))
            BOM.Columns.Add("Number", GetType(String))
            BOM.Columns.Add("Description", GetType(String))
            BOM.Columns.Add("Location", GetType(String))
            BOM.Columns.Add("OldLocation", GetType(String))
            BOM.Columns.Add("Unit", GetType(String))
            BOM.Columns.Add("ToManufacture", GetType(Decimal))
            BOM.Columns.Add("ManufactureQty", GetType(Decimal))
            BOM.Columns.Add("UnitCost", GetType(Decimal))
            BOM.Columns.Add("ManufactureValue", GetType(Decimal))
            BOM.Columns.Add("SerialLot", GetType(String))
            BOM.Columns.Add("InventorySerialNumber", GetType(Boolean))
            BOM.Columns.Add("LastReceivedCost", GetType(Decimal))
            BOM.Columns.Add("ActualCost", GetType(Decimal))
            BOM.Columns.Add("StandardCost", GetType(Decimal))
            BOM.Columns.Add("CloseJobStandardCost", GetType(Boolean))
            BOM.Columns.Add("SerialDimensionFlag", GetType(Boolean))
            BOM.Columns.Add("UserData", GetType(Object))
            BOM.Columns.Add("BinId", GetType(Long))
            BOM.Columns.Add("Bin", GetType(String))
            BOM.Columns.Add("Rework", GetType(Boolean))

            ' With no result table the BOM stays empty, every total stays zero, and the later
            ' loops add nothing.
            If Not IsNothing(IXResult) And IXResult.Tables.Count > 0 Then
                For Each Row As DataRow In IXResult.Tables(0).Rows

                    Dim ManUnitCost As Decimal = 0.0

                    Try
                        ' Standard costing takes column 9 as the unit cost; otherwise column 7
                        ' divided by column 8, rounded to four places, so 1000 / 3 gives 333.3333.
                        ' A zero divisor or an unconvertible value throws and is caught, leaving a
                        ' unit cost of 0.
                        If PL_ManStandardCost = True Then
                            ManUnitCost = CDec(Row.Item(9))
                        Else
                            ManUnitCost = CDec(Math.Round(CDec(Row.Item(7)) / CDec(Row.Item(8)), 4))
                        End If

                    Catch ex As Exception
                        ManUnitCost = 0.0
                    End Try

                    'New for locations
                    Dim BinCode As String = String.Empty
                    Dim BinId As Long = 0

                    Dim BinRXCode As String = String.Empty
                    Dim BinRXId As Long = 0

                    ' A rework line (column 15 true) uses the part's default bin at the line's
                    ' location; any other line looks up the bin whose code is column 17 at that
                    ' location and that is linked to the part. If several rows come back, the last
                    ' one read wins.
                    If CBool(Row.Item(15)) = True Then
                        Dim binCommand3 As New SqlClient.SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.bitDefault = 1", cn, trans)
                        binCommand3.Parameters.AddWithValue("@SQstrPartNumber", CStr(Row.Item(0)))
                        binCommand3.Parameters.AddWithValue("@SQstrLocName", CStr(Row.Item(2)))
                        Using dr2 As SqlDataReader = binCommand3.ExecuteReader()
                            While dr2.Read()
                                BinCode = dr2("BinCode")
                                BinId = dr2("BinId")
                            End While

                            dr2.Close()
                        End Using

                    Else
                        Dim binCommand1 As New SqlClient.SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.lngBinID = (SELECT BIN.lngID FROM tblInvLocBin BIN WHERE BIN.strLocName = @SQstrLocName AND BIN.strBinCode = @SQstrBinCode)", cn, trans)
                        binCommand1.Parameters.AddWithValue("@SQstrPartNumber", CStr(Row.Item(0)))
                        binCommand1.Parameters.AddWithValue("@SQstrLocName", CStr(Row.Item(2)))
                        binCommand1.Parameters.AddWithValue("@SQstrBinCode", CStr(Row.Item(17)))
                        Using dr As SqlDataReader = binCommand1.ExecuteReader()
                            While dr.Read()
                                BinCode = dr("BinCode")
                                BinId = dr("BinId")
                            End While

                            dr.Close()
                        End Using
                    End If

                    ' When the first lookup found nothing, any bin allowed for the part at that
                    ' location is taken as a fallback, again keeping the last row read; if none
                    ' exists the line keeps an empty code and an ID of 0.
                    If String.IsNullOrEmpty(BinCode) Then
                        Dim binCommand As New SqlClient.SqlCommand("SELECT tblInvLocBin.strBinCode AS BinCode, tblInvLocBin.lngId AS BinId FROM tblInvLocBin INNER JOIN tblInvExtBin ON tblInvLocBin.lngId = tblInvExtBin.lngBinId WHERE tblInvExtBin.strPartNumber = @SQstrPartNumber AND tblInvExtBin.strLocName = @SQstrLocName AND tblInvExtBin.bitAllowed = 1", cn, trans)
                        binCommand.Parameters.AddWithValue("@SQstrPartNumber", CStr(Row.Item(0)))
                        binCommand.Parameters.AddWithValue("@SQstrLocName", CStr(Row.Item(2)))
                        Using dr As SqlDataReader = binCommand.ExecuteReader()
                            While dr.Read()
                                BinRXCode = dr("BinCode")
                                BinRXId = dr("BinId")
                            End While

                            dr.Close()
                        End Using
                    End If

                    ' A bin found by the first lookup overrides the fallback, so BinRXCode and
                    ' BinRXId always hold the bin used for the line.
                    If Not String.IsNullOrEmpty(BinCode) And Len(BinCode) > 0 Then
                        BinRXCode = BinCode
                        BinRXId = BinId
                    End If


                    'Create an expanded line for this item
                    Dim newRow As DataRow = BOM.Rows.Add()
                    ' Increments before assignment, so the first line gets RowId 1, matching the
                    ' serial rows' RowId values.
                    LineRowID = LineRowID + 1

                    newRow.Item("RowId") = LineRowID
                    newRow.Item("Number") = CStr(Row.Item(0))
                    newRow.Item("Description") = CStr(Row.Item(1))
                    newRow.Item("Location") = CStr(Row.Item(2))
                    newRow.Item("OldLocation") = CStr(Row.Item(2)) 'used for validation only
                    newRow.Item("Unit") = CStr(Row.Item(4))
                    newRow.Item("ToManufacture") = CDec(Row.Item(14))
                    ' ManufactureQty is the quantity received now, and ToManufacture is the
                    ' planned quantity stored later as decManQty.
                    newRow.Item("ManufactureQty") = CDec(Row.Item(3))
                    TotalClosingManQty = TotalClosingManQty + CDec(Row.Item(3))
                    ' Uses the planned quantity less column 10 for each line, giving the divisor
                    ' for a partial receipt.
                    TotalWIPQty = TotalWIPQty + (CDec(Row.Item(14)) - CDec(Row.Item(10)))
                    newRow.Item("UnitCost") = ManUnitCost
                    ' Value is unit cost times quantity rounded to two places, so 333.3333 × 3 =
                    ' 999.9999 becomes 1000.00; ManAmount sums these values.
                    newRow.Item("ManufactureValue") = Math.Round(CDec(ManUnitCost * CDec(Row.Item(3))), 2)

                    ' A line is serial tracked only when both column 11 and column 13 are true; it
                    ' starts Unassigned until serial rows are attached in the next pass.
                    If CBool(Row.Item(11)) = True And CBool(Row.Item(13)) = True Then
                        newRow.Item("SerialLot") = "Unassigned"
                        newRow.Item("InventorySerialNumber") = CBool(Row.Item(11))
                    Else
                        newRow.Item("InventorySerialNumber") = False
                    End If

                    Try
                        ' Last received cost is column 5 over column 6 and actual cost column 7
                        ' over column 8, each rounded to four places, with 0 on a zero divisor or
                        ' bad value. Both are only stored on the close record.
                        newRow.Item("LastReceivedCost") = CDec(Math.Round(CDec(Row.Item(5)) / CDec(Row.Item(6)), 4))
                    Catch ex As Exception
                        newRow.Item("LastReceivedCost") = 0D
                    End Try

                    Try
                        newRow.Item("ActualCost") = CDec(Math.Round(CDec(Row.Item(7)) / CDec(Row.Item(8)), 4))
                    Catch ex As Exception
                        newRow.Item("ActualCost") = 0D
                    End Try

                    newRow.Item("StandardCost") = CDec(Row.Item(9))
                    newRow.Item("CloseJobStandardCost") = PL_ManStandardCost
                    newRow.Item("SerialDimensionFlag") = CBool(Row.Item(12))
                    If CBool(Row.Item(12)) = True And AllIn = False Then AllIn = True
                    ManAmount = CDec(ManAmount) + CDec(newRow.Item("ManufactureValue"))
                    newRow.Item("BinId") = BinRXId
                    newRow.Item("Bin") = BinRXCode
                    newRow.Item("Rework") = CBool(Row.Item(15))
                    ' Once any rework line exists, the actual-cost redistribution below runs even
                    ' when the job has several lines.
                    If CBool(Row.Item(15)) = True And ReworkFlag = False Then
                        ReworkFlag = True
                    End If

                Next

                ' Runs after every line exists, so the serial rows of table 1 can be matched to
                ' lines by part number and RowId.
                For Each rowD As DataRow In BOM.Rows
                    If CBool(rowD.Item("InventorySerialNumber")) = True Then 'If item has serial numbers
                        SerialNumbers = New clSerialNumbers
                        'Add the serial numbers to the main serial array
                        Dim Serials As New List(Of DataRow)
                        ' First keeps table 1 rows whose ItemCode equals the line's part number.
                        ' The test below also requires a case-insensitive part match in column 1
                        ' and the same RowId, so two lines for one part each receive only their
                        ' own serials.
                        For Each rowH As DataRow In IXResult.Tables(1).Rows
                            If rowH.Item("ItemCode") = CStr(rowD.Item("Number")) Then
                                Serials.Add(rowH)
                            End If
                        Next
                        If Serials.Count > 0 Then
                            For Each rowH As DataRow In Serials
                                If StrComp(CStr(rowH.Item(1)), CStr(rowD.Item("Number")), CompareMethod.Text) = 0 And CInt(rowD.Item("RowId")) = CInt(rowH.Item("RowId")) Then
                                    Dim NewLine As New clSerialNumber
                                    ' CurrentLine continues across lines, so serial entry numbers
                                    ' are unique within this call.
                                    NewLine.LineNumber = CurrentLine
                                    NewLine.SerialNumber = CStr(rowH.Item(2))
                                    NewLine.Location = CStr(rowD.Item("Location"))
                                    NewLine.Quantity = CDec(rowH.Item(3))
                                    NewLine.Unit = CStr(rowH.Item(4))
                                    NewLine.ExpiryDateExists = CBool(rowH.Item(6))

                                    ' The expiry text uses the same yyyyMMdd layout as the
                                    ' movement date and throws on the same bad input.
                                    If CBool(rowH.Item(6)) = True Then
                                        Dim dateString As String = CStr(rowH.Item(7))
                                        Dim YYYY As Integer = 0
                                        Dim MM As Integer = 0
                                        Dim DD As Integer = 0
                                        YYYY = CInt(dateString.Substring(0, 4))
                                        MM = CInt(dateString.Substring(4, 2))
                                        DD = CInt(dateString.Substring(6, 2))
                                        NewLine.ExpiryDate = New Date(YYYY, MM, DD)
                                    End If
                                    NewLine.InvSerialType = CStr(rowH.Item(10))
                                    NewLine.SerialLotType = CInt(rowH.Item(8))
                                    NewLine.BinId = CLng(rowD.Item("BinId"))
                                    NewLine.Bin = CStr(rowD.Item("Bin"))
                                    SerialNumbers.Add(NewLine)
                                    CurrentLine = CurrentLine + 1
                                End If
                            Next
                        End If
                        ' At least one matched serial marks the line Assigned. Otherwise it stays
                        ' Unassigned, and the check further down rejects it if it has a quantity.
                        If SerialNumbers.Count > 0 Then
                            rowD.Item("UserData") = SerialNumbers
                            rowD.Item("SerialLot") = "Assigned"
                        ElseIf CBool(rowD.Item("InventorySerialNumber")) = True Then
                            rowD.Item("SerialLot") = "Unassigned"
                        End If
                    End If
                Next
            End If

            'Compute the variance totals
            WIPAmount = ManAmount
            'Get the Wor Journal on the movement account
            Dim getWORAmount As Decimal = 0.0
            ' Remaining WIP for the job: the posted amounts of the inventory, labour, machine and
            ' overhead components of all its WIP documents, less the decManAmount of its earlier
            ' close records. For example 60 + 30 + 10 + 0 with an earlier close of 20 gives 80. An
            ' empty branch yields NULL, which the outer SUM ignores, and ISNULL turns an empty
            ' total into 0.
            Dim lpCommand3 As New SqlCommand("SELECT ISNULL(SUM(Z.decPostAmount), 0) AS decPostAmount FROM (SELECT SUM(tblManWIPCompInv.decPostAmount) AS decPostAmount FROM tblManWIP INNER JOIN tblManWIPCompInv ON tblManWIP.strWIPDocID = tblManWIPCompInv.strWIPDocID WHERE tblManWIP.strJBDocID = @SQJobNumber UNION ALL SELECT SUM(tblManWIPCompLab.decPostAmount) AS decPostAmount FROM tblManWIP INNER JOIN tblManWIPCompLab ON tblManWIP.strWIPDocID = tblManWIPCompLab.strWIPDocID WHERE tblManWIP.strJBDocID = @SQJobNumber UNION ALL SELECT SUM(tblManWIPCompMach.decPostAmount) AS decPostAmount FROM tblManWIP INNER JOIN tblManWIPCompMach ON tblManWIP.strWIPDocID = tblManWIPCompMach.strWIPDocID WHERE tblManWIP.strJBDocID = @SQJobNumber UNION ALL SELECT SUM(tblManWIPCompOverhead.decPostAmount) AS decPostAmount FROM tblManWIP INNER JOIN tblManWIPCompOverhead ON tblManWIP.strWIPDocID = tblManWIPCompOverhead.strWIPDocID WHERE tblManWIP.strJBDocID = @SQJobNumber UNION ALL SELECT SUM(decManAmount * -1) FROM tblManJobClose WHERE strJBDocID = @SQJobNumber) Z", cn, trans)
            lpCommand3.Parameters.AddWithValue("@SQJobNumber", docNumber)
            'Try to get the Result from the SQL Function
            Try
                ' A failing query is treated as no remaining WIP instead of stopping the import.
                getWORAmount = CDec(lpCommand3.ExecuteScalar)
            Catch
                getWORAmount = 0.0
            End Try
            RWIPAmount = getWORAmount

            ' Under actual costing, a single-line job or one with a rework line has its remaining
            ' WIP spread over all lines at one unit cost, so the outputs absorb the WIP instead of
            ' keeping their own costs.
            If PL_ManStandardCost = False And (BOM.Rows.Count = 1 Or ReworkFlag = True) Then
                'Update the manufactured values table
                Dim ManUnitCost As Decimal = 0.0
                Dim ManValue As Decimal = 0.0
                Dim TempWorVal As Decimal = getWORAmount
                Dim TotalMfdValue As Decimal = 0.0

                Try
                    ' The divisor depends on closing; when the chosen total quantity is zero the
                    ' division throws and the unit cost falls back to 0.
                    If ClosingFlag = True Then
                        ManUnitCost = CDec(Math.Round(CDec(getWORAmount / TotalClosingManQty), 4))
                    Else
                        ManUnitCost = CDec(Math.Round(CDec(getWORAmount / TotalWIPQty), 4))
                    End If
                Catch ex As Exception
                    ManUnitCost = 0.0
                End Try

                'Update ManufactureValue column of table
                For i As Integer = 0 To BOM.Rows.Count - 1
                    ManValue = CDec(Math.Round(ManUnitCost * CDec(BOM.Rows(i).Item("ManufactureQty")), 2))
                    ' Only the last row absorbs the rounding remainder, so row order decides which
                    ' line carries it.
                    If i = BOM.Rows.Count - 1 Then
                        BOM.Rows(i).Item("UnitCost") = ManUnitCost
                        If ClosingFlag = True Then

                            'this picks up the last remainder
                            If ManValue <> TempWorVal Then
                                'makes work in progress  equal the last bar
                                ManValue = TempWorVal
                            End If
                            BOM.Rows(i).Item("ManufactureValue") = ManValue
                        Else
                            ' For a partial receipt the last row is valued by plain rounding, so
                            ' the total can differ slightly from the remaining WIP; that
                            ' difference becomes the variance checked below.
                            BOM.Rows(i).Item("UnitCost") = ManUnitCost
                            BOM.Rows(i).Item("ManufactureValue") = Math.Round(CDec(ManUnitCost * CDec(BOM.Rows(i).Item("ManufactureQty"))), 2)
                        End If

                    Else
                        TempWorVal = CDec(TempWorVal) - ManValue
                        BOM.Rows(i).Item("UnitCost") = ManUnitCost
                        BOM.Rows(i).Item("ManufactureValue") = ManValue
                    End If
                    TotalMfdValue = CDec(TotalMfdValue) + ManValue
                Next
                ' The redistributed total replaces the sum of the lines' own values for the
                ' variance and the WIP credit.
                WIPAmount = TotalMfdValue
            End If

            'Initialise the Variance Value
            WORValWithVar = CDec(WIPAmount - RWIPAmount)
            CurrentLine = 1

            ' Every line with a quantity that needs serials must have an assigned collection; the
            ' message carries the line's 1-based position in the BOM, counting lines with zero
            ' quantity.
            For Each Row As DataRow In BOM.Rows
                If CDec(Row.Item("ManufactureQty")) > 0 Then
                    If CBool(Row.Item("InventorySerialNumber")) = True Then
                        If IsDBNull(Row.Item("UserData")) = True Or (Row.Item("UserData") Is Nothing Or Row.Item("SerialLot") = "Unassigned") Then
                            msg = msg & "Line #" & CStr(CurrentLine) & " Does Not Have Serial / Lot Numbers Assigned." & Environment.NewLine

                            Return msg
                        End If
                    End If
                End If
                CurrentLine = CurrentLine + 1
            Next

            ' Under actual costing with a nonzero manufactured value, a closing job is rejected on
            ' any variance and a partial receipt only on a positive one. Under standard costing
            ' both pass, and a closing variance is booked to the variance account below.
            If (WORValWithVar <> 0) And ClosingFlag = True Then
                If PL_ManStandardCost = False And CDec(WIPAmount) <> 0 Then
                    msg = msg & "The Job can't be Closed when a Variance exists between Manufactured and Work In Progress Totals." & vbCrLf & vbCrLf & "Variance Total: " & CStr(Math.Round(WORValWithVar, 2)) & Environment.NewLine
                    Return msg
                End If
            ElseIf CDec(WORValWithVar) > 0 And ClosingFlag = False Then
                If PL_ManStandardCost = False And CDec(WIPAmount) <> 0 Then
                    msg = msg & "The Job can't be Closed when the Manufactured Total is Greater than the Work In Progress Total." & vbCrLf & vbCrLf & "Variance Total: " & CStr(Math.Round(WORValWithVar, 2)) & Environment.NewLine
                    Return msg
                End If
            End If

            'Initiate the Journal post class
            Dim LinkBOM As New clLinkedAccounts(JournalDate, trans, cn, PL_ManStandardCost, PL_DAFromSO)
            ' Builds one inventory adjustment covering every line received in this call.
            Dim ObjInv As New clInvEntry(trans, clInvEntry.InvEntryType.Adjustments, JournalDate, cn, PL_NonIntegratedStock)

            'Load ObjInvEntry class
            For i As Integer = 0 To BOM.Rows.Count - 1
                If CDec(BOM.Rows(i).Item("ManufactureQty")) > 0 Then
                    ObjInv.Add(CStr(BOM.Rows(i).Item("Number")), CStr(BOM.Rows(i).Item("Location")), CDec(BOM.Rows(i).Item("ManufactureQty")), i + 1, True, CDec(BOM.Rows(i).Item("ManufactureValue")), 0.0, 0.0, False, 0.0, 0.0, False, 0.0, False, False, False)

                    'Bin tracking
                    ObjInv.AddBinEntries(CStr(BOM.Rows(i).Item("Number")), CStr(BOM.Rows(i).Item("Location")), CDec(BOM.Rows(i).Item("ManufactureQty")), i + 1, CLng(BOM.Rows(i).Item("BinId")))
                End If
            Next

            'Post the object
            ObjInv.uCommitJournal(False)

            Dim cn_IdJournalMaster As Integer = 0
            ' GL journal header: the job ID is the source, and the inventory tracking ID links the
            ' journal to the adjustment.
            Dim JournPoster As New clGLEntry(trans, JournalDate, PL_HomeCurrencyCode, 1, False, cn)
            JournPoster.CallingModule = clGLEntry.JournalModule.aecjm_InventoryAndServices
            JournPoster.BankReconTransType = clGLEntry.BankReconTransTransactionTypes.Misc
            JournPoster.BankReconType = clGLEntry.BankReconTransModuleTypes.Inventory
            JournPoster.CustVendGenInvID = CStr(ObjInv.InvTrackingID)
            JournPoster.EntryType = clGLEntry.JournalEntryType.aecjet_InventoryAdjustments
            JournPoster.PayType = clGLEntry.JournalEntryPayType.Unclassifed
            JournPoster.Comment = "Manufacturing - Job Closed"
            JournPoster.Source = docNumber

            ' Each inventory entry adds its revenue and expense lines; asset and variance lines
            ' are added only when stock is integrated.
            For i As Integer = 0 To ObjInv.EntriesCount - 1
                JournPoster.AddEntry(ObjInv.Entries(i).RevenueAccount, ObjInv.Entries(i).AmountRevenue, ObjInv.Entries(i).AmountRevenueIsCredit, docNumber, cn_IdJournalMaster, 0, "", False, "", 0, False)
                JournPoster.AddEntry(ObjInv.Entries(i).ExpenseAccount, ObjInv.Entries(i).AmountExp, ObjInv.Entries(i).AmountExpIsCredit, docNumber, cn_IdJournalMaster, 0, "", False, "", 0, False)
                If PL_NonIntegratedStock = False Then
                    JournPoster.AddEntry(ObjInv.Entries(i).AssetAccount, ObjInv.Entries(i).AmountAsset, ObjInv.Entries(i).AmountAssetIsCredit, docNumber, cn_IdJournalMaster, 0, "", False, "", 0, False)
                    JournPoster.AddEntry(ObjInv.Entries(i).VarianceAccount, ObjInv.Entries(i).AmountVariance, ObjInv.Entries(i).AmountVarianceIsCredit, docNumber, cn_IdJournalMaster, 0, "", False, "", 0, False)
                End If
            Next

            'Add work in progress adjustment to variance
            If (WORValWithVar <> 0) And ClosingFlag = True Then
                If WORValWithVar > 0 Then
                    JournPoster.AddEntry(LinkBOM.StandardCostVariance, WORValWithVar, True, docNumber, cn_IdJournalMaster, 0, "", False, "", 0, False)
                Else
                    JournPoster.AddEntry(LinkBOM.StandardCostVariance, WORValWithVar * -1, False, docNumber, cn_IdJournalMaster, 0, "", False, "", 0, False)
                End If
            End If

            ' Closing relieves the whole remaining WIP so the job's WIP balance reaches zero; a
            ' partial receipt relieves only the manufactured value and leaves the rest for later.
            If ClosingFlag = True Then
                JournPoster.AddEntry(LinkBOM.WorkInProgress, RWIPAmount, True, docNumber, cn_IdJournalMaster, 0, "", False, "", 0, False)
            Else
                JournPoster.AddEntry(LinkBOM.WorkInProgress, WIPAmount, True, docNumber, cn_IdJournalMaster, 0, "", False, "", 0, False)
            End If

            JournPoster.uCommit(False, False)

            ' The journal number exists only after uCommit, so it is read afterwards and then
            ' passed to the inventory transactions and close records.
            JourID = JournPoster.RETURNTransJournalNumber

            ObjInv.uCommitInvTrans(JourID, PL_InvTrackingModuleTypes.aetim_InventoryAndServices, docNumber, JobDesc)

            ' Each rework line is added as a by-product of the job unless the job already lists
            ' that part.
            For i As Integer = 0 To BOM.Rows.Count - 1
                If CBool(BOM.Rows(i).Item("Rework")) = True Then

                    Dim ManJobByProdChk As New SqlClient.SqlCommand("SELECT COUNT(strJBDocID) FROM tblManJobByProd WHERE strJBDocID = @SQDocID AND strPartNumber = @SQPartNumber", cn, trans)
                    ManJobByProdChk.Parameters.AddWithValue("@SQDocID", docNumber)
                    ManJobByProdChk.Parameters.AddWithValue("@SQPartNumber", CStr(BOM.Rows(i).Item("Number")))
                    If CInt(ManJobByProdChk.ExecuteScalar) = 0 Then
                        ' The INSERT copies the job ID and revision date from an existing
                        ' by-product row of the job, so a job with no by-product rows at all gets
                        ' nothing inserted. Location, quantity and description come from the line,
                        ' and the quantity is passed as text.
                        Dim mConnection As New SqlClient.SqlCommand("INSERT INTO tblManJobByProd SELECT TOP 1 strJBDocID, @SQPartNumber, @SQLocation, 0, @SQQty, @SQPartDesc, dteRevDate, NULL FROM tblManJobByProd WHERE strJBDocID = @SQDocID", cn, trans)
                        mConnection.Parameters.AddWithValue("@SQDocID", docNumber)
                        mConnection.Parameters.AddWithValue("@SQPartNumber", CStr(BOM.Rows(i).Item("Number")))
                        mConnection.Parameters.AddWithValue("@SQPartDesc", CStr(BOM.Rows(i).Item("Description")))
                        mConnection.Parameters.AddWithValue("@SQLocation", CStr(BOM.Rows(i).Item("Location")))
                        mConnection.Parameters.AddWithValue("@SQQty", CStr(BOM.Rows(i).Item("ManufactureQty")))
                        mConnection.ExecuteNonQuery()
                    End If
                End If
                ' Only serial-tracked lines that received a collection write serial records.
                If CBool(BOM.Rows(i).Item("InventorySerialNumber")) = True AndAlso Not IsNothing(BOM.Rows(i).Item("UserData")) AndAlso Not IsDBNull(BOM.Rows(i).Item("UserData")) Then
                    Dim strInsertmanjobbyprodserialsql As New SqlClient.SqlCommand("INSERT INTO tblManJobByProdSerial (strJBDocID,strPartNumber,strSerialNumber,decQty,strUnit,bitExpiryDate,dteExpiryDate,intSerialLotType,lngBinId) VALUES (@SQDocID,@SQstrPartNumber,@SQstrSerialNumber,@SQdecQty,@SQstrUnit,@SQbitExpiryDate,@SQdteExpiryDate,@SQintSerialLotType,@SQlngBinId)", cn, trans)
                    Dim strInsertSerialSQL As New SqlClient.SqlCommand("INSERT INTO tblSerialNumberTracking (strPartNumber,strSerialNumber,strUserName,dteUpdatedDate,intType,strDocID,intLineNo,decQty,strLocation,intStatus,bitExpiryDate,dteExpiryDate,lngBinId) VALUES (@SQstrPartNumber,@SQstrSerialNumber,@SQstrUserName,@SQdteUpdatedDate,@SQintType,@SQstrDocID,@SQintLineNo,@SQdecQty,@SQstrLocation,@SQintStatus,@SQbitExpiryDate,@SQdteExpiryDate,@SQlngBinId)", cn, trans)

                    Dim SerNumArray As clSerialNumbers = CType(BOM.Rows(i).Item("UserData"), clSerialNumbers)
                    'Add Empty Rows for each serial
                    For C As Integer = 1 To SerNumArray.Count
                        strInsertmanjobbyprodserialsql.Parameters.Clear()
                        strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQDocID", docNumber)
                        strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQstrPartNumber", CStr(BOM.Rows(i).Item("Number")))
                        strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQstrSerialNumber", CStr(SerNumArray.Item(C - 1).SerialNumber))
                        strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQdecQty", CDec(SerNumArray.Item(C - 1).Quantity))
                        strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQstrUnit", CStr(SerNumArray.Item(C - 1).Unit))
                        strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQbitExpiryDate", CBool(SerNumArray.Item(C - 1).ExpiryDateExists))
                        If SerNumArray.Item(C - 1).ExpiryDateExists = True Then
                            ' The expiry date is sent as that day at midnight, or as NULL when the
                            ' entry has none.
                            strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQdteExpiryDate", CDate(SerNumArray.Item(C - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                        Else
                            strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                        End If

                        strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQintSerialLotType", CInt(SerNumArray.Item(C - 1).SerialLotType))
                        strInsertmanjobbyprodserialsql.Parameters.AddWithValue("@SQlngBinId", CLng(SerNumArray.Item(C - 1).BinId))
                        strInsertmanjobbyprodserialsql.ExecuteNonQuery()

                        ' Stock tracking, serial and lot writes run only for entries whose LastDoc
                        ' is empty.
                        If SerNumArray.Item(C - 1).LastDoc.Length = 0 Then

                            ' An existing serial record in the same bin stops the import when its
                            ' status equals aetiv_EXIST, compared as the text of the integer, or
                            ' when its location differs from the line's, ignoring case.
                            If CInt(SerNumArray.Item(C - 1).SerialLotType) = PL_InvTrackingTypes.aetit_Serial Then
                                Dim strRetrieveExtSQL As New SqlClient.SqlCommand("SELECT intStatus, strLocName FROM tblInvSerialExt WHERE strPartNumber = @SQstrPartNumber AND strSerialNumber = @SQstrSerialNumber AND lngBinId = @SQlngBinId", cn, trans)
                                strRetrieveExtSQL.Parameters.AddWithValue("@SQstrPartNumber", CStr(BOM.Rows(i).Item("Number")))
                                strRetrieveExtSQL.Parameters.AddWithValue("@SQstrSerialNumber", CStr(SerNumArray.Item(C - 1).SerialNumber))
                                strRetrieveExtSQL.Parameters.AddWithValue("@SQlngBinId", CLng(SerNumArray.Item(C - 1).BinId))
                                Using dr As SqlDataReader = strRetrieveExtSQL.ExecuteReader()
                                    If dr.HasRows Then
                                        dr.Read()
                                        If StrComp(CStr(PL_InvTrackingValues.aetiv_EXIST), CStr(CInt(dr.Item(0))), CompareMethod.Binary) = 0 _
                                            Or StrComp(CStr(BOM.Rows(i).Item("Location")), CStr(dr.Item(1)), CompareMethod.Text) <> 0 Then
                                            msg = msg & "Can't Adjust Serial Items that Contain Subsequent Movement - " & CStr(SerNumArray.Item(C - 1).SerialNumber) & Environment.NewLine
                                            Return msg
                                        End If
                                    End If
                                    dr.Close()

                                End Using
                            End If

                            ' The tracking row records a manufacture-in movement with status in
                            ' stock under the BOM line number; SerialCount carries the entry's
                            ' quantity into the shared command below.
                            Dim SerialCount As Decimal = 0
                            strInsertSerialSQL.Parameters.Clear()
                            strInsertSerialSQL.Parameters.AddWithValue("@SQstrPartNumber", CStr(BOM.Rows(i).Item("Number")))
                            strInsertSerialSQL.Parameters.AddWithValue("@SQstrSerialNumber", CStr(SerNumArray.Item(C - 1).SerialNumber))
                            strInsertSerialSQL.Parameters.AddWithValue("@SQstrUserName", "Ixnelia")
                            strInsertSerialSQL.Parameters.AddWithValue("@SQdteUpdatedDate", Date.Today)
                            strInsertSerialSQL.Parameters.AddWithValue("@SQintType", PL_SerialNumberTypes.intMftInSerial)
                            strInsertSerialSQL.Parameters.AddWithValue("@SQstrDocID", docNumber)
                            strInsertSerialSQL.Parameters.AddWithValue("@SQintLineNo", CInt(i + 1))
                            strInsertSerialSQL.Parameters.AddWithValue("@SQdecQty", CDec(SerNumArray.Item(C - 1).Quantity))
                            strInsertSerialSQL.Parameters.AddWithValue("@SQstrLocation", CStr(BOM.Rows(i).Item("Location")))
                            SerialCount = SerNumArray.Item(C - 1).Quantity
                            strInsertSerialSQL.Parameters.AddWithValue("@SQintStatus", PL_SerialNumberStatus.intInStock)
                            strInsertSerialSQL.Parameters.AddWithValue("@SQbitExpiryDate", CBool(SerNumArray.Item(C - 1).ExpiryDateExists))
                            If SerNumArray.Item(C - 1).ExpiryDateExists = True Then
                                strInsertSerialSQL.Parameters.AddWithValue("@SQdteExpiryDate", CDate(SerNumArray.Item(C - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                            Else
                                strInsertSerialSQL.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                            End If

                            strInsertSerialSQL.Parameters.AddWithValue("@SQlngBinId", CLng(SerNumArray.Item(C - 1).BinId))
                            strInsertSerialSQL.ExecuteNonQuery()

                            'Insert into Serial Table
                            Dim comm As New SqlClient.SqlCommand()
                            comm.Connection = cn
                            comm.Transaction = trans
                            If CInt(SerNumArray.Item(C - 1).SerialLotType) = PL_InvTrackingTypes.aetit_Lot Then

                                Dim strChkLot As New SqlClient.SqlCommand("SELECT COUNT(strLotNumber) FROM tblInvLotExt WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId", cn, trans)
                                strChkLot.Parameters.AddWithValue("@SQPartNumber", CStr(BOM.Rows(i).Item("Number")))
                                strChkLot.Parameters.AddWithValue("@SQLotNumber", CStr(SerNumArray.Item(C - 1).SerialNumber))
                                strChkLot.Parameters.AddWithValue("@SQLocName", CStr(BOM.Rows(i).Item("Location")))
                                strChkLot.Parameters.AddWithValue("@SQlngBinId", CStr(SerNumArray.Item(C - 1).BinId))

                                ' An existing lot at the same part, location and bin has the
                                ' received quantity added; a new lot is inserted with its expiry
                                ' details.
                                If CInt(strChkLot.ExecuteScalar) > 0 Then
                                    comm.CommandText = "UPDATE tblInvLotExt SET decQty = decQty + @SQQty, dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId"
                                Else
                                    comm.CommandText = "INSERT INTO tblInvLotExt VALUES (@SQPartNumber,@SQLotNumber,@SQLocName,@SQQty,@SQbitExpiryDate,@SQdteExpiryDate,@SQUpdatedDate,@SQlngBinId,GETDATE())"
                                    comm.Parameters.AddWithValue("@SQbitExpiryDate", CBool(SerNumArray.Item(C - 1).ExpiryDateExists))
                                    If SerNumArray.Item(C - 1).ExpiryDateExists = True Then
                                        comm.Parameters.AddWithValue("@SQdteExpiryDate", CDate(SerNumArray.Item(C - 1).ExpiryDate.ToString("yyyy-MM-dd 00:00:00")))
                                    Else
                                        comm.Parameters.AddWithValue("@SQdteExpiryDate", DBNull.Value)
                                    End If

                                End If
                                comm.Parameters.AddWithValue("@SQLotNumber", CStr(SerNumArray.Item(C - 1).SerialNumber))
                            Else
                                ' An existing serial in the same bin is overwritten with the
                                ' line's location, the quantity, in-stock status and this job; a
                                ' new serial row also stores its dimension or an empty one.
                                Dim strChkSerial As New SqlClient.SqlCommand("SELECT COUNT(strSerialNumber) FROM tblInvSerialExt WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber AND lngBinId = @SQlngBinId", cn, trans)
                                strChkSerial.Parameters.AddWithValue("@SQPartNumber", CStr(BOM.Rows(i).Item("Number")))
                                strChkSerial.Parameters.AddWithValue("@SQSerialNumber", CStr(SerNumArray.Item(C - 1).SerialNumber))
                                strChkSerial.Parameters.AddWithValue("@SQlngBinId", CStr(SerNumArray.Item(C - 1).BinId))

                                If CInt(strChkSerial.ExecuteScalar) > 0 Then
                                    comm.CommandText = "UPDATE tblInvSerialExt SET strLocName = @SQLocName, decQty = @SQQty, intStatus = @SQStatus, strDocID = @SQDocID, dteUpdatedDate = @SQUpdatedDate WHERE strPartNumber = @SQPartNumber AND strSerialNumber = @SQSerialNumber AND lngBinId = @SQlngBinId"
                                Else
                                    comm.CommandText = "INSERT INTO tblInvSerialExt VALUES (@SQPartNumber,@SQSerialNumber,@SQLocName,@SQQty,@SQStatus,@SQDocID,@SQUpdatedDate,@SQDimensionExist,@SQDimension,@SQlngBinId,GETDATE())"
                                End If
                                comm.Parameters.AddWithValue("@SQSerialNumber", CStr(SerNumArray.Item(C - 1).SerialNumber))
                                comm.Parameters.AddWithValue("@SQStatus", PL_SerialNumberStatus.intInStock)
                                comm.Parameters.AddWithValue("@SQDocID", docNumber)

                                If SerNumArray.Item(C - 1).DimensionExists = True Then
                                    comm.Parameters.AddWithValue("@SQDimensionExist", CBool(True))
                                    comm.Parameters.AddWithValue("@SQDimension", CStr(SerNumArray.Item(C - 1).Dimension))
                                Else
                                    comm.Parameters.AddWithValue("@SQDimensionExist", CBool(False))
                                    comm.Parameters.AddWithValue("@SQDimension", "")
                                End If

                            End If
                            comm.Parameters.AddWithValue("@SQlngBinId", CLng(SerNumArray.Item(C - 1).BinId))
                            comm.Parameters.AddWithValue("@SQPartNumber", CStr(BOM.Rows(i).Item("Number")))
                            comm.Parameters.AddWithValue("@SQLocName", CStr(BOM.Rows(i).Item("Location")))
                            comm.Parameters.AddWithValue("@SQQty", CDec(SerialCount))
                            comm.Parameters.AddWithValue("@SQUpdatedDate", Date.Today)
                            comm.ExecuteNonQuery()
                        End If
                    Next C
                End If
            Next i

            'Validate Lot Qty
            For i As Integer = 0 To BOM.Rows.Count - 1
                If CBool(BOM.Rows(i).Item("InventorySerialNumber")) = True Then 'If item has serial numbers
                    If BOM.Rows(i).Item("UserData") IsNot Nothing AndAlso Not IsDBNull(BOM.Rows(i).Item("UserData")) Then
                        Dim SerNumArray As clSerialNumbers = CType(BOM.Rows(i).Item("UserData"), clSerialNumbers)
                        For C As Integer = 1 To SerNumArray.Count
                            If CInt(SerNumArray.Item(C - 1).SerialLotType) = PL_InvTrackingTypes.aetit_Lot Then
                                'Check that the lot qty doesn't go negative
                                Dim ChkLotQty As New SqlClient.SqlCommand("SELECT decQty FROM tblInvLotExt WHERE strPartNumber = @SQPartNumber AND strLotNumber = @SQLotNumber AND strLocName = @SQLocName AND lngBinId = @SQlngBinId", cn, trans)
                                ChkLotQty.Parameters.AddWithValue("@SQPartNumber", CStr(BOM.Rows(i).Item("Number")))
                                ChkLotQty.Parameters.AddWithValue("@SQLotNumber", CStr(SerNumArray.Item(C - 1).SerialNumber))
                                ChkLotQty.Parameters.AddWithValue("@SQLocName", CStr(BOM.Rows(i).Item("Location")))
                                ChkLotQty.Parameters.AddWithValue("@SQStatus", PL_SerialNumberStatus.intInStock)
                                ChkLotQty.Parameters.AddWithValue("@SQlngBinId", CLng(SerNumArray.Item(C - 1).BinId))
                                If CDec(ChkLotQty.ExecuteScalar) < 0 Then
                                    msg = msg & "Can't Change Lot Items that Contain Subsequent Movement - " & CStr(SerNumArray.Item(C - 1).SerialNumber) & Environment.NewLine
                                    Return msg
                                End If
                            End If
                        Next C
                    End If
                End If
            Next i


            'Save Close Info
            Dim IntJobType As Integer = 0
            ' Type 1 marks a full close and 2 a partial one; the same value goes to the close
            ' records, the job and its WIP documents.
            If ClosingFlag = True Then
                IntJobType = 1
            Else
                IntJobType = 2
            End If

            For C As Integer = 0 To BOM.Rows.Count - 1

                ' Lines with no quantity get no close record, bin record or cost update.
                If CDec(BOM.Rows(C).Item("ManufactureQty")) > 0 Then

                    ' decManAmount stored here is subtracted by the remaining-WIP query on later
                    ' calls, so a later partial or final close sees only WIP not yet relieved.
                    Dim CloseJobSQL As New SqlClient.SqlCommand("INSERT INTO tblManJobClose (strJBDocID, dteSystemDate, strUserName, intType, strPartNumber, decManQty, decManQtyClosed, decManUnitCost, decManAmount, lngJourID, decLRC, decActualCost, decStandardCost, bitManStandardCost, dteJournalDate, strFileName) VALUES (@SQJBDocID, @SQSystemDate, @SQUserName, @SQType, @SQPartNumber, @SQManQty, @SQManQtyClosed, @SQManUnitCost, @SQManAmount, @SQJourID, @SQLRC, @SQActualCost, @SQStandardCost, @SQManStandardCost, @SQJournalDate, @SQstrFileName)", cn, trans)
                    CloseJobSQL.Parameters.AddWithValue("@SQJBDocID", CStr(docNumber))
                    CloseJobSQL.Parameters.AddWithValue("@SQSystemDate", Date.Today)
                    CloseJobSQL.Parameters.AddWithValue("@SQJournalDate", JournalDate)
                    CloseJobSQL.Parameters.AddWithValue("@SQUserName", "Ixnelia")
                    CloseJobSQL.Parameters.AddWithValue("@SQType", CInt(IntJobType))
                    CloseJobSQL.Parameters.AddWithValue("@SQPartNumber", CStr(BOM.Rows(C).Item("Number")))
                    CloseJobSQL.Parameters.AddWithValue("@SQManQty", CDec(BOM.Rows(C).Item("ToManufacture")))
                    CloseJobSQL.Parameters.AddWithValue("@SQManQtyClosed", CDec(BOM.Rows(C).Item("ManufactureQty")))
                    CloseJobSQL.Parameters.AddWithValue("@SQManUnitCost", CDec(BOM.Rows(C).Item("UnitCost")))
                    CloseJobSQL.Parameters.AddWithValue("@SQManAmount", CDec(BOM.Rows(C).Item("ManufactureValue")))
                    CloseJobSQL.Parameters.AddWithValue("@SQJourID", CLng(JourID))
                    CloseJobSQL.Parameters.AddWithValue("@SQLRC", CDec(BOM.Rows(C).Item("LastReceivedCost")))
                    CloseJobSQL.Parameters.AddWithValue("@SQActualCost", CDec(BOM.Rows(C).Item("ActualCost")))
                    CloseJobSQL.Parameters.AddWithValue("@SQStandardCost", CDec(BOM.Rows(C).Item("StandardCost")))
                    CloseJobSQL.Parameters.AddWithValue("@SQManStandardCost", CBool(BOM.Rows(C).Item("CloseJobStandardCost")))
                    CloseJobSQL.Parameters.AddWithValue("@SQstrFileName", strFileName)
                    CloseJobSQL.ExecuteNonQuery()

                    ' The bin record uses the line number C + 1, matching the numbering used for
                    ' the inventory entries.
                    Dim CloseJobBinSQL As New SqlClient.SqlCommand("INSERT INTO tblManJobCloseBin (strInvDocID, intLineNo, lngBinId, decQty) VALUES (@SQJBDocID, @SQintLineNo, @SQlngBinId, @SQdecQty)", cn, trans)
                    CloseJobBinSQL.Parameters.AddWithValue("@SQJBDocID", docNumber)
                    CloseJobBinSQL.Parameters.AddWithValue("@SQintLineNo", CInt(C + 1))
                    CloseJobBinSQL.Parameters.AddWithValue("@SQlngBinId", CLng(BOM.Rows(C).Item("BinId")))
                    CloseJobBinSQL.Parameters.AddWithValue("@SQdecQty", CDec(BOM.Rows(C).Item("ManufactureQty")))
                    CloseJobBinSQL.ExecuteNonQuery()

                    'Update tblInv
                    Dim strUpdateInvSQL As New SqlClient.SqlCommand("UPDATE tblInv SET decLastPPUnit = @SQLastPPUnit, decLastManCost = @SQLastPPUnit WHERE strPartNumber = @SQPartNumber", cn, trans)
                    strUpdateInvSQL.Parameters.AddWithValue("@SQPartNumber", CStr(BOM.Rows(C).Item("Number")))
                    strUpdateInvSQL.Parameters.AddWithValue("@SQLastPPUnit", CDec(BOM.Rows(C).Item("UnitCost")))
                    strUpdateInvSQL.ExecuteNonQuery()
                End If
            Next C

            ' The job takes the close type, so a full close and a partial receipt leave different
            ' types on the job.
            Dim fxCloseJobSQL As New SqlClient.SqlCommand("UPDATE tblManJob SET intType = @SQType WHERE strJBDocID = @SQJBDocID", cn, trans)
            fxCloseJobSQL.Parameters.AddWithValue("@SQJBDocID", docNumber)
            fxCloseJobSQL.Parameters.AddWithValue("@SQType", CInt(IntJobType))
            fxCloseJobSQL.ExecuteNonQuery()

            ' Every WIP document of the job is given the same type as the job.
            Dim fxWIPCloseJobSQL As New SqlClient.SqlCommand("UPDATE tblManWIP SET intType = @SQType WHERE strJBDocID = @SQJBDocID", cn, trans)
            fxWIPCloseJobSQL.Parameters.AddWithValue("@SQJBDocID", docNumber)
            fxWIPCloseJobSQL.Parameters.AddWithValue("@SQType", CInt(IntJobType))
            fxWIPCloseJobSQL.ExecuteNonQuery()

        Catch ex As Exception
            ' Any exception, including data errors in the XML or result tables, is returned as
            ' text; statements already run stay in the caller's transaction.
            msg = msg & ex.Message & Environment.NewLine
            Return msg
        End Try

        ' Reached only when every step ran, so msg is empty here.
        Return msg
    End Function

#End Region

End Class
