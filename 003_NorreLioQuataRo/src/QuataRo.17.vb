' Writes vendor on-hand and price rows from a DataSet into tblInvVend inside a transaction that
' the caller supplies. Company option flags are read from tblCoOpts first. After that, either the
' vendor and location rows are replaced in bulk, or each incoming row is merged into an existing
' row or inserted. Every path ends the transaction and closes the connection, by commit on success
' or rollback on error, so the caller must not use cn or trans after the call.
Imports System.ServiceProcess
Imports System.Data
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.Management
Imports NorreLio.QuataRo.MiscFunctions
Imports NorreLio.QuataRo.DataProcessing
Imports NorreLio.QuataRo.FtpDataTransfer
Imports NorreLio.QuataRo.BackupManagement

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Returns an empty string on success, or the exception message followed by a newline on
    ''' failure. The method commits or rolls back trans and closes cn itself, and the first table of
    ''' myDataSet supplies every row that is written.
    ''' </summary>
    Private Function SaveItemOnHandData(ByVal myDataSet As DataSet, ByVal cn As SqlConnection, ByVal trans As SqlTransaction, ByVal blnNewPrice As Boolean, ByVal strVendName As String, ByVal strLocName As String) As String
        Dim myTotRecs As Integer = 0
        Dim strErr As String = String.Empty
        Try

            If cn.State <> ConnectionState.Open Then cn.Open()
            ' The loop below keeps the values of the last row read. If tblCoOpts is empty, the
            ' flags stay False and strDimUnitOfMeasure stays Nothing. A DBNull in a bit column
            ' fails the implicit Boolean conversion and lands in the outer Catch, which rolls back
            ' the transaction.
            Dim cmd4 As New SqlCommand("SELECT bitInvExtDescOnSI, bitInvExtDescOnSO, bitInvExtDescOnSQ, bitInvExtDescOnSFHQ, bitInvExtDescOnCR, bitInvExtDescOnPI, bitInvExtDescOnPO, bitInvExtDescOnPQ, bitInvExtDescOnBRQ,strDimUnitOfMeasure FROM tblCoOpts", cn, trans)
            Dim blnInvExtDescOnSI As Boolean
            Dim blnInvExtDescOnSO As Boolean
            Dim blnInvExtDescOnSQ As Boolean
            Dim blnInvExtDescOnSFHQ As Boolean
            Dim blnInvExtDescOnCR As Boolean
            Dim blnInvExtDescOnPI As Boolean
            Dim blnInvExtDescOnPO As Boolean
            Dim blnInvExtDescOnPQ As Boolean
            Dim blnInvExtDescOnBRQ As Boolean
            Dim strDimUnitOfMeasure As String
            Using rdr4 As SqlDataReader = cmd4.ExecuteReader()
                While rdr4.Read
                    blnInvExtDescOnSI = rdr4(0)
                    blnInvExtDescOnSO = rdr4(1)
                    blnInvExtDescOnSQ = rdr4(2)
                    blnInvExtDescOnSFHQ = rdr4(3)
                    blnInvExtDescOnCR = rdr4(4)
                    blnInvExtDescOnPI = rdr4(5)
                    blnInvExtDescOnPO = rdr4(6)
                    blnInvExtDescOnPQ = rdr4(7)
                    blnInvExtDescOnBRQ = rdr4(8)
                    strDimUnitOfMeasure = rdr4("strDimUnitOfMeasure")
                End While
            End Using
            ' HasRows reflects only the first table. If that table is empty, nothing is written,
            ' the method returns an empty string, the transaction is committed and cn is closed.
            Dim rdr As DataTableReader = myDataSet.CreateDataReader()
            If rdr.HasRows Then
                Try
                    If cn.State <> ConnectionState.Open Then cn.Open()
                    ' blnNewPrice selects full replacement by bulk copy. Otherwise each row is
                    ' matched and merged one by one.
                    If blnNewPrice Then
                        ' The delete is scoped only by the vendor and location passed in, while
                        ' the bulk copy below writes whatever vendor and location each source row
                        ' holds.
                        Dim cmd16 As New SqlCommand("Delete from tblInvVend Where strLocName = @SQstrLocName and strVendName = @SQstrVendName", cn, trans)
                        cmd16.Parameters.AddWithValue("@SQstrVendName", strVendName)
                        cmd16.Parameters.AddWithValue("@SQstrLocName", strLocName)
                        cmd16.ExecuteNonQuery()

                        ' FireTriggers makes insert triggers on tblInvVend run for the bulk load.
                        ' Passing trans enlists the copy in the same transaction, so the delete
                        ' above and this insert commit or roll back together.
                        Using bcp17 As New Data.SqlClient.SqlBulkCopy(cn, SqlBulkCopyOptions.Default Or SqlBulkCopyOptions.FireTriggers, trans)
                        bcp17.DestinationTableName = "tblInvVend"
                        ' 15 * 60 gives a timeout of 900 seconds.
                        bcp17.BulkCopyTimeout = 15 * 60
                        ' Mappings go by source column name, so these columns are not tied to the
                        ' ordinal layout used in the merge branch. strItemNo feeds both
                        ' strPartNumber and strItemCode. Destination columns that are not listed
                        ' get their database defaults.
                        With bcp17.ColumnMappings
                            .Add("strItemNo", "strPartNumber")
                            .Add("strVendNo", "strVendName")
                            .Add("strItemNo", "strItemCode")
                            .Add("strItemDesc", "strItemDesc")
                            .Add("intWarrantyDays", "intWarrantyDays")
                            .Add("decPrice", "decPrice")
                            .Add("bitPreferred", "bitPreferred")
                            .Add("decDiscPerc", "decDiscPerc")
                            .Add("decLandedCostFactor", "decLandedCostFactor")
                            .Add("decLocalPrice", "decLocalPrice")
                            .Add("decOnHand", "decOnHand")
                            .Add("decAvailable", "decAvail")
                            .Add("bitOtherCmp", "bitOtherCmp")
                            .Add("strLocName", "strLocName")
                        End With
                        ' Only the first table is copied. Other tables in the DataSet are ignored.
                        bcp17.WriteToServer(myDataSet.Tables(0))
                        End Using
                    Else
                        ' The merge path matches a row on vendor, part number and location, all
                        ' taken from the row itself rather than from strVendName and strLocName.
                        While rdr.Read
                            ' Rows are read by ordinal, so the source column order must stay
                            ' fixed: 1 part number, 2 description, 4 price, 10 on hand, 11
                            ' available, 13 vendor, 14 location. The match includes the location,
                            ' so each location keeps its own row.
                            Dim cmd15 As New SqlCommand("SELECT COUNT(strPartNumber) FROM tblInvVend WHERE strVendName = @SQstrVendName And strPartNumber = @SQstrPartNumber And strLocName = @SQstrLocName", cn, trans)
                            cmd15.Parameters.AddWithValue("@SQstrPartNumber", CStr(rdr(1)))
                            cmd15.Parameters.AddWithValue("@SQstrVendName", CStr(rdr(13)))
                            cmd15.Parameters.AddWithValue("@SQstrLocName", CStr(rdr(14)))
                            ' An existing row is updated in place, and a missing row is inserted
                            ' only if the part is in tblInv.
                            If CInt(cmd15.ExecuteScalar) > 0 Then
                                If blnNewPrice Then
                                    Dim cmd14 As New SqlCommand("UPDATE tblInvVend Set strItemDesc = @SQstrItemDesc, decPrice = @SQdecPrice,decOnHand = @SQdecOnHand, decAvail = @SQdecAvail, strLocName = @SQstrLocName WHERE strVendName = @SQstrVendName And strPartNumber = @SQstrItemCode And strLocName = @SQstrLocName", cn, trans)
                                    cmd14.Parameters.AddWithValue("@SQstrVendName", CStr(rdr(13)))
                                    cmd14.Parameters.AddWithValue("@SQstrItemCode", CStr(rdr(1)))
                                    cmd14.Parameters.AddWithValue("@SQstrItemDesc", CStr(rdr(2)))
                                    cmd14.Parameters.AddWithValue("@SQdecPrice", CDec(rdr(4)))
                                    cmd14.Parameters.AddWithValue("@SQdecOnHand", CDec(rdr(10)))
                                    cmd14.Parameters.AddWithValue("@SQdecAvail", CDec(rdr(11)))
                                    cmd14.Parameters.AddWithValue("@SQstrLocName", CStr(rdr(14)))
                                    cmd14.ExecuteNonQuery()
                                Else
                                    ' Description and price are overwritten, while on hand and
                                    ' available are added to the stored amounts. For example, a
                                    ' stored decOnHand of 5 plus a row value of 3 leaves 8, so
                                    ' feeding the same data twice doubles the quantities.
                                    Dim cmd14 As New SqlCommand("UPDATE tblInvVend Set strItemDesc = @SQstrItemDesc, decPrice = @SQdecPrice,decOnHand += @SQdecOnHand, decAvail += @SQdecAvail, strLocName = @SQstrLocName WHERE strVendName = @SQstrVendName And strPartNumber = @SQstrItemCode And strLocName = @SQstrLocName", cn, trans)
                                    cmd14.Parameters.AddWithValue("@SQstrVendName", CStr(rdr(13)))
                                    cmd14.Parameters.AddWithValue("@SQstrItemCode", CStr(rdr(1)))
                                    cmd14.Parameters.AddWithValue("@SQstrItemDesc", CStr(rdr(2)))
                                    cmd14.Parameters.AddWithValue("@SQdecPrice", CDec(rdr(4)))
                                    cmd14.Parameters.AddWithValue("@SQdecOnHand", CDec(rdr(10)))
                                    cmd14.Parameters.AddWithValue("@SQdecAvail", CDec(rdr(11)))
                                    cmd14.Parameters.AddWithValue("@SQstrLocName", CStr(rdr(14)))
                                    cmd14.ExecuteNonQuery()
                                End If
                                ' Only updates are counted. Inserted and skipped rows do not add
                                ' to this total.
                                myTotRecs += 1
                            Else
                                ' tblInv acts as a gate. A vendor row is created only for a part
                                ' number that already exists there.
                                Dim cmd13 As New SqlCommand("SELECT COUNT(strPartNumber) FROM tblInv WHERE strPartNumber = @SQstrItemCode", cn, trans)
                                cmd13.Parameters.AddWithValue("@SQstrItemCode", CStr(rdr(1)))
                                If CInt(cmd13.ExecuteScalar) > 0 Then
                                    ' New rows are marked preferred and bitOtherCmp, with
                                    ' discount, warranty days, landed cost factor and local price
                                    ' all set to zero. The part number doubles as the item code.
                                    Dim cmd12 As New SqlCommand("INSERT INTO tblInvVend (strPartNumber,strVendName,strItemCode,strItemDesc,intWarrantyDays,decPrice,bitPreferred,decDiscPerc,decLandedCostFactor,decLocalPrice,decOnHand,decAvail,bitOtherCmp,strLocName) VALUES (@SQstrPartNumber,@SQstrVendName,@SQstrItemCode,@SQstrItemDesc,0,@SQdecPrice,@SQbitPreferred,@SQdecDiscPerc,0,0,@SQdecOnHand,@SQdecAvail,@SQbitOtherCmp,@SQstrLocName)", cn, trans)
                                    cmd12.Parameters.Clear()
                                    cmd12.Parameters.AddWithValue("@SQstrPartNumber", CStr(rdr(1)))
                                    cmd12.Parameters.AddWithValue("@SQstrVendName", CStr(rdr(13)))
                                    cmd12.Parameters.AddWithValue("@SQstrItemCode", CStr(rdr(1)))
                                    cmd12.Parameters.AddWithValue("@SQstrItemDesc", CStr(rdr(2)))
                                    cmd12.Parameters.AddWithValue("@SQdecPrice", CDec(rdr(4)))
                                    cmd12.Parameters.AddWithValue("@SQbitPreferred", True)
                                    cmd12.Parameters.AddWithValue("@SQdecDiscPerc", 0D)
                                    cmd12.Parameters.AddWithValue("@SQdecOnHand", CDec(rdr(10)))
                                    cmd12.Parameters.AddWithValue("@SQdecAvail", CDec(rdr(11)))
                                    cmd12.Parameters.AddWithValue("@SQbitOtherCmp", True)
                                    cmd12.Parameters.AddWithValue("@SQstrLocName", CStr(rdr(14)))
                                    cmd12.ExecuteNonQuery()
                                Else
                                    ' An unknown part is logged and skipped without raising an
                                    ' error, so the remaining rows and the commit still go ahead.
                                    WriteLogEntry(String.Format("Item: {0} not exists", CStr(rdr(1)) & " - " & rdr(2)), EventLogEntryType.Information)
                                End If
                            End If
                        End While
                    End If
                    ' The commit happens only after all rows succeed. Any failing row sends
                    ' control to the Catch, which undoes every earlier delete, insert and update
                    ' in this call.
                    trans.Commit()
                Catch ex As System.Exception
                    Try
                        ' Errors from the rollback are swallowed so that the original exception
                        ' message is still returned.
                        If trans IsNot Nothing Then trans.Rollback()
                    Catch exr As System.Exception
                    End Try
                    strErr &= ex.Message & Environment.NewLine
                    ' The Return runs the Finally first, so cn is closed even on failure. Because
                    ' this Catch returns, the outer Catch does not see inner failures.
                    Return strErr
                Finally
                    ' Errors from the close are swallowed so that a close failure cannot replace
                    ' the result already decided.
                    Try
                        If cn.State <> ConnectionState.Closed Then cn.Close()
                    Catch exc As System.Exception
                    End Try
                End Try
            Else
                ' If the first table has no rows, the transaction is committed with no writes, and
                ' the connection is closed the same as on the other paths.
                trans.Commit()
                cn.Close()
            End If
        Catch ex As System.Exception
            ' This catches failures before the inner Try, such as the tblCoOpts read. Those
            ' failures roll back the transaction and close cn.
            Try
                If trans IsNot Nothing Then trans.Rollback()
            Catch exr As System.Exception
            End Try
            Try
                If cn.State <> ConnectionState.Closed Then cn.Close()
            Catch exc As System.Exception
            End Try
            strErr &= ex.Message & Environment.NewLine
            Return strErr
        End Try
        ' Reached on success in both branches, where strErr is still empty.
        Return strErr
    End Function

End Class
