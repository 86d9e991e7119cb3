' Pulls customer records from an ERP web service into each company database on every configured
' SQL Server and writes them to tblCustomers. For each server row from clSettings one
' SqlConnection is opened and the server's database list is read. Every database whose name
' contains PL_DatabasePrefix is then selected in turn with ChangeDatabase on that same connection.
' In each database the options in tblPOSOpts decide whether the service is called; if so, the
' proxy logs in, reads the schema, exports customer rows filtered on AccountRef, updates or
' inserts each row by name, and then stamps the last sync time. A time-out reruns that database
' once through the Restart label, and CreateValue builds linked Value objects for the same proxy
' type.
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Net
Imports System.Web
Imports Microsoft.Win32
Imports System.Threading
Imports NorreLio.QuataRo.Models
Imports NorreLio.QuataRo.SerializationServices
Imports NorreLio.QuataRo.Common
Imports NorreLio.Obberen.Common.Settings
Imports System.ServiceModel
Imports System.ServiceModel.Description


Imports HistoricRatesServices = NorreLio.Obberen.Common

Partial Public Class QuataRo

    Inherits System.ServiceProcess.ServiceBase

#Region "Acumatica Data Sync"
    ''' <summary>
    ''' Runs one sync pass over all configured servers. Work is nested as server, then database,
    ''' then exported row, and each level has its own Try. A failure at one level is logged and ends
    ''' only that level's remaining work. The next server, database or row still runs.
    ''' </summary>
    Private Function SyncronizationProcessAcumatica()
        ' Enumerating clSettings yields one clSettingsServers row per server, and each row
        ' supplies its own connection string. The lines before the Try are not covered by it.
        Dim oSetts As New clSettings
        For Each row As clSettingsServers In oSetts
            ' Counts attempts for the time-out retry. It is set to 1 each time a matching database
            ' is entered, so each database gets at most one rerun.
            Dim loopCounter As Integer
            Dim connString As String = row.ReturnConnectString
            ' One connection per server is shared by every company database on it through
            ' ChangeDatabase. The Finally block at the end of this server's Try closes it.
            Dim con As SqlClient.SqlConnection = New SqlClient.SqlConnection(connString)
            Try
                If con.State = ConnectionState.Closed Then con.Open()
                Dim dbs As New Collection()
                Dim dtb As New DataTable()
                ' Lists every database on the server in name order. Only the name column (index 0)
                ' is read below.
                Dim sql As String = "SELECT name FROM master.dbo.sysdatabases ORDER BY name"
                Dim cmd As New SqlClient.SqlCommand(sql, con)
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    ' The names are copied into a DataTable, so the reader is closed before the
                    ' same connection runs more commands. Without MARS, a SqlConnection allows
                    ' only one open reader at a time.
                    dtb.Load(rdr)
                    rdr.Close()
                End Using
                For i = 0 To dtb.Rows.Count - 1
                    Dim sDB As String = dtb.Rows(i)(0).ToString()
                    ' Contains matches the prefix text anywhere in the name, not only at its
                    ' start. Databases without it are skipped entirely.
                    If sDB.Contains(PL_DatabasePrefix) Then
                        loopCounter = 1
' Target of the time-out retry. Jumping here selects the database again and repeats the options
' read, login and full export from scratch.
Restart:
                        ' This call sits outside the inner Try. If it fails, the error reaches the
                        ' server-level Catch, and the remaining databases on this server are
                        ' skipped.
                        con.ChangeDatabase(sDB)
                        Try
                            'Create Acumatica Connection Variables
                            Dim bActivateERPIntegration As Boolean = False
                            Dim bERPAR As Boolean = False
                            Dim strERPsystem As String = ""
                            Dim strERPURL As String = ""
                            Dim strERPUser As String = ""
                            Dim strERPPwd As String = ""

                            ' Reopens the shared connection if an earlier step left it closed, so
                            ' the commands below can run.
                            If con.State = ConnectionState.Closed Then con.Open()
                            ' The returned flag only chooses below whether strERPPassword goes
                            ' through oEnc.uDecryptString or is used as stored.
                            Dim isEncrypted = CheckFieldEncrypted(con, Nothing)
                            ' Errors while reading the options are logged. Any flag not yet
                            ' read stays False, and this database is then skipped.
                            Try
                                ' Only the first row of tblPOSOpts is read. If the table is empty,
                                ' HasRows is False and every flag stays False, so nothing is
                                ' synced for this company.
                                Dim cmdAcumatica As New SqlClient.SqlCommand("SELECT bitActivateERPIntegration, bitERPAR, strERPSystem, strERPURL, strERPUser, strERPPassword FROM tblPOSOpts", con)
                                Using r As SqlClient.SqlDataReader = cmdAcumatica.ExecuteReader
                                    If r.HasRows Then
                                        r.Read()
                                        ' The column is turned into text and then implicitly
                                        ' converted to Boolean, so "True" and "False" convert. A
                                        ' NULL column gives "", which throws and lands in the
                                        ' Catch below, which logs it.
                                        bActivateERPIntegration = r("bitActivateERPIntegration").ToString
                                        bERPAR = r("bitERPAR").ToString
                                        strERPsystem = r("strERPSystem").ToString
                                        strERPURL = r("strERPURL").ToString
                                        strERPUser = r("strERPUser").ToString
                                        If isEncrypted = True Then
                                            ' The stored text is passed to oEnc.uDecryptString
                                            ' together with Ownership2017. Any exception from it
                                            ' falls into the Catch below and leaves the password
                                            ' empty.
                                            strERPPwd = oEnc.uDecryptString(r("strERPPassword").ToString, Ownership2017)
                                        Else
                                            strERPPwd = r("strERPPassword").ToString
                                        End If
                                    End If
                                    r.Close()
                                End Using
                            Catch ex As Exception
                                WriteLogEntry("ERP Integration - Reading options failed for Company (" & sDB & ") - " & ex.Message, EventLogEntryType.Error)
                            End Try
                            'Connect to Acumatica
                            Dim Service As New AcumaticaWebReference.Screen()
                            ' All three checks must pass before any service call is made. If any
                            ' fails, this database gets no customer changes and no sync time
                            ' stamp.
                            If bActivateERPIntegration = True Then
                                If bERPAR = True Then
                                    ' The name comparison is exact. Any other text in strERPSystem
                                    ' skips the service calls for this database.
                                    If strERPsystem = "Acumatica" Then

                                        WriteLogEntry("ERP Integration Activated for Company (" & sDB & ") - Fetching Customers.", EventLogEntryType.Information)

                                        ' The cookie container keeps the cookies set by Login, so
                                        ' the later GetSchema and Export calls on this same proxy
                                        ' carry the session.
                                        Service.CookieContainer = New CookieContainer()
                                        Service.EnableDecompression = True
                                        ' The timeout is in milliseconds: 300000 ms is 5 minutes.
                                        ' A call that exceeds it throws with a "timed out."
                                        ' message, which the retry check in the database-level
                                        ' Catch looks for.
                                        Service.Timeout = 300000
                                        ' Trim stops leading or trailing spaces in the stored URL
                                        ' option from breaking the request.
                                        Service.Url = strERPURL.Trim

                                        WriteLogEntry("ERP Integration - Connecting to Acumatica Web Service", EventLogEntryType.Information)

                                        ' Login has to come before the schema and export calls. A
                                        ' rejected login throws straight to the database-level
                                        ' Catch.
                                        Service.Login(strERPUser, strERPPwd)

                                        ' The schema supplies the Field objects that the export
                                        ' reads as columns and that the filter matches on.
                                        Dim schema As AcumaticaWebReference.GI009999Content = Service.GI009999GetSchema()


                                        ' The order of this array fixes the index of each value in
                                        ' an exported row. 0 is CustomerID, 1 CustomerName, 2
                                        ' CreditLimit, 3 AccountRef, 4 Status and 5
                                        ' ARBalancesCurrentBal. The loop below relies on these
                                        ' positions.
                                        Dim commands As AcumaticaWebReference.Command() = New AcumaticaWebReference.Command() _
                                            {schema.Result.CustomerID, schema.Result.CustomerName, schema.Result.CreditLimit, schema.Result.AccountRef, schema.Result.Status, schema.Result.ARBalancesCurrentBal}

                                        WriteLogEntry("ERP Integration - Sending Filter to Acumatica Web Service", EventLogEntryType.Information)

                                        ' A single condition limits the export to customers whose
                                        ' AccountRef equals "MEALS".
                                        Dim filters As Object = New AcumaticaWebReference.Filter() _
                                            {New AcumaticaWebReference.Filter() With {.Field = schema.Result.AccountRef,
                                                                                      .Condition = AcumaticaWebReference.FilterCondition.Equals,
                                                                                      .Value = "MEALS"}}

                                        WriteLogEntry("ERP Integration - Returning Array from Acumatica Web Service", EventLogEntryType.Information)

                                        ' Row 0 of the result is treated as a header. That is why
                                        ' the size check needs more than one row and the loop
                                        ' starts at index 1.
                                        Dim data As String()() = Service.GI009999Export(commands, filters, 0, True, False)

                                        WriteLogEntry("ERP Integration - Array Populated", EventLogEntryType.Information)

                                        ' A result holding only the header row skips all customer
                                        ' work. The sync time is still stamped below.
                                        If data.Length > 1 Then
                                            WriteLogEntry("ERP Integration - Starting to Process Array", EventLogEntryType.Information)


                                            Dim strDefCurr As String = ""
                                            Dim strDefCountry As String = ""
                                            Dim strDefCountryCode As String = ""
                                            ' The home currency is taken from the first row with
                                            ' bitHome = 1. If there is no such row, new customers
                                            ' get an empty currency.
                                            Dim cmdCur As New SqlClient.SqlCommand("SELECT strCurrency FROM tblCurrency where bitHome = 1 ", con)
                                            Using r As SqlClient.SqlDataReader = cmdCur.ExecuteReader
                                                If r.HasRows Then
                                                    r.Read()
                                                    ' A NULL strCurrency cannot convert to String. That
                                                    ' exception reaches the database-level Catch, and no
                                                    ' customers are written.
                                                    strDefCurr = r("strCurrency")
                                                    r.Close()
                                                End If
                                            End Using

                                            ' Country name and code come from the first tblCompany
                                            ' row. They are used only as defaults for customers
                                            ' inserted below.
                                            Dim cmdCty As New SqlClient.SqlCommand("SELECT strCountry ,strCountryCode  FROM tblCompany", con)
                                            Using r As SqlClient.SqlDataReader = cmdCty.ExecuteReader
                                                If r.HasRows Then
                                                    r.Read()
                                                    strDefCountry = r("strCountry")
                                                    strDefCountryCode = r("strCountryCode")
                                                    r.Close()
                                                End If
                                            End Using

                                            WriteLogEntry("ERP Integration - Currency and Country Details Fetched", EventLogEntryType.Information)


                                            ' Index 0 is skipped as the header, so data.Length - 1
                                            ' customers are processed. For example, a 4-row result
                                            ' gives 3 customers.
                                            For rowCount As Integer = 1 To data.Length - 1
                                                Dim bCusExist As Boolean = False

                                                ' CustomerID (column 0) is matched against
                                                ' strCustName. Equality is decided by SQL Server
                                                ' under that column's collation.
                                                Dim cmdValCheck As New SqlClient.SqlCommand("SELECT strCustName from tblCustomers WHERE strCustName = @SQstrCustName", con)
                                                cmdValCheck.Parameters.AddWithValue("@SQstrCustName", data(rowCount)(0))
                                                Using r As SqlClient.SqlDataReader = cmdValCheck.ExecuteReader
                                                    ' Finding any row counts as an existing customer.
                                                    ' The number of matching rows does not matter.
                                                    If r.HasRows Then
                                                        r.Read()
                                                        bCusExist = True
                                                    End If
                                                    r.Close()
                                                End Using

                                                ' Both values default to 0. That 0 is what gets
                                                ' written whenever the source text cannot be
                                                ' converted.
                                                Dim decCL As Decimal = 0
                                                Dim decAR As Decimal = 0

                                                Try
                                                    ' Only a negative credit limit is kept: it is
                                                    ' negated and rounded to 2 places, so "-1500.456"
                                                    ' becomes 1500.46. Zero or positive text gives 0,
                                                    ' and empty or non-numeric text throws and is caught
                                                    ' as 0.
                                                    If CDec(data(rowCount)(2)) < 0 Then
                                                        decCL = System.Math.Round(CDec(data(rowCount)(2)) * -1, 2)
                                                    End If
                                                Catch
                                                    decCL = 0
                                                End Try

                                                Try
                                                    ' The balance keeps its sign and is rounded to 2
                                                    ' places. Math.Round rounds a midpoint to even, so
                                                    ' "320.125" gives 320.12. Text that cannot convert
                                                    ' gives 0.
                                                    decAR = System.Math.Round(CDec(data(rowCount)(5)), 2)
                                                Catch
                                                    decAR = 0
                                                End Try


                                                ' An existing customer has only its credit limit,
                                                ' balance due and inactive flag changed. All other
                                                ' columns keep their current values.
                                                If bCusExist = True Then
                                                    If con.State = ConnectionState.Closed Then con.Open()
                                                    Dim cmdAddCus As New SqlClient.SqlCommand("UPDATE tblCustomers SET decCreditLimit = @SQdecCreditLimit, decBalDue = @SQdecBalDue, bitInactive = @SQbitInactive WHERE strCustName = @SQstrCustName", con)
                                                    cmdAddCus.Parameters.AddWithValue("@SQdecCreditLimit", decCL)
                                                    cmdAddCus.Parameters.AddWithValue("@SQdecBalDue", decAR)
                                                    ' Only the exact status text "Active" keeps the
                                                    ' customer active. Any other status, including
                                                    ' empty, sets bitInactive to 1.
                                                    If data(rowCount)(4) = "Active" Then
                                                        cmdAddCus.Parameters.AddWithValue("@SQbitInactive", 0)
                                                    Else
                                                        cmdAddCus.Parameters.AddWithValue("@SQbitInactive", 1)
                                                    End If

                                                    cmdAddCus.Parameters.AddWithValue("@SQstrCustName", data(rowCount)(0))
                                                    ' Every row whose strCustName matches is updated.
                                                    ' Unlike the insert, this call has no per-row Try,
                                                    ' so a failure here ends the remaining rows for this
                                                    ' database.
                                                    cmdAddCus.ExecuteNonQuery()
                                                Else
                                                    Try
                                                        ' Defaults to the current time when tblCompany has
                                                        ' no rows. When it has several rows, the loop leaves
                                                        ' the value from the last one read.
                                                        Dim dteYearEnds As Date = Date.Now()
                                                        If con.State <> ConnectionState.Open Then con.Open()
                                                        Dim cmdDD As New SqlClient.SqlCommand("SELECT dteYearEnds FROM tblCompany ", con)
                                                        Using r As SqlClient.SqlDataReader = cmdDD.ExecuteReader
                                                            ' A NULL dteYearEnds cannot convert to Date. It
                                                            ' throws into this row's Catch, and the customer is
                                                            ' not inserted.
                                                            While r.Read

                                                                dteYearEnds = r("dteYearEnds")

                                                            End While
                                                            r.Close()
                                                        End Using
                                                        If con.State = ConnectionState.Closed Then con.Open()
                                                        ' The INSERT gives no column list, so its values
                                                        ' must match the count and order of tblCustomers'
                                                        ' columns exactly. The literal 0s, GetDate(),
                                                        ' NEWID() and N'' fill fixed positions, and adding a
                                                        ' table column would make this statement fail.
                                                        Dim cmdAddCus As New SqlClient.SqlCommand("INSERT INTO tblCustomers VALUES (@SQstrCustName,@SQstrStreet1,@SQstrStreet2,@SQstrCity,@SQstrProvince,@SQstrPostal,@SQstrPhone,@SQstrCellPhone,@SQstrFax,@SQstrEmail,@SQstrVAT,@SQstrCK,@SQdecBalDue,0,0,@SQintDelMethod,@SQbitCreditCtrl,@SQdecCreditLimit,@SQbitCreditHold,@SQbitInactive,GetDate(),@SQstrContact,@SQstrField1,@SQstrField2,@SQstrField3,@SQstrField4,@SQstrField5,@SQstrField6,@SQstrTaxCode,@SQSince,@SQNotes,@SQPriceList,NEWID(),@SQdecIntRate,@SQstrCustDesc,@SQstrCountry,@SQstrTerm,@SQintDept,@SQstrCurrency,0,0,0,@SQstrField7,@SQstrField8,@SQstrField9,@SQstrField10,@SQstrField11,@SQstrField12,@SQstrEmailInv,@SQstrEmailStat,@SQstrCustCategory,@SQstrCountryCode,@SQstrTenderType,@SQdecTradeDiscPerc,@SQdecCreditLimitOverride,@SQdteCreditLimitExpiryDate,@SQintPartialBackorders,@SQbitWithholdTax,@SQstrWithholdTaxCode,@SQstrINVFormDocName,@SQstrORDFormDocName,@SQbitMatrixType,@SQstrMatrixType,N'',@SQstrValueBased,@SQbitInvWorkflowNew,@SQbitInvWorkflowDA,@SQbitInvWorkflowSO,@SQstrWebsite,@SQstrRSTTerminalSync,@SQstrContact2,@SQstrSuburb,@SQstrEmailOso,@SQintNAPrintMethod,@SQstrDelMethodCode,@SQstrField13,@SQstrField14,@SQstrField15,@SQstrField16,@SQstrFacebook,@SQstrLinkedIn,@SQstrField17,@SQstrField18,@SQbitExclCommission,@SQstreComPassword,GETDATE(),@SQgeoCoord,@SQintGLNumberAR,@SQintGLNumberDeposit,@SQimgPicture)", con)

                                                        ' The customer name is the CustomerID value from
                                                        ' column 0, the same value the existence check
                                                        ' matched on.
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCustName", data(rowCount)(0))
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrStreet1", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrStreet2", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCity", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrProvince", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrPostal", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrPhone", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCellPhone", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrFax", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrEmail", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrVAT", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCK", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQdecBalDue", decAR)
                                                        cmdAddCus.Parameters.AddWithValue("@SQintDelMethod", 0)

                                                        ' New customers start with credit control on and
                                                        ' credit hold off. The credit limit and balance come
                                                        ' from the converted export values.
                                                        cmdAddCus.Parameters.AddWithValue("@SQbitCreditCtrl", 1)
                                                        cmdAddCus.Parameters.AddWithValue("@SQdecCreditLimit", decCL)
                                                        cmdAddCus.Parameters.AddWithValue("@SQbitCreditHold", 0)
                                                        If data(rowCount)(4) = "Active" Then
                                                            cmdAddCus.Parameters.AddWithValue("@SQbitInactive", 0)
                                                        Else
                                                            cmdAddCus.Parameters.AddWithValue("@SQbitInactive", 1)
                                                        End If
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrContact", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField1", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField2", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField3", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField4", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField5", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField6", "")
                                                        ' Tax code, price list, interest rate and term are
                                                        ' fixed defaults for every inserted customer. None
                                                        ' of them comes from the export.
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrTaxCode", "01")
                                                        cmdAddCus.Parameters.AddWithValue("@SQSince", Date.Now)
                                                        cmdAddCus.Parameters.AddWithValue("@SQNotes", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQPriceList", "REGULAR")
                                                        cmdAddCus.Parameters.AddWithValue("@SQdecIntRate", 22)
                                                        ' CustomerName (column 1) goes to the description,
                                                        ' while CustomerID went to the name.
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCustDesc", data(rowCount)(1))
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCountry", strDefCountry)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrTerm", "30 Days From Invoice")
                                                        ' DBNull.Value makes the parameter send SQL NULL for
                                                        ' columns that get no value from this sync.
                                                        cmdAddCus.Parameters.AddWithValue("@SQintDept", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCurrency", strDefCurr)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField7", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField8", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField9", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField10", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField11", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField12", "")

                                                        cmdAddCus.Parameters.AddWithValue("@SQstrEmailInv", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrEmailStat", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCustCategory", "DEFAULT")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrCountryCode", strDefCountryCode)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrTenderType", "Cash")
                                                        cmdAddCus.Parameters.AddWithValue("@SQdecCreditLimitOverride", 0.0)
                                                        ' The expiry is the year end plus 7 days, sent as
                                                        ' text with the time fixed at 23:58:58. SQL Server
                                                        ' converts the text to the column's type.
                                                        cmdAddCus.Parameters.AddWithValue("@SQdteCreditLimitExpiryDate", dteYearEnds.AddDays(7).ToString("yyyy-MM-dd 23:58:58"))

                                                        ' The enum member is passed directly, so the
                                                        ' parameter carries the numeric value defined for
                                                        ' No.
                                                        Dim newPartialBackorders As mEnums.PL_ARPartialBackorders = mEnums.PL_ARPartialBackorders.No
                                                        cmdAddCus.Parameters.AddWithValue("@SQintPartialBackorders", newPartialBackorders)

                                                        cmdAddCus.Parameters.AddWithValue("@SQbitWithholdTax", 0)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrWithholdTaxCode", DBNull.Value)


                                                        cmdAddCus.Parameters.AddWithValue("@SQstrINVFormDocName", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrORDFormDocName", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQbitMatrixType", 0)
                                                        cmdAddCus.Parameters.AddWithValue("@SQdecTradeDiscPerc", 0D)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrMatrixType", "DEFAULT")

                                                        cmdAddCus.Parameters.AddWithValue("@SQstrValueBased", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQbitInvWorkflowNew", True)
                                                        cmdAddCus.Parameters.AddWithValue("@SQbitInvWorkflowDA", True)
                                                        cmdAddCus.Parameters.AddWithValue("@SQbitInvWorkflowSO", True)

                                                        cmdAddCus.Parameters.AddWithValue("@SQstrWebsite", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrRSTTerminalSync", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrContact2", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrSuburb", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrEmailOso", "")
                                                        cmdAddCus.Parameters.AddWithValue("@SQintNAPrintMethod", 0)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrDelMethodCode", DBNull.Value)

                                                        ' Custom fields 13 to 18 receive 0, not the empty
                                                        ' strings used for fields 1 to 12.
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField13", 0)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField14", 0)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField15", 0)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField16", 0)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrFacebook", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrLinkedIn", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField17", 0)
                                                        cmdAddCus.Parameters.AddWithValue("@SQstrField18", 0)

                                                        cmdAddCus.Parameters.AddWithValue("@SQbitExclCommission", 0)

                                                        cmdAddCus.Parameters.AddWithValue("@SQstreComPassword", DBNull.Value)

                                                        cmdAddCus.Parameters.AddWithValue("@SQgeoCoord", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQintGLNumberAR", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQintGLNumberDeposit", DBNull.Value)
                                                        cmdAddCus.Parameters.AddWithValue("@SQimgPicture", DBNull.Value)
                                                        ' A failure in this insert path is caught per row.
                                                        ' The loop then goes on with the next exported
                                                        ' customer.
                                                        cmdAddCus.ExecuteNonQuery()

                                                    Catch ex As Exception
                                                        ' The log entry starts with the database name and
                                                        ' then the exception text. It is written as
                                                        ' Information, not Error.
                                                        Dim errorString As String = "Database:         " & sDB & vbCrLf
                                                        errorString += ex.Message
                                                        WriteLogEntry(errorString, EventLogEntryType.Information)
                                                    End Try

                                                End If

                                            Next
                                        End If

                                        'ADD Last Download Time
                                        Dim cmdUpdateTIme As New SqlClient.SqlCommand("UPDATE tblPOSOpts SET dteLastUpdatedSynchTime = @dteLastUpdatedSynchTime", con)
                                        cmdUpdateTIme.Parameters.AddWithValue("@dteLastUpdatedSynchTime", Date.Now)
                                        ' The UPDATE has no WHERE clause, so every tblPOSOpts row
                                        ' gets the current time. It runs after a successful
                                        ' export, even one that returned only the header.
                                        cmdUpdateTIme.ExecuteNonQuery()
                                    End If
                                End If
                            End If

                        Catch ex As Exception
                            ' Login, schema, export and update failures for this database all end
                            ' up here and are logged as Information.
                            WriteLogEntry("ERP Integration Failed - " & ex.Message, EventLogEntryType.Information)
                            ' Only an exception message containing "timed out." triggers one rerun
                            ' of this database. Any other error, or a second time-out, ends this
                            ' database's sync and moves on to the next one.
                            If ex.Message.Contains("timed out.") AndAlso loopCounter = 1 Then
                                WriteLogEntry("ERP Integration - Timed Out", EventLogEntryType.Information)
                                ' Raising the counter to 2 means a second time-out on this
                                ' database fails the retry check and is not rerun.
                                loopCounter += 1
                                ' The rerun repeats the whole export. Customers inserted in the
                                ' first attempt are now found by the existence check and updated
                                ' instead.
                                GoTo Restart
                            End If
                        End Try
                    End If
                Next

            Catch ex As Exception
                ' Reached when listing databases or switching database fails. The remaining
                ' databases on this server are skipped, and the next server is still processed.
                WriteLogEntry("Error Loading Databases: " & ex.Message, EventLogEntryType.Error)
            Finally
                Try
                    ' Errors while closing are swallowed, so a close failure cannot stop the loop
                    ' from moving on to the next server.
                    If con.State <> ConnectionState.Closed Then con.Close()
                Catch ex As Exception

                End Try
            End Try
        Next

    End Function
    ''' <summary>
    ''' Convenience overload that builds the same value without setting Commit.
    ''' </summary>
    Private Function CreateValue(ByVal newVal As String, ByVal screenField As AcumaticaWebReference.Field) As AcumaticaWebReference.Value
        Return CreateValue(newVal, screenField, False)
    End Function
    ''' <summary>
    ''' Builds a service Value whose LinkedCommand is the given screen field and whose text is
    ''' newVal. Commit is assigned only when addCommit is True and is otherwise left at the proxy's
    ''' default.
    ''' </summary>
    Private Function CreateValue(ByVal newVal As String, ByVal screenField As AcumaticaWebReference.Field, ByVal addCommit As Boolean) As AcumaticaWebReference.Value
        Dim v As New AcumaticaWebReference.Value()

        v.LinkedCommand = screenField
        v.Value = newVal


        If addCommit = True Then
            v.Commit = True
        End If

        Return v

    End Function


#End Region


End Class
