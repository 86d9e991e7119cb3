' Two background routines of the service copy outside data into a company database, picking the
' connection string from the clSettings server list by matching the instance name. The roster sync
' reads its switch and connection details from tblCoOpts, loads Personnel rows from a separate SQL
' Server database, inserts employees whose number is absent from tblEmployees, then rewrites the
' inactive flag and date for each roster row, all inside one transaction on the company
' connection. The POD import reads each file in a configured folder into a DataTable and hands it
' to a stored procedure in a single call. Both routines report problems through WriteLogEntry and
' SendEmail and return instead of rethrowing.
Imports NorreLio.Common
Imports NorreLio.Pallidum

Imports System.Data.SqlClient
Imports System.IO
Imports System.Configuration.Install
Imports NorreLio.QuataRo.Common
Imports System.Data.OleDb
Imports System.ServiceModel

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

#Region " Global Parameters"
    ''' <summary>
    ''' Passed as the second argument to the three oEnc.uDecryptString calls in EasyRosterSync, so
    ''' its exact text is part of what those calls receive.
    ''' </summary>
    Const Ownership2017 As String = "Obberen Accounting (c) 2017 NorreLio - All Rights Reserved"

#End Region

#Region "Easy Roster Synchronization"

    ''' <summary>
    ''' The instance name must match some server's InstanceNameFormatted, and the database name
    ''' selects the company database on that server. Reading tblCoOpts, reading tblEmployees and all
    ''' inserts and updates share one transaction on the company connection, while the roster
    ''' database is only read.
    ''' </summary>
    Private Sub EasyRosterSync(ByVal strInstanceName As String, ByVal strDatabaseName As String)

        ' Subject line used for every email this routine sends.
        Const strSubject As String = "Obberen Easy Roster Synchronization Notification"

        ' Keeps the value from the last tblCoOpts row read; it stays False when there are no rows
        ' or the columns are absent, and then nothing is synchronised.
        Dim blnEasyRosterDatabaseUpdate As Boolean
        ' Scratch object reused for both the roster rows and the existing-employee list; each pass
        ' creates a new instance before filling it.
        Dim objPersonnelEasyRoster As clEmployees

        ' This outer Try catches failures outside the transaction block, such as building
        ' clSettings or enumerating its servers.
        Try
            Dim objSettings As New Common.clSettings

            'Get the Databases Information
            Try
                ' In VB, comparing Nothing with "" gives True, so a Nothing argument also takes
                ' this path. Or evaluates both sides, which is harmless for string comparisons.
                If strInstanceName = "" Or strDatabaseName = "" Then
                    ' The throw is caught straight away below, so it only serves to log, email and
                    ' leave.
                    Throw New Exception("Easy Roster Settings have not been setup properly.")
                End If
            Catch ex As Exception
                WriteLogEntry("Easy Roster Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                SendEmail("Easy Roster Settings Access Error: " & ex.Message, strSubject)
                Return
            End Try

            Dim strEcomConn As String = ""
            ' The loop does not stop at the first match, so when several servers match, the last
            ' one wins. CompareMethod.Text ignores case, so "SQL01\Live" matches "sql01\live".
            For Each objServer As Common.clSettingsServers In objSettings
                If StrComp(strInstanceName, objServer.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                    'This should be the ecom conn string
                    strEcomConn = objServer.ReturnEComConnectString(strDatabaseName)
                End If
            Next

            Try
                ' Empty here means no server matched, or the matching server returned an empty
                ' string.
                If strEcomConn = "" Then
                    Throw New Exception("Easy Roster Settings have not been setup properly.")
                End If
            Catch ex As Exception
                WriteLogEntry("Easy Roster Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                SendEmail("Easy Roster Settings Access Error: " & ex.Message, strSubject)
                Return
            End Try

            ' These four stay Nothing unless a tblCoOpts row is read; the check before connecting
            ' treats Nothing and "" the same way.
            Dim strEasyRosterServerName As String = Nothing
            Dim strEasyRosterUsername As String = Nothing
            Dim strEasyRosterPassword As String = Nothing
            Dim strEasyRosterDatabase As String = Nothing

            ' Holds every roster row that was read without error, while lstAllEmployees holds only
            ' the employee numbers already in tblEmployees.
            Dim lstPersonnelEasyRoster As New List(Of clEmployees)
            Dim lstAllEmployees As New List(Of clEmployees)

            ' Starts as Nothing so the Catch can tell whether BeginTransaction was ever reached
            ' before it tries a rollback.
            Dim objTrans As SqlTransaction = Nothing
            Dim sqlConn As SqlConnection
            Dim sqlCmd As SqlCommand

            'Get the Easy Roster Settings from the tblCoOpts
            Dim blnEncrypted As Boolean

            ' Created outside the Try so the Finally block can always reach it.
            sqlConn = New SqlConnection(strEcomConn)
            Try

                If sqlConn.State = ConnectionState.Closed Then
                    sqlConn.Open()
                End If

                ' Once this transaction is open, every command on sqlConn must carry it, which is
                ' why sqlCmd is bound to objTrans and reused for all later statements.
                objTrans = sqlConn.BeginTransaction

                ' Runs on the same connection and transaction; its result decides whether the
                ' stored server, user and password go through oEnc.uDecryptString.
                blnEncrypted = CheckFieldEncrypted(sqlConn, objTrans)

                sqlCmd = New SqlCommand()
                sqlCmd.Connection = sqlConn
                sqlCmd.Transaction = objTrans

                ' Counts how many of the five option columns exist. Any count above zero goes on
                ' to the SELECT, which names all five columns, so a database without them skips
                ' the sync and simply commits.
                sqlCmd.CommandText = "SELECT COUNT(*) FROM   INFORMATION_SCHEMA.COLUMNS WHERE  TABLE_NAME = 'tblCoOpts' AND COLUMN_NAME IN ('bitEasyRosterDatabaseUpdate','strEasyRosterServerName','strEasyRosterUsername','strEasyRosterPassword','strEasyRosterDatabase')"
                If Convert.ToInt32(sqlCmd.ExecuteScalar()) > 0 Then

                    sqlCmd.CommandText = "select bitEasyRosterDatabaseUpdate,strEasyRosterServerName, strEasyRosterUsername, strEasyRosterPassword, strEasyRosterDatabase from tblCoOpts"

                    ' The reader must be closed before sqlCmd runs again on this connection; the
                    ' Using block closes it.
                    Using sqlDR As SqlDataReader = sqlCmd.ExecuteReader()

                        ' With several tblCoOpts rows, the values from the last row are the ones
                        ' kept.
                        While sqlDR.Read()
                            ' CBool and CStr throw on DBNull, so a NULL in any of these columns
                            ' ends in the transaction Catch with a rollback and an error email.
                            blnEasyRosterDatabaseUpdate = CBool(sqlDR("bitEasyRosterDatabaseUpdate"))
                            strEasyRosterDatabase = CStr(sqlDR("strEasyRosterDatabase"))
                            If blnEncrypted Then
                                strEasyRosterServerName = oEnc.uDecryptString(CStr(sqlDR("strEasyRosterServerName")), Ownership2017)
                                strEasyRosterUsername = oEnc.uDecryptString(CStr(sqlDR("strEasyRosterUsername")), Ownership2017)
                                strEasyRosterPassword = oEnc.uDecryptString(CStr(sqlDR("strEasyRosterPassword")), Ownership2017)
                            Else
                                strEasyRosterServerName = CStr(sqlDR("strEasyRosterServerName"))
                                strEasyRosterUsername = CStr(sqlDR("strEasyRosterUsername"))
                                strEasyRosterPassword = CStr(sqlDR("strEasyRosterPassword"))
                            End If
                        End While
                    End Using

                    ' All five conditions must hold: the update flag is set and the four
                    ' connection values are non-empty. Otherwise nothing is written, and the empty
                    ' transaction is committed further down.
                    If blnEasyRosterDatabaseUpdate And Not String.IsNullOrEmpty(strEasyRosterServerName) And Not String.IsNullOrEmpty(strEasyRosterUsername) And Not String.IsNullOrEmpty(strEasyRosterPassword) And Not String.IsNullOrEmpty(strEasyRosterDatabase) Then
                        'We have bitEasyRosterDatabaseUpdate set to yes, and the other infomraiton has been input , lets update away

                        Dim ConnectionStringERdb = "Data Source=" & strEasyRosterServerName &
                            ";Initial Catalog=" & strEasyRosterDatabase &
                            ";User id=" & strEasyRosterUsername &
                            ";Password=" & strEasyRosterPassword & ";"

                        ' A separate connection outside objTrans, used only to read the roster's
                        ' Personnel table and closed by its Using block.
                        Using redb As New SqlConnection(ConnectionStringERdb)
                            If redb.State = ConnectionState.Closed Then
                                redb.Open()
                            End If

                            ' Columns are looked up by name with GetOrdinal, so their order in
                            ' Personnel does not matter, but each named column must exist or the
                            ' row fails.
                            Using ereCmd As New SqlCommand("select * from Personnel", redb)
                                Using sqlDR As SqlDataReader = ereCmd.ExecuteReader()
                                    ' With no rows the roster list stays empty, so no inserts
                                    ' happen and the update loop runs zero times.
                                    If sqlDR.HasRows Then
                                        'Load the data into a list
                                        While sqlDR.Read()

                                            ' The per-row Try skips a row that fails to convert,
                                            ' logs it and sends an email, then goes on to the next
                                            ' row, so one bad row does not stop the sync but a run
                                            ' can send one email per bad row.
                                            Try
                                                objPersonnelEasyRoster = New clEmployees()
                                                'PersNo,FirstName,Surname,ContactTelNo,EmailAddress,ActiveInd,TS,DateStarted,DateTerminated
                                                If sqlDR.GetValue(sqlDR.GetOrdinal("PersNo")) IsNot DBNull.Value Then
                                                    ' DBNull becomes Nothing, and the insert later sends
                                                    ' Nothing back to the database as NULL.
                                                    objPersonnelEasyRoster.strEmpNumber = CStr(sqlDR.GetValue(sqlDR.GetOrdinal("PersNo")))
                                                Else
                                                    objPersonnelEasyRoster.strEmpNumber = Nothing
                                                End If
                                                If sqlDR.GetValue(sqlDR.GetOrdinal("FirstName")) IsNot DBNull.Value Then
                                                    objPersonnelEasyRoster.strEmpName = CStr(sqlDR.GetValue(sqlDR.GetOrdinal("FirstName")))
                                                Else
                                                    objPersonnelEasyRoster.strEmpName = Nothing
                                                End If
                                                If sqlDR.GetValue(sqlDR.GetOrdinal("Surname")) IsNot DBNull.Value Then
                                                    objPersonnelEasyRoster.strSurname = CStr(sqlDR.GetValue(sqlDR.GetOrdinal("Surname")))
                                                Else
                                                    objPersonnelEasyRoster.strSurname = Nothing
                                                End If
                                                ' The tag number is not taken from the roster, and
                                                ' the insert always writes NULL for it.
                                                objPersonnelEasyRoster.strTagNo = Nothing  'We dont use field on easy roster
                                                If sqlDR.GetValue(sqlDR.GetOrdinal("ContactTelNo")) IsNot DBNull.Value Then
                                                    objPersonnelEasyRoster.strTelNo = CStr(sqlDR.GetValue(sqlDR.GetOrdinal("ContactTelNo")))
                                                Else
                                                    objPersonnelEasyRoster.strTelNo = Nothing
                                                End If
                                                If sqlDR.GetValue(sqlDR.GetOrdinal("EmailAddress")) IsNot DBNull.Value Then
                                                    objPersonnelEasyRoster.strEmail = CStr(sqlDR.GetValue(sqlDR.GetOrdinal("EmailAddress")))
                                                Else
                                                    objPersonnelEasyRoster.strEmail = Nothing
                                                End If
                                                objPersonnelEasyRoster.intDept = Nothing
                                                objPersonnelEasyRoster.strDefaultApprover = Nothing
                                                ' Only the value "Y" marks a person active; anything
                                                ' else, such as "N" or an empty string, sets
                                                ' blnInactive True. A NULL makes CStr throw, and the
                                                ' per-row Catch skips that row.
                                                If CStr(sqlDR.GetValue(sqlDR.GetOrdinal("ActiveInd"))) = "Y" Then
                                                    objPersonnelEasyRoster.blnInactive = False
                                                Else
                                                    objPersonnelEasyRoster.blnInactive = True
                                                End If
                                                If sqlDR.GetValue(sqlDR.GetOrdinal("TS")) IsNot DBNull.Value Then
                                                    ' Kept on the object, but the INSERT writes
                                                    ' GetDate() into dteLastUpdated, so this value is
                                                    ' not stored.
                                                    objPersonnelEasyRoster.dteLastUpdated = CDate(sqlDR.GetValue(sqlDR.GetOrdinal("TS")))
                                                Else
                                                    objPersonnelEasyRoster.dteLastUpdated = Nothing
                                                End If

                                                If sqlDR.GetValue(sqlDR.GetOrdinal("DateStarted")) IsNot DBNull.Value Then
                                                    ' dteSince is tested with HasValue when the insert
                                                    ' is built, so Nothing here becomes a NULL column.
                                                    objPersonnelEasyRoster.dteSince = CDate(sqlDR.GetValue(sqlDR.GetOrdinal("DateStarted")))
                                                Else
                                                    objPersonnelEasyRoster.dteSince = Nothing
                                                End If

                                                ' Left empty because the INSERT generates the
                                                ' identifier with NEWID().
                                                objPersonnelEasyRoster.uID = Nothing
                                                If sqlDR.GetValue(sqlDR.GetOrdinal("DateTerminated")) IsNot DBNull.Value Then
                                                    objPersonnelEasyRoster.dteInactiveDate = CDate(sqlDR.GetValue(sqlDR.GetOrdinal("DateTerminated")))
                                                Else
                                                    objPersonnelEasyRoster.dteInactiveDate = Nothing
                                                End If
                                                ' Reached only when every field above converted, so
                                                ' skipped rows never reach the insert or update
                                                ' steps.
                                                lstPersonnelEasyRoster.Add(objPersonnelEasyRoster)

                                            Catch ex As Exception
                                                WriteLogEntry("Easy Roster Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                                                SendEmail("Easy Roster Settings Access Error: " & ex.Message, strSubject)
                                            End Try
                                        End While
                                    End If
                                End Using
                            End Using
                        End Using


                        'We must now have a list in memory with all the Easy roster Personnel.  Lets do compare and send to the server as required.
                        'We wiill do the equivalant of the sypnliquid data exchange entry

                        sqlCmd.CommandText = "select * from tblEmployees"

                        'Get the Employees from the customers db
                        'Make a list of it

                        Using sqlDR As SqlDataReader = sqlCmd.ExecuteReader()
                            ' Runs under objTrans on the company connection. There is no per-row
                            ' Try here, so a NULL strEmpNumber makes CStr throw, and the whole
                            ' sync rolls back.
                            If sqlDR.HasRows Then
                                While sqlDR.Read()
                                    objPersonnelEasyRoster = New clEmployees()
                                    objPersonnelEasyRoster.strEmpNumber = CStr(sqlDR.GetValue(sqlDR.GetOrdinal("strEmpNumber")))
                                    lstAllEmployees.Add(objPersonnelEasyRoster)

                                End While

                            End If
                        End Using

                        'this is the equavalent of the old sypnliquar data exchange
                        'Add to the list
                        Dim lstEasyRosterNewEmployees As List(Of clEmployees) = lstPersonnelEasyRoster.Where(Function(y) Not lstAllEmployees.Exists(Function(x) x.strEmpNumber = y.strEmpNumber)).ToList()
                        ' The new-employee list built just above is the roster rows whose number
                        ' equals no existing strEmpNumber. For example, roster numbers 100, 101
                        ' and 102 against existing 100 and 102 leave only 101. ToList never
                        ' returns Nothing, so when no row is new the loop simply runs zero times.
                        If lstEasyRosterNewEmployees IsNot Nothing Then
                            ' The statement text is set once and reused for each row, with only
                            ' the parameters rebuilt. dteLastUpdated comes from GetDate() and uID
                            ' from NEWID() on the server.
                            sqlCmd.CommandText =
                                "INSERT INTO tblEmployees " &
                                "(" &
                                "strEmpNumber," &
                                "strEmpName," &
                                "strTitle," &
                                "strSurname," &
                                "strTagNo," &
                                "strTelNo," &
                                "strEmail," &
                                "intDept," &
                                "strDefaultApprover," &
                                "bitInactive," &
                                "dteLastUpdated," &
                                "dteSince," &
                                "[uID]," &
                                "dteInactiveDate," &
                                "strField1," &
                                "strField2," &
                                "strField3," &
                                "strField4," &
                                "strField5," &
                                "strField6," &
                                "strField7," &
                                "strField8," &
                                "strField9," &
                                "strField10," &
                                "strField11," &
                                "strField12," &
                                "strCustNumber," &
                                "imgEmpPhoto," &
                                "lngProfileId," &
                                "dteBudgetDate," &
                                "bitNonBudgetRefNo," &
                                "strPinNo" &
                                ") " &
                                "VALUES " &
                                "(" &
                                "@SQEmpNumber," &
                                "@SQEmpName," &
                                "@SQTitle," &
                                "@SQSurname," &
                                "@SQTagNo," &
                                "@SQTelNo," &
                                "@SQEmail," &
                                "@SQintDeptID," &
                                "@SQDefaultApprover," &
                                "@SQInactive," &
                                "GetDate()," &
                                "@SQSince," &
                                "NEWID()," &
                                "@SQInactiveDate," &
                                "@SQField1," &
                                "@SQField2," &
                                "@SQField3," &
                                "@SQField4," &
                                "@SQField5," &
                                "@SQField6," &
                                "@SQField7," &
                                "@SQField8,@SQField9," &
                                "@SQField10," &
                                "@SQField11," &
                                "@SQField12," &
                                "@SQCustNumber," &
                                "@SQEmpPhoto,@SQProfileId,@SQBudgetDate,@SQNonBudgetRefNo,@SQPinNo)"

                            'At this point I want to add any information we got from the server to the database.
                            For i As Integer = 0 To lstEasyRosterNewEmployees.Count - 1
                                ' Clearing first stops the same parameter names from piling up
                                ' across loop passes.
                                sqlCmd.Parameters.Clear()
                                ' SqlClient treats a parameter whose value is Nothing as not
                                ' supplied, so each optional string is switched to DBNull.Value.
                                ' IIf evaluates both branches, which is harmless here because
                                ' neither branch can throw.
                                sqlCmd.Parameters.AddWithValue("@SQEmpNumber", IIf(lstEasyRosterNewEmployees(i).strEmpNumber Is Nothing, DBNull.Value, lstEasyRosterNewEmployees(i).strEmpNumber))
                                sqlCmd.Parameters.AddWithValue("@SQEmpName", IIf(lstEasyRosterNewEmployees(i).strEmpName Is Nothing, DBNull.Value, lstEasyRosterNewEmployees(i).strEmpName))
                                sqlCmd.Parameters.AddWithValue("@SQTitle", DBNull.Value)
                                sqlCmd.Parameters.AddWithValue("@SQSurname", IIf(lstEasyRosterNewEmployees(i).strSurname Is Nothing, DBNull.Value, lstEasyRosterNewEmployees(i).strSurname))
                                sqlCmd.Parameters.AddWithValue("@SQTagNo", DBNull.Value)
                                sqlCmd.Parameters.AddWithValue("@SQTelNo", IIf(lstEasyRosterNewEmployees(i).strTelNo Is Nothing, DBNull.Value, lstEasyRosterNewEmployees(i).strTelNo))
                                sqlCmd.Parameters.AddWithValue("@SQEmail", IIf(lstEasyRosterNewEmployees(i).strEmail Is Nothing, DBNull.Value, lstEasyRosterNewEmployees(i).strEmail))
                                sqlCmd.Parameters.AddWithValue("@SQintDeptID", DBNull.Value)
                                sqlCmd.Parameters.AddWithValue("@SQDefaultApprover", DBNull.Value)
                                ' The Boolean is sent as the bit value for bitInactive.
                                sqlCmd.Parameters.AddWithValue("@SQInactive", lstEasyRosterNewEmployees(i).blnInactive)

                                ' dteSince is nullable. When it has a value it goes in as a
                                ' DateTime; otherwise it goes in as DBNull.
                                sqlCmd.Parameters.AddWithValue("@SQSince", IIf(Not lstEasyRosterNewEmployees(i).dteSince.HasValue, DBNull.Value, lstEasyRosterNewEmployees(i).dteSince))
                                sqlCmd.Parameters.AddWithValue("@SQInactiveDate", IIf(Not lstEasyRosterNewEmployees(i).dteInactiveDate.HasValue, DBNull.Value, lstEasyRosterNewEmployees(i).dteInactiveDate))
                                ' The twelve custom fields get empty strings rather than NULL for
                                ' each new employee.
                                sqlCmd.Parameters.AddWithValue("@SQField1", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField2", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField3", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField4", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField5", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField6", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField7", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField8", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField9", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField10", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField11", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQField12", String.Empty)
                                sqlCmd.Parameters.AddWithValue("@SQCustNumber", DBNull.Value)
                                sqlCmd.Parameters.AddWithValue("@SQEmpPhoto", DBNull.Value)
                                sqlCmd.Parameters.AddWithValue("@SQProfileId", DBNull.Value)
                                sqlCmd.Parameters.AddWithValue("@SQBudgetDate", DBNull.Value)
                                ' Each new employee is stored with bitNonBudgetRefNo set to 0.
                                sqlCmd.Parameters.AddWithValue("@SQNonBudgetRefNo", 0)
                                sqlCmd.Parameters.AddWithValue("@SQPinNo", DBNull.Value)
                                ' Each insert runs inside objTrans, so a failure on any row also
                                ' rolls back the inserts already done in this run.
                                sqlCmd.ExecuteNonQuery()

                            Next
                        End If

                        ' This is the same list object, not a filtered copy, so every roster row
                        ' is updated, including the rows just inserted.
                        Dim lstEasyRosterUpdatedEmployees As List(Of clEmployees) = lstPersonnelEasyRoster

                        If lstEasyRosterUpdatedEmployees IsNot Nothing Then
                            ' Only the inactive flag and date are overwritten. Names, phone
                            ' numbers and emails of existing employees are left as they are.
                            sqlCmd.CommandText = "UPDATE tblEmployees Set " &
                            "bitInactive = @SQInactive, " &
                            "dteInactiveDate = @SQInactiveDate " &
                            "WHERE strEmpNumber = @SQEmpNumber"

                            ' A row whose number is Nothing binds DBNull, and under the default
                            ' ANSI_NULLS setting "strEmpNumber = NULL" matches no row, so that
                            ' update changes nothing.
                            For i As Integer = 0 To lstEasyRosterUpdatedEmployees.Count - 1

                                'Just the Inactive stuff we cannot change anthing else on eay roster.
                                sqlCmd.Parameters.Clear()
                                sqlCmd.Parameters.AddWithValue("@SQInactive", lstEasyRosterUpdatedEmployees(i).blnInactive)
                                sqlCmd.Parameters.AddWithValue("@SQInactiveDate", IIf(Not lstEasyRosterUpdatedEmployees(i).dteInactiveDate.HasValue, DBNull.Value, lstEasyRosterUpdatedEmployees(i).dteInactiveDate))

                                sqlCmd.Parameters.AddWithValue("@SQEmpNumber", IIf(lstEasyRosterUpdatedEmployees(i).strEmpNumber Is Nothing, DBNull.Value, lstEasyRosterUpdatedEmployees(i).strEmpNumber))
                                ' An employee number found in the roster but not in tblEmployees
                                ' matches zero rows here without an error.
                                sqlCmd.ExecuteNonQuery()

                            Next
                        End If
                    End If
                End If
                ' Reached only when every statement succeeded. It also commits when the option
                ' columns are missing or the switch is off, in which case nothing was changed.
                objTrans.Commit()
            Catch ex As Exception
                ' The nested Try keeps a failing rollback, log entry or email from escaping; any
                ' such failure is dropped.
                Try
                    ' objTrans is still Nothing when Open or BeginTransaction failed, and then
                    ' there is nothing to roll back.
                    If objTrans IsNot Nothing Then
                        objTrans.Rollback()
                    End If
                    WriteLogEntry("Easy Roster Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Easy Roster Settings Access Error: " & ex.Message, strSubject)
                Catch exx As Exception
                End Try

                ' The Finally block below still runs after this Return, so the connection is
                ' closed on the failure path too.
                Return
            Finally
                ' Closes the company connection in all cases. Errors while closing are dropped so
                ' they cannot hide the original outcome.
                Try
                    If sqlConn.State <> ConnectionState.Closed Then
                        sqlConn.Close()
                    End If
                Catch
                End Try
            End Try

        Catch ex As Exception
            ' Catches errors raised before the transaction block, for example while building
            ' clSettings.
            WriteLogEntry("Easy Roster Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Easy Roster Settings Access Error: " & ex.Message, strSubject)
        End Try

    End Sub
#End Region

#Region "Import PODs straight into the saccount server via the Server itself"

    ''' <summary>
    ''' Settings give the instance, database and folder. Files in the folder are read into a
    ''' DataTable whose columns follow the document layout, and the whole table goes to
    ''' prImportPODViaService as one table-valued parameter.
    ''' </summary>
    Private Sub ImportPOD()
        Const strSubject As String = "Obberen POD Synchronization Notification"
        Dim strInstanceName As String
        Dim strDatabaseName As String

        Try

            Dim objSettings As New Common.clSettings
            ' Unlike the roster sync, the target instance and database come from settings rather
            ' than from arguments.
            strInstanceName = objSettings.PODInstance
            strDatabaseName = objSettings.PODDatabase

            'Get the Databases Information
            Try
                ' As in the roster sync, Nothing compares equal to "" here, so missing settings
                ' take the error path.
                If strInstanceName = "" Or strDatabaseName = "" Then
                    Throw New Exception("POD Settings have Not been setup properly.")
                End If
            Catch ex As Exception
                WriteLogEntry("POD Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                SendEmail("POD Settings Access Error: " & ex.Message, strSubject)
                Return
            End Try

            Dim strEcomConn As String = ""
            ' Same matching rule as the roster sync: case-insensitive, and the last matching
            ' server wins.
            For Each objServer As Common.clSettingsServers In objSettings
                If StrComp(strInstanceName, objServer.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                    'This should be the ecom conn string
                    strEcomConn = objServer.ReturnEComConnectString(strDatabaseName)
                End If
            Next

            Try
                If strEcomConn = "" Then
                    Throw New Exception("POD Settings have Not been setup properly.")
                End If
            Catch ex As Exception
                WriteLogEntry("POD Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                SendEmail("POD Settings Access Error: " & ex.Message, strSubject)
                Return
            End Try

            Dim dirSource As System.IO.DirectoryInfo
            ' A folder that does not exist makes GetFiles throw, and the outer Catch reports it
            ' with nothing imported.
            dirSource = New System.IO.DirectoryInfo(objSettings.PODFolderPath)

            ' GetFiles with no pattern returns every file directly in the folder, whatever its
            ' extension, and does not look in subfolders.
            Dim lstPODs As IEnumerable(Of FileInfo) = dirSource.GetFiles()
            ' Rows are filled by index below, and a structured parameter maps DataTable columns by
            ' position, so the column order and types here must follow the table type that
            ' prImportPODViaService expects.
            Dim tblDocuments = New DataTable()
            tblDocuments.Columns.Add("lngDocumentID", GetType(Long))
            tblDocuments.Columns.Add("strDocumentNumber", GetType(String))
            tblDocuments.Columns.Add("strFileName", GetType(String))
            tblDocuments.Columns.Add("strDescription", GetType(String))
            tblDocuments.Columns.Add("strExtension", GetType(String))
            tblDocuments.Columns.Add("varFile", GetType(Byte()))
            tblDocuments.Columns.Add("dteModified", GetType(DateTime))
            tblDocuments.Columns.Add("strType", GetType(String))
            tblDocuments.Columns.Add("intSize", GetType(Long))
            tblDocuments.Columns.Add("strUserName", GetType(String))
            tblDocuments.Columns.Add("bitEnc", GetType(Boolean))
            tblDocuments.Columns.Add("intAttachOn", GetType(Integer))

            For Each lObjPODFiles As FileInfo In lstPODs
                Dim dr As DataRow = tblDocuments.NewRow
                ' lngDocumentID is set to 0 for every row sent.
                dr(0) = 0
                Dim fs As String
                ' The document number is the base name up to its last hyphen, but only when that
                ' hyphen sits after index 2. "INV1234-1.pdf" has its last hyphen at index 7,
                ' giving "INV1234". "AB-1.pdf" has it at index 2 and keeps "AB-1", and a name with
                ' no hyphen (index -1) is kept whole.
                If Path.GetFileNameWithoutExtension(lObjPODFiles.Name).LastIndexOf("-") > 2 Then
                    fs = Path.GetFileNameWithoutExtension(lObjPODFiles.Name).Substring(0, Path.GetFileNameWithoutExtension(lObjPODFiles.Name).LastIndexOf("-"))
                    dr(1) = fs
                Else
                    dr(1) = Path.GetFileNameWithoutExtension(lObjPODFiles.Name)
                End If
                ' strFileName gets the full path, not just the file name.
                dr(2) = lObjPODFiles.FullName
                dr(3) = ""
                dr(4) = lObjPODFiles.Extension
                ' Each file is read fully into memory before the database is contacted, so memory
                ' use grows with the folder's total size. A locked or unreadable file throws, and
                ' then no file is imported in that run.
                dr(5) = File.ReadAllBytes(lObjPODFiles.FullName)
                dr(6) = lObjPODFiles.LastWriteTime
                ' Every row is tagged "POD" as its strType.
                dr(7) = "POD"
                ' The size in bytes, which fits the Long column intSize.
                dr(8) = lObjPODFiles.Length
                dr(9) = ""
                ' bitEnc is False and intAttachOn is 0 for every imported file.
                dr(10) = False
                dr(11) = 0
                tblDocuments.Rows.Add(dr)
            Next

            ' The connection is opened only after every file has been read, so file errors never
            ' leave a connection open.
            Using sqlConnImportPODs As New SqlConnection(strEcomConn)

            If sqlConnImportPODs.State = ConnectionState.Closed Then
                sqlConnImportPODs.Open()
            End If

            ' One procedure call carries the whole table. The files stay in the folder afterwards,
            ' so each run submits every file present at that time.
            Using cmdImportPODs As New SqlCommand("prImportPODViaService", sqlConnImportPODs)
                cmdImportPODs.CommandType = CommandType.StoredProcedure
                ' Marking the parameter Structured makes SqlClient send the DataTable as a
                ' table-valued parameter.
                cmdImportPODs.Parameters.AddWithValue("@tblDocuments", tblDocuments).SqlDbType = SqlDbType.Structured
                cmdImportPODs.ExecuteNonQuery()
            End Using
            End Using

        Catch ex As Exception
            ' Any failure, whether from settings, files or the procedure call, ends here with a
            ' log entry and an email.
            WriteLogEntry("Import PODs Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Import PODs Access Error: " & ex.Message, strSubject)
            Return
        End Try

    End Sub
#End Region
End Class
