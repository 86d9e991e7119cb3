' Saves DataSets into SQL Server inside a transaction supplied by the caller, and starts the
' Windows service. SaveCustomerCreditData updates credit fields for customers that already exist.
' SavePriceListData clears one price list from five tables and rebuilds its date, header,
' category, buyout and item-price rows, then adds zero-priced rows for item and price list pairs
' that still have no price. Both methods take a connection in any state plus a transaction on it,
' commit on success, roll back on failure and close the connection in Finally blocks;
' SaveCustomerCreditData does none of this when its first table has no rows. Failures come back as
' the returned text of exception messages instead of being thrown, and an empty string means
' success.
Imports System.data.OleDb
Imports System.Net.Mail
Imports System
Imports System.ComponentModel
Imports System.ServiceProcess
Imports System.ServiceModel
Imports System.configuration
Imports System.configuration.install
Imports System.Data.SqlClient
Imports System.text
Imports System.Math
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Ionic.Zip
Imports NorreLio.QuataRo.Common
Imports NorreLio.ObberenCom
Imports System.Security.Cryptography
Imports System.sql

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

    'Required by the Component Designer

#Region "Function Save Customer Credit Data"

    ''' <summary>
    ''' Copies credit settings from the first table of myDataSet onto matching tblCustomers rows,
    ''' using column positions rather than names: 0 is the customer name, 16 to 18 credit control,
    ''' limit and hold, 33 interest rate, 54 limit override and 55 limit expiry. Names not found in
    ''' tblCustomers are skipped, so no customers are created here. Returns the collected exception
    ''' messages, or an empty string when everything committed.
    ''' </summary>
    Private Function SaveCustomerCreditData(ByVal myDataSet As DataSet, cn As SqlConnection, trans As SqlClient.SqlTransaction) As String


        Dim intRowsAffected As Integer = 0

        Dim strExceptions As String = String.Empty

        Dim intCommandTimeout As Integer

        Try

            ' Opens the connection only if it is not already open, so the caller can pass it
            ' either way; trans must belong to cn, or the commands below fail when they run.
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            Dim reader As DataTableReader

            ' A DataTableReader made from the whole DataSet starts on the first table, and Read
            ' only moves within that table unless NextResult is called, so only Tables(0) is
            ' processed.
            reader = myDataSet.CreateDataReader
            ' With no rows, the transaction is neither committed nor rolled back here and the
            ' connection stays in whatever state it reached above.
            If reader.HasRows = True Then
                Try

                    If cn.State <> ConnectionState.Open Then
                        cn.Open()
                    End If

                    While reader.Read

                        ' Each row costs two round trips: this count checks that the customer
                        ' exists, then the update runs, both enlisted in trans.
                        Dim cmdTest As New SqlCommand("SELECT COUNT(strCustName) FROM tblCustomers WHERE strCustName = @SQstrCustName", cn, trans)

                        cmdTest.Parameters.AddWithValue("@SQstrCustName", CStr(reader.Item(0)))

                        ' ExecuteScalar returns the COUNT as a boxed Integer; any positive value
                        ' means at least one customer row carries that name, and the update then
                        ' changes all of them.
                        If CInt(cmdTest.ExecuteScalar) > 0 Then

                            Dim cmdUpdate As New SqlCommand("UPDATE tblCustomers SET bitCreditCtrl = @SQbitCreditCtrl, decCreditLimit = @SQdecCreditLimit, bitCreditHold = @SQbitCreditHold, decIntRate = @SQdecIntRate, decCreditLimitOverride = @SQdecCreditLimitOverride, dteCreditLimitExpiryDate = @SQdteCreditLimitExpiryDate WHERE strCustName = @SQstrCustName", cn, trans)

                            cmdUpdate.Parameters.Clear()
                            cmdUpdate.Parameters.AddWithValue("@SQstrCustName", CStr(reader.Item(0)))
                            ' CBool and CDec throw on DBNull, so a null in column 16, 17, 18, 33
                            ' or 54 aborts the batch and rolls back every row already updated.
                            cmdUpdate.Parameters.AddWithValue("@SQbitCreditCtrl", CBool(reader.Item(16)))

                            cmdUpdate.Parameters.AddWithValue("@SQdecCreditLimit", CDec(reader.Item(17)))

                            cmdUpdate.Parameters.AddWithValue("@SQbitCreditHold", CBool(reader.Item(18)))

                            cmdUpdate.Parameters.AddWithValue("@SQdecIntRate", CDec(reader.Item(33)))

                            cmdUpdate.Parameters.AddWithValue("@SQdecCreditLimitOverride", CDec(reader.Item(54))) '54

                            ' Only the expiry date may be null; DBNull is passed through so the
                            ' column is cleared rather than making CDate throw.
                            If Not IsDBNull(reader.Item(55)) Then
                                cmdUpdate.Parameters.AddWithValue("@SQdteCreditLimitExpiryDate", CDate(reader.Item(55))) '55
                            Else
                                cmdUpdate.Parameters.AddWithValue("@SQdteCreditLimitExpiryDate", DBNull.Value) '55
                            End If

                            cmdUpdate.ExecuteNonQuery()
                            intRowsAffected += 1
                        Else
                            'No Records affected
                        End If

                    End While

                    ' Commit happens once after the loop, so either every matching customer is
                    ' updated or, after any exception, none are.
                    trans.Commit()

                Catch ex As System.Exception
                    ' The rollback is wrapped so that a failed rollback, for instance on a
                    ' transaction already completed, cannot replace the original message returned
                    ' below.
                    Try
                        If trans IsNot Nothing Then
                            trans.Rollback()
                        End If
                    Catch
                    End Try

                    ' The message is returned at once; the Finally block still closes the
                    ' connection before control leaves.
                    strExceptions &= ex.Message & System.Environment.NewLine
                    Return strExceptions

                Finally
                    Try
                        ' Nothing converts to ConnectionState.Closed, which has the value 0, so
                        ' Close runs for any state other than Closed.
                        If cn.State <> Nothing Then
                            cn.Close()
                        End If
                    Catch
                    End Try

                End Try

            End If

        Catch ex As Exception

            ' Reached for errors outside the inner Try, such as failing to open the connection or
            ' create the reader; no rollback is attempted on this path.
            strExceptions &= ex.Message & System.Environment.NewLine
            Return strExceptions

        End Try

        ' An empty string here tells the caller the save succeeded or that there were no rows.
        Return strExceptions

    End Function

#End Region

#Region "Save Price List Data"

    ''' <summary>
    ''' Rebuilds one price list from three tables: Tables(0) holds one row per item price carrying
    ''' the header columns, Tables(1) category markups and Tables(2) buyout markups, both linked to
    ''' Tables(0) by uidPriceBasedID. strDefaultCategory replaces any category name missing from
    ''' tblInvCat. Returns the collected exception messages, or an empty string after a successful
    ''' commit.
    ''' </summary>
    Private Function SavePriceListData(ByVal myDataSet As DataSet _
                                       , cn As SqlConnection _
                                       , trans As SqlClient.SqlTransaction _
                                       , strDefaultCategory As String) As String

        Dim strExceptions As String = String.Empty

        Dim intCommandTimeout As Integer

        Try

            '--------------Delete current Prices
            Dim DeleteComm As New SqlCommand("DELETE FROM tblPricelists WHERE strPricelist = @SQstrPricelist", cn, trans)

            ' Each delete re-checks the connection state; once opened, later checks do nothing.
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            ' Only the strPricelist of the first row is cleared, so Tables(0) is expected to hold
            ' a single price list; an empty Tables(0) throws here and ends in the rollback below.
            DeleteComm.Parameters.AddWithValue("@SQstrPricelist", myDataSet.Tables(0).Rows(0)("strPricelist"))

            ' Clears the old item prices first; the four deletes that follow remove the category,
            ' buyout, invoice price and date rows of the same list, so nothing from the previous
            ' version survives.
            DeleteComm.ExecuteNonQuery()

            '--------Delete Price List by Category------------

            Dim DeleteComm2 As New SqlCommand("DELETE FROM tblPricelistsCat WHERE strPricelist = @SQstrPricelist", cn, trans)

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            DeleteComm2.Parameters.AddWithValue("@SQstrPricelist", myDataSet.Tables(0).Rows(0)("strPricelist"))

            DeleteComm2.ExecuteNonQuery()

            '------------------ Delete Price List by Category Buyout---------

            Dim DeleteComm3 As New SqlCommand("DELETE FROM tblPricelistsCatBuyout WHERE strPricelist = @SQstrPricelist", cn, trans)

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            DeleteComm3.Parameters.AddWithValue("@SQstrPricelist", myDataSet.Tables(0).Rows(0)("strPricelist"))

            DeleteComm3.ExecuteNonQuery()


            '--------------Delete current Invoice Prices-----------

            Dim DeleteComm4 As New SqlCommand("DELETE FROM tblInvPrice WHERE strPricelist = @SQstrPricelist", cn, trans)

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            DeleteComm4.Parameters.AddWithValue("@SQstrPricelist", myDataSet.Tables(0).Rows(0)("strPricelist"))

            DeleteComm4.ExecuteNonQuery()

            '--------------Delete current Price Lists by date


            Dim DeleteComm5 As New SqlCommand("DELETE FROM tblPriceListsByDate WHERE strPricelist = @SQstrPricelist", cn, trans)

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            DeleteComm5.Parameters.AddWithValue("@SQstrPricelist", myDataSet.Tables(0).Rows(0)("strPricelist"))

            DeleteComm5.ExecuteNonQuery()


        Catch ex As System.Exception
            ' If any delete fails the transaction is rolled back and the method returns before
            ' inserting anything; this path has no Finally, so the connection is not closed here.
            Try
                If trans IsNot Nothing Then
                    trans.Rollback()
                End If
            Catch
            End Try

            strExceptions &= ex.Message & System.Environment.NewLine
            Return strExceptions

        End Try

        ' Collapses the item rows into distinct header rows over these eleven columns. For
        ' example, 500 item rows under two uidPriceBasedID values that share their other header
        ' values give two rows; rows with the same ID but different dates or flags would give
        ' separate headers.
        Dim mydv As DataTable = myDataSet.Tables(0).DefaultView.ToTable(True, "uidPriceBasedID", "strPricelist", "dteStartDate", _
       "dteFinishDate", "bitInactive", "intPriceListType", "decPercentage", "intRoundPrices", "bitUpdateSellingPrice", "bitOnlySellingPriceIncrease", "bitShowZeroSellingPrice")

        Try

            ' One pass per distinct header writes its date row, header row, category and buyout
            ' markups and item prices, all sharing one new key.
            For dtrowcount As Integer = 0 To mydv.Rows.Count - 1

                ' The saved rows get a fresh key instead of the incoming uidPriceBasedID, which is
                ' used only to select the matching rows from the incoming tables below.
                Dim uidPriceBasedID As Guid = Guid.NewGuid

                '---------- Start body
                If cn.State <> ConnectionState.Open Then
                    cn.Open()
                End If

                ' GETDATE() stamps dteRowUpdated with the server clock rather than a value from
                ' the DataSet.
                Dim commBody As New SqlCommand("INSERT INTO tblPriceListsByDate (uidPriceBasedID,strPricelist,dteStartDate,dteFinishDate,bitInactive,dteRowUpdated) VALUES (@SQuidPriceBasedID, @SQstrPricelist, @SQdteStartDate, @SQdteFinishDate,@SQInactive,GETDATE())", cn, trans)

                commBody.Parameters.AddWithValue("@SQuidPriceBasedID", uidPriceBasedID)

                commBody.Parameters.AddWithValue("@SQstrPricelist", mydv.Rows(dtrowcount)("strPricelist"))

                commBody.Parameters.AddWithValue("@SQdteStartDate", mydv.Rows(dtrowcount)("dteStartDate"))

                commBody.Parameters.AddWithValue("@SQdteFinishDate", mydv.Rows(dtrowcount)("dteFinishDate"))

                commBody.Parameters.AddWithValue("@SQInactive", mydv.Rows(dtrowcount)("bitInactive"))

                commBody.ExecuteNonQuery()

                '-----------Insert Price List Header Info
                Dim commFromHeader As New SqlCommand("INSERT INTO tblPricelists (uidPriceBasedID,strPricelist,intPriceListType,decPercentage,intRoundPrices,bitUpdateSellingPrice,bitOnlySellingPriceIncrease,bitShowZeroSellingPrice,dteRowUpdated,uidLinkPricelistId) VALUES (@SQuidPriceBasedID,@SQstrPricelist,@SQPricelistType,@SQPercentage,@SQRoundPrices,@SQUpdateSellingPrice,@SQOnlySellingPriceIncrease,@SQShowZeroSellingPrice,GETDATE(),NULL)", cn, trans)

                ' Using the same uidPriceBasedID as the date row links the header to that date
                ' range; uidLinkPricelistId is always written as NULL.
                commFromHeader.Parameters.AddWithValue("@SQuidPriceBasedID", uidPriceBasedID)

                commFromHeader.Parameters.AddWithValue("@SQstrPricelist", CStr(mydv.Rows(dtrowcount)("strPricelist")))

                commFromHeader.Parameters.AddWithValue("@SQPricelistType", mydv.Rows(dtrowcount)("intPriceListType"))

                commFromHeader.Parameters.AddWithValue("@SQPercentage", mydv.Rows(dtrowcount)("decPercentage"))

                commFromHeader.Parameters.AddWithValue("@SQRoundPrices", mydv.Rows(dtrowcount)("intRoundPrices"))

                commFromHeader.Parameters.AddWithValue("@SQUpdateSellingPrice", mydv.Rows(dtrowcount)("bitUpdateSellingPrice"))

                commFromHeader.Parameters.AddWithValue("@SQOnlySellingPriceIncrease", mydv.Rows(dtrowcount)("bitOnlySellingPriceIncrease"))

                commFromHeader.Parameters.AddWithValue("@SQShowZeroSellingPrice", mydv.Rows(dtrowcount)("bitShowZeroSellingPrice"))

                ' Only header columns are written here; the item-level columns of Tables(0) are
                ' used in the pricing loop further down.
                commFromHeader.ExecuteNonQuery()

                '---------- Insert Price List by Category INFO
                For Each dr As DataRow In myDataSet.Tables(1).Select("uidPriceBasedID = '" & CStr(mydv.Rows(dtrowcount).Item(0).ToString) & "'")
                    ' Errors are rethrown to the outer Catch, which rolls back the whole price
                    ' list, including the deletes.
                    Try

                        Dim chkCategory As New SqlCommand("Select COUNT(strCategory) FROM tblInvCat WHERE strCategory = @SQstrCategory", cn, trans)

                        chkCategory.Parameters.AddWithValue("@SQstrCategory", CStr(dr("strCategory")))

                        ' Categories unknown to tblInvCat fall back to strDefaultCategory. For
                        ' example, with default "GENERAL", a row for "XYZ" that has no match in
                        ' tblInvCat is saved under "GENERAL", while an existing "TOOLS" keeps its
                        ' own name.
                        Dim strRowCategory As String = strDefaultCategory

                        If CInt(chkCategory.ExecuteScalar) > 0 Then
                            'No Change needs to be made to the category
                            strRowCategory = CStr(dr("strCategory"))
                        End If

                        Dim commFromDetail As New SqlCommand("INSERT INTO tblPricelistsCat (uidPriceBasedID,strPricelist,strCategory,decMarkup,dteRowUpdated) VALUES (@SQuidPriceBasedID, @SQPriceList,@SQstrCategory, @SQdecMarkup,GETDATE())", cn, trans)

                        commFromDetail.Parameters.AddWithValue("@SQuidPriceBasedID", uidPriceBasedID)

                        ' Setting SqlDbType after AddWithValue replaces the type inferred from the
                        ' value, so the price list name goes as NVarChar and markups as Money.
                        commFromDetail.Parameters.AddWithValue("@SQPriceList", mydv.Rows(dtrowcount)("strPricelist")).SqlDbType = SqlDbType.NVarChar

                        commFromDetail.Parameters.AddWithValue("@SQstrCategory", strRowCategory).SqlDbType = SqlDbType.NVarChar

                        ' CDec throws on a null decMarkup, which aborts and rolls back the whole
                        ' save.
                        commFromDetail.Parameters.AddWithValue("@SQdecMarkup", CDec(dr("decMarkup"))).SqlDbType = SqlDbType.Money

                        commFromDetail.ExecuteNonQuery()

                    Catch ex As Exception
                        Throw ex

                    End Try
                Next

                ' Same lookup and category fallback as above, applied to the buyout markups in
                ' Tables(2) and written to tblPricelistsCatBuyout.
                For Each dr As DataRow In myDataSet.Tables(2).Select("uidPriceBasedID = '" & CStr(mydv.Rows(dtrowcount).Item(0).ToString) & "'")
                    Try

                        Dim chkCategory As New SqlCommand("Select COUNT(strCategory) FROM tblInvCat WHERE strCategory = @SQstrCategory", cn, trans)

                        chkCategory.Parameters.AddWithValue("@SQstrCategory", CStr(dr("strCategory")))

                        Dim strRowCategory As String = strDefaultCategory

                        If CInt(chkCategory.ExecuteScalar) > 0 Then
                            'No Change needs to be made to the category
                            strRowCategory = CStr(dr("strCategory"))
                        End If

                        Dim commFromDetailBuyout As New SqlCommand("INSERT INTO tblPricelistsCatBuyout (uidPriceBasedID,strPricelist,strCategory,decBuyoutMarkup,dteRowUpdated) VALUES (@SQuidPriceBasedID, @SQPriceList,@SQstrCategory, @SQdecBuyoutMarkup,GETDATE())", cn, trans)

                        commFromDetailBuyout.Parameters.AddWithValue("@SQuidPriceBasedID", uidPriceBasedID)

                        commFromDetailBuyout.Parameters.AddWithValue("@SQPriceList", mydv.Rows(dtrowcount)("strPricelist")).SqlDbType = SqlDbType.NVarChar

                        commFromDetailBuyout.Parameters.AddWithValue("@SQstrCategory", strRowCategory).SqlDbType = SqlDbType.NVarChar

                        commFromDetailBuyout.Parameters.AddWithValue("@SQdecBuyoutMarkup", CDec(dr("decBuyoutMarkup"))).SqlDbType = SqlDbType.Money

                        commFromDetailBuyout.ExecuteNonQuery()

                    Catch ex As Exception
                        Throw ex

                    End Try
                Next

                '---PRICING
                For Each dr As DataRow In myDataSet.Tables(0).Select("uidPriceBasedID = '" & CStr(mydv.Rows(dtrowcount).Item(0).ToString) & "'")

                    ' Parts missing from tblInv are skipped without any message, so a price list
                    ' can be saved with fewer item prices than were sent.
                    Dim chkItem As New SqlCommand("SELECT COUNT(strPartNumber) FROM tblInv WHERE strPartNumber = @SQstrItemCode", cn, trans)

                    chkItem.Parameters.AddWithValue("@SQstrItemCode", CStr(dr("strPartNumber")))

                    If CInt(chkItem.ExecuteScalar) > 0 Then

                        Dim commFromPricing As New SqlCommand("INSERT INTO tblInvPrice (uidPriceBasedID,strPartNumber,strPricelist,decSelling,decEstLocalCost,decEstImportCost,bitPromotionalPricing,dtePromotionalStartDate,dtePromotionalEndDate,decPromotionalPrice,dteRowUpdated,bitCashPricing,decCashPrice) VALUES (@SQuidPriceBasedID,@SQstrPartNumber, @SQPriceList, @SQdecSelling,@SQdecEstLocalCost,@SQdecEstImportCost,@SQbitPromotionalPricing,@SQdtePromotionalStartDate,@SQdtePromotionalEndDate,@SQdecPromotionalPrice,GETDATE(),@SQbitCashPricing,@SQdecCashPrice)", cn, trans)

                        commFromPricing.Parameters.AddWithValue("@SQuidPriceBasedID", uidPriceBasedID)

                        commFromPricing.Parameters.AddWithValue("@SQstrPartNumber", CStr(dr("strPartNumber"))).SqlDbType = SqlDbType.NVarChar

                        commFromPricing.Parameters.AddWithValue("@SQPriceList", mydv.Rows(dtrowcount)("strPricelist")).SqlDbType = SqlDbType.NVarChar

                        ' Selling price and both estimated costs must be present, since CDec fails
                        ' on DBNull; the promotional and cash columns below accept nulls.
                        commFromPricing.Parameters.AddWithValue("@SQdecSelling", CDec(dr("decSelling"))).SqlDbType = SqlDbType.Money
                        commFromPricing.Parameters.AddWithValue("@SQdecEstLocalCost", CDec(dr("decEstLocalCost"))).SqlDbType = SqlDbType.Money
                        commFromPricing.Parameters.AddWithValue("@SQdecEstImportCost", CDec(dr("decEstImportCost"))).SqlDbType = SqlDbType.Money

                        ' Each optional column is sent as DBNull when empty, so the database
                        ' stores NULL rather than a default value.
                        If IsDBNull(dr("bitPromotionalPricing")) Then
                            commFromPricing.Parameters.AddWithValue("@SQbitPromotionalPricing", DBNull.Value).SqlDbType = SqlDbType.Bit
                        Else
                            commFromPricing.Parameters.AddWithValue("@SQbitPromotionalPricing", CBool(dr("bitPromotionalPricing"))).SqlDbType = SqlDbType.Bit
                        End If

                        If IsDBNull(dr("dtePromotionalStartDate")) Then
                            commFromPricing.Parameters.AddWithValue("@SQdtePromotionalStartDate", DBNull.Value).SqlDbType = SqlDbType.DateTime
                        Else
                            commFromPricing.Parameters.AddWithValue("@SQdtePromotionalStartDate", CDate(dr("dtePromotionalStartDate"))).SqlDbType = SqlDbType.DateTime
                        End If

                        If IsDBNull(dr("dtePromotionalEndDate")) Then
                            commFromPricing.Parameters.AddWithValue("@SQdtePromotionalEndDate", DBNull.Value).SqlDbType = SqlDbType.DateTime
                        Else
                            commFromPricing.Parameters.AddWithValue("@SQdtePromotionalEndDate", CDate(dr("dtePromotionalEndDate"))).SqlDbType = SqlDbType.DateTime
                        End If

                        If IsDBNull(dr("decPromotionalPrice")) Then
                            commFromPricing.Parameters.AddWithValue("@SQdecPromotionalPrice", DBNull.Value).SqlDbType = SqlDbType.Money
                        Else
                            commFromPricing.Parameters.AddWithValue("@SQdecPromotionalPrice", CDec(dr("decPromotionalPrice"))).SqlDbType = SqlDbType.Money
                        End If

                        If IsDBNull(dr("bitCashPricing")) Then
                            commFromPricing.Parameters.AddWithValue("@SQbitCashPricing", DBNull.Value).SqlDbType = SqlDbType.Bit
                        Else
                            commFromPricing.Parameters.AddWithValue("@SQbitCashPricing", CBool(dr("bitCashPricing"))).SqlDbType = SqlDbType.Bit
                        End If

                        If IsDBNull(dr("decCashPrice")) Then
                            commFromPricing.Parameters.AddWithValue("@SQdecCashPrice", DBNull.Value).SqlDbType = SqlDbType.Money
                        Else
                            commFromPricing.Parameters.AddWithValue("@SQdecCashPrice", CDec(dr("decCashPrice"))).SqlDbType = SqlDbType.Money
                        End If


                        commFromPricing.ExecuteNonQuery()
                    End If
                Next

            Next

            ' Create a query to extract the items without a selling price

            Dim ItemTable As New DataTable

            Try
                ' Finds every pair of a tblInv item whose intType is not 5 and a tblPricelists row
                ' that has no tblInvPrice row yet, and shapes each pair as a price row with zero
                ' selling and costs and null promotional and cash fields. The cross join covers
                ' every price list in tblPricelists, not only the one just saved. For example, 3
                ' items and 2 price list rows give 6 pairs; with 4 already priced, 2 zero rows
                ' result.
                Dim cSel2 As New SqlCommand("SELECT Z.uidPriceBasedID, Z.strPartNumber, Z.strPricelist, 0 As decSelling, 0 as decEstLocalCost, 0 AS decEstImportCost,NULL as bitPromotionalPricing,NULL as dtePromotionalStartDate,NULL as dtePromotionalEndDate,NULL as decPromotionalPrice,GETDATE() as dteRowUpdated,NULL as bitCashPricing,NULL as decCashPrice " & _
                                          "FROM ( " & _
                                          "SELECT tblInv.strPartNumber ,tblPricelists.strPricelist ,tblPricelists.uidPriceBasedID " & _
                                          "FROM tblInv " & _
                                          "CROSS JOIN tblPricelists " & _
                                          "WHERE tblInv.intType <> 5 /*AND tblInv.bitOtherCmp = 0*/ " & _
                                          " ) Z " & _
                                          "LEFT JOIN  tblInvPrice ON tblInvPrice.strPartNumber = Z.strPartNumber AND tblInvPrice.strPricelist = Z.strPricelist AND tblInvPrice.uidPriceBasedID = Z.uidPriceBasedID " & _
                                          " WHERE ISNULL(tblInvPrice.strPartNumber, '') = '' ", cn, trans)

                Dim adp As SqlDataAdapter = New SqlDataAdapter(cSel2)

                ' The query runs inside trans, so it sees the rows inserted above that are not yet
                ' committed.
                adp.Fill(ItemTable)

            Catch ex As System.Exception

                ' If the select fails, the table is set to Nothing so the set-based INSERT below
                ' runs instead.
                ItemTable = Nothing

            End Try

            If ItemTable IsNot Nothing AndAlso ItemTable.Rows.Count > 0 Then

                ' Bulk copy runs inside the same transaction; FireTriggers makes insert triggers
                ' on tblInvPrice run as they would for ordinary inserts.
                Dim bulkcopybtch As New SqlBulkCopy(cn, SqlBulkCopyOptions.Default Or SqlBulkCopyOptions.FireTriggers, trans)

                bulkcopybtch.DestinationTableName = "tblInvPrice"

                ' Mappings are by name, so the aliases in the select above must match the column
                ' names of tblInvPrice.
                bulkcopybtch.ColumnMappings.Add("uidPriceBasedID", "uidPriceBasedID")
                bulkcopybtch.ColumnMappings.Add("strPartNumber", "strPartNumber")
                bulkcopybtch.ColumnMappings.Add("strPricelist", "strPricelist")
                bulkcopybtch.ColumnMappings.Add("decSelling", "decSelling")
                bulkcopybtch.ColumnMappings.Add("decEstLocalCost", "decEstLocalCost")
                bulkcopybtch.ColumnMappings.Add("decEstImportCost", "decEstImportCost")

                bulkcopybtch.ColumnMappings.Add("bitPromotionalPricing", "bitPromotionalPricing")
                bulkcopybtch.ColumnMappings.Add("dtePromotionalStartDate", "dtePromotionalStartDate")
                bulkcopybtch.ColumnMappings.Add("dtePromotionalEndDate", "dtePromotionalEndDate")
                bulkcopybtch.ColumnMappings.Add("decPromotionalPrice", "decPromotionalPrice")

                bulkcopybtch.ColumnMappings.Add("dteRowUpdated", "dteRowUpdated")
                bulkcopybtch.ColumnMappings.Add("bitCashPricing", "bitCashPricing")
                bulkcopybtch.ColumnMappings.Add("decCashPrice", "decCashPrice")

                ' Timeout in seconds, allowing up to 15 minutes for large item and price list
                ' counts.
                bulkcopybtch.BulkCopyTimeout = 900

                bulkcopybtch.WriteToServer(ItemTable)
            Else
                ' Runs the same gap query as a single INSERT ... SELECT on the server; when the
                ' select above found no rows, this inserts nothing.
                Dim cSel3 As New SqlCommand("INSERT INTO tblInvPrice (uidPriceBasedID,strPartNumber,strPricelist,decSelling,decEstLocalCost,decEstImportCost,bitPromotionalPricing,dtePromotionalStartDate,dtePromotionalEndDate,decPromotionalPrice,dteRowUpdated,bitCashPricing,decCashPrice) SELECT Z.uidPriceBasedID, Z.strPartNumber, Z.strPricelist, 0, 0, 0,NULL,NULL,NULL,NULL,GETDATE(),NULL,NULL FROM ( SELECT tblInv.strPartNumber ,tblPricelists.strPricelist ,tblPricelists.uidPriceBasedID FROM tblInv CROSS JOIN tblPricelists WHERE tblInv.intType <> 5 /*AND tblInv.bitOtherCmp = 0*/  ) Z LEFT JOIN tblInvPrice ON tblInvPrice.strPartNumber = Z.strPartNumber AND tblInvPrice.strPricelist = Z.strPricelist AND tblInvPrice.uidPriceBasedID = Z.uidPriceBasedID WHERE ISNULL(tblInvPrice.strPartNumber, '') = ''", cn, trans)
                cSel3.CommandTimeout = 900
                cSel3.ExecuteNonQuery()

            End If

            ' A single commit covers the deletes, every header and detail insert and the
            ' zero-price rows.
            trans.Commit()

        Catch ex As System.Exception

            ' Rollback failures are swallowed so that the original exception message is the one
            ' returned.
            Try
                If trans IsNot Nothing Then
                    trans.Rollback()
                End If
            Catch
            End Try

            strExceptions &= ex.Message & System.Environment.NewLine
            Return strExceptions

        Finally
            Try
                ' Closes unless the state is ConnectionState.Closed, which Nothing converts to;
                ' errors on close are ignored.
                If cn.State <> Nothing Then
                    cn.Close()
                End If
            Catch
            End Try

        End Try

        ' An empty string tells the caller the whole price list was saved and committed.
        Return strExceptions

    End Function

#End Region

    'Service overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is only disposed on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base ServiceBase cleanup runs even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' The main entry point for the process
    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Shared Sub Main()
        ' Every ServiceBase in this array is hosted by this one process.
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase
        ' More than one user Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object. For example,
        '
        '   ServicesToRun = New System.ServiceProcess.ServiceBase () {New Service1, New MySecondUserService}
        '
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New QuataRo}
        ' Run blocks and hands control to the Service Control Manager, which then calls the
        ' service's start and stop overrides.
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'QuataRo
        '
        Me.ServiceName = "PalladSERV"

    End Sub

End Class
