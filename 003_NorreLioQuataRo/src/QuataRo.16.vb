' Loads one price list from SQL Server into a typed dsEComPricelist dataset. It reads the item
' prices (joined with list data, list settings and date ranges), then the category markups, then
' the buyout category markups for the same list. All three commands share one open connection and
' run one after another, and each reader is disposed by its Using block before the next command
' starts. Any failure is logged through WriteLogEntry and the result becomes Nothing, so callers
' must check for Nothing before using the dataset.
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Web.Services
Imports NorreLio.QuataRo.AlertMessages
Imports NorreLio.QuataRo.PurchaseOrders
Imports Ionic.Zip
Imports NorreLio.QuataRo.Shared
Imports System.ServiceModel

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Data is a positional array and only Data(10) and Data(11) are read. If it has fewer than 12
    ''' elements, the index error is caught, logged, and the function returns Nothing.
    ''' </summary>
    Private Function FetchPriceListFile(ByVal strCon As String, ByVal Data() As String) As DataSet
        ' Each catch returns straight after appending, so strError never holds more than one
        ' message.
        Dim strError As String = String.Empty
        Try
            ' The dataset is created outside the Using block so it can still be returned after the
            ' connection has been disposed.
            Dim EcomPricelist As New dsEComPricelist
            Using sqlConnection As New SqlConnection(strCon)
                Try
                    sqlConnection.Open()

                    ' Inner joins mean a price row appears only when matching price data, list
                    ' settings for the same uidPriceBasedID, a date-range row and an inventory
                    ' item all exist. A part whose list has, for example, two date-range rows
                    ' comes back twice, once per range.
                    Dim GetPriceListData As New SqlCommand("SELECT tblInvPrice.uidPriceBasedID,tblInvPrice.strPartNumber,tblInvPrice.strPricelist,tblInvPrice.decSelling,tblInvPrice.decEstLocalCost,tblInvPrice.decEstImportCost,tblInvPrice.bitPromotionalPricing,tblInvPrice.dtePromotionalStartDate,tblInvPrice.dtePromotionalEndDate,tblInvPrice.decPromotionalPrice,tblPriceData.strDesc,tblPriceData.bitInactive,tblPriceData.bitPriceIncl,tblPriceData.strTaxCode,tblPricelists.intPriceListType,tblPricelists.decPercentage,tblPricelists.intRoundPrices,tblPricelists.bitUpdateSellingPrice,tblPricelists.bitOnlySellingPriceIncrease,tblPricelists.bitShowZeroSellingPrice,tblPriceListsByDate.dteStartDate,tblPriceListsByDate.dteFinishDate,tblPriceListsByDate.bitInactive AS bitInactiveDate, tblInvPrice.bitCashPricing, tblInvPrice.decCashPrice " & _
                                                         " FROM tblInvPrice " & _
                                                         "INNER JOIN tblPriceData ON tblInvPrice.strPricelist = tblPriceData.strPricelist " & _
                                                         "INNER JOIN tblPricelists ON tblInvPrice.strPricelist = tblPricelists.strPricelist AND tblPricelists.uidPriceBasedID = tblInvPrice.uidPriceBasedID " & _
                                                         "INNER JOIN tblPriceListsByDate ON tblPricelists.uidPriceBasedID = tblPriceListsByDate.uidPriceBasedID AND tblInvPrice.strPricelist = tblPriceListsByDate.strPricelist " & _
                                                         "INNER JOIN tblInv ON tblInv.strPartNumber = tblInvPrice.strPartNumber " & _
                                                         "WHERE tblInvPrice.strPricelist = @SQstrPricelist AND intType = 1 AND bitOtherCmp = 0", sqlConnection)
                    ' The list name from Data(10) is passed as a parameter, and the same value
                    ' filters all three queries.
                    GetPriceListData.Parameters.AddWithValue("@SQstrPricelist", Data(10))

                    Using PriceListReader As SqlDataReader = GetPriceListData.ExecuteReader
                        While PriceListReader.Read()
                            ' Rows.Add() with no arguments appends a row with default values
                            ' before it is filled. Items are then set by ordinal, so the
                            ' assignment order must match the column order of tblEComPricelist.
                            Dim row As DataRow = EcomPricelist.tblEComPricelist.Rows.Add()
                            row.Item(0) = PriceListReader.Item("uidPriceBasedID")
                            row.Item(1) = CStr(PriceListReader.Item("strPartNumber"))
                            ' Column 2 takes Data(11) instead of the queried strPricelist, so
                            ' every output row carries the caller's name for the list.
                            row.Item(2) = Data(11)
                            ' These conversions assume non-null values. A NULL in decSelling, or
                            ' in any column converted without an IsDBNull check, makes
                            ' CDec/CBool/CDate/CInt throw and aborts the whole load.
                            row.Item(3) = CDec(PriceListReader.Item("decSelling"))
                            row.Item(4) = CDec(PriceListReader.Item("decEstLocalCost"))
                            row.Item(5) = CDec(PriceListReader.Item("decEstImportCost"))
                            ' Nullable columns are checked first and copied as DBNull.Value,
                            ' because the conversion functions reject DBNull.
                            If IsDBNull(PriceListReader.Item("bitPromotionalPricing")) Then
                                row.Item(6) = DBNull.Value
                            Else
                                row.Item(6) = CBool(PriceListReader.Item("bitPromotionalPricing"))
                            End If
                            If IsDBNull(PriceListReader.Item("dtePromotionalStartDate")) Then
                                row.Item(7) = DBNull.Value
                            Else
                                row.Item(7) = CDate(PriceListReader.Item("dtePromotionalStartDate"))
                            End If
                            If IsDBNull(PriceListReader.Item("dtePromotionalEndDate")) Then
                                row.Item(8) = DBNull.Value
                            Else
                                row.Item(8) = CDate(PriceListReader.Item("dtePromotionalEndDate"))
                            End If
                            If IsDBNull(PriceListReader.Item("decPromotionalPrice")) Then
                                row.Item(9) = DBNull.Value
                            Else
                                row.Item(9) = CDec(PriceListReader.Item("decPromotionalPrice"))
                            End If
                            ' strDesc goes through CStr without a null check, so a NULL
                            ' description also fails the load.
                            row.Item(10) = CStr(PriceListReader.Item("strDesc"))
                            row.Item(11) = CBool(PriceListReader.Item("bitInactive"))
                            row.Item(12) = CBool(PriceListReader.Item("bitPriceIncl"))
                            If IsDBNull(PriceListReader.Item("strTaxCode")) Then
                                row.Item(13) = DBNull.Value
                            Else
                                row.Item(13) = CStr(PriceListReader.Item("strTaxCode"))
                            End If
                            row.Item(14) = CInt(PriceListReader.Item("intPriceListType"))
                            row.Item(15) = CDec(PriceListReader.Item("decPercentage"))
                            row.Item(16) = CInt(PriceListReader.Item("intRoundPrices"))
                            row.Item(17) = CBool(PriceListReader.Item("bitUpdateSellingPrice"))
                            row.Item(18) = CBool(PriceListReader.Item("bitOnlySellingPriceIncrease"))
                            row.Item(19) = CBool(PriceListReader.Item("bitShowZeroSellingPrice"))
                            ' The date range comes from tblPriceListsByDate. Its bitInactive is
                            ' aliased to bitInactiveDate in the query to avoid clashing with
                            ' tblPriceData.bitInactive.
                            row.Item(20) = CDate(PriceListReader.Item("dteStartDate"))
                            row.Item(21) = CDate(PriceListReader.Item("dteFinishDate"))
                            row.Item(22) = CBool(PriceListReader.Item("bitInactiveDate"))
                            If IsDBNull(PriceListReader.Item("bitCashPricing")) Then
                                row.Item(23) = DBNull.Value
                            Else
                                row.Item(23) = CBool(PriceListReader.Item("bitCashPricing"))
                            End If
                            If IsDBNull(PriceListReader.Item("decCashPrice")) Then
                                row.Item(24) = DBNull.Value
                            Else
                                row.Item(24) = CDec(PriceListReader.Item("decCashPrice"))
                            End If
                        End While
                    End Using

                    ' SELECT * is read by column name, so columns not referenced below are
                    ' ignored.
                    Dim GetPriceListCat As New SqlCommand("SELECT * FROM tblPricelistsCat WHERE strPricelist = @SQstrPricelist", sqlConnection)
                    GetPriceListCat.Parameters.AddWithValue("@SQstrPricelist", Data(10))

                    Using PriceListCatReader As SqlDataReader = GetPriceListCat.ExecuteReader
                        While PriceListCatReader.Read()
                            ' As with the price rows, each category row is stamped with Data(11),
                            ' and its markup must be non-null for CDec to succeed.
                            Dim row As DataRow = EcomPricelist.tblEComPricelistsCat.Rows.Add()
                            row.Item(0) = PriceListCatReader.Item("uidPriceBasedID")
                            row.Item(1) = Data(11)
                            row.Item(2) = CStr(PriceListCatReader.Item("strCategory"))
                            row.Item(3) = CDec(PriceListCatReader.Item("decMarkup"))
                        End While
                    End Using

                    ' Same shape as the category query, but the markup comes from the
                    ' decBuyoutMarkup column.
                    Dim GetPriceListBuyoutCat As New SqlCommand("SELECT * FROM tblPricelistsCatBuyout WHERE strPricelist = @SQstrPricelist", sqlConnection)
                    GetPriceListBuyoutCat.Parameters.AddWithValue("@SQstrPricelist", Data(10))

                    Using PriceListBuyoutCatReader As SqlDataReader = GetPriceListBuyoutCat.ExecuteReader
                        While PriceListBuyoutCatReader.Read()
                            Dim row As DataRow = EcomPricelist.tblEComPricelistsCatBuyout.Rows.Add()
                            row.Item(0) = PriceListBuyoutCatReader.Item("uidPriceBasedID")
                            row.Item(1) = Data(11)
                            row.Item(2) = CStr(PriceListBuyoutCatReader.Item("strCategory"))
                            row.Item(3) = CDec(PriceListBuyoutCatReader.Item("decBuyoutMarkup"))
                        End While
                    End Using


                Catch ex As Exception
                    ' Returning here discards the partly filled dataset, so callers never receive
                    ' half a price list.
                    strError += ex.Message + Environment.NewLine
                    WriteLogEntry("FetchPriceListFile: " & strError, EventLogEntryType.Error)
                    Return Nothing
                Finally
                    ' Finally runs on the Return Nothing path as well, closing the connection
                    ' before Using disposes it.
                    sqlConnection.Close()
                End Try
            End Using
            ' This is reached only after all three readers have finished without an exception.
            Return EcomPricelist
        Catch ex As Exception
            ' This outer handler covers failures outside the inner Try, such as the SqlConnection
            ' constructor rejecting a malformed connection string.
            strError += ex.Message + Environment.NewLine
            WriteLogEntry("FetchPriceListFile: " & strError, EventLogEntryType.Error)
            Return Nothing
        End Try
    End Function

End Class
