' Stand-in for SQL Server (a host we lack here): the databases of one instance as SQLite files
' (Mono.Data.Sqlite over Debian's libsqlite3). master.mdf lists the databases; the logins file holds
' name=password lines. T-SQL is rewritten only as far as the project's SQL needs; server statements
' (BACKUP, RESTORE, CREATE DATABASE, sp_detach_db, ALTER LOGIN, use) are carried out on the files.
' What it cannot run answers with an error, as SQL Server does for a statement it rejects.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.XPath
Imports Mono.Data.Sqlite

Public Class SqlEngine
    Private ReadOnly m_Folder As String
    Private Shared ReadOnly MasterLock As New Object
    Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    Private Const NameOrParam As String = "(@\w+|\[[^\]]+\]|'(?:[^']|'')*'|\w+)"

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(FnGetDate))
        SqliteFunction.RegisterFunction(GetType(FnNewId))
        SqliteFunction.RegisterFunction(GetType(FnLen))
        SqliteFunction.RegisterFunction(GetType(FnCharIndex))
        SqliteFunction.RegisterFunction(GetType(FnHasDbAccess))
        SqliteFunction.RegisterFunction(GetType(FnObjectId))
        SqliteFunction.RegisterFunction(GetType(FnStuff))
    End Sub

    Public Sub New(ByVal strFolder As String)
        m_Folder = strFolder
        Directory.CreateDirectory(m_Folder)
        Using cnMaster As SqliteConnection = OpenFile(MasterFile)
            Execute(cnMaster, "CREATE TABLE IF NOT EXISTS sysdatabases (name nvarchar(128) COLLATE NOCASE PRIMARY KEY, crdate datetime, filename nvarchar(260))")
            ' Only master is registered at first; SQL Server's sysdatabases also lists tempdb,
            ' model and msdb, which have no file here.
            Execute(cnMaster, "INSERT OR IGNORE INTO sysdatabases VALUES ('master', '" & Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & "', '" & MasterFile.Replace("'", "''") & "')")
        End Using
    End Sub

    Private ReadOnly Property MasterFile() As String
        Get
            Return Path.Combine(m_Folder, "master.mdf")
        End Get
    End Property

