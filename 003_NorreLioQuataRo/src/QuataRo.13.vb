' Copies data from source company databases into related-company target databases, driven entirely
' by the related-company settings string. SyncRelatedCompany splits that string into company
' groups and finds a target connection for each group and a source connection for each entry. For
' each entry it fetches item master, item on-hand, customer, customer credit and price list data
' as the entry's flags allow. It hands that data to the matching Save routine on an open
' transaction against the group's target. Item master, customer, customer credit and price list
' each stop being tried in a group once they succeed, while on-hand runs for every flagged entry;
' settings errors raise ArgumentException and stop the whole run.
Imports System.IO
Imports System.ServiceModel
Imports System.ServiceProcess
Imports System.Configuration.Install
Imports System.Management
Imports System.Security.Cryptography
Imports NorreLio.QuataRo.Common.ICSOperations
Imports NorreLio.QuataRo.Common.clObberenCommon

Imports System.Data.SqlClient
Imports NorreLio.QuataRo.Common
Imports System.Text.RegularExpressions
Imports NorreLio.QuataRo.Common.clObberenCommon.XMLImportExportClass
Imports Ionic.Zip

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase


    'Used to set default Prefix (It is primarily used in creating new Databases

#Region "Sync Related Data"
    ''' <summary>
    ''' Reads the related-company settings, walks each group and each of its entries, and runs the
    ''' flagged fetch-and-save steps; the settings layout it expects is given at the splits below.
    ''' </summary>
    Private Sub SyncRelatedCompany()
        Dim x As SqlConnection
        Dim xStr As String = ""
        Dim sqlTransact As SqlTransaction = Nothing
        ' ItemUpd and ItemInsert feed only the success log texts, where each count is left out of
        ' the text while it is zero.
        Dim ItemUpd As Integer = 0
        Dim ItemInsert As Integer = 0
        Dim Ds As DataSet = New DataSet
        Dim x1 As clSettings
        Dim xDBName As String
        ' The blank-name check sits inside this Try, so its exception is also caught and rethrown
        ' as ArgumentException with the Access Error prefix in front of its own message.
        Try
            x1 = New clSettings
            Dim xInstName As String = x1.RelatedCompanyInstance
            xDBName = x1.RelatedCompanyDatabase

            ' Or evaluates both sides; either name being empty is enough to stop the run.
            If xInstName = "" Or xDBName = "" Then
                Throw New Exception("Related Company Server Settings have not been setup properly.")
            End If
        Catch ex As Exception
            Throw New ArgumentException("Related Company Server Settings Access Error: " & ex.Message)
        End Try

        ' Company groups are separated by " $$$ ", spaces included, and a value without that
        ' separator is a single group. Within a group, " $$ " separates the target part from its
        ' entries, for example "SRV1,DB1 $$ entry1 || entry2".
        Dim xCompany() As String = xDBName.Split(New String() {" $$$ "}, System.StringSplitOptions.None)
        For iCmp As Integer = 0 To xCompany.Length - 1
            Dim xSections() As String = xCompany(iCmp).Split(New String() {" $$ "}, System.StringSplitOptions.None)
            ' The target part is the instance name, then the database, comma-separated; with fewer
            ' than two fields the lookup below fails with an index error.
            Dim xGroupInfo() As String = xSections(0).Trim.Split(",")
            ' A group with no entries part, or a blank one, is skipped and nothing is synced for
            ' it.
            If xSections.Length > 1 AndAlso Not String.IsNullOrWhiteSpace(xSections(1)) Then
                Dim xCmpInfo() As String = xSections(1).Trim.Split(New String() {" || "}, System.StringSplitOptions.None)
                Dim xCnString As String = ""


                ' The target instance name is matched case-insensitively against every configured
                ' server, and the last match wins; with no match the connection string stays
                ' empty.
                For Each x2 As clSettingsServers In x1
                    If StrComp(xGroupInfo(0), x2.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                        xCnString = x2.ReturnEComConnectString(xGroupInfo(1))
                    End If
                Next

                ' These flags are reset for each group, so the once-per-group steps run again for
                ' the next group even when it has the same target.
                Dim bImportItemMaster As Boolean = False
                Dim bImportItemOnHand As Boolean = False
                Dim bImportCustomers As Boolean = False
                Dim bImportCustomersCredit As Boolean = False
                Dim bImportPriceList As Boolean = False
                ' Holds the last entry that ran an on-hand sync, for the bUpdate rule below.
                Dim xPrevCompany As String = String.Empty
                Dim xPrevInstance As String = String.Empty
                Dim xPrevLocation As String = String.Empty
                For i As Integer = 0 To xCmpInfo.Length - 1
                    Dim iCnt As Integer = xCmpInfo.Length
                    ' Entry fields by index: 0 is the source instance, 1 the source database, 3
                    ' and 4 are written into each on-hand row and passed to the on-hand fetch and
                    ' save, and 5 to 9 are the item master, on-hand, customer, customer credit and
                    ' price list flags. An entry needs at least ten fields.
                    Dim xInfo() As String = xCmpInfo(i).Split(New Char() {","c})

                    Dim NNconString As String = ""

                    ' A source entry with no matching server ends the whole method with an
                    ' ArgumentException, so later entries and groups are not synced.
                    Try
                        For Each x2 As clSettingsServers In x1
                            If StrComp(xInfo(0), x2.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                                NNconString = x2.ReturnEComConnectString(xInfo(1))
                            End If
                        Next

                        If NNconString = "" Then
                            Throw New Exception("Related Company Server Settings have not been setup properly.")
                        End If
                    Catch ex As Exception
                        Throw New ArgumentException("Related Company Server Settings Access Error: " & ex.Message)
                    End Try


                    ' Each flag is compared with True, so it must be text that converts to
                    ' Boolean, such as True or False; And evaluates both sides. Item master is
                    ' tried only until its first success in the group.
                    If xInfo(5) = True And bImportItemMaster = False Then
                        Ds = FetchItemMasterFile(NNconString, xInfo)
                        If Ds Is Nothing Then
                            WriteLogEntry(String.Format("No Records to sync on Company for Item Master", xStr), EventLogEntryType.Information)
                        Else

                            If Ds.Tables(0).Rows.Count = 0 Then
                                WriteLogEntry(String.Format("No Records to sync on Company for Item Master", xStr), EventLogEntryType.Information)
                            Else

                                ' Each save step opens its own connection and transaction on the
                                ' group's target, never on the source.
                                x = New SqlConnection(xCnString)
                                x.Open()
                                sqlTransact = x.BeginTransaction()
                                Dim command As New SqlCommand("Select strCategory FROM tblInvCat WHERE bitDefault = 1", x, sqlTransact)
                                ' ExecuteScalar gives Nothing when no category is marked default,
                                ' and the check below catches that.
                                Dim xRet As String = CStr(command.ExecuteScalar)

                                If xRet Is Nothing Then
                                    WriteLogEntry("Item Master : Default Category not set for Company " & xInfo(1).Replace(PL_DatabasePrefix, ""), EventLogEntryType.Information)
                                    ' Exit For leaves the loop over this group's entries, so every
                                    ' later entry of the group is skipped; the next group still
                                    ' runs.
                                    Exit For
                                End If

                                ' The default category goes to the save. An empty or blank message
                                ' back means success, and any other text is logged as the outcome.
                                Dim xmsg2 As String = SaveItemMasterObberenData(Ds, xRet, x, sqlTransact)

                                If String.IsNullOrWhiteSpace(xmsg2) Then
                                    WriteLogEntry("Sync Item Master Completed Successfully:  " & IIf(ItemUpd = 0, "", "Updated (" & ItemUpd & ")  ") & IIf(ItemInsert = 0, "", "Added (" & ItemInsert & ")"), EventLogEntryType.Information)
                                    ' The flag is set only on success, so after a failed save a
                                    ' later flagged entry in the same group tries again.
                                    bImportItemMaster = True
                                Else
                                    WriteLogEntry(xmsg2, EventLogEntryType.Information)
                                End If
                            End If
                        End If
                    End If

                    ' On-hand has no once-per-group guard: every flagged entry with a non-blank
                    ' field 4 runs it.
                    If xInfo(6) = True Then

                        If Not String.IsNullOrWhiteSpace(xInfo(4)) Then

                            Dim bUpdate As Boolean = True
                            ' bUpdate is False only when this entry has the same instance,
                            ' database and group location as the previous entry that ran an
                            ' on-hand sync. It is True for the first entry of each company and
                            ' group location, so such entries must be adjacent in the settings.
                            If StrComp(xInfo(0), xPrevInstance, CompareMethod.Text) = 0 And StrComp(xInfo(1), xPrevCompany, CompareMethod.Text) = 0 And StrComp(xInfo(3), xPrevLocation, CompareMethod.Text) = 0 Then
                                bUpdate = False
                            Else
                                bUpdate = True
                                xPrevInstance = xInfo(0)
                                xPrevCompany = xInfo(1)
                                xPrevLocation = xInfo(3)
                            End If

                            Dim datatable As New DataTable
                            ' bUpdate is passed to both the fetch and the save.
                            datatable = FetchItemOnHand(NNconString, xInfo, xInfo(4), bUpdate)

                            ' FetchItemOnHand gives Nothing when the company cannot be read: no
                            ' rows to sync then.
                            If datatable Is Nothing Then datatable = New DataTable

                            ' The rows are copied into a new DataSet whose table is a clone of the
                            ' fetched table's schema; ImportRow copies each row's values and row
                            ' state into it.
                            Ds = New DataSet
                            Ds.Tables.Add(datatable.Clone())

                            For iIOH As Integer = 0 To datatable.Rows.Count - 1
                                Dim drNew As DataRow = Ds.Tables(0).NewRow()
                                drNew = datatable.Rows(iIOH)
                                Ds.Tables(0).ImportRow(drNew)
                            Next


                            If Ds Is Nothing Then
                                WriteLogEntry(String.Format("No Records to sync on Company for Item On Hand", xStr), EventLogEntryType.Information)
                            Else
                                If Ds.Tables(0).Rows.Count = 0 Then
                                    WriteLogEntry(String.Format("No Records to sync on Company for Item On Hand", xStr), EventLogEntryType.Information)
                                Else
                                    ' Groups the fetched rows by item number, summing on-hand and
                                    ' available quantities and taking every other field from the
                                    ' first row of each group.
                                    Dim grp = From row In Ds.Tables(0)
                                      Group By strItemNo = row("strItemNo") Into invGroup = Group
                                      Select strItemNo, strItemDesc = invGroup(0)("strItemDesc"),
                                             strMeasure = invGroup(0)("strMeasure"),
                                             decOnHand = invGroup.Sum(Function(r) CDec(r("decOnHand"))),
                                             decPrice = invGroup(0)("decPrice"),
                                             strCategory = invGroup(0)("strCategory"),
                                             strAcctSet = invGroup(0)("strAcctSet"),
                                             strLocName = invGroup(0)("strLocName"),
                                             bitInvSerialType = invGroup(0)("bitInvSerialType"),
                                             strBarCode = invGroup(0)("strBarCode"),
                                             bitInactive = invGroup(0)("bitInactive"),
                                             decAvailable = invGroup.Sum(Function(r) CDec(r("decAvailable"))),
                                             strVendItemCode = invGroup(0)("strVendItemCode"),
                                             strVendNo = invGroup(0)("strVendNo")
                                    ' The query runs when it is listed, so it is listed before the
                                    ' table it reads is cleared.
                                    Dim iArr = grp.ToList

                                    ' Clear drops the fetched rows but keeps the columns, and the
                                    ' six added columns follow the fetched ones, so a 16-column
                                    ' fetch puts them at indexes 16 to 21.
                                    Ds.Tables(0).Clear()
                                    Ds.Tables(0).Columns.Add("intWarrantyDays", GetType(Int32))
                                    Ds.Tables(0).Columns.Add("bitPreferred", GetType(Boolean))
                                    Ds.Tables(0).Columns.Add("decDiscPerc", GetType(Decimal))
                                    Ds.Tables(0).Columns.Add("decLandedCostFactor", GetType(Decimal))
                                    Ds.Tables(0).Columns.Add("decLocalPrice", GetType(Decimal))
                                    Ds.Tables(0).Columns.Add("bitOtherCmp", GetType(Boolean))

                                    ' Rows are written by position, so the fetched table's column
                                    ' order must match these indexes. For example, fetched rows
                                    ' for item A with 5 and 3 on hand become one row with 8 on
                                    ' hand. Index 0 is a running number from 1, and index 3 is not
                                    ' set, so it keeps its default.
                                    For t As Integer = 0 To iArr.Count - 1
                                        Dim dr As DataRow = Ds.Tables(0).Rows.Add()
                                        dr.Item(0) = (t + 1)
                                        dr.Item(1) = CStr(iArr.Item(t).strItemNo)
                                        ' Mid$ keeps only the first 100 characters of the
                                        ' description.
                                        dr.Item(2) = Mid$(CStr(iArr.Item(t).strItemDesc), 1, 100)
                                        dr.Item(4) = CDec(iArr.Item(t).decPrice)
                                        dr.Item(5) = CStr(iArr.Item(t).strCategory)
                                        dr.Item(6) = CStr(iArr.Item(t).strAcctSet)
                                        dr.Item(7) = CBool(iArr.Item(t).bitInvSerialType)
                                        dr.Item(8) = CStr(iArr.Item(t).strBarcode)
                                        dr.Item(9) = False 'Disp_tblInvItemCategory.NonInventory
                                        dr.Item(10) = CDec(iArr.Item(t).decOnHand)
                                        dr.Item(11) = CDec(iArr.Item(t).decAvailable)
                                        ' The item number is written at both index 1 and index 12.
                                        dr.Item(12) = CStr(iArr.Item(t).strItemNo)
                                        dr.Item(13) = xInfo(4)
                                        dr.Item(14) = xInfo(3)
                                        dr.Item(15) = "" 'Disp_tblInvItemLocation.strName
                                        ' With a 16-column fetch, index 16 is the added
                                        ' intWarrantyDays and index 17 the added bitPreferred.
                                        dr.Item(16) = 0 'Disp_tblInvItemLocation.decAvail
                                        dr.Item(17) = True 'Disp_tblInvItemLocation.bIsNew
                                        ' Indexes 18 to 20 take zero decimals and 21 takes True;
                                        ' with a 16-column fetch these are decDiscPerc,
                                        ' decLandedCostFactor, decLocalPrice and bitOtherCmp.
                                        dr.Item(18) = 0D
                                        dr.Item(19) = 0D
                                        dr.Item(20) = 0D
                                        dr.Item(21) = True
                                    Next

                                    x = New SqlConnection(xCnString)
                                    x.Open()
                                    sqlTransact = x.BeginTransaction()
                                    ' The save gets the grouped rows, bUpdate and fields 4 and 3
                                    ' of the entry.
                                    Dim xmsg2 As String = SaveItemOnHandData(Ds, x, sqlTransact, bUpdate, xInfo(4), xInfo(3))

                                    If String.IsNullOrWhiteSpace(xmsg2) Then
                                        WriteLogEntry("Sync Item On Hand Completed Successfully:  " & IIf(ItemUpd = 0, "", "Updated (" & ItemUpd & ")  ") & IIf(ItemInsert = 0, "", "Added (" & ItemInsert & ")"), EventLogEntryType.Information)

                                    Else
                                        WriteLogEntry(xmsg2, EventLogEntryType.Information)
                                    End If

                                End If
                            End If
                        End If


                    End If

                    ' Customers are tried only until their first success in the group, as with
                    ' item master.
                    If xInfo(7) = True And bImportCustomers = False Then
                        Ds = New DataSet
                        Ds = FetchCustomerFile(NNconString, xInfo)
                        If Ds Is Nothing Then
                            WriteLogEntry(String.Format("No Records to sync on Company for Customer", xStr), EventLogEntryType.Information)
                        Else
                            If Ds.Tables(0).Rows.Count = 0 Then
                                WriteLogEntry(String.Format("No Records to sync on Company for Customer", xStr), EventLogEntryType.Information)
                            Else
                                x = New SqlConnection(xCnString)
                                x.Open()
                                sqlTransact = x.BeginTransaction()

                                Dim xmsg5 As String = SaveCustomerData(Ds, x, sqlTransact)

                                If String.IsNullOrWhiteSpace(xmsg5) Then
                                    WriteLogEntry("Sync Customers Completed Successfully:  " & IIf(ItemUpd = 0, "", "Updated (" & ItemUpd & ")  ") & IIf(ItemInsert = 0, "", "Added (" & ItemInsert & ")"), EventLogEntryType.Information)
                                    bImportCustomers = True
                                Else
                                    WriteLogEntry(xmsg5, EventLogEntryType.Information)
                                End If
                            End If
                        End If
                    End If

                    ' Customer credit follows the same once-per-group rule, with its own flag.
                    If xInfo(8) = True And bImportCustomersCredit = False Then
                        Ds = New DataSet
                        Ds = FetchCustomerCreditFile(NNconString, xInfo)
                        If Ds Is Nothing Then
                            WriteLogEntry(String.Format("No Records to sync on Company for Customer Credit File", xStr), EventLogEntryType.Information)
                        Else
                            If Ds.Tables(0).Rows.Count = 0 Then
                                WriteLogEntry(String.Format("No Records to sync on Company for Customer Credit File", xStr), EventLogEntryType.Information)
                            Else
                                x = New SqlConnection(xCnString)
                                x.Open()
                                sqlTransact = x.BeginTransaction()

                                Dim xmsg5 As String = SaveCustomerCreditData(Ds, x, sqlTransact)

                                If String.IsNullOrWhiteSpace(xmsg5) Then
                                    WriteLogEntry("Sync Customer Credit Limit Completed Successfully:  " & IIf(ItemUpd = 0, "", "Updated (" & ItemUpd & ")  ") & IIf(ItemInsert = 0, "", "Added (" & ItemInsert & ")"), EventLogEntryType.Information)
                                    bImportCustomersCredit = True
                                Else
                                    WriteLogEntry(xmsg5, EventLogEntryType.Information)
                                End If
                            End If
                        End If
                    End If

                    ' Price list also needs the target's default category, which is passed to its
                    ' save.
                    If xInfo(9) = True And bImportPriceList = False Then
                        Ds = New DataSet
                        Ds = FetchPriceListFile(NNconString, xInfo)
                        If Ds Is Nothing Then
                            WriteLogEntry(String.Format("No Records to sync on Company for Pricelist", xStr), EventLogEntryType.Information)
                        Else
                            If Ds.Tables(0).Rows.Count = 0 Then
                                WriteLogEntry(String.Format("No Records to sync on Company for Pricelist", xStr), EventLogEntryType.Information)
                            Else
                                x = New SqlConnection(xCnString)
                                x.Open()
                                sqlTransact = x.BeginTransaction()

                                Dim command As New SqlCommand("Select strCategory FROM tblInvCat WHERE bitDefault = 1", x, sqlTransact)
                                Dim xRet As String = CStr(command.ExecuteScalar)

                                If xRet Is Nothing Then
                                    WriteLogEntry("Pricelist : Default Category not set for Company " & xInfo(1).Replace(PL_DatabasePrefix, ""), EventLogEntryType.Information)
                                    ' As with item master, a missing default category skips every
                                    ' later entry of this group.
                                    Exit For
                                End If

                                Dim xmsg5 As String = SavePriceListData(Ds, x, sqlTransact, xRet)

                                If String.IsNullOrWhiteSpace(xmsg5) Then
                                    WriteLogEntry("Sync Pricelist Completed Successfully:  " & IIf(ItemUpd = 0, "", "Updated (" & ItemUpd & ")  ") & IIf(ItemInsert = 0, "", "Added (" & ItemInsert & ")"), EventLogEntryType.Information)
                                    bImportPriceList = True
                                Else
                                    WriteLogEntry(xmsg5, EventLogEntryType.Information)
                                End If
                            End If
                        End If
                    End If
                Next
                ' The DataSet is released after each group, so no table from one group carries
                ' into the next.
                Ds = Nothing
            End If
        Next
    End Sub

#End Region
End Class