#Region " Sessions "

    ''' <summary>
    ''' Nothing when the login is accepted; else the error SQL Server gives.
    ''' </summary>
    Public Function Login(ByVal oState As SessionState, ByVal strUser As String, ByVal strPassword As String, ByVal strDatabase As String) As SqlResult
        Dim dicLogins As Dictionary(Of String, String) = ReadLogins()
        If Not dicLogins.ContainsKey(strUser) OrElse dicLogins(strUser) <> strPassword Then
            Return SqlResult.Failure(18456, "Login failed for user '" & strUser & "'.", 14)
        End If
        oState.User = strUser
        ' An empty name opens master here, where SQL Server opens the login's default database.
        If String.IsNullOrEmpty(strDatabase) Then strDatabase = "master"
        If DatabaseFile(strDatabase) Is Nothing Then
            Return SqlResult.Failure(4060, "Cannot open database """ & strDatabase & """ requested by the login. The login failed.", 11)
        End If
        OpenDatabase(oState, strDatabase)
        Return Nothing
    End Function

    Public Sub CloseSession(ByVal oState As SessionState)
        If oState.Connection IsNot Nothing Then CType(oState.Connection, SqliteConnection).Dispose()
        oState.Connection = Nothing
    End Sub

    Private Sub OpenDatabase(ByVal oState As SessionState, ByVal strDatabase As String)
        CloseSession(oState)
        Dim cnDatabase As SqliteConnection = OpenFile(DatabaseFile(strDatabase))
        Execute(cnDatabase, "ATTACH DATABASE '" & MasterFile.Replace("'", "''") & "' AS mcat")
        ' These views have only the columns listed. Every database shows as ONLINE and writable,
        ' and database_id is the row id in master.mdf rather than SQL Server's numbering.
        Execute(cnDatabase, "CREATE TEMP VIEW sys_databases AS SELECT name, crdate AS create_date, 'ONLINE' AS state_desc, 0 AS state, 0 AS is_in_standby, 0 AS is_read_only, rowid AS database_id FROM mcat.sysdatabases;" &
                            "CREATE TEMP VIEW sys_master_files AS SELECT rowid AS database_id, 1 AS file_id, name AS name, filename AS physical_name FROM mcat.sysdatabases;" &
                            "CREATE TEMP VIEW sys_tables AS SELECT name, rowid AS object_id FROM main.sqlite_master WHERE type = 'table';" &
                            "CREATE TEMP VIEW sys_columns AS SELECT p.name AS name, m.rowid AS object_id FROM main.sqlite_master m, pragma_table_info(m.name) p WHERE m.type IN ('table', 'view');" &
                            "CREATE TEMP VIEW information_schema_columns AS SELECT m.name AS TABLE_NAME, p.name AS COLUMN_NAME, p.type AS DATA_TYPE FROM main.sqlite_master m, pragma_table_info(m.name) p WHERE m.type IN ('table', 'view')")
        oState.Connection = cnDatabase
        oState.Database = CStr(Scalar(cnDatabase, "SELECT name FROM mcat.sysdatabases WHERE name = @n", strDatabase))
    End Sub

    Public Function Transaction(ByVal oState As SessionState, ByVal strCommand As String) As SqlResult
        Try
            Execute(CType(oState.Connection, SqliteConnection), strCommand)
            ' The database's write lock at once, waited for while another transaction holds it: two
            ' transactions that both read first and then write would each wait for the other's read
            ' lock and fail. A write of its header takes it on this database alone (BEGIN IMMEDIATE
            ' would also take it on master, attached to every session).
            If strCommand = "BEGIN" Then Execute(CType(oState.Connection, SqliteConnection), "PRAGMA main.user_version = 0")
            oState.InTransaction = (strCommand = "BEGIN")
            Return Nothing
        Catch ex As SqliteException
            If strCommand = "BEGIN" AndAlso Not oState.InTransaction Then Execute(CType(oState.Connection, SqliteConnection), "ROLLBACK")
            ' Every failure here is reported as 3902, which SQL Server gives only for a COMMIT
            ' with no BEGIN TRANSACTION; a second BEGIN fails in SQLite, where SQL Server nests
            ' it.
            Return SqlResult.Failure(3902, ex.Message)
        End Try
    End Function

#End Region

#Region " Statements "

    Public Function Execute(ByVal oState As SessionState, ByVal strSql As String, ByVal dicParams As Dictionary(Of String, Object)) As List(Of SqlResult)
        Dim lstResults As New List(Of SqlResult)
        ' Only CREATE is taken for procedures, functions and types; ALTER and CREATE OR ALTER go
        ' on to SQLite unchanged and fail there, where SQL Server runs them.
        If Regex.IsMatch(strSql, "^\s*CREATE\s+(PROC|PROCEDURE|FUNCTION|TYPE)\b", Opts) Then
            lstResults.Add(DefineObject(oState, strSql.Trim))
            Return lstResults
        End If
        ' SqlBulkCopy's first batch has no semicolons around SET FMTONLY ON / OFF.
        For Each strStatement As String In SplitStatements(Regex.Replace(strSql, "\bSET\s+FMTONLY\s+(ON|OFF)\b", ";$0;", Opts))
            Dim oResult As SqlResult = ExecuteStatement(oState, strStatement, dicParams)
            If oResult Is Nothing Then Continue For
            lstResults.Add(oResult)
            ' The batch stops at the first error. For most errors, such as a duplicate key, SQL
            ' Server ends only the failing statement and runs the rest of the batch.
            If oResult.ErrorMessage IsNot Nothing Then Exit For
        Next
        ' FMTONLY lasts only to the end of the batch here, while SQL Server keeps a SET option for
        ' the session until it is turned off.
        oState.FmtOnly = False
        Return lstResults
    End Function

    Public Function ExecuteProcedure(ByVal oState As SessionState, ByVal strName As String, ByVal lstValues As List(Of KeyValuePair(Of String, Object))) As List(Of SqlResult)
        Dim strProcedure As String = Regex.Replace(strName, "^(\[?\w*\]?\.)*\[?|\]$", "")
        Dim oResult As SqlResult
        Select Case strProcedure.ToLowerInvariant
            Case "sp_detach_db"
                oResult = DetachDatabase(CStr(lstValues(0).Value))
            Case "sp_helpfile"
                ' One row with fixed sizes and no log file; SQL Server's sp_helpfile lists the
                ' data and log files with their actual sizes.
                oResult = New SqlResult With {.Columns = Columns("name", "fileid", "filename", "filegroup", "size", "maxsize", "growth", "usage")}
                oResult.Rows.Add(New Object() {oState.Database, 1, DatabaseFile(oState.Database), "PRIMARY", "0 KB", "Unlimited", "0 KB", "data only"})
            Case Else
                Return RunProcedure(oState, strProcedure, lstValues)
        End Select
        Return New List(Of SqlResult) From {oResult}
    End Function

    Private Function ExecuteStatement(ByVal oState As SessionState, ByVal strStatement As String, ByVal dicParams As Dictionary(Of String, Object)) As SqlResult
        Dim strText As String = strStatement.Trim
        If strText.Length = 0 OrElse Regex.IsMatch(strText, "^SET\s+NOCOUNT\s+(ON|OFF)$", Opts) Then Return Nothing
        Dim mMatch As Match

        ' SqlBulkCopy: the transaction count, the destination's columns without rows (FMTONLY), their
        ' collations, then "insert bulk" naming the table the BULKLOAD message fills.
        If Regex.IsMatch(strText, "^select\s+@@trancount$", Opts) Then
            ' @@TRANCOUNT is only ever 0 or 1 here, while SQL Server counts each nested BEGIN
            ' TRANSACTION.
            Return New SqlResult With {.Columns = New List(Of SqlColumn) From {New SqlColumn With {.Name = "", .Kind = ColumnKind.Int}}, .Rows = New List(Of Object()) From {New Object() {If(oState.InTransaction, 1, 0)}}}
        End If
        mMatch = Regex.Match(strText, "^SET\s+FMTONLY\s+(ON|OFF)$", Opts)
        If mMatch.Success Then oState.FmtOnly = (mMatch.Groups(1).Value.ToUpperInvariant = "ON") : Return Nothing
        mMatch = Regex.Match(strText, "^exec\s+\S*sp_tablecollations_100\s+N?'[^']*?\.?\[?([^'\]]+)\]?'$", Opts)
        If mMatch.Success Then
            ' The collation columns stay NULL, where SQL Server gives each text column its
            ' collation.
            Dim oCollations As SqlResult = RunSqlite(oState, "SELECT cid + 1 AS colid, name, NULL AS tds_collation, NULL AS collation_name FROM pragma_table_info('" & mMatch.Groups(1).Value.Replace("'", "''") & "')", dicParams)
            If oCollations.Columns IsNot Nothing Then oCollations.Columns(2).Kind = ColumnKind.Binary
            Return oCollations
        End If
        mMatch = Regex.Match(strText, "^insert\s+bulk\s+" & NameOrParam, Opts)
        If mMatch.Success Then
            oState.BulkTable = Value(Regex.Replace(mMatch.Groups(1).Value, "^\[?dbo\]?\.", "", RegexOptions.IgnoreCase), dicParams)
            Return New SqlResult
        End If

        mMatch = Regex.Match(strText, "^use\s+" & NameOrParam & "$", Opts)
        If mMatch.Success Then
            Dim strDatabase As String = Value(mMatch.Groups(1).Value, dicParams)
            If DatabaseFile(strDatabase) Is Nothing Then Return SqlResult.Failure(911, "Database '" & strDatabase & "' does not exist. Make sure that the name is entered correctly.")
            Dim strOld As String = oState.Database
            OpenDatabase(oState, strDatabase)
            Return New SqlResult With {.NewDatabase = oState.Database, .OldDatabase = strOld}
        End If

        mMatch = Regex.Match(strText, "^BACKUP\s+DATABASE\s+" & NameOrParam & "\s+TO\s+DISK\s*=\s*" & NameOrParam & "(\s+WITH\s+(.*))?$", Opts)
        ' DESCRIPTION is the only WITH option read; INIT, FORMAT, COMPRESSION and the rest change
        ' nothing, whereas SQL Server applies them.
        If mMatch.Success Then Return BackupDatabase(oState, Value(mMatch.Groups(1).Value, dicParams), Value(mMatch.Groups(2).Value, dicParams), Value(Regex.Match(mMatch.Groups(4).Value, "DESCRIPTION\s*=\s*" & NameOrParam, Opts).Groups(1).Value, dicParams))

        mMatch = Regex.Match(strText, "^RESTORE\s+(HEADERONLY|FILELISTONLY)\s+FROM\s+DISK\s*=\s*" & NameOrParam & "$", Opts)
        If mMatch.Success Then Return RestoreList(mMatch.Groups(1).Value.ToUpperInvariant, Value(mMatch.Groups(2).Value, dicParams))

        mMatch = Regex.Match(strText, "^RESTORE\s+DATABASE\s+" & NameOrParam & "\s+FROM\s+DISK\s*=\s*" & NameOrParam & "(\s+WITH\s+(.*))?$", Opts)
        If mMatch.Success Then
            Dim strWith As String = mMatch.Groups(4).Value
            Dim strDataFile As String = Nothing
            For Each mMove As Match In Regex.Matches(strWith, "MOVE\s+" & NameOrParam & "\s+TO\s+" & NameOrParam, Opts)
                If Not Value(mMove.Groups(1).Value, dicParams).EndsWith("_log", StringComparison.OrdinalIgnoreCase) Then strDataFile = Value(mMove.Groups(2).Value, dicParams)
            Next
            Return RestoreDatabase(Value(mMatch.Groups(1).Value, dicParams), Value(mMatch.Groups(2).Value, dicParams), strDataFile, Regex.IsMatch(strWith, "\bREPLACE\b", Opts))
        End If

        mMatch = Regex.Match(strText, "^CREATE\s+DATABASE\s+" & NameOrParam & "(\s+ON\s*\(\s*FILENAME\s*=\s*" & NameOrParam & "\s*\)\s*FOR\s+ATTACH(_REBUILD_LOG)?)?$", Opts)
        If mMatch.Success Then Return CreateDatabase(Value(mMatch.Groups(1).Value, dicParams), If(mMatch.Groups(2).Success, Value(mMatch.Groups(3).Value, dicParams), Nothing))

        mMatch = Regex.Match(strText, "^ALTER\s+LOGIN\s+" & NameOrParam & "\s+WITH\s+PASSWORD\s*=\s*" & NameOrParam & "(\s+OLD_PASSWORD\s*=\s*" & NameOrParam & ")?$", Opts)
        If mMatch.Success Then Return AlterLogin(oState, Value(mMatch.Groups(1).Value, dicParams), Value(mMatch.Groups(2).Value, dicParams), If(mMatch.Groups(3).Success, Value(mMatch.Groups(4).Value, dicParams), Nothing))

        ' Any other form of these server statements, such as CREATE DATABASE with SIZE or any
        ' ALTER DATABASE, is refused as syntax error 102, though SQL Server runs it.
        If Regex.IsMatch(strText, "^(BACKUP|RESTORE|CREATE\s+DATABASE|ALTER\s+DATABASE|DROP\s+DATABASE|ALTER\s+LOGIN)\b", Opts) Then
            Return SqlResult.Failure(102, "Incorrect syntax near '" & strText.Split(" "c)(0) & "'.", 15)
        End If

        ' A batch's variables (DECLARE, SELECT @v = …), a temporary table dropped when it exists, and
        ' INSERT … EXEC sp_executesql running the batch a variable holds (its statements one a line).
        mMatch = Regex.Match(strText, "^DECLARE\s+(@\w+)\s", Opts)
        ' Only the first variable of the list is declared, and an initial value (DECLARE @x int =
        ' 5) is dropped, leaving NULL; SQL Server declares each variable and assigns the value.
        If mMatch.Success Then dicParams(mMatch.Groups(1).Value) = DBNull.Value : Return Nothing
        mMatch = Regex.Match(strText, "^SELECT\s+(@\w+)\s*=\s*(.*)$", Opts)
        If mMatch.Success Then
            Dim oValue As SqlResult = ExecuteStatement(oState, "SELECT " & mMatch.Groups(2).Value, dicParams)
            If oValue.ErrorMessage IsNot Nothing Then Return oValue
            ' With no row the variable becomes NULL, and with several rows it takes the first; SQL
            ' Server leaves the variable unchanged when no row comes and ends with the last row's
            ' value.
            dicParams(mMatch.Groups(1).Value) = If(oValue.Rows.Count > 0, oValue.Rows(0)(0), DBNull.Value)
            Return Nothing
        End If
        mMatch = Regex.Match(strText, "^IF\s+OBJECT_ID\s*\(\s*N?'tempdb\.\w*\.(#\w+)'\s*\)\s+IS\s+NOT\s+NULL\s+DROP\s+TABLE\s+#\w+$", Opts)
        If mMatch.Success Then strText = "DROP TABLE IF EXISTS temp.[" & mMatch.Groups(1).Value & "]"
        ' Only the form with the one batch variable matches, so a call that passes sp_executesql
        ' parameters goes on to SQLite as written. The stored batch is also split at each carriage
        ' return instead of being run as one batch.
        mMatch = Regex.Match(strText, "^INSERT\s+INTO\s+" & NameOrParam.Replace("\w+)", "#?\w+)") & "\s*\(([^)]*)\)\s*EXEC\s+(?:sys\.)?sp_executesql\s+(@\w+)$", Opts)
        If mMatch.Success Then
            Dim lstRows As New List(Of Object())
            If Not TypeOf dicParams(mMatch.Groups(3).Value) Is DBNull Then
                For Each oPart As SqlResult In Execute(oState, CStr(dicParams(mMatch.Groups(3).Value)).Replace(vbCr, ";"), dicParams)
                    If oPart.ErrorMessage IsNot Nothing Then Return oPart
                    lstRows.AddRange(oPart.Rows)
                Next
            End If
            Return InsertRows(oState, mMatch.Groups(1).Value.Trim("["c, "]"c), mMatch.Groups(2).Value.Split(","c).Select(Function(c) c.Trim.Trim("["c, "]"c)).ToList, lstRows)
        End If
        ' ALTER TABLE … ADD with several columns: SQLite adds one column a statement.
        mMatch = Regex.Match(strText, "^(ALTER\s+TABLE\s+\S+\s+ADD)\s+(.*)$", Opts)
        If mMatch.Success AndAlso SplitTopLevel(mMatch.Groups(2).Value).Count > 1 Then
            For Each strColumn As String In SplitTopLevel(mMatch.Groups(2).Value)
                Dim oAdded As SqlResult = ExecuteStatement(oState, mMatch.Groups(1).Value & " " & strColumn, dicParams)
                If oAdded.ErrorMessage IsNot Nothing Then Return oAdded
            Next
            Return New SqlResult
        End If
        ' OBJECT_ID of a computed name ("[db].[dbo].[table]") looks in that database's file.
        Return RunSqlite(oState, Regex.Replace(Rewrite(ExpandFunctions(oState, ShredXml(oState, strText, dicParams))), "\bOBJECT_ID\s*\(", "OBJECT_ID('" & MasterFile.Replace("'", "''") & "', ", RegexOptions.IgnoreCase), dicParams)
    End Function

    ''' <summary>
    ''' Runs one statement on the session's SQLite connection. A statement that returns columns
    ''' gives a result set, any other its count of changed rows.
    ''' </summary>
    Private Function RunSqlite(ByVal oState As SessionState, ByVal strSql As String, ByVal dicParams As Dictionary(Of String, Object)) As SqlResult
        Dim cnDatabase As SqliteConnection = CType(oState.Connection, SqliteConnection)
        Try
            ' Another database's table ("[db].[table]" once dbo is gone): its file attached under its name.
            For Each mOther As Match In Regex.Matches(strSql, "\[([^\]]+)\]\s*\.\s*\[")
                Dim strFile As String = DatabaseFile(mOther.Groups(1).Value)
                If strFile IsNot Nothing AndAlso Scalar(cnDatabase, "SELECT COUNT(*) FROM pragma_database_list WHERE name = @n", mOther.Groups(1).Value).Equals(0L) Then
                    Execute(cnDatabase, "ATTACH DATABASE '" & strFile.Replace("'", "''") & "' AS [" & mOther.Groups(1).Value & "]")
                End If
            Next
            Using cmdSql As New SqliteCommand(strSql, cnDatabase)
                For Each mParam As Match In Regex.Matches(strSql, "@\w+")
                    If dicParams.ContainsKey(mParam.Value) AndAlso Not cmdSql.Parameters.Contains(mParam.Value) Then
                        cmdSql.Parameters.Add(New SqliteParameter(mParam.Value, ToSqlite(dicParams(mParam.Value))))
                    End If
                Next
                Using rdrSql As SqliteDataReader = cmdSql.ExecuteReader()
                    If rdrSql.FieldCount = 0 Then
                        ' Only data changes report a count; SQLite repeats the last one after DDL.
                        Return New SqlResult With {.RowsAffected = If(Regex.IsMatch(strSql, "^\s*(INSERT|UPDATE|DELETE|REPLACE)\b", RegexOptions.IgnoreCase), Math.Max(rdrSql.RecordsAffected, 0), -1)}
                    End If
                    Dim oResult As New SqlResult With {.Columns = New List(Of SqlColumn)}
                    Dim strDeclared(rdrSql.FieldCount - 1) As String
                    For i As Integer = 0 To rdrSql.FieldCount - 1
                        ' SQLite names an expression by its text; SQL Server leaves it unnamed.
                        Dim strName As String = rdrSql.GetName(i)
                        ' An alias with other characters, such as [a-b], is dropped too, though
                        ' SQL Server returns it as the column name.
                        oResult.Columns.Add(New SqlColumn With {.Name = If(Regex.IsMatch(If(strName, ""), "^\[?[\w ]{1,128}\]?$"), strName, "")})
                        strDeclared(i) = If(rdrSql.GetDataTypeName(i), "").ToLowerInvariant
                    Next
                    Do While rdrSql.Read()
                        Dim objRow(rdrSql.FieldCount - 1) As Object
                        For i As Integer = 0 To rdrSql.FieldCount - 1
                            Try
                                ' A time of day stays text ("08:00"), as the readers expect it.
                                objRow(i) = If(strDeclared(i).StartsWith("time") AndAlso Not rdrSql.IsDBNull(i), rdrSql.GetString(i), rdrSql.GetValue(i))
                            Catch ex As FormatException
                                objRow(i) = rdrSql.GetString(i)
                            End Try
                        Next
                        oResult.Rows.Add(objRow)
                    Loop
                    For i As Integer = 0 To oResult.Columns.Count - 1
                        SetKind(oResult.Columns(i), strDeclared(i), oResult.Rows, i)
                    Next
                    If oState.FmtOnly Then oResult.Rows.Clear()
                    Return oResult
                End Using
            End Using
        Catch ex As SqliteException
            Return MapError(ex)
        End Try
    End Function

    Private Shared Sub SetKind(ByVal oColumn As SqlColumn, ByVal strDeclared As String, ByVal lstRows As List(Of Object()), ByVal intIndex As Integer)
        Dim mScale As Match = Regex.Match(strDeclared, "\(\s*\d+\s*,\s*(\d+)\s*\)")
        If strDeclared.Contains("bigint") Then
            oColumn.Kind = ColumnKind.BigInt
        ElseIf strDeclared.Contains("int") Then
            oColumn.Kind = ColumnKind.Int
        ElseIf strDeclared.Contains("bit") Then
            oColumn.Kind = ColumnKind.Bit
        ElseIf strDeclared.Contains("date") Then
            oColumn.Kind = ColumnKind.DateTime
        ElseIf strDeclared.Contains("money") OrElse strDeclared.Contains("decimal") OrElse strDeclared.Contains("numeric") Then
            oColumn.Kind = ColumnKind.Decimal
            oColumn.Scale = If(mScale.Success, CInt(mScale.Groups(1).Value), If(strDeclared.Contains("money"), 4, 0))
        ElseIf strDeclared.Contains("float") OrElse strDeclared.Contains("real") OrElse strDeclared.Contains("double") Then
            oColumn.Kind = ColumnKind.Float
        ElseIf strDeclared.Contains("uniqueidentifier") Then
            oColumn.Kind = ColumnKind.Guid
        ElseIf strDeclared.Contains("binary") OrElse strDeclared.Contains("image") OrElse strDeclared.Contains("blob") Then
            oColumn.Kind = ColumnKind.Binary
        ElseIf strDeclared.Length > 0 Then
            oColumn.Kind = ColumnKind.Text
        Else
            ' An expression: the values decide.
            Dim lstValues = lstRows.Select(Function(r) r(intIndex)).Where(Function(v) v IsNot Nothing AndAlso Not TypeOf v Is DBNull).ToList
            If lstValues.Count = 0 Then
                oColumn.Kind = ColumnKind.Text
            ElseIf lstValues.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Integer) Then
                oColumn.Kind = If(lstValues.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), ColumnKind.Int, ColumnKind.BigInt)
            ElseIf lstValues.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is Integer) Then
                oColumn.Kind = ColumnKind.Float
            ElseIf TypeOf lstValues(0) Is Decimal Then
                oColumn.Kind = ColumnKind.Decimal
            ElseIf TypeOf lstValues(0) Is Boolean Then
                oColumn.Kind = ColumnKind.Bit
            ElseIf TypeOf lstValues(0) Is Date Then
                oColumn.Kind = ColumnKind.DateTime
            ElseIf TypeOf lstValues(0) Is Byte() Then
                oColumn.Kind = ColumnKind.Binary
            ElseIf TypeOf lstValues(0) Is Guid Then
                oColumn.Kind = ColumnKind.Guid
            Else
                oColumn.Kind = ColumnKind.Text
            End If
        End If
    End Sub

    Private Shared Function MapError(ByVal ex As SqliteException) As SqlResult
        Dim strMessage As String = ex.Message
        Dim mMatch As Match = Regex.Match(strMessage, "no such table: (?:\w+\.)?(\S+)")
        If mMatch.Success Then Return SqlResult.Failure(208, "Invalid object name '" & mMatch.Groups(1).Value & "'.")
        mMatch = Regex.Match(strMessage, "no such column: (\S+)")
        If mMatch.Success Then Return SqlResult.Failure(207, "Invalid column name '" & mMatch.Groups(1).Value & "'.")
        ' Any UNIQUE failure becomes 2627 with SQLite's text, where SQL Server gives 2601 for a
        ' unique index and names the constraint and key. 2714 below lacks the object's name, and
        ' anything unmatched is 50000.
        If strMessage.Contains("UNIQUE constraint failed") Then Return SqlResult.Failure(2627, "Violation of PRIMARY KEY constraint. Cannot insert duplicate key. " & strMessage, 14)
        If strMessage.Contains("already exists") Then Return SqlResult.Failure(2714, "There is already an object named in the database. " & strMessage)
        If strMessage.Contains("syntax error") Then Return SqlResult.Failure(102, "Incorrect syntax. " & strMessage, 15)
        Return SqlResult.Failure(50000, strMessage)
    End Function

    ''' <summary>
    ''' The rows of a BULKLOAD message, into the table the last "insert bulk" named, in the session's
    ''' transaction.
    ''' </summary>
    Public Function BulkInsert(ByVal oState As SessionState, ByVal lstNames As List(Of String), ByVal lstRows As List(Of Object())) As SqlResult
        Return InsertRows(oState, oState.BulkTable, lstNames, lstRows)
    End Function

    Private Function InsertRows(ByVal oState As SessionState, ByVal strTable As String, ByVal lstNames As List(Of String), ByVal lstRows As List(Of Object())) As SqlResult
        Dim cnDatabase As SqliteConnection = CType(oState.Connection, SqliteConnection)
        Try
            For Each objRow() As Object In lstRows
                Using cmdRow As New SqliteCommand("INSERT INTO [" & strTable & "] ([" & String.Join("], [", lstNames) & "]) VALUES (" & String.Join(", ", Enumerable.Range(0, lstNames.Count).Select(Function(i) "@c" & i)) & ")", cnDatabase)
                    For i As Integer = 0 To lstNames.Count - 1
                        cmdRow.Parameters.Add(New SqliteParameter("@c" & i, ToSqlite(objRow(i))))
                    Next
                    cmdRow.ExecuteNonQuery()
                End Using
            Next
        Catch ex As SqliteException
            Return MapError(ex)
        End Try
        Return New SqlResult With {.RowsAffected = lstRows.Count}
    End Function

#End Region

#Region " Procedures, functions and table types "

    ''' <summary>
    ''' CREATE PROCEDURE / FUNCTION / TYPE: the definition is kept in the database's __objects table.
    ''' Forms: a procedure "name @a type, @t tabletype READONLY AS statements"; a table function
    ''' "name (@a type) RETURNS TABLE AS RETURN (select)"; a scalar function "name (@a type)
    ''' RETURNS type AS BEGIN RETURN (expression) END"; a table type "name AS TABLE (columns)".
    ''' </summary>
    Private Function DefineObject(ByVal oState As SessionState, ByVal strText As String) As SqlResult
        Const ObjectName As String = "(?:\[?dbo\]?\.)?\[?(\w+)\]?"
        Dim mMatch As Match = Regex.Match(strText, "^CREATE\s+PROC(?:EDURE)?\s+" & ObjectName & "\s*(.*?)\bAS\b(.*)$", Opts)
        Dim strKind As String, strParams As String, strBody As String
        If mMatch.Success Then
            strKind = "PROC" : strParams = mMatch.Groups(2).Value.Trim : strBody = mMatch.Groups(3).Value
            If strParams.StartsWith("(") AndAlso strParams.EndsWith(")") Then strParams = strParams.Substring(1, strParams.Length - 2)
        Else
            ' Only a function whose body is one RETURN (…) matches; a multi-statement function
            ' ends in error 156, though SQL Server accepts it.
            mMatch = Regex.Match(strText, "^CREATE\s+FUNCTION\s+" & ObjectName & "\s*\((.*?)\)\s*RETURNS\s+(\w+).*?\bAS\s+(?:BEGIN\s+)?RETURN\s*\((.*)\)\s*(?:END)?\s*;?\s*$", Opts)
            If mMatch.Success Then
                strKind = If(mMatch.Groups(3).Value.ToUpperInvariant = "TABLE", "TVF", "SCALAR")
                strParams = mMatch.Groups(2).Value : strBody = mMatch.Groups(4).Value
            Else
                mMatch = Regex.Match(strText, "^CREATE\s+TYPE\s+" & ObjectName & "\s+AS\s+TABLE\s*\((.*)\)\s*;?\s*$", Opts)
                If Not mMatch.Success Then Return SqlResult.Failure(156, "Incorrect syntax near the keyword 'CREATE'.", 15)
                strKind = "TYPE" : strParams = mMatch.Groups(2).Value : strBody = ""
            End If
        End If
        Dim cnDatabase As SqliteConnection = CType(oState.Connection, SqliteConnection)
        Execute(cnDatabase, "CREATE TABLE IF NOT EXISTS __objects (name nvarchar(128) COLLATE NOCASE PRIMARY KEY, kind nvarchar(10), params nvarchar(4000), body nvarchar(4000))")
        ' A second CREATE with the same name overwrites the kept object here, where SQL Server
        ' refuses it with error 2714.
        Using cmdDefine As New SqliteCommand("INSERT OR REPLACE INTO __objects VALUES (@n, @k, @p, @b)", cnDatabase)
            cmdDefine.Parameters.Add(New SqliteParameter("@n", mMatch.Groups(1).Value))
            cmdDefine.Parameters.Add(New SqliteParameter("@k", strKind))
            cmdDefine.Parameters.Add(New SqliteParameter("@p", strParams))
            cmdDefine.Parameters.Add(New SqliteParameter("@b", strBody))
            cmdDefine.ExecuteNonQuery()
        End Using
        Return New SqlResult
    End Function

    Private Shared Function LookUpObject(ByVal cnDatabase As SqliteConnection, ByVal strName As String, ByVal strKinds As String) As String()
        Using cmdLook As New SqliteCommand("SELECT kind, params, body FROM __objects WHERE name = @n AND @k LIKE '%' || kind || '%'", cnDatabase)
            cmdLook.Parameters.Add(New SqliteParameter("@n", strName))
            cmdLook.Parameters.Add(New SqliteParameter("@k", strKinds))
            Try
                Using rdrLook As SqliteDataReader = cmdLook.ExecuteReader()
                    If rdrLook.Read() Then Return New String() {rdrLook.GetString(0), rdrLook.GetString(1), rdrLook.GetString(2)}
                End Using
            Catch ex As SqliteException
            End Try
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs a kept procedure: scalar arguments bind as parameters; a table-valued one is loaded into a
    ''' temporary table with its table type's columns, which the body reads in its place.
    ''' </summary>
    Private Function RunProcedure(ByVal oState As SessionState, ByVal strName As String, ByVal lstValues As List(Of KeyValuePair(Of String, Object))) As List(Of SqlResult)
        Dim cnDatabase As SqliteConnection = CType(oState.Connection, SqliteConnection)
        Dim strDefinition() As String = LookUpObject(cnDatabase, strName, "PROC")
        If strDefinition Is Nothing Then Return New List(Of SqlResult) From {SqlResult.Failure(2812, "Could not find stored procedure '" & strName & "'.")}
        Dim strBody As String = strDefinition(2)
        Dim dicParams As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each strParam As String In SplitTopLevel(strDefinition(1))
            Dim strParts() As String = strParam.Trim.Split(New Char() {" "c, vbTab(0), vbCr(0), vbLf(0)}, StringSplitOptions.RemoveEmptyEntries)
            If strParts.Length < 2 Then Continue For
            Dim objValue As Object = lstValues.Where(Function(v) String.Equals(v.Key, strParts(0), StringComparison.OrdinalIgnoreCase)).Select(Function(v) v.Value).FirstOrDefault
            If TypeOf objValue Is TdsValues.TableValue Then
                Dim strType() As String = LookUpObject(cnDatabase, Regex.Replace(strParts(1), "^(\[?dbo\]?\.)|\[|\]", ""), "TYPE")
                If strType Is Nothing Then Return New List(Of SqlResult) From {SqlResult.Failure(2715, "Column, parameter, or variable " & strParts(0) & ": Cannot find data type " & strParts(1) & ".")}
                Dim strTable As String = "tvp_" & strParts(0).TrimStart("@"c)
                Execute(cnDatabase, "DROP TABLE IF EXISTS temp." & strTable & "; " & Rewrite("CREATE TABLE temp." & strTable & " (" & strType(1) & ")"))
                Dim intColumns As Integer = SplitTopLevel(strType(1)).Count
                For Each objRow() As Object In CType(objValue, TdsValues.TableValue).Rows
                    Using cmdRow As New SqliteCommand("INSERT INTO temp." & strTable & " VALUES (" & String.Join(", ", Enumerable.Range(0, intColumns).Select(Function(i) "@c" & i)) & ")", cnDatabase)
                        For i As Integer = 0 To intColumns - 1
                            cmdRow.Parameters.Add(New SqliteParameter("@c" & i, ToSqlite(If(i < objRow.Length, objRow(i), DBNull.Value))))
                        Next
                        cmdRow.ExecuteNonQuery()
                    End Using
                Next
                strBody = Regex.Replace(strBody, Regex.Escape(strParts(0)) & "\b", "temp." & strTable, RegexOptions.IgnoreCase)
            Else
                ' A parameter that is not passed becomes NULL, because a default in the definition
                ' is not read; SQL Server would use that default or raise error 201. No OUTPUT
                ' value comes back from here.
                dicParams(strParts(0)) = If(objValue, DBNull.Value)
            End If
        Next
        Return Execute(oState, strBody, dicParams)
    End Function

    ''' <summary>
    ''' Puts each call of a kept function in place: a table function becomes its SELECT as a derived
    ''' table, a scalar function its expression, with the arguments standing for the parameters.
    ''' </summary>
    Private Function ExpandFunctions(ByVal oState As SessionState, ByVal strSql As String) As String
        Dim cnDatabase As SqliteConnection = CType(oState.Connection, SqliteConnection)
        Dim strText As String = strSql
        Dim lstNames As New List(Of String)
        Try
            Using cmdNames As New SqliteCommand("SELECT name FROM __objects WHERE kind IN ('TVF', 'SCALAR')", cnDatabase), rdrNames As SqliteDataReader = cmdNames.ExecuteReader()
                Do While rdrNames.Read() : lstNames.Add(rdrNames.GetString(0)) : Loop
            End Using
        Catch ex As SqliteException
        End Try
        If Not lstNames.Any(Function(n) strText.IndexOf(n, StringComparison.OrdinalIgnoreCase) >= 0) Then Return strText
        ' At most ten calls are expanded, one in each round, so any later calls in a long
        ' statement reach SQLite unexpanded; SQL Server has no such bound.
        For intRound As Integer = 1 To 10
            Dim blnChanged As Boolean = False
            For Each mCall As Match In Regex.Matches(strText, "(?:\[?dbo\]?\.)?\[?(\w+)\]?\s*\(", RegexOptions.IgnoreCase)
                Dim strDefinition() As String = LookUpObject(cnDatabase, mCall.Groups(1).Value, "TVF SCALAR")
                If strDefinition Is Nothing Then Continue For
                Dim intDepth As Integer = 1
                Dim intEnd As Integer = mCall.Index + mCall.Length
                Do While intEnd < strText.Length AndAlso intDepth > 0
                    If strText(intEnd) = "("c Then intDepth += 1 Else If strText(intEnd) = ")"c Then intDepth -= 1
                    intEnd += 1
                Loop
                Dim lstArgs As List(Of String) = SplitTopLevel(strText.Substring(mCall.Index + mCall.Length, intEnd - 1 - mCall.Index - mCall.Length))
                Dim strBody As String = strDefinition(2)
                Dim lstParams As List(Of String) = SplitTopLevel(strDefinition(1))
                For i As Integer = 0 To lstParams.Count - 1
                    Dim strParam As String = lstParams(i).Trim.Split(" "c)(0)
                    If strParam.Length > 0 Then strBody = Regex.Replace(strBody, Regex.Escape(strParam) & "\b", "(" & If(i < lstArgs.Count, lstArgs(i), "NULL").Replace("$", "$$") & ")", RegexOptions.IgnoreCase)
                Next
                strText = strText.Substring(0, mCall.Index) & "(" & strBody & ")" & strText.Substring(intEnd)
                blnChanged = True
                Exit For
            Next
            If Not blnChanged Then Exit For
        Next
        Return strText
    End Function

    ''' <summary>
    ''' An xml parameter's nodes: "@x.nodes('path') AS T(c)" becomes a temporary table with a row per
    ''' node and a column per "T.c.value('path', 'type')" the statement reads (XPath relative to the
    ''' node; no node gives NULL), which stand in their places.
    ''' </summary>
    Private Function ShredXml(ByVal oState As SessionState, ByVal strSql As String, ByVal dicParams As Dictionary(Of String, Object)) As String
        Dim strText As String = strSql
        For Each mNodes As Match In Regex.Matches(strSql, "(@\w+)\.nodes\s*\(\s*'((?:[^']|'')*)'\s*\)\s+(?:AS\s+)?(\w+)\s*\(\s*(\w+)\s*\)", Opts)
            ' Only .nodes on a variable or parameter of the batch is shredded; on an xml column
            ' the statement goes to SQLite as written, whereas SQL Server shreds it.
            If Not dicParams.ContainsKey(mNodes.Groups(1).Value) Then Continue For
            Dim strAlias As String = mNodes.Groups(3).Value
            Dim lstValues As New List(Of String())
            strText = Regex.Replace(strText, "\b" & strAlias & "\s*\.\s*" & mNodes.Groups(4).Value & "\s*\.\s*value\s*\(\s*'((?:[^']|'')*)'\s*,\s*'([^']*)'\s*\)",
                                    Function(m)
                                        lstValues.Add(New String() {m.Groups(1).Value.Replace("''", "'"), m.Groups(2).Value})
                                        Return strAlias & ".v" & (lstValues.Count - 1)
                                    End Function, Opts)
            Dim strTable As String = "xml_" & strAlias
            Dim cnDatabase As SqliteConnection = CType(oState.Connection, SqliteConnection)
            Execute(cnDatabase, "DROP TABLE IF EXISTS temp." & strTable & "; CREATE TEMP TABLE " & strTable & " (" & String.Join(", ", lstValues.Select(Function(v, i) "v" & i & " " & v(1))) & ")")
            Dim objXml As Object = dicParams(mNodes.Groups(1).Value)
            If Not TypeOf objXml Is DBNull Then
                For Each navNode As XPathNavigator In New XPathDocument(New StringReader(CStr(objXml))).CreateNavigator.Select(mNodes.Groups(2).Value.Replace("''", "'"))
                    Using cmdRow As New SqliteCommand("INSERT INTO temp." & strTable & " VALUES (" & String.Join(", ", lstValues.Select(Function(v, i) "@v" & i)) & ")", cnDatabase)
                        For i As Integer = 0 To lstValues.Count - 1
                            Dim objValue As Object = navNode.Evaluate(lstValues(i)(0))
                            If TypeOf objValue Is XPathNodeIterator Then
                                Dim itNodes As XPathNodeIterator = CType(objValue, XPathNodeIterator)
                                objValue = If(itNodes.MoveNext, CObj(itNodes.Current.Value), DBNull.Value)
                            End If
                            If lstValues(i)(1).StartsWith("bit", StringComparison.OrdinalIgnoreCase) AndAlso Not TypeOf objValue Is DBNull Then
                                objValue = If(String.Equals(CStr(objValue), "true", StringComparison.OrdinalIgnoreCase) OrElse CStr(objValue) = "1", 1L, 0L)
                            End If
                            cmdRow.Parameters.Add(New SqliteParameter("@v" & i, ToSqlite(objValue)))
                        Next
                        cmdRow.ExecuteNonQuery()
                    End Using
                Next
            End If
            strText = strText.Replace(mNodes.Value, "temp." & strTable & " AS " & strAlias)
        Next
        Return strText
    End Function

    Private Shared Function SplitTopLevel(ByVal strList As String) As List(Of String)
        Dim lstParts As New List(Of String)
        Dim intDepth As Integer = 0
        Dim sbPart As New StringBuilder
        For Each chText As Char In strList
            If chText = "("c Then intDepth += 1
            If chText = ")"c Then intDepth -= 1
            If chText = ","c AndAlso intDepth = 0 Then
                lstParts.Add(sbPart.ToString.Trim) : sbPart.Clear()
            Else
                sbPart.Append(chText)
            End If
        Next
        If sbPart.ToString.Trim.Length > 0 Then lstParts.Add(sbPart.ToString.Trim)
        Return lstParts
    End Function

#End Region

#Region " Server statements "

    Private Function BackupDatabase(ByVal oState As SessionState, ByVal strDatabase As String, ByVal strTarget As String, ByVal strDescription As String) As SqlResult
        Dim strSource As String = DatabaseFile(strDatabase)
        If strSource Is Nothing Then Return SqlResult.Failure(911, "Database '" & strDatabase & "' does not exist. Make sure that the name is entered correctly.")
        Dim strFile As String = NativePath(strTarget)
        ' Mono's CreateDirectory does not map a drive path as its file streams do, so the folder
        ' the client made may stand elsewhere: the backup makes its own.
        Directory.CreateDirectory(Path.GetDirectoryName(strFile))
        Dim dteStart As Date = Now
        ' An existing file is replaced here, while SQL Server without INIT appends a new backup
        ' set to the media.
        If File.Exists(strFile) Then File.Delete(strFile)
        Using cnSource As SqliteConnection = OpenFile(strSource)
            Execute(cnSource, "VACUUM main INTO '" & strFile.Replace("'", "''") & "'")
        End Using
        Using cnBackup As SqliteConnection = OpenFile(strFile)
            Execute(cnBackup, "CREATE TABLE __backup_header (DatabaseName nvarchar(128), Description nvarchar(255), UserName nvarchar(128), ServerName nvarchar(128), MachineName nvarchar(128), BackupStartDate datetime, BackupFinishDate datetime, DatabaseCreationDate datetime, CompatibilityLevel int)")
            Using cmdHeader As New SqliteCommand("INSERT INTO __backup_header VALUES (@db, @desc, @user, @server, @machine, @start, @finish, @created, 150)", cnBackup)
                cmdHeader.Parameters.Add(New SqliteParameter("@db", CStr(Scalar(OpenMaster, "SELECT name FROM sysdatabases WHERE name = @n", strDatabase, True))))
                cmdHeader.Parameters.Add(New SqliteParameter("@desc", If(strDescription, "")))
                cmdHeader.Parameters.Add(New SqliteParameter("@user", If(oState.User, "")))
                cmdHeader.Parameters.Add(New SqliteParameter("@server", Environment.MachineName))
                cmdHeader.Parameters.Add(New SqliteParameter("@machine", Environment.MachineName))
                cmdHeader.Parameters.Add(New SqliteParameter("@start", dteStart.ToString("yyyy-MM-dd HH:mm:ss.fff")))
                cmdHeader.Parameters.Add(New SqliteParameter("@finish", Now.ToString("yyyy-MM-dd HH:mm:ss.fff")))
                cmdHeader.Parameters.Add(New SqliteParameter("@created", ToSqlite(Scalar(OpenMaster, "SELECT crdate FROM sysdatabases WHERE name = @n", strDatabase, True))))
                cmdHeader.ExecuteNonQuery()
            End Using
        End Using
        Dim oResult As New SqlResult
        ' The count is the file's size in 8 KB pages. SQL Server's per-file "Processed" messages,
        ' and the time and rate at the end of this one, are not given.
        oResult.Infos.Add("BACKUP DATABASE successfully processed " & (New FileInfo(strFile).Length \ 8192) & " pages.")
        Return oResult
    End Function

    ''' <summary>
    ''' RESTORE HEADERONLY (SQL Server's columns in its order, from the header BACKUP wrote) and
    ''' RESTORE FILELISTONLY (the data and log files of the backed-up database).
    ''' </summary>
    Private Function RestoreList(ByVal strList As String, ByVal strSource As String) As SqlResult
        Dim strBackup As String = NativePath(strSource)
        If Not File.Exists(strBackup) Then Return SqlResult.Failure(3201, "Cannot open backup device '" & strSource & "'. Operating system error 2(The system cannot find the file specified.).")
        Dim objHeader(8) As Object
        Try
            Using cnBackup As SqliteConnection = OpenFile(strBackup), cmdHeader As New SqliteCommand("SELECT DatabaseName, Description, UserName, ServerName, MachineName, BackupStartDate, BackupFinishDate, DatabaseCreationDate, CompatibilityLevel FROM __backup_header", cnBackup)
                Using rdrHeader As SqliteDataReader = cmdHeader.ExecuteReader()
                    If Not rdrHeader.Read() Then Throw New InvalidDataException()
                    rdrHeader.GetValues(objHeader)
                End Using
            End Using
        Catch ex As Exception
            Return SqlResult.Failure(3241, "The media family on device '" & strSource & "' is incorrectly formed. SQL Server cannot process this media family.")
        End Try
        Dim oResult As New SqlResult
        If strList = "FILELISTONLY" Then
            oResult.Columns = Columns("LogicalName", "PhysicalName", "Type", "FileGroupName")
            ' The physical names point into this instance's folder, not to where the files stood
            ' at backup time, and only four of SQL Server's FILELISTONLY columns are given.
            oResult.Rows.Add(New Object() {objHeader(0), Path.Combine(m_Folder, objHeader(0) & ".mdf"), "D", "PRIMARY"})
            oResult.Rows.Add(New Object() {objHeader(0) & "_log", Path.Combine(m_Folder, objHeader(0) & "_log.ldf"), "L", Nothing})
        Else
            ' SQL Server returns more columns than these and gives BackupType 1 and Position 1 for
            ' a full backup; it also types BackupSize and CompatibilityLevel as numbers, where
            ' here every column is text.
            oResult.Columns = Columns("BackupName", "BackupDescription", "BackupType", "ExpirationDate", "Compressed", "Position", "DeviceType", "UserName", "ServerName", "DatabaseName", "DatabaseVersion", "DatabaseCreationDate", "BackupSize", "FirstLSN", "LastLSN", "CheckpointLSN", "DatabaseBackupLSN", "BackupStartDate", "BackupFinishDate", "SortOrder", "CodePage", "UnicodeLocaleId", "UnicodeComparisonStyle", "CompatibilityLevel", "SoftwareVendorId", "SoftwareVersionMajor", "SoftwareVersionMinor", "SoftwareVersionBuild", "MachineName")
            ' Only the columns the header holds are filled; the others are NULL.
            oResult.Rows.Add(New Object() {Nothing, objHeader(1), Nothing, Nothing, Nothing, Nothing, Nothing, objHeader(2), objHeader(3), objHeader(0), Nothing, objHeader(7), CStr(New FileInfo(strBackup).Length), Nothing, Nothing, Nothing, Nothing, objHeader(5), objHeader(6), Nothing, Nothing, Nothing, Nothing, CStr(objHeader(8)), Nothing, Nothing, Nothing, Nothing, objHeader(4)})
        End If
        Return oResult
    End Function

    Private Function RestoreDatabase(ByVal strDatabase As String, ByVal strSource As String, ByVal strDataFile As String, ByVal blnReplace As Boolean) As SqlResult
        Dim strBackup As String = NativePath(strSource)
        If Not File.Exists(strBackup) Then Return SqlResult.Failure(3201, "Cannot open backup device '" & strSource & "'. Operating system error 2(The system cannot find the file specified.).")
        Dim strExisting As String = DatabaseFile(strDatabase)
        ' Without REPLACE an existing name is refused even when the backup is of that same
        ' database, which SQL Server can restore over without REPLACE.
        If strExisting IsNot Nothing AndAlso Not blnReplace Then
            Return SqlResult.Failure(1801, "Database '" & strDatabase & "' already exists. Choose a different database name.")
        End If
        ' Only the data file's MOVE is used and no log file is made. With no MOVE, a new database
        ' goes into the instance folder, where SQL Server would reuse the paths recorded in the
        ' backup.
        Dim strFile As String = If(strDataFile IsNot Nothing, NativePath(strDataFile), If(strExisting, Path.Combine(m_Folder, strDatabase & ".mdf")))
        File.Copy(strBackup, strFile, True)
        Using cnRestored As SqliteConnection = OpenFile(strFile)
            Execute(cnRestored, "DROP TABLE IF EXISTS __backup_header")
        End Using
        Register(strDatabase, strFile)
        Dim oResult As New SqlResult
        oResult.Infos.Add("RESTORE DATABASE successfully processed " & (New FileInfo(strFile).Length \ 8192) & " pages.")
        Return oResult
    End Function

    Private Function CreateDatabase(ByVal strDatabase As String, ByVal strAttachFile As String) As SqlResult
        If DatabaseFile(strDatabase) IsNot Nothing Then Return SqlResult.Failure(1801, "Database '" & strDatabase & "' already exists. Choose a different database name.")
        Dim strFile As String
        If strAttachFile IsNot Nothing Then
            strFile = NativePath(strAttachFile)
            If Not File.Exists(strFile) Then Return SqlResult.Failure(5120, "Unable to open the physical file """ & strAttachFile & """. Operating system error 2: ""2(The system cannot find the file specified.)"".")
        Else
            strFile = Path.Combine(m_Folder, strDatabase & ".mdf")
            OpenFile(strFile).Dispose()
        End If
        Register(strDatabase, strFile)
        Return New SqlResult With {.RowsAffected = -1}
    End Function

    Private Function DetachDatabase(ByVal strDatabase As String) As SqlResult
        ' A database in use is detached all the same, and open sessions keep their connections;
        ' SQL Server refuses this with error 3703.
        If DatabaseFile(strDatabase) Is Nothing Then Return SqlResult.Failure(15010, "The database '" & strDatabase & "' does not exist. Supply a valid database name.")
        SyncLock MasterLock
            Using cnMaster As SqliteConnection = OpenMaster()
                Using cmdDelete As New SqliteCommand("DELETE FROM sysdatabases WHERE name = @n", cnMaster)
                    cmdDelete.Parameters.Add(New SqliteParameter("@n", strDatabase))
                    cmdDelete.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock
        Return New SqlResult
    End Function

    Private Function AlterLogin(ByVal oState As SessionState, ByVal strLogin As String, ByVal strNew As String, ByVal strOld As String) As SqlResult
        SyncLock MasterLock
            Dim dicLogins As Dictionary(Of String, String) = ReadLogins()
            ' Any session may change any login here; SQL Server asks for ALTER ANY LOGIN
            ' permission, or for OLD_PASSWORD when the login is one's own.
            If Not dicLogins.ContainsKey(strLogin) OrElse (strOld IsNot Nothing AndAlso dicLogins(strLogin) <> strOld) Then
                Return SqlResult.Failure(15151, "Cannot alter the login '" & strLogin & "', because it does not exist or you do not have permission.")
            End If
            dicLogins(strLogin) = strNew
            File.WriteAllLines(Path.Combine(m_Folder, "logins"), dicLogins.Select(Function(p) p.Key & "=" & p.Value))
        End SyncLock
        Return New SqlResult
    End Function

    Private Sub Register(ByVal strDatabase As String, ByVal strFile As String)
        SyncLock MasterLock
            Using cnMaster As SqliteConnection = OpenMaster()
                Using cmdRegister As New SqliteCommand("INSERT OR REPLACE INTO sysdatabases VALUES (@n, @d, @f)", cnMaster)
                    cmdRegister.Parameters.Add(New SqliteParameter("@n", strDatabase))
                    cmdRegister.Parameters.Add(New SqliteParameter("@d", Now.ToString("yyyy-MM-dd HH:mm:ss.fff")))
                    cmdRegister.Parameters.Add(New SqliteParameter("@f", strFile))
                    cmdRegister.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock
    End Sub

#End Region

#Region " T-SQL to SQLite "

    ''' <summary>
    ''' Splits a batch on semicolons outside quotes and brackets.
    ''' </summary>
    Private Shared Function SplitStatements(ByVal strSql As String) As List(Of String)
        ' A batch is split only at semicolons, so two statements with none between them reach
        ' SQLite as one text, though SQL Server needs no terminator. Comments are not recognised,
        ' so a quote inside a comment shifts the quoting.
        Dim lstStatements As New List(Of String)
        Dim sbCurrent As New StringBuilder
        Dim chQuote As Char = Nothing
        For Each chText As Char In strSql
            If chQuote <> Nothing Then
                If chText = chQuote Then chQuote = Nothing
            ElseIf chText = "'"c OrElse chText = """"c Then
                chQuote = chText
            ElseIf chText = "["c Then
                chQuote = "]"c
            ElseIf chText = ";"c Then
                lstStatements.Add(sbCurrent.ToString)
                sbCurrent.Clear()
                Continue For
            End If
            sbCurrent.Append(chText)
        Next
        lstStatements.Add(sbCurrent.ToString)
        Return lstStatements
    End Function

    Friend Shared Function Rewrite(ByVal strSql As String) As String
        Const Literal As String = "(?>'(?:[^']|'')*')"
        Dim strText As String = Regex.Replace(strSql, "(?<![\w'])N'", "'")
        ' (SELECT x FROM … FOR XML PATH(''), TYPE).value('.', …): the rows' x joined into one text.
        If strText.IndexOf("FOR XML", StringComparison.OrdinalIgnoreCase) >= 0 Then strText = Regex.Replace(strText, "\(\s*SELECT\s+((?:" & Literal & "|[^'])*?)\s+FROM\s+((?:" & Literal & "|[^'])*?)\s+FOR\s+XML\s+PATH\s*\(\s*''\s*\)\s*(?:,\s*TYPE\s*\)\s*\.\s*value\s*\(\s*'\.'\s*,\s*'[^']*'\s*\)|\))", "(SELECT group_concat($1, '') FROM $2)", Opts)
        ' The style number is dropped and the literal stays text, so a date written in another
        ' style (103: '31/12/2020') is not read as a date the way SQL Server reads it.
        strText = Regex.Replace(strText, "\bCONVERT\s*\(\s*datetime\s*,\s*(" & Literal & ")\s*,\s*\d+\s*\)", "$1", RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "\bmaster\s*\.\s*(dbo)?\s*\.\s*sysdatabases\b", "mcat.sysdatabases", RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "\b(master\s*\.\s*)?sys\s*\.\s*master_files\b", "sys_master_files", RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "\bsys\s*\.\s*(databases|tables|columns)\b", "sys_$1", RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "\bINFORMATION_SCHEMA\s*\.\s*COLUMNS\b", "information_schema_columns", RegexOptions.IgnoreCase)
        ' Only tables and views of the current database are found. A procedure, function or
        ' constraint gives NULL, where SQL Server returns its id, and the ids are SQLite row ids.
        strText = Regex.Replace(strText, "\bObject_ID\s*\(\s*'([^']*)'\s*\)", Function(m) "(SELECT rowid FROM main.sqlite_master WHERE type IN ('table', 'view') AND name = '" & Regex.Replace(m.Groups(1).Value, "^(\[?dbo\]?\.)|\[|\]", "").Replace("'", "''") & "' COLLATE NOCASE)", RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "(\[dbo\]|\bdbo)\s*\.\s*", "", RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "\bISNULL\s*\(", "IFNULL(", RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "\bWITH\s*\(\s*NOLOCK\s*\)", "", RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "(\[[^\]]+\]|\b\w+)\s*\+=\s*", "$1 = $1 + ")
        ' A + beside a text literal joins text (SQLite's ||); the literals are matched whole.
        strText = Regex.Replace(strText, "'(?:[^']|'')*'|\+", Function(m) If(m.Value <> "+" OrElse Not (strText.Substring(0, m.Index).TrimEnd.EndsWith("'") OrElse strText.Substring(m.Index + 1).TrimStart.StartsWith("'")), m.Value, "||"))
        If Regex.IsMatch(strText, "^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase) Then
            ' SQLite does not enforce the n of varchar(n), so longer text is stored where SQL
            ' Server would refuse it with a truncation error.
            strText = Regex.Replace(strText, "\(\s*max\s*\)", "", RegexOptions.IgnoreCase)
            ' NOCASE folds only ASCII letters, unlike SQL Server's case-insensitive collations,
            ' which fold all letters.
            strText = Regex.Replace(strText, "\b(n?varchar|n?char|n?text)\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
            ' The seed and increment are dropped, so numbers start at 1 and rise by 1. An explicit
            ' value is also taken without SET IDENTITY_INSERT ON, which SQL Server requires.
            strText = Regex.Replace(strText, "\b(big)?int\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)(\s+NOT\s+NULL)?(\s+PRIMARY\s+KEY)?", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            strText = Regex.Replace(strText, "^\s*CREATE\s+TABLE\s+#", "CREATE TEMP TABLE #", RegexOptions.IgnoreCase)
        End If
        ' A temporary table (#name) keeps its name in SQLite's temp schema.
        strText = Regex.Replace(strText, "(?<![\w\[#'])#(\w+)", "[#$1]")
        Return RewriteTop(strText)
    End Function

    ''' <summary>
    ''' SELECT TOP n … becomes SELECT … LIMIT n, the LIMIT closing the query the TOP stands in.
    ''' </summary>
    Private Shared Function RewriteTop(ByVal strSql As String) As String
        Dim strText As String = strSql
        Do
            ' Only a numeric TOP after SELECT is rewritten; TOP (@n), PERCENT, WITH TIES and TOP
            ' in UPDATE or DELETE lose SQL Server's meaning. Before a UNION, the LIMIT lands after
            ' the whole compound, where SQL Server applies TOP to the first query alone.
            Dim mTop As Match = Regex.Match(strText, "\bSELECT\s+(DISTINCT\s+)?TOP\s*\(?\s*(\d+)\s*\)?\s+", RegexOptions.IgnoreCase)
            If Not mTop.Success Then Return strText
            Dim intDepth As Integer = 0
            Dim intEnd As Integer = strText.Length
            Dim chQuote As Char = Nothing
            For i As Integer = mTop.Index + mTop.Length To strText.Length - 1
                Dim chText As Char = strText(i)
                If chQuote <> Nothing Then
                    If chText = chQuote Then chQuote = Nothing
                ElseIf chText = "'"c Then
                    chQuote = "'"c
                ElseIf chText = "("c Then
                    intDepth += 1
                ElseIf chText = ")"c Then
                    intDepth -= 1
                    If intDepth < 0 Then intEnd = i : Exit For
                End If
            Next
            strText = strText.Substring(0, mTop.Index) & "SELECT " & mTop.Groups(1).Value & strText.Substring(mTop.Index + mTop.Length, intEnd - mTop.Index - mTop.Length) & " LIMIT " & mTop.Groups(2).Value & strText.Substring(intEnd)
        Loop
    End Function

#End Region

#Region " Files and helpers "

    Private Function ReadLogins() As Dictionary(Of String, String)
        Dim dicLogins As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim strFile As String = Path.Combine(m_Folder, "logins")
        If File.Exists(strFile) Then
            For Each strLine As String In File.ReadAllLines(strFile)
                Dim intAt As Integer = strLine.IndexOf("="c)
                If intAt > 0 Then dicLogins(strLine.Substring(0, intAt).Trim) = strLine.Substring(intAt + 1)
            Next
        End If
        Return dicLogins
    End Function

    Private Function DatabaseFile(ByVal strDatabase As String) As String
        Dim objFile As Object = Scalar(OpenMaster(), "SELECT filename FROM sysdatabases WHERE name = @n", strDatabase, True)
        If objFile Is Nothing OrElse TypeOf objFile Is DBNull Then Return Nothing
        Return CStr(objFile)
    End Function

    Private Function OpenMaster() As SqliteConnection
        Return OpenFile(MasterFile)
    End Function

    Private Shared Function OpenFile(ByVal strFile As String) As SqliteConnection
        Dim cnFile As New SqliteConnection("Data Source=" & strFile & ";Version=3;")
        cnFile.Open()
        ' After 30 seconds of waiting for a lock, SQLite gives up with a busy error, while SQL
        ' Server waits indefinitely unless LOCK_TIMEOUT is set.
        Execute(cnFile, "PRAGMA busy_timeout = 30000")
        Return cnFile
    End Function

    Private Shared Sub Execute(ByVal cnFile As SqliteConnection, ByVal strSql As String)
        Using cmdSql As New SqliteCommand(strSql, cnFile)
            cmdSql.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Scalar(ByVal cnFile As SqliteConnection, ByVal strSql As String, ByVal strName As String, Optional ByVal blnDispose As Boolean = False) As Object
        Try
            Using cmdSql As New SqliteCommand(strSql, cnFile)
                cmdSql.Parameters.Add(New SqliteParameter("@n", strName))
                Return cmdSql.ExecuteScalar()
            End Using
        Finally
            If blnDispose Then cnFile.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' A name, a quoted literal or a parameter of a server statement, as its value.
    ''' </summary>
    Private Shared Function Value(ByVal strToken As String, ByVal dicParams As Dictionary(Of String, Object)) As String
        If String.IsNullOrEmpty(strToken) Then Return Nothing
        If strToken.StartsWith("@") Then Return CStr(dicParams(strToken))
        If strToken.StartsWith("'") Then Return strToken.Substring(1, strToken.Length - 2).Replace("''", "'")
        If strToken.StartsWith("[") Then Return strToken.Substring(1, strToken.Length - 2)
        Return strToken
    End Function

    ''' <summary>
    ''' Windows paths from the clients as Mono resolves them for a program started in "/":
    ''' backslashes become slashes and a drive "C:" is a folder of the root ("C:\Bak\x" is "/C:/Bak/x").
    ''' </summary>
    Private Shared Function NativePath(ByVal strPath As String) As String
        Return Regex.Replace(strPath.Replace("\"c, "/"c), "^([A-Za-z]):", "/$1:")
    End Function

    Private Shared Function ToSqlite(ByVal objValue As Object) As Object
        If TypeOf objValue Is Boolean Then Return If(CBool(objValue), 1L, 0L)
        ' Dates are kept as text to the millisecond, where SQL Server's datetime rounds to steps
        ' of 1/300 second.
        If TypeOf objValue Is Date Then Return CDate(objValue).ToString("yyyy-MM-dd HH:mm:ss.fff")
        ' A uniqueidentifier is kept as upper-case text and sorts as text, not in SQL Server's
        ' byte-group order.
        If TypeOf objValue Is Guid Then Return objValue.ToString.ToUpperInvariant
        ' A decimal is kept as a double, so beyond about 15 significant digits it loses precision
        ' that SQL Server's decimal keeps.
        If TypeOf objValue Is Decimal Then Return CDbl(objValue)
        Return objValue
    End Function

    Private Shared Function Columns(ParamArray strNames() As String) As List(Of SqlColumn)
        Return strNames.Select(Function(n) New SqlColumn With {.Name = n, .Kind = If(n = "fileid", ColumnKind.Int, ColumnKind.Text)}).ToList
    End Function

#End Region
End Class

#Region " SQL Server functions SQLite lacks "

<SqliteFunction(Name:="GETDATE", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnGetDate
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Return Now.ToString("yyyy-MM-dd HH:mm:ss.fff")
    End Function
End Class

<SqliteFunction(Name:="NEWID", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnNewId
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Return Guid.NewGuid.ToString.ToUpperInvariant
    End Function
End Class

''' <summary>
''' LEN ignores trailing blanks, as SQL Server's does.
''' </summary>
<SqliteFunction(Name:="LEN", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnLen
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If args(0) Is Nothing OrElse TypeOf args(0) Is DBNull Then Return DBNull.Value
        Return CLng(Convert.ToString(args(0)).TrimEnd(" "c).Length)
    End Function
End Class

''' <summary>
''' CHARINDEX(find, text[, start]): the 1-based position, 0 when absent, case-insensitive.
''' </summary>
<SqliteFunction(Name:="CHARINDEX", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnCharIndex
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If args.Any(Function(a) a Is Nothing OrElse TypeOf a Is DBNull) Then Return DBNull.Value
        Dim intStart As Integer = If(args.Length > 2, Math.Max(CInt(args(2)) - 1, 0), 0)
        Dim strText As String = Convert.ToString(args(1))
        If intStart > strText.Length Then Return 0L
        Return CLng(strText.IndexOf(Convert.ToString(args(0)), intStart, StringComparison.OrdinalIgnoreCase) + 1)
    End Function
End Class

''' <summary>
''' OBJECT_ID(master file, "[db].[dbo].[name]" or "[db].[name]"): the table's or view's row id in
''' that database's file, NULL when the database or the object is missing.
''' </summary>
<SqliteFunction(Name:="OBJECT_ID", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnObjectId
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If args(1) Is Nothing OrElse TypeOf args(1) Is DBNull Then Return DBNull.Value
        Dim strParts() As String = Convert.ToString(args(1)).Split("."c).Select(Function(p) p.Trim("["c, "]"c)).ToArray
        If strParts.Length < 2 Then Return DBNull.Value
        Using cnMaster As New SqliteConnection("Data Source=" & Convert.ToString(args(0)) & ";Version=3;")
            cnMaster.Open()
            Dim cmdFile As New SqliteCommand("SELECT filename FROM sysdatabases WHERE name = @n", cnMaster)
            cmdFile.Parameters.Add(New SqliteParameter("@n", strParts(0)))
            Dim objFile As Object = cmdFile.ExecuteScalar()
            If objFile Is Nothing OrElse TypeOf objFile Is DBNull Then Return DBNull.Value
            Using cnOther As New SqliteConnection("Data Source=" & CStr(objFile) & ";Version=3;")
                cnOther.Open()
                Dim cmdObject As New SqliteCommand("SELECT rowid FROM sqlite_master WHERE type IN ('table', 'view') AND name = @n COLLATE NOCASE", cnOther)
                cmdObject.Parameters.Add(New SqliteParameter("@n", strParts(strParts.Length - 1)))
                Return If(cmdObject.ExecuteScalar(), DBNull.Value)
            End Using
        End Using
    End Function
End Class

''' <summary>
''' Every login of the stand-in may use every database.
''' </summary>
<SqliteFunction(Name:="HAS_DBACCESS", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnHasDbAccess
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        ' Any name gives 1 here, even a database that does not exist, for which SQL Server returns
        ' NULL.
        Return 1L
    End Function
End Class

''' <summary>
''' STUFF(text, start, length, insert): the text with length characters from start replaced.
''' </summary>
<SqliteFunction(Name:="STUFF", Arguments:=4, FuncType:=FunctionType.Scalar)>
Public Class FnStuff
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If args.Take(3).Any(Function(a) a Is Nothing OrElse TypeOf a Is DBNull) Then Return DBNull.Value
        Dim strText As String = Convert.ToString(args(0))
        Dim intStart As Integer = CInt(args(1)) - 1
        ' A start just past the end (length + 1) appends the insert here, where SQL Server returns
        ' NULL.
        If intStart < 0 OrElse intStart > strText.Length Then Return DBNull.Value
        Return strText.Remove(intStart, Math.Min(CInt(args(2)), strText.Length - intStart)).Insert(intStart, Convert.ToString(args(3)))
    End Function
End Class

#End Region
