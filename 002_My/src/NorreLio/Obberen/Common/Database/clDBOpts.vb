Imports System.IO
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Security.AccessControl
Imports System.Environment
Namespace NorreLio.Obberen.Common.Database
''' <summary>
''' Provisions and maintains company databases over the one SqlConnection it is given. It creates
''' them from embedded scripts, loads ledger templates and samples, and copies, backs up, restores,
''' attaches and detaches them. It also steps their schema forward one version at a time from the
''' number stored in tblVersion. Every command runs on cn, so a method acts on whichever database cn
''' is using when it is called, unless the method switches to master itself. When IsSqlAzure is
''' True, RunScript may close cn and reopen it against another database, and the caller holding the
''' same connection object sees that change.
''' </summary>
Public Class clDBOpts

    'Connection open to database
    Dim cn As SqlConnection
    'Obberen Library allows for data access by Business and Enterprise apps (apps that created a databases)
    'Individual apps should not create databases as 95% of these users have older MSDE/SQLEXPRESS databases
    Dim CurrentObberenApplication As ObberenApplication

    'The dbo version tracks changes to the database structure
    ' All dbs when started will have 0
    'If they do not get updated regularly, upgrading several versions will cause a problem because the
    'upgrade process is based on a Case statement with a number of if statements.
    'If you rebuild the structure of the table (adding a column, removing a column, amending a name or altering a datatype) in the tables you need to update
    'the DatabaseVersion Number variable with the the current version (DatabaseVersion number plus 1)
    'If you do not, the upgrade process will not correctly recognise the length/datatype/existance of the column of the reorganised table in a later version

    ' Add INSERT INTO [dbo].[tblVersion] VALUES (DatabaseVersion, DatabaseVersion, ProductYearVersion,ProductSoftVersion,3,NewID(),DatabaseVersionRST,0) at the
    ' end of the loop case to assist with debugging

    ' You also need to update Database.rc with the latest script loaded before the end of the upgrade process
    Public Const DatabaseVersion As Integer = 83
    ''' <summary>
    ''' Enterprise schema version stamped into new Enterprise databases by NewDB and by
    ''' UpgradeDBEnterpriseCross2Relationships. It equals the last Enterprise case in UpgradeDB, so
    ''' a database at 1297 is incremented to 1298, finds no case and the upgrade loop stops. If a
    ''' new case is added without raising this value, freshly created databases are stamped one
    ''' version behind, and the next UpgradeDB call runs the new step on them.
    ''' </summary>
    Public Const DatabaseVersionEnterprise As Integer = 1297
    ''' <summary>
    ''' Remote-sales-terminal schema version, written as the seventh value of a new Enterprise
    ''' tblVersion row; the 100000-range cases in UpgradeDB end at this same number.
    ''' </summary>
    Public Const DatabaseVersionRST As Integer = 100081
    ''' <summary>
    ''' Passed to UpgradeDB when a Business database is crossed to Enterprise; the Business-range
    ''' cases in UpgradeDB also end at 83, the same value as DatabaseVersion.
    ''' </summary>
    Public Const CrossToEnterpriseDBNumber As Integer = 83
    Public Const CrossToEnterpriseDBNumberEnterprise As Integer = 1297

    ''' <summary>
    ''' Written into the year column of tblVersion by NewDB and
    ''' UpgradeDBEnterpriseCross2Relationships; nothing in this class reads it back.
    ''' </summary>
    Public Const ProductYearVersion As Integer = 2023

    Public ProductSoftVersion As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

    'All databases will take the same prefix
    Public Const DatabasePrefixRST As String = "palrs"

    ''' <summary>
    ''' Company databases are named with this prefix followed by the company name, so "Acme" becomes
    ''' "paldbAcme" in NewDB and CopyDB. IsObberenCompanyDatabase, ReturnCoNameWithoutPrefix and
    ''' RestoreHeaderListOnly all depend on its spelling and five-character length. CopyDB repeats
    ''' the literal paldb in its file names, so any change here has to be matched there.
    ''' </summary>
    Public Const DatabasePrefix As String = "paldb"

    Public Const DefaultUserName As String = "sa" 'More:  http://technet.microsoft.com/en-us/library/ms189828.aspx
    Public Const DefaultPassword As String = "YOUR_SA_PASSWORD"

    'Keeps code easier to read
    Public Const IndividualDBNumber As Integer = 0

    ''' <summary>
    ''' Edition codes kept in tblVersion. NewDB writes 1 or 3 as the fifth value of the version row,
    ''' and the version-31 upgrade and the Enterprise cross set intDBVersion to them. They are not
    ''' the ObberenApplication values, where Individual is 1 rather than 0.
    ''' </summary>
    Public Const BusinessDBNumber As Integer = 1
    Public Const ExpressDBNumber As Integer = 2 'Syncing Variable for Distinctions between Minimum Requirements for MSDE/SQL2008 Express
    Public Const EnterpriseDBNumber As Integer = 3

    ''' <summary>
    ''' Decides which scripts and guards apply. Values are explicit except Premium, which follows
    ''' Server and so equals 5; no member has the value 2. InsertGLTemplate,
    ''' InsertExtendedGLTemplate, NewDB, RestoreSampleDB and UpgradeDB reject Server with
    ''' ArgumentException before any SQL runs.
    ''' </summary>
    Enum ObberenApplication
        Business = 0
        Individual = 1
        Enterprise = 3
        Server = 4
        Premium
    End Enum

    ''' <summary>
    ''' Base connection string for the Azure path of RunScript, and it must be set before scripts
    ''' run with IsSqlAzure True. A switch to another database rebuilds the string by replacing the
    ''' text "Master" with the lower-cased target name, so the string has to name master with
    ''' exactly that capitalisation. A switch back to master reuses the string unchanged.
    ''' </summary>
    Public DBConnectSTR As String = ""
    ''' <summary>
    ''' Only RunScript reads this flag. When True, batches holding a USE statement switch the
    ''' connection instead of running, and batches that mention certain database-level options are
    ''' skipped.
    ''' </summary>
    Public IsSqlAzure As Boolean = False 'True when connected string and database version is set for SQL Aver - no USE statements allowed

    ''' <summary>
    ''' Name of the database the Azure path of RunScript last switched cn to, stored lower-cased; it
    ''' starts at master and only RunScript changes it.
    ''' </summary>
    Dim Database As String = "master"

    ''' <summary>
    ''' The field keeps the same SqlConnection object the caller passed, so it must be open whenever
    ''' a method runs. Any database change made through it is visible to the caller afterwards,
    ''' whether it comes from ChangeDatabase in the restore methods or from a reconnect in
    ''' RunScript.
    ''' </summary>
    Public Sub New(ByRef OpenConnection As SqlConnection, PalladApp As ObberenApplication)

        cn = OpenConnection
        CurrentObberenApplication = PalladApp

    End Sub

    ''' <summary>
    ''' Loads a ledger account template into a company with no accounts. It refuses if tblAccounts
    ''' holds any row, picks the generic Business or Enterprise template by edition, and sends it as
    ''' one command to the database cn is using. The Enterprise template first has its placeholder
    ''' currency replaced by the caller's home currency code.
    ''' </summary>
    Public Sub InsertGLTemplate(Optional HomeCurrencyEnterpriseOnly As String = "")

        If CurrentObberenApplication = ObberenApplication.Server Then Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")

        Dim gluts As New SqlCommand("SELECT COUNT(intGLNumber) FROM tblAccounts", cn)
        ' COUNT without grouping always returns exactly one row, so this tests whether the table
        ' already holds accounts; a single existing account is enough to refuse the template.
        If CType(gluts.ExecuteScalar, Integer) <> 0 Then Throw New ArgumentException("Cannot insert accounts template while accounts exist in company.")

        Dim scriptgl As New SqlCommand

        scriptgl.Connection = cn

        Select Case CurrentObberenApplication

            Case ObberenApplication.Business

                scriptgl.CommandText = My.Resources.LedgerTemplates.GLBusinessGeneric

            Case ObberenApplication.Enterprise

                ' Len of Nothing is 0, so an omitted or Nothing currency code is rejected here as
                ' well as an empty one.
                If Len(HomeCurrencyEnterpriseOnly) = 0 Then Throw New ArgumentException("Cannot insert accounts without home currency code.")

                Dim GLents As String = My.Resources.LedgerTemplates.GLEntGeneric
                ' Every occurrence of the text N'ZAR becomes N' followed by the caller's code with
                ' its single quotes doubled. So "USD" yields N'USD, and a code such as O'K yields
                ' N'O''K, which keeps the literal closed. The match is plain, case-sensitive text,
                ' so a longer literal that starts with those characters is rewritten too.
                GLents = Replace(GLents, "N'ZAR", "N'" & Replace(HomeCurrencyEnterpriseOnly, "'", "''"))

                scriptgl.CommandText = GLents

        End Select

        ' The template is sent as one command rather than through RunScript, so it is not split at
        ' GO lines, and its table names resolve in whatever database cn is using.
        scriptgl.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Same guards and flow as InsertGLTemplate, but with the extended Business or Enterprise
    ''' templates; the Enterprise text gets the same N'ZAR replacement.
    ''' </summary>
    Public Sub InsertExtendedGLTemplate(Optional HomeCurrencyEnterpriseOnly As String = "")

        If CurrentObberenApplication = ObberenApplication.Server Then Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")

        Dim gluts As New SqlCommand("SELECT COUNT(intGLNumber) FROM tblAccounts", cn)
        If CType(gluts.ExecuteScalar, Integer) <> 0 Then Throw New ArgumentException("Cannot insert accounts template while accounts exist in company.")

        Dim scriptgl As New SqlCommand

        scriptgl.Connection = cn

        Select Case CurrentObberenApplication

            Case ObberenApplication.Business

                scriptgl.CommandText = My.Resources.LedgerTemplates.GLBusinessExtended

            Case ObberenApplication.Enterprise

                If Len(HomeCurrencyEnterpriseOnly) = 0 Then Throw New ArgumentException("Cannot insert accounts without home currency code.")

                Dim GLents As String = My.Resources.LedgerTemplates.GLEntExtended
                GLents = Replace(GLents, "N'ZAR", "N'" & Replace(HomeCurrencyEnterpriseOnly, "'", "''"))

                scriptgl.CommandText = GLents

        End Select

        scriptgl.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Creates a company database. The edition's creation script has its name marker filled in and
    ''' runs batch by batch. Then the edition's seed data goes in, and a tblVersion row records the
    ''' current versions, so a later UpgradeDB call finds no step to apply.
    ''' </summary>
    Public Sub NewDB(ByVal CompanyName As String)

        If CurrentObberenApplication = ObberenApplication.Server Then Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")

        Dim obberennew As String

        If CurrentObberenApplication = ObberenApplication.Enterprise Then
            ' Running this on versions below 2014 will provoke an error (applies to payments text template only)
            obberennew = My.Resources.NewCompany.ObberenNewEnt.ToString
        Else
            ' Individual, Business and Premium all use this non-Enterprise creation script.
            obberennew = My.Resources.NewCompany.ObberenNew.ToString
        End If

        ' Every <<CompName>> marker is replaced with the prefixed name, so "Acme" makes the script
        ' create and refer to paldbAcme.
        obberennew = Replace(obberennew, "<<CompName>>", DatabasePrefix & CompanyName)

        ' RunScript splits at GO lines and runs each batch on cn. A USE inside the script changes
        ' the database cn is using, and the inserts below carry no database name, so they land
        ' wherever the script leaves cn.
        RunScript(obberennew)

        Dim vertable As New SqlCommand("", cn)

        Select Case CurrentObberenApplication
            Case ObberenApplication.Business
                ' Six values: the schema version twice, the product year, the quoted major.minor,
                ' edition code 1 and a new GUID, for example (83,83,<year>,'4.7',1,NewID()). With
                ' no column list, the count must match the columns the Business creation script
                ' gives tblVersion, two fewer than the Enterprise row below.
                vertable.CommandText = "INSERT INTO [dbo].[tblVersion] VALUES (" & DatabaseVersion & "," & DatabaseVersion & "," & ProductYearVersion & ",'" & ProductSoftVersion & "'," & BusinessDBNumber & ",NewID())"
                ' Business databases get the deposit slip denominations here, run batch by batch
                ' after the creation script.
                RunScript(My.Resources.LedgerTemplates.DepositSlipDenom)
            Case ObberenApplication.Enterprise
                ' Eight values: the Enterprise schema version twice, the year, major.minor,
                ' edition code 3, a new GUID, the remote-sales-terminal version and 0.
                vertable.CommandText = "INSERT INTO [dbo].[tblVersion] VALUES (" & DatabaseVersionEnterprise & "," & DatabaseVersionEnterprise & "," & ProductYearVersion & ",'" & ProductSoftVersion & "'," & EnterpriseDBNumber & ",NewID()," & DatabaseVersionRST & ", 0)"

                ' The currency list is sent as one command, not split at GO, and it runs before
                ' the deposit slip script.
                Dim currency As New SqlCommand With {.Connection = cn, .CommandText = My.Resources.LedgerTemplates.CurrencyDictionary}
                currency.ExecuteNonQuery()

                RunScript(My.Resources.LedgerTemplates.DepositSlipDenom)

        End Select

        ' Runs last, so the version row is written only after every script before it succeeded; an
        ' exception earlier leaves a created database with no version row.
        vertable.ExecuteNonQuery()

        ' We now have an empty database that needs current transaction types, some stored procedures etc do not seem to like running within 
        ' a transaction in SQL2005 and SQL2008

    End Sub

    ''' <summary>
    ''' Duplicates the database cn is using under the name paldb plus NewCompanyName. It takes a
    ''' full backup to a .palbk file in the user's application data folder, then reads the backup's
    ''' logical file names. A restore then places the data and log files in the server's data
    ''' directory, and the file is deleted. The path is built on the client, but BACKUP and RESTORE
    ''' resolve it on the server, so the server has to reach that same folder. There is no edition
    ''' check here.
    ''' </summary>
    Public Sub CopyDB(ByVal NewCompanyName As String)

        ' Taken first, from sp_helpfile on the database cn is using, so the copy's files go beside
        ' that database's first file, or into master's folder when that lookup fails.
        Dim DatabaseFileLocation As String = GetSQLDataDirectory()

        ' For "Acme" this gives <application data>\Obberen\Acme.palbk; the Obberen folder must
        ' already exist, since nothing in this method creates it.
        Dim strBackupLocation As String = Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\", NewCompanyName & ".palbk")

        ' The rule grants Everyone Modify with inheritance to subfolders and files, so a backup
        ' written by the server's own account can be created, overwritten by INIT and deleted
        ' afterwards. It is applied as a fresh DirectorySecurity holding just this rule. Only
        ' PlatformNotSupportedException is absorbed; any other exception stops the copy before the
        ' backup.
        Dim dinfo As New DirectoryInfo(Path.Combine(Environment.GetFolderPath(SpecialFolder.ApplicationData), "Obberen"))
        Dim dSecurity As New DirectorySecurity()
        dSecurity.AddAccessRule(New FileSystemAccessRule("Everyone", FileSystemRights.Modify, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow))
        Try
            dinfo.SetAccessControl(dSecurity)
        Catch ex As PlatformNotSupportedException
            ' Mono on Linux has no folder ACLs: the folder's file permissions stand.
        End Try

        Dim mscmdbk As New SqlCommand
        mscmdbk.Connection = cn

        ' The database name goes in as a parameter, which BACKUP accepts as a variable. INIT
        ' overwrites backup sets already in the file and SKIP bypasses the expiry and name checks,
        ' so a file left by an earlier copy to the same name is simply reused.
        Dim mscmdbkt1 As String = "BACKUP DATABASE @SQDatabase"
        Dim mscmdbkdevice As String = " TO DISK = @SQFileName WITH DESCRIPTION = 'Obberen', INIT, SKIP"

        mscmdbk.CommandText = mscmdbkt1 & mscmdbkdevice
        mscmdbk.Parameters.AddWithValue("@SQDatabase", cn.Database)
        mscmdbk.Parameters.AddWithValue("@SQFileName", strBackupLocation)
        ' Fifteen minutes instead of the thirty-second default, since a full backup of a large
        ' company can run long.
        mscmdbk.CommandTimeout = 900
        mscmdbk.ExecuteNonQuery()

        Dim strCompName As String = DatabasePrefix & NewCompanyName

        ' RESTORE FILELISTONLY returns one row per file in the backup: column 0 is the logical
        ' name, and column 2 is the type, D for data and L for log. Only the last D row and the
        ' last L row are kept, so the restore moves exactly one data file and one log file.
        Dim myscmd4 As New SqlCommand("RESTORE FILELISTONLY FROM DISK = @SQFileName", cn)
        myscmd4.Parameters.AddWithValue("@SQFileName", strBackupLocation)

        Dim strMDFName As String = ""
        Dim strLDFName As String = ""

        Using sdr As SqlDataReader = myscmd4.ExecuteReader

            While sdr.Read
                If StrComp(Trim(sdr(2)), "D") = 0 Then
                    strMDFName = Trim(sdr(0)) ' The Logical Name MDF Stored in SQL
                ElseIf StrComp(Trim(sdr(2)), "L") = 0 Then
                    strLDFName = Trim(sdr(0)) ' The Logical Name of LDF Stored in SQL
                End If
            End While
            ' The reader has to be closed before scmd runs, because without multiple active result
            ' sets the connection allows only one open reader.
            sdr.Close()

        End Using

        Dim scmd As New SqlCommand
        scmd.Connection = cn

        ' Proceeds to load the copied database
        Dim stext22 As String = "RESTORE DATABASE @SQDatabase FROM DISK = @SQFileName WITH RECOVERY, MOVE @SQMDFName TO @SQMDFFile, MOVE @SQLDFName TO @SQLDFFile"

        ' Gets the Text together to Restore The New Coy
        scmd.CommandText = stext22
        scmd.Parameters.AddWithValue("@SQDatabase", strCompName)
        scmd.Parameters.AddWithValue("@SQFileName", strBackupLocation)
        scmd.Parameters.AddWithValue("@SQMDFName", strMDFName)
        ' Physical names are the data directory plus paldb and the new name, for example <data
        ' dir>\paldbAcme.mdf and <data dir>\paldbAcme.ldf, matching the database name built above.
        scmd.Parameters.AddWithValue("@SQMDFFile", DatabaseFileLocation & "\paldb" & NewCompanyName & ".mdf")
        scmd.Parameters.AddWithValue("@SQLDFName", strLDFName)
        scmd.Parameters.AddWithValue("@SQLDFFile", DatabaseFileLocation & "\paldb" & NewCompanyName & ".ldf")
        scmd.CommandTimeout = 900
        ' WITH RECOVERY brings the copy online. There is no REPLACE, so if paldbAcme already
        ' exists the restore fails, and the exception skips the delete below and leaves the backup
        ' file in place.
        scmd.ExecuteNonQuery()

        Try
            ' The file only carries data from BACKUP to RESTORE, so once RESTORE has returned it
            ' is removed; a failed delete still leaves the new database fully in place.
            If File.Exists(strBackupLocation) Then File.Delete(strBackupLocation)
            ' Err Catch In case file in use (quit before file written) absorbs errors however most lost time is due to executenonquery time
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Loads the demonstration company for the current edition by running its sample script.
    ''' Enterprise and Premium then run the views, stored procedure and function scripts, in that
    ''' order, in whatever database the sample script leaves cn using.
    ''' </summary>
    Public Sub RestoreSampleDB()

        If CurrentObberenApplication = ObberenApplication.Server Then Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")

        Select Case CurrentObberenApplication

            Case ObberenApplication.Individual
                RunScript(My.Resources.Sample2017.SampleIndividual2017)
            Case ObberenApplication.Business
                RunScript(My.Resources.Sample2017.SampleBusiness2017)
            Case ObberenApplication.Enterprise
                RunScript(My.Resources.Sample2017.SampleEnterprise2017)
                RunScriptViews()
                RunScriptSPs()
                RunScriptFunctions()
            Case ObberenApplication.Premium
                ' Premium reuses the Enterprise sample with every occurrence of
                ' paldbSampleEnterprise changed to paldbSamplePremium, so the same schema and data
                ' land under the Premium name.
                RunScript(Replace(My.Resources.Sample2017.SampleEnterprise2017, "paldbSampleEnterprise", "paldbSamplePremium"))
                RunScriptViews()
                RunScriptSPs()
                RunScriptFunctions()
        End Select

    End Sub

    ''' <summary>
    ''' Finds a folder for new data files in two tries. First it runs sp_helpfile on the database cn
    ''' is using: the third column of its first row holds a file path, and "D:\SQL\paldbAcme.mdf"
    ''' gives "D:\SQL". If that fails or is blank, it cuts the path of master's first file before
    ''' master.mdf. Only a failure of that second try reaches the caller, as an exception.
    ''' </summary>
    Public Function GetSQLDataDirectory() As String

        Dim DatabaseFileLocation As String = ""

        Try

            ' First Try Getting the Default Directory GetSQLDataDirectory to store Obberen Data
            Dim CmdGetDbRoot As New SqlCommand("sp_helpfile", cn)

            CmdGetDbRoot.CommandType = CommandType.StoredProcedure

            Using DataRedDBRoot As SqlDataReader = CmdGetDbRoot.ExecuteReader
                ' Only the first row is read. If there is none, reading column 2 throws, and the
                ' catch below hands over to the second query.
                DataRedDBRoot.Read()

                DatabaseFileLocation = DataRedDBRoot(2)

                DataRedDBRoot.Close()

            End Using

            DatabaseFileLocation = Trim(DatabaseFileLocation)

            If Len(DatabaseFileLocation) > 0 Then

                ' FileInfo is used only for DirectoryName, which strips the file name from the
                ' path; the file itself is not opened.
                Dim DirSQLD As FileInfo = New FileInfo(DatabaseFileLocation)
                DatabaseFileLocation = DirSQLD.DirectoryName
                Return DatabaseFileLocation

            End If

        Catch ex As Exception

            ' Any failure in the first try, whether from the procedure, the reader or the path, is
            ' dropped here so the master query gets its turn.
            DatabaseFileLocation = ""

        End Try

        Try

            ' Oh Dear it seems we cant get the data directory, we can however get the system databases correct directory
            Dim MasterDirectory As New SqlCommand("SELECT SUBSTRING(physical_name, 1, CHARINDEX(N'master.mdf', LOWER(physical_name)) - 1) FROM master.sys.master_files WHERE database_id = 1 AND file_id = 1", cn)

            ' For physical_name "C:\SQL\DATA\master.mdf", CHARINDEX finds master.mdf at 13,
            ' SUBSTRING keeps 12 characters, "C:\SQL\DATA\", and FileInfo then gives
            ' "C:\SQL\DATA". LOWER lets any casing of the file name match. If master.mdf is
            ' absent, CHARINDEX returns 0 and the length of -1 makes SUBSTRING raise an error,
            ' which is rethrown below.
            DatabaseFileLocation = CType(MasterDirectory.ExecuteScalar, String)

            DatabaseFileLocation = Trim(DatabaseFileLocation)

            If Len(DatabaseFileLocation) > 0 Then

                Dim DirSQLD As FileInfo = New FileInfo(DatabaseFileLocation)
                DatabaseFileLocation = DirSQLD.DirectoryName
                Return DatabaseFileLocation

            Else

                ' Reached when the query returns no row or a blank path; the catch below passes
                ' this exception on.
                Throw New Exception("Default SQL data directory cannot be located.")

            End If

        Catch ex As Exception

            Throw ex

        End Try

        Return DatabaseFileLocation

    End Function

    ''' <summary>
    ''' Reads the header of a backup file without restoring it and returns the values as strings.
    ''' The array has 11 slots: 0 to 9 are filled and 10 stays Nothing. Values are taken by column
    ''' position, so each slot follows the column order of RESTORE HEADERONLY.
    ''' </summary>
    Public Function RestoreHeaderListOnly(ByVal FileToRestore As String) As String()

        Dim myscmd43 As New SqlCommand("RESTORE HEADERONLY FROM DISK = @SQFileName", cn)
        myscmd43.Parameters.AddWithValue("@SQFileName", FileToRestore)
        Dim BackupNoteDesc(10) As String

        Using sdr As SqlDataReader = myscmd43.ExecuteReader

            ' Only the first row, the first backup set in the file, is used; BackupCurrent and
            ' CopyDB write with INIT, so their files hold one set. An empty result makes the reads
            ' below throw.
            sdr.Read()

            ' Only column 1 is checked for NULL and turned into an empty string; the other columns
            ' are converted without that check, so a NULL in any of them makes the conversion
            ' throw.
            BackupNoteDesc(0) = If(sdr.IsDBNull(1), "", CStr(sdr(1))) ' Company Name      'Brand
            BackupNoteDesc(1) = sdr(7) ' Version Number   'Version
            BackupNoteDesc(2) = sdr(8) ' Backup Type      'Release
            ' Strips the company prefix to leave the bare name, so "paldbAcme" becomes "Acme".
            ' Replace removes every case-sensitive occurrence, not only a leading one, and leaves
            ' names without the prefix unchanged.
            BackupNoteDesc(3) = Replace(sdr(9), DatabasePrefix, "")     ' Database Name     'Build
            BackupNoteDesc(4) = sdr(9)   ' Database Name     '
            ' The VB named format for date and time follows the current culture, so the same
            ' backup shows different text on differently configured machines.
            BackupNoteDesc(5) = Format(CDate(sdr(11)), "GENERAL DATE") ' Backup Start Date   'Vintage
            BackupNoteDesc(6) = Format(CDate(sdr(17)), "GENERAL DATE") ' Backup Finish Date  'Last Opened
            BackupNoteDesc(7) = Format(CDate(sdr(18)), "GENERAL DATE") ' Backup File Date    'File Size
            Dim serverver As String = sdr(23)
            serverver = Trim(serverver)
            ' The trimmed code is compared, ignoring case, against 80, 90, 100, 105, 110, 120 and
            ' 130, each mapped to a server release name. Any other value, newer ones included, is
            ' passed through as the original untrimmed column text.
            If StrComp(serverver, "80", vbTextCompare) = 0 Then
                BackupNoteDesc(8) = "SQL Server 2000"
            ElseIf StrComp(serverver, "90", vbTextCompare) = 0 Then
                BackupNoteDesc(8) = "SQL Server 2005"
            ElseIf StrComp(serverver, "100", vbTextCompare) = 0 Then
                BackupNoteDesc(8) = "SQL Server 2008"
            ElseIf StrComp(serverver, "105", vbTextCompare) = 0 Then
                BackupNoteDesc(8) = "SQL Server 2008 R2"
            ElseIf StrComp(serverver, "110", vbTextCompare) = 0 Then
                BackupNoteDesc(8) = "SQL Server 2012"
            ElseIf StrComp(serverver, "120", vbTextCompare) = 0 Then
                BackupNoteDesc(8) = "SQL Server 2014"
            ElseIf StrComp(serverver, "130", vbTextCompare) = 0 Then
                BackupNoteDesc(8) = "SQL Server 2016"
            Else
                BackupNoteDesc(8) = sdr(23) ' Server Version  Obberen/ SQL Version     'Company Hash
            End If

            BackupNoteDesc(9) = sdr(28)    ' Application Name

            sdr.Close()
        End Using

        Return BackupNoteDesc

    End Function

    ''' <summary>
    ''' IMPORTANT: Regardless of the status of the variable CurrentObberenCoyApp, this function will get called, however, it should be allowed only by the main front end implementing the library.
    '''             Allowing Individual or Server apps to call this function will cause recursive errors due not having tables and/or structure necessary for obberen development.
    ''' </summary>
    ''' <remarks></remarks>

    Public Function RestoreDB(ByVal DatabaseName As String, ByVal FileToRestore As String) As String

        ' Returns the name of the PRIMARY database mdf file, this is included for backwards compatibility with previous versions of obberen.

        Dim mdffiles As String = ""
        Dim ldffiles As String = ""

        ' Taken while cn is still in its current database, so the restored files go into the
        ' folder of that database's first file, or into master's folder as fallback.
        Dim DatabaseFileLocation As String = GetSQLDataDirectory()

        ' RESTORE needs the target free of other sessions, and with REPLACE the target may be the
        ' very database cn was using, so cn moves to master first; it is still on master when the
        ' method returns.
        cn.ChangeDatabase("Master")

        ' Get Copy Object for backup file
        Dim myscmd As New SqlCommand("RESTORE FILELISTONLY FROM DISK = @SQFileName", cn)
        myscmd.Parameters.AddWithValue("@SQFileName", FileToRestore)

        Using sdr As SqlDataReader = myscmd.ExecuteReader

            While sdr.Read
                If StrComp(Trim(sdr(2)), "D") = 0 Then
                    mdffiles = Trim(sdr(0)) ' The Logical Name MDF Stored in SQL
                ElseIf StrComp(Trim(sdr(2)), "L") = 0 Then
                    ldffiles = Trim(sdr(0)) ' The Logical Name of LDF Stored in SQL
                End If
            End While
            sdr.Close()

        End Using

        Dim scmd As New SqlCommand
        scmd.Connection = cn
        ' REPLACE overwrites an existing database of the same name. DatabaseName is used exactly
        ' as given, with no prefix added, and it also forms the physical file names, so
        ' "paldbAcme" gives <data dir>\paldbAcme.mdf.
        Dim stext22 As String = "RESTORE DATABASE @SQDatabase FROM DISK = @SQFileName WITH MOVE @SQMDFName TO @SQMDFFile, MOVE @SQLDFName TO @SQLDFFile, RECOVERY, REPLACE"

        ' Gets the Text together to Restore The New Coy
        scmd.CommandText = stext22
        scmd.Parameters.AddWithValue("@SQDatabase", DatabaseName)
        scmd.Parameters.AddWithValue("@SQFileName", FileToRestore)
        scmd.Parameters.AddWithValue("@SQMDFName", mdffiles)
        scmd.Parameters.AddWithValue("@SQMDFFile", DatabaseFileLocation & "\" & DatabaseName & ".mdf")
        scmd.Parameters.AddWithValue("@SQLDFName", ldffiles)
        scmd.Parameters.AddWithValue("@SQLDFFile", DatabaseFileLocation & "\" & DatabaseName & ".ldf")
        scmd.CommandTimeout = 900
        scmd.ExecuteNonQuery()

        ' Returns the logical data-file name found in the backup's file list.
        Return mdffiles

    End Function

    ''' <summary>
    ''' IMPORTANT: Regardless of the status of the variable CurrentObberenCoyApp, this function will get called, however, it should be allowed only by the main front end implementing the library.
    '''             Allowing Individual or Server apps to call this function will cause recursive errors due not having tables and/or structure necessary for obberen development.
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub RestoreDBAsNew(ByVal FileToRestore As String, ByVal NewCoName As String)

        ' Same flow as RestoreDB but without REPLACE, so RESTORE fails if a database named
        ' NewCoName already exists. NewCoName is used verbatim for the database and its file
        ' names, so a caller who wants a company database must include the prefix itself.
        Dim DatabaseFileLocation As String = GetSQLDataDirectory()

        ' As in RestoreDB, cn moves to master and is left there.
        cn.ChangeDatabase("Master")

        ' Get Copy Object for backup file
        Dim myscmd As New SqlCommand("RESTORE FILELISTONLY FROM DISK = @SQFileName", cn)
        myscmd.Parameters.AddWithValue("@SQFileName", FileToRestore)

        Dim strMDFName As String = ""
        Dim strLDFName As String = ""
        Using sdr As SqlDataReader = myscmd.ExecuteReader

            While sdr.Read
                If StrComp(Trim(sdr(2)), "D") = 0 Then
                    strMDFName = Trim(sdr(0)) ' The Logical Name MDF Stored in SQL
                ElseIf StrComp(Trim(sdr(2)), "L") = 0 Then
                    strLDFName = Trim(sdr(0)) ' The Logical Name of LDF Stored in SQL
                End If
            End While
            sdr.Close()

        End Using

        Dim scmd As New SqlCommand
        scmd.Connection = cn
        Dim stext22 As String = "RESTORE DATABASE @SQDatabase FROM DISK = @SQFileName WITH MOVE @SQMDFName TO @SQMDFFile, MOVE @SQLDFName TO @SQLDFFile, RECOVERY"

        ' Gets the Text together to Restore The New Coy
        scmd.CommandText = stext22
        scmd.Parameters.AddWithValue("@SQDatabase", NewCoName)
        scmd.Parameters.AddWithValue("@SQFileName", FileToRestore)
        scmd.Parameters.AddWithValue("@SQMDFName", strMDFName)
        scmd.Parameters.AddWithValue("@SQMDFFile", DatabaseFileLocation & "\" & NewCoName & ".mdf")
        scmd.Parameters.AddWithValue("@SQLDFName", strLDFName)
        scmd.Parameters.AddWithValue("@SQLDFFile", DatabaseFileLocation & "\" & NewCoName & ".ldf")
        scmd.CommandTimeout = 900
        scmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' IMPORTANT: Regardless of the status of the variable CurrentObberenCoyApp, this function will get called, however, it should be allowed only by the main front end implementing the library.
    '''             Allowing Individual or Server apps to call this function will cause recursive errors due not having tables and/or structure necessary for obberen development.
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub BackupCurrent(ByVal FileLocation As String)

        ' Full backup of whatever database cn is using into FileLocation, a path the server
        ' resolves, allowing fifteen minutes. INIT replaces any sets already in the file, so the
        ' file ends up holding only this backup, which is the set RestoreHeaderListOnly reads.
        Dim myscmdbk1 As New SqlCommand("BACKUP DATABASE @SQDataBase TO DISK = @SQFileName WITH DESCRIPTION = 'Obberen Accounting Company Backup', INIT, SKIP", cn)

        myscmdbk1.Parameters.AddWithValue("@SQDatabase", cn.Database)

        myscmdbk1.Parameters.AddWithValue("@SQFileName", FileLocation)
        myscmdbk1.CommandTimeout = 900
        myscmdbk1.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' IMPORTANT: Regardless of the status of the variable CurrentObberenCoyApp, this function will get called, however, it should be allowed only by the main front end implementing the library.
    '''             Allowing Individual or Server apps to call this function will cause recursive errors due not having tables and/or structure necessary for obberen development.
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub AttachDatabase(ByVal NewDatabaseName As String, ByVal DataFile As String)

        ' This command will upgrade the structure of the new database to the latest version of this version of the dll

        Dim ncm As New SqlCommand("CREATE DATABASE [" & Replace(NewDatabaseName, "]", "]]") & "] ON (FILENAME = '" & Replace(DataFile, "'", "''") & "') FOR ATTACH_REBUILD_LOG", cn)
        ' Builds CREATE DATABASE ... FOR ATTACH_REBUILD_LOG from the data file alone, and the
        ' server creates a new log. The name is bracketed with any ] doubled, so "A]B" becomes
        ' [A]]B], and single quotes in the path are doubled inside the literal. Four minutes are
        ' allowed.
        ncm.CommandTimeout = 240
        ncm.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' IMPORTANT: Regardless of the status of the variable CurrentObberenCoyApp, this function will get called, however, it should be allowed only by the main front end implementing the library.
    '''             Allowing Individual or Server apps to call this function will cause recursive errors due not having tables and/or structure necessary for obberen development.
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub DetachDatabase(ByVal DatabaseName As String)

        ' sp_detach_db with @skipchecks set to False has the server update statistics before
        ' detaching. Detaching fails while any session, cn included, is using that database, so cn
        ' has to be elsewhere, such as master, first.
        Dim ncm As New SqlCommand("sp_detach_db", cn)

        ncm.CommandType = CommandType.StoredProcedure

        ncm.Parameters.AddWithValue("@dbname", DatabaseName)
        ncm.Parameters.AddWithValue("@skipchecks", "False") 'Send with database to be copied at startup
        ncm.CommandTimeout = 240
        ncm.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Since the release of 2017, tested using a string search
    ''' </summary>
    ''' <param name="DatabaseName"></param>
    ''' <returns>True if the database name starts with the company database prefix, false otherwise</returns>
    ''' <remarks></remarks>

    Public Function IsObberenCompanyDatabase(ByVal DatabaseName As String) As Boolean

        'The new draft method of ensuring that a database is a Obberen company,
        'only a prefix is now prepended to the company name and there is no need to use a list of tables or popup
        'a connection to a database just to check for a table name.

        If (StrComp(Mid(DatabaseName, 1, Len(DatabasePrefix)), DatabasePrefix, vbTextCompare) = 0) Then
            ' Reached when the first five characters, the length of DatabasePrefix, equal it
            ' ignoring case. "paldbAcme", "PALDBAcme" and "paldb" itself qualify; "paldAcme" and
            ' anything shorter than five characters do not.
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Since the release of 2017, tested using a string search
    ''' </summary>
    ''' <param name="DatabaseName"></param>
    ''' <returns>True if the database name starts with the remote sales terminal prefix, false otherwise</returns>
    ''' <remarks></remarks>

    Public Function IsRemoteSalesTerminalDatabase(ByVal DatabaseName As String) As Boolean

        'Only a prefix is prepended to the remote sales terminal database name and there is no need to use a list of tables or popup
        'a connection to a database just to check for a table name.

        If (StrComp(Mid(DatabaseName, 1, Len(DatabasePrefixRST)), DatabasePrefixRST, vbTextCompare) = 0) Then
            ' Same test with the remote-sales-terminal prefix; both prefixes are five characters
            ' and differ in their last two, so no name passes both checks.
            Return True
        Else
            Return False
        End If

    End Function

    Public Function ReturnCoNameWithoutPrefix(ByVal DatabaseName As String) As String

        ' Drops the first five characters whatever they are: "paldbAcme" gives "Acme", "SalesData"
        ' gives "Data", and five characters or fewer give an empty string. Check with
        ' IsObberenCompanyDatabase first when the prefix is not certain.
        Return Mid(DatabaseName, Len(DatabasePrefix) + 1)

    End Function

    ''' <summary>
    ''' Only an Enterprise application may start the cross, and this step just runs UpgradeDB so the
    ''' Business schema reaches its newest Business version.
    ''' </summary>
    Public Sub UpgradeDBforEnterpriseCross()

        ' Since the 2014 release, this is the only permitted way to cross to an Enterprise Edition - no extra data is created at this time
        ' The second part occurs with UpgradeDBEnterpriseCross2Relationships

        If CurrentObberenApplication <> ObberenApplication.Enterprise Then Throw New ArgumentException("Upgrade to Enterprise is only allowed to be performed by Enterprise application.")

        ' With the Enterprise application set, the Enterprise jumps in UpgradeDB apply only to
        ' numbers above 1000. So a Business database at 80 runs cases 81, 82 and 83, then stops
        ' when 84 finds no case.
        UpgradeDB(CrossToEnterpriseDBNumber)

    End Sub

    ''' <summary>
    ''' Adds Enterprise structures to a crossed database. It runs the first cross script batch by
    ''' batch, then the currency list as one command, then two payment-terms rows given by position.
    ''' Their fifteen values must match the tblTerms columns in that order. There is no edition
    ''' check here, and each call inserts both terms rows again.
    ''' </summary>
    Public Sub UpgradeDBEnterpriseCross1Tables()

        RunScript(My.Resources.EnterpriseCross.EnterpriseCross1)

        Dim currency As New SqlCommand With {.Connection = cn, .CommandText = My.Resources.LedgerTemplates.CurrencyDictionary}
        currency.ExecuteNonQuery()

        Dim terms1 As New SqlCommand("INSERT INTO [dbo].[tblTerms] VALUES ('30 Days From Invoice',2,30,0,0,10,0,0,0,1,1,0,1,0,0)", cn)
        terms1.ExecuteNonQuery()

        Dim terms2 As New SqlCommand("INSERT INTO [dbo].[tblTerms] VALUES ('End of Following Calendar Month',2,30,1,0,10,0,0,0,0,0,1,1,0,0)", cn)
        terms2.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Final cross step, Enterprise application only. It runs the second cross script, then stamps
    ''' every tblVersion row, since the UPDATE has no WHERE, with the Enterprise schema version, the
    ''' product year and edition code 3. A following UpgradeDB reads 1297, moves to 1298, finds no
    ''' case and does nothing.
    ''' </summary>
    Public Sub UpgradeDBEnterpriseCross2Relationships()

        If CurrentObberenApplication <> ObberenApplication.Enterprise Then Throw New ArgumentException("Upgrade to Enterprise is only allowed to be performed by Enterprise application.")

        RunScript(My.Resources.EnterpriseCross.EnterpriseCross2)

        Dim updrelate As New SqlCommand("UPDATE tblVersion SET intVersion = @SQVersion, intYear = @SQYear,intDBVersion = @SQDBVersion", cn)
        updrelate.Parameters.AddWithValue("@SQVersion", DatabaseVersionEnterprise)
        updrelate.Parameters.AddWithValue("@SQYear", ProductYearVersion)
        updrelate.Parameters.AddWithValue("@SQDBVersion", EnterpriseDBNumber)
        updrelate.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Brings the database cn is using up to date one version per pass: read intVersion, work out
    ''' the next number, pick that step's script, run it and repeat. This method never writes
    ''' intVersion, so every upgrade script has to raise it to its own number, or the loop runs the
    ''' same step again. The loop ends at the first number with no case, at 1000, or on an
    ''' exception.
    ''' </summary>
    Public Sub UpgradeDB(ByVal SoftwareDBVersion As Integer)

        If CurrentObberenApplication = ObberenApplication.Server Then Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")

        Do

            Dim myscmd As New SqlCommand("SELECT intVersion FROM tblVersion", cn)
            ' ExecuteScalar reads the first row only. An empty tblVersion gives Nothing, which
            ' CType turns into 0, so the next number is 1, no case matches and nothing is applied.
            Dim intver As Integer = CType(myscmd.ExecuteScalar, Integer)

            ' The Business database version jumps to 1001 when it

            If intver = 1031 And CurrentObberenApplication = ObberenApplication.Enterprise Then
                ' Bridges gaps in the Enterprise numbering: an Enterprise database at 1031 goes
                ' straight to 1036, anything in 1179 to 1199 goes to 1200, and anything in 1223 to
                ' 1249 goes to 1250. Other editions just add one, so a non-Enterprise database at
                ' 1031 reaches 1032, finds no case and the loop ends.
                intver = 1036
            ElseIf CurrentObberenApplication = ObberenApplication.Enterprise And (intver >= 1179 And intver <= 1199) Then
                ' The test uses the stored number, so a database at 1178 still steps to 1179 and
                ' runs that script, and only the next pass jumps from 1179 to 1200.
                intver = 1200
            ElseIf CurrentObberenApplication = ObberenApplication.Enterprise And (intver >= 1223 And intver <= 1249) Then
                intver = 1250
            Else
                intver += 1
            End If

            Dim strupgradetext As String = ""

            Select Case intver

                ' Stored versions 1 to 15 land here and abort the upgrade; 16 moves on to 17,
                ' while 0 becomes 1, which has no case.
                Case 2 To 16

                    Throw New Exception("Database Version earlier than 16 not supported.")

                Case 17

                    strupgradetext = My.Resources.Upgrade2008.Database17

                    ' This call runs at once, while the script assigned above runs only after the
                    ' Select, so the column and its default are gone before Database17 runs. The
                    ' same holds for every case that both drops columns and sets a script,
                    ' whichever order the two lines appear in.
                    UpgradeDBVersionDropDefaultColumn("tblInvCat", "decMarkup")

                Case 18

                    strupgradetext = My.Resources.Upgrade2008.Database18

                    UpgradeDBVersionDropDefaultColumn("tblForms", "strSTQ")

                Case 19

                    strupgradetext = My.Resources.Upgrade2008.Database19

                Case 20

                    strupgradetext = My.Resources.Upgrade2008.Database20

                Case 21

                    strupgradetext = My.Resources.Upgrade2008.Database21

                Case 22

                    strupgradetext = My.Resources.Upgrade2008.Database22

                Case 23

                    strupgradetext = My.Resources.Upgrade2008.Database23

                Case 24

                    strupgradetext = My.Resources.Upgrade2008.Database24

                Case 25

                    strupgradetext = My.Resources.Upgrade2008.Database25

                Case 26

                    strupgradetext = My.Resources.Upgrade2008.Database26

                Case 27

                    strupgradetext = My.Resources.Upgrade2008.Database27

                Case 28

                    strupgradetext = My.Resources.Upgrade2008.Database28

                Case 29

                    strupgradetext = My.Resources.Upgrade2008.Database29

                Case 30

                    strupgradetext = My.Resources.Upgrade2008.Database30

                Case 31

                    strupgradetext = My.Resources.Upgrade2008.Database31

                    ' Runs at once, before the Database31 script, so intDBVersion has to exist
                    ' already in the version-30 schema. Business gets edition code 1 and
                    ' Enterprise 3, with the parameter typed as int.
                    Dim updsql3 As New SqlCommand("UPDATE tblVersion SET intDBVersion = @SQDBVersion", cn)
                    Select Case CurrentObberenApplication
                        Case ObberenApplication.Business
                            updsql3.Parameters.AddWithValue("@SQDBVersion", BusinessDBNumber).SqlDbType = SqlDbType.Int
                        Case ObberenApplication.Enterprise
                            updsql3.Parameters.AddWithValue("@SQDBVersion", EnterpriseDBNumber).SqlDbType = SqlDbType.Int
                    End Select
                    updsql3.ExecuteNonQuery()

                Case 32

                    strupgradetext = My.Resources.Upgrade2008.Database32

                Case 33

                    strupgradetext = My.Resources.Upgrade2008.Database33

                Case 34

                    strupgradetext = My.Resources.Upgrade2008.Database34

                    UpgradeDBVersionDropDefaultColumn("tblTax", "bitProcessed")

                Case 35

                    strupgradetext = My.Resources.Upgrade2008.Database35

                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOSItem")

                Case 36

                    strupgradetext = My.Resources.Upgrade2008.Database36

                Case 37

                    strupgradetext = My.Resources.Upgrade2009.Database37

                Case 38

                    strupgradetext = My.Resources.Upgrade2009.Database38

                Case 39

                    strupgradetext = My.Resources.Upgrade2009.Database39

                Case 40

                    strupgradetext = My.Resources.Upgrade2009.Database40

                Case 41

                    strupgradetext = My.Resources.Upgrade2009.Database41

                Case 42

                    strupgradetext = My.Resources.Upgrade2010.Database42

                Case 43

                    Dim MisPOSTS2 As New SqlCommand("SELECT COUNT(strDrawerName) FROM tblPOSDrs WHERE intStatus <> 3", cn)
                    ' Aborts before dropping any column or running a script while any drawer has a
                    ' status other than 3, so the database stays at 42 and the next call retries
                    ' this step.
                    If CType(MisPOSTS2.ExecuteScalar, Integer) > 0 Then Throw New ArgumentException("All POS drawers must be closed before upgrading data. POS is no longer supported in Obberen beginning in 2010. Please upgrade to Enterprise Edition")

                    strupgradetext = My.Resources.Upgrade2010.Database43

                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOS")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOSCash")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOSDrop")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOSReports")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnWHRec")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnWHPick")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnWHBatch")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnWHReports")

                Case 44

                    UpgradeDBVersionDropDefaultColumn("tblInvoiceDocP", "bitExpenseEntry")
                    UpgradeDBVersionDropDefaultColumn("tblInvoiceDocP", "bitMakeOtherPayment")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnAPExpEnt")
                    UpgradeDBVersionDropDefaultColumn("tblLastIDs", "lngEENumber")
                    UpgradeDBVersionDropDefaultColumn("tblCoOpts", "bitPCExp")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnAPDirect")
                    UpgradeDBVersionDropDefaultColumn("tblLastIDs", "lngPDNumber")
                    UpgradeDBVersionDropDefaultColumn("tblCoOpts", "bitPCDirect")
                    UpgradeDBVersionDropDefaultColumn("tblForms", "strPOS")
                    UpgradeDBVersionDropDefaultColumn("tblFormsP", "strPOS")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnGLExpense")

                    strupgradetext = My.Resources.Upgrade2010.Database44

                Case 45

                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnSMS")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnReports")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnBusMgr")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnCashBook")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnReminders")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnMarketing")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnCollection")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnBusReports")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnSMSCredits")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnBulkSMS")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnFiles")
                    UpgradeDBVersionDropDefaultColumn("tblCoOpts", "intCashStatus")
                    UpgradeDBVersionDropDefaultColumn("tblSMSControl", "bitDisableSMS")

                    strupgradetext = My.Resources.Upgrade2010.Database45

                Case 46

                    UpgradeDBVersionDropDefaultColumn("tblInvBOM", "strPartDesc")
                    strupgradetext = My.Resources.Upgrade2010.Database46

                Case 47

                    strupgradetext = My.Resources.Upgrade2010.Database47

                Case 48

                    strupgradetext = My.Resources.Upgrade2010.Database48

                Case 49

                    strupgradetext = My.Resources.Upgrade2011.Database49

                Case 50

                    strupgradetext = My.Resources.Upgrade2011.Database50

                Case 51

                    strupgradetext = My.Resources.Upgrade2011.Database51

                Case 52

                    strupgradetext = My.Resources.Upgrade2011.Database52

                Case 53

                    strupgradetext = My.Resources.Upgrade2011.Database53

                Case 54

                    strupgradetext = My.Resources.Upgrade2011.Database54

                Case 55

                    strupgradetext = My.Resources.Upgrade2011.Database55

                Case 56

                    strupgradetext = My.Resources.Upgrade2011.Database56

                Case 57

                    strupgradetext = My.Resources.Upgrade2011.Database57

                Case 58

                    strupgradetext = My.Resources.Upgrade2012.Database58

                Case 59

                    strupgradetext = My.Resources.Upgrade2012.Database59

                Case 60

                    strupgradetext = My.Resources.Upgrade2012.Database60

                Case 61

                    strupgradetext = My.Resources.Upgrade2012.Database61

                Case 62

                    strupgradetext = My.Resources.Upgrade2012.Database62

                Case 63

                    strupgradetext = My.Resources.Upgrade2012.Database63

                Case 64

                    strupgradetext = My.Resources.Upgrade2012.Database64

                Case 65

                    strupgradetext = My.Resources.Upgrade2012.Database65

                Case 66

                    strupgradetext = My.Resources.Upgrade2012.Database66

                Case 67

                    strupgradetext = My.Resources.Upgrade2012.Database67

                Case 68

                    strupgradetext = My.Resources.Upgrade2012.Database68

                Case 69

                    strupgradetext = My.Resources.Upgrade2012.Database69

                Case 70

                    strupgradetext = My.Resources.Upgrade2012.Database70

                Case 71

                    strupgradetext = My.Resources.Upgrade2012.Database71

                Case 72

                    strupgradetext = My.Resources.Upgrade2012.Database72

                Case 73

                    strupgradetext = My.Resources.Upgrade2012.Database73

                Case 74

                    strupgradetext = My.Resources.Upgrade2012.Database74

                Case 75

                    strupgradetext = My.Resources.Upgrade2012.Database75

                Case 76

                    strupgradetext = My.Resources.Upgrade2012.Database76

                Case 77

                    strupgradetext = My.Resources.Upgrade2012.Database77

                Case 78

                    strupgradetext = My.Resources.Upgrade2012.Database78

                Case 79

                    strupgradetext = My.Resources.Upgrade2013.Database79

                Case 80

                    strupgradetext = My.Resources.Upgrade2014.Database80

                Case 81

                    strupgradetext = My.Resources.Upgrade2014.Database81

                Case 82

                    strupgradetext = My.Resources.Upgrade2014.Database82

                Case 83

                    strupgradetext = My.Resources.Upgrade2014.Database83

                ' A stored 999 becomes 1000 and ends the loop here without running a script, so
                ' such a database stays at 999.
                Case 1000
                    'Empty database present in 2013 & 2014 installations must be upgraded to Business or Enterprise

                    Exit Do

                ' Reached from a stored 1000; from here the Enterprise range runs one step at a
                ' time.
                Case 1001

                    strupgradetext = My.Resources.Upgrade2009.Database1001

                Case 1002

                    strupgradetext = My.Resources.Upgrade2009.Database1002

                Case 1003

                    strupgradetext = My.Resources.Upgrade2009.Database1003

                Case 1004

                    strupgradetext = My.Resources.Upgrade2009.Database1004

                Case 1005

                    strupgradetext = My.Resources.Upgrade2009.Database1005

                Case 1006

                    strupgradetext = My.Resources.Upgrade2009.Database1006

                Case 1007

                    strupgradetext = My.Resources.Upgrade2009.Database1007

                Case 1008

                    strupgradetext = My.Resources.Upgrade2009.Database1008

                Case 1009

                    strupgradetext = My.Resources.Upgrade2009.Database1009

                Case 1010

                    strupgradetext = My.Resources.Upgrade2009.Database1010

                Case 1011

                    strupgradetext = My.Resources.Upgrade2009.Database1011

                Case 1012

                    strupgradetext = My.Resources.Upgrade2009.Database1012

                Case 1013

                    strupgradetext = My.Resources.Upgrade2009.Database1013

                Case 1014

                    strupgradetext = My.Resources.Upgrade2009.Database1014

                Case 1015

                    UpgradeDBVersionDropDefaultColumn("tblInvoiceDocP", "bitExpenseEntry")
                    UpgradeDBVersionDropDefaultColumn("tblUsers", "blnAPExpEnt")
                    UpgradeDBVersionDropDefaultColumn("tblUsersDocs", "strEENumber")
                    UpgradeDBVersionDropDefaultColumn("tblLastIDs", "lngEENumber")
                    UpgradeDBVersionDropDefaultColumn("tblCoOpts", "bitPCExp")

                    strupgradetext = My.Resources.Upgrade2010.Database1015

                Case 1016

                    UpgradeDBVersionDropDefaultColumn("tblInvBOM", "strPartDesc")

                    strupgradetext = My.Resources.Upgrade2010.Database1016

                Case 1017

                    strupgradetext = My.Resources.Upgrade2010.Database1017

                Case 1018

                    strupgradetext = My.Resources.Upgrade2010.Database1018

                Case 1019

                    strupgradetext = My.Resources.Upgrade2010.Database1019

                Case 1020

                    strupgradetext = My.Resources.Upgrade2010.Database1020

                Case 1021

                    strupgradetext = My.Resources.Upgrade2010.Database1021

                Case 1022

                    strupgradetext = My.Resources.Upgrade2011.Database1022

                Case 1023

                    strupgradetext = My.Resources.Upgrade2011.Database1023

                Case 1024

                    strupgradetext = My.Resources.Upgrade2011.Database1024

                Case 1025

                    strupgradetext = My.Resources.Upgrade2011.Database1025

                Case 1026

                    strupgradetext = My.Resources.Upgrade2011.Database1026

                Case 1027

                    strupgradetext = My.Resources.Upgrade2011.Database1027

                Case 1028

                    strupgradetext = My.Resources.Upgrade2011.Database1028

                Case 1029

                    strupgradetext = My.Resources.Upgrade2011.Database1029

                Case 1030

                    strupgradetext = My.Resources.Upgrade2011.Database1030

                Case 1031

                    strupgradetext = My.Resources.Upgrade2012.Database1031

                ' Reached from a stored 1035, or from 1031 through the Enterprise jump; there are
                ' no cases for 1032 to 1035.
                Case 1036

                    strupgradetext = My.Resources.Upgrade2012.Database1036

                Case 1037

                    strupgradetext = My.Resources.Upgrade2012.Database1037

                Case 1038

                    strupgradetext = My.Resources.Upgrade2012.Database1038

                Case 1039

                    strupgradetext = My.Resources.Upgrade2012.Database1039

                Case 1040

                    strupgradetext = My.Resources.Upgrade2012.Database1040

                Case 1041

                    strupgradetext = My.Resources.Upgrade2012.Database1041

                Case 1042

                    strupgradetext = My.Resources.Upgrade2012.Database1042

                Case 1043

                    strupgradetext = My.Resources.Upgrade2012.Database1043

                Case 1044

                    strupgradetext = My.Resources.Upgrade2012.Database1044

                Case 1045

                    strupgradetext = My.Resources.Upgrade2012.Database1045

                Case 1046

                    strupgradetext = My.Resources.Upgrade2012.Database1046

                Case 1047

                    strupgradetext = My.Resources.Upgrade2012.Database1047

                Case 1048

                    strupgradetext = My.Resources.Upgrade2012.Database1048

                Case 1049

                    strupgradetext = My.Resources.Upgrade2012.Database1049

                Case 1050

                    strupgradetext = My.Resources.Upgrade2012.Database1050

                Case 1051

                    strupgradetext = My.Resources.Upgrade2012.Database1051

                Case 1052

                    strupgradetext = My.Resources.Upgrade2012.Database1052

                Case 1053

                    strupgradetext = My.Resources.Upgrade2012.Database1053

                Case 1054

                    strupgradetext = My.Resources.Upgrade2012.Database1054

                Case 1055

                    strupgradetext = My.Resources.Upgrade2012.Database1055

                Case 1056

                    strupgradetext = My.Resources.Upgrade2012.Database1056

                Case 1057

                    strupgradetext = My.Resources.Upgrade2012.Database1057

                Case 1058

                    strupgradetext = My.Resources.Upgrade2012.Database1058

                Case 1059

                    strupgradetext = My.Resources.Upgrade2012.Database1059

                Case 1060

                    strupgradetext = My.Resources.Upgrade2012.Database1060

                Case 1061

                    strupgradetext = My.Resources.Upgrade2012.Database1061

                Case 1062

                    strupgradetext = My.Resources.Upgrade2012.Database1062

                Case 1063

                    strupgradetext = My.Resources.Upgrade2012.Database1063

                Case 1064

                    strupgradetext = My.Resources.Upgrade2012.Database1064

                Case 1065

                    strupgradetext = My.Resources.Upgrade2012.Database1065

                Case 1066

                    strupgradetext = My.Resources.Upgrade2012.Database1066

                Case 1067

                    strupgradetext = My.Resources.Upgrade2012.Database1067

                Case 1068

                    strupgradetext = My.Resources.Upgrade2012.Database1068

                Case 1069

                    strupgradetext = My.Resources.Upgrade2012.Database1069

                Case 1070

                    strupgradetext = My.Resources.Upgrade2012.Database1070

                Case 1071

                    strupgradetext = My.Resources.Upgrade2012.Database1071

                Case 1072

                    strupgradetext = My.Resources.Upgrade2012.Database1072

                Case 1073

                    strupgradetext = My.Resources.Upgrade2012.Database1073

                Case 1074

                    strupgradetext = My.Resources.Upgrade2012.Database1074

                Case 1075

                    strupgradetext = My.Resources.Upgrade2012.Database1075

                Case 1076

                    strupgradetext = My.Resources.Upgrade2012.Database1076

                Case 1077

                    strupgradetext = My.Resources.Upgrade2012.Database1077

                Case 1078

                    strupgradetext = My.Resources.Upgrade2012.Database1078

                Case 1079

                    strupgradetext = My.Resources.Upgrade2012.Database1079

                Case 1080

                    strupgradetext = My.Resources.Upgrade2012.Database1080

                Case 1081

                    strupgradetext = My.Resources.Upgrade2012.Database1081

                Case 1082

                    strupgradetext = My.Resources.Upgrade2012.Database1082

                Case 1083

                    strupgradetext = My.Resources.Upgrade2012.Database1083

                Case 1084

                    strupgradetext = My.Resources.Upgrade2012.Database1084

                Case 1085

                    strupgradetext = My.Resources.Upgrade2012.Database1085

                Case 1086

                    strupgradetext = My.Resources.Upgrade2012.Database1086

                Case 1087

                    strupgradetext = My.Resources.Upgrade2012.Database1087

                Case 1088

                    strupgradetext = My.Resources.Upgrade2012.Database1088

                Case 1089

                    strupgradetext = My.Resources.Upgrade2012.Database1089

                Case 1090

                    strupgradetext = My.Resources.Upgrade2012.Database1090

                Case 1091

                    strupgradetext = My.Resources.Upgrade2012.Database1091

                Case 1092

                    strupgradetext = My.Resources.Upgrade2012.Database1092

                Case 1093

                    strupgradetext = My.Resources.Upgrade2012.Database1093

                Case 1094

                    strupgradetext = My.Resources.Upgrade2012.Database1094

                Case 1095

                    strupgradetext = My.Resources.Upgrade2012.Database1095

                Case 1096

                    strupgradetext = My.Resources.Upgrade2012.Database1096

                Case 1097

                    strupgradetext = My.Resources.Upgrade2012.Database1097

                Case 1098

                    strupgradetext = My.Resources.Upgrade2012.Database1098

                Case 1099

                    strupgradetext = My.Resources.Upgrade2012.Database1099

                Case 1100

                    strupgradetext = My.Resources.Upgrade2012.Database1100

                Case 1101

                    strupgradetext = My.Resources.Upgrade2012.Database1101

                Case 1102

                    strupgradetext = My.Resources.Upgrade2013.Database1102

                Case 1103

                    strupgradetext = My.Resources.Upgrade2013.Database1103

                Case 1104

                    strupgradetext = My.Resources.Upgrade2013.Database1104

                Case 1105

                    strupgradetext = My.Resources.Upgrade2013.Database1105

                Case 1106

                    strupgradetext = My.Resources.Upgrade2013.Database1106

                Case 1107

                    strupgradetext = My.Resources.Upgrade2013.Database1107

                Case 1108

                    strupgradetext = My.Resources.Upgrade2013.Database1108

                Case 1109

                    strupgradetext = My.Resources.Upgrade2013.Database1109

                Case 1110

                    strupgradetext = My.Resources.Upgrade2013.Database1110

                Case 1111

                    strupgradetext = My.Resources.Upgrade2013.Database1111

                Case 1112

                    strupgradetext = My.Resources.Upgrade2013.Database1112

                Case 1113

                    strupgradetext = My.Resources.Upgrade2013.Database1113

                Case 1114

                    strupgradetext = My.Resources.Upgrade2013.Database1114

                Case 1115

                    strupgradetext = My.Resources.Upgrade2013.Database1115

                Case 1116

                    strupgradetext = My.Resources.Upgrade2013.Database1116

                Case 1117

                    strupgradetext = My.Resources.Upgrade2013.Database1117

                Case 1118

                    strupgradetext = My.Resources.Upgrade2013.Database1118

                Case 1119

                    strupgradetext = My.Resources.Upgrade2013.Database1119

                Case 1120

                    strupgradetext = My.Resources.Upgrade2013.Database1120

                Case 1121

                    strupgradetext = My.Resources.Upgrade2013.Database1121

                Case 1122

                    strupgradetext = My.Resources.Upgrade2013.Database1122

                Case 1123

                    strupgradetext = My.Resources.Upgrade2013.Database1123

                Case 1124

                    strupgradetext = My.Resources.Upgrade2013.Database1124

                Case 1125

                    strupgradetext = My.Resources.Upgrade2013.Database1125

                Case 1126

                    strupgradetext = My.Resources.Upgrade2013.Database1126

                Case 1127

                    strupgradetext = My.Resources.Upgrade2013.Database1127

                Case 1128

                    strupgradetext = My.Resources.Upgrade2013.Database1128

                Case 1129

                    strupgradetext = My.Resources.Upgrade2013.Database1129

                Case 1130

                    strupgradetext = My.Resources.Upgrade2013.Database1130

                Case 1131

                    strupgradetext = My.Resources.Upgrade2013.Database1131

                Case 1132

                    strupgradetext = My.Resources.Upgrade2013.Database1132

                Case 1133

                    strupgradetext = My.Resources.Upgrade2013.Database1133

                Case 1134

                    strupgradetext = My.Resources.Upgrade2013.Database1134

                Case 1135

                    strupgradetext = My.Resources.Upgrade2013.Database1135

                Case 1136

                    strupgradetext = My.Resources.Upgrade2013.Database1136

                Case 1137

                    strupgradetext = My.Resources.Upgrade2013.Database1137

                Case 1138

                    strupgradetext = My.Resources.Upgrade2013.Database1138

                Case 1139

                    strupgradetext = My.Resources.Upgrade2013.Database1139

                Case 1140

                    strupgradetext = My.Resources.Upgrade2013.Database1140

                Case 1141

                    strupgradetext = My.Resources.Upgrade2013.Database1141

                Case 1142

                    strupgradetext = My.Resources.Upgrade2013.Database1142

                Case 1143

                    strupgradetext = My.Resources.Upgrade2013.Database1143

                Case 1144

                    strupgradetext = My.Resources.Upgrade2013.Database1144

                Case 1145

                    strupgradetext = My.Resources.Upgrade2013.Database1145

                Case 1146

                    strupgradetext = My.Resources.Upgrade2013.Database1146

                Case 1147

                    strupgradetext = My.Resources.Upgrade2013.Database1147

                Case 1148

                    strupgradetext = My.Resources.Upgrade2013.Database1148

                Case 1149

                    strupgradetext = My.Resources.Upgrade2013.Database1149

                Case 1150

                    strupgradetext = My.Resources.Upgrade2013.Database1150

                Case 1151

                    strupgradetext = My.Resources.Upgrade2013.Database1151

                Case 1152

                    strupgradetext = My.Resources.Upgrade2013.Database1152

                Case 1153

                    strupgradetext = My.Resources.Upgrade2013.Database1153

                Case 1154

                    strupgradetext = My.Resources.Upgrade2014.Database1154

                Case 1155

                    strupgradetext = My.Resources.Upgrade2014.Database1155

                Case 1156

                    strupgradetext = My.Resources.Upgrade2014.Database1156

                Case 1157

                    strupgradetext = My.Resources.Upgrade2014.Database1157

                Case 1158

                    strupgradetext = My.Resources.Upgrade2014.Database1158

                Case 1159

                    strupgradetext = My.Resources.Upgrade2014.Database1159

                Case 1160

                    strupgradetext = My.Resources.Upgrade2014.Database1160

                Case 1161

                    strupgradetext = My.Resources.Upgrade2014.Database1161

                Case 1162

                    strupgradetext = My.Resources.Upgrade2014.Database1162

                Case 1163

                    strupgradetext = My.Resources.Upgrade2014.Database1163

                Case 1164

                    strupgradetext = My.Resources.Upgrade2014.Database1164

                Case 1165

                    strupgradetext = My.Resources.Upgrade2014.Database1165

                Case 1166

                    strupgradetext = My.Resources.Upgrade2014.Database1166

                Case 1167

                    strupgradetext = My.Resources.Upgrade2014.Database1167

                Case 1168

                    strupgradetext = My.Resources.Upgrade2014.Database1168

                Case 1169

                    strupgradetext = My.Resources.Upgrade2014.Database1169

                Case 1170

                    strupgradetext = My.Resources.Upgrade2014.Database1170

                Case 1171

                    strupgradetext = My.Resources.Upgrade2014.Database1171

                Case 1172

                    strupgradetext = My.Resources.Upgrade2014.Database1172

                Case 1173

                    strupgradetext = My.Resources.Upgrade2014.Database1173

                Case 1174

                    strupgradetext = My.Resources.Upgrade2014.Database1174

                Case 1175

                    strupgradetext = My.Resources.Upgrade2014.Database1175

                Case 1176

                    strupgradetext = My.Resources.Upgrade2014.Database1176

                Case 1177

                    strupgradetext = My.Resources.Upgrade2014.Database1177

                Case 1178

                    strupgradetext = My.Resources.Upgrade2014.Database1178

                Case 1179

                    strupgradetext = My.Resources.Upgrade2014.Database1179

                ' Reached from a stored 1199, or for Enterprise from anything in 1179 to 1199.
                Case 1200

                    strupgradetext = My.Resources.Upgrade2014.Database1200

                Case 1201

                    strupgradetext = My.Resources.Upgrade2014.Database1201

                Case 1202

                    strupgradetext = My.Resources.Upgrade2014.Database1202

                Case 1203

                    strupgradetext = My.Resources.Upgrade2014.Database1203

                Case 1204

                    strupgradetext = My.Resources.Upgrade2014.Database1204

                Case 1205

                    strupgradetext = My.Resources.Upgrade2014.Database1205

                Case 1206

                    strupgradetext = My.Resources.Upgrade2014.Database1206

                Case 1207

                    strupgradetext = My.Resources.Upgrade2014.Database1207

                Case 1208

                    strupgradetext = My.Resources.Upgrade2014.Database1208

                Case 1209

                    strupgradetext = My.Resources.Upgrade2014.Database1209

                Case 1210

                    strupgradetext = My.Resources.Upgrade2014.Database1210

                Case 1211

                    strupgradetext = My.Resources.Upgrade2014.Database1211

                Case 1212

                    strupgradetext = My.Resources.Upgrade2014.Database1212

                Case 1213

                    strupgradetext = My.Resources.Upgrade2014.Database1213

                Case 1214

                    strupgradetext = My.Resources.Upgrade2014.Database1214

                Case 1215

                    strupgradetext = My.Resources.Upgrade2014.Database1215

                Case 1216

                    strupgradetext = My.Resources.Upgrade2014.Database1216

                Case 1217

                    strupgradetext = My.Resources.Upgrade2014.Database1217

                Case 1218

                    strupgradetext = My.Resources.Upgrade2014.Database1218

                Case 1219

                    strupgradetext = My.Resources.Upgrade2014.Database1219

                Case 1220

                    strupgradetext = My.Resources.Upgrade2014.Database1220

                Case 1221

                    strupgradetext = My.Resources.Upgrade2014.Database1221

                Case 1222

                    strupgradetext = My.Resources.Upgrade2014.Database1222

                Case 1223

                    strupgradetext = My.Resources.Upgrade2014.Database1223

                ' Reached from a stored 1249, or for Enterprise from anything in 1223 to 1249.
                Case 1250

                    strupgradetext = My.Resources.Upgrade2014.Database1250

                Case 1251

                    strupgradetext = My.Resources.Upgrade2014.Database1251

                Case 1252

                    strupgradetext = My.Resources.Upgrade2014.Database1252

                Case 1253

                    strupgradetext = My.Resources.Upgrade2014.Database1253

                Case 1254

                    strupgradetext = My.Resources.Upgrade2014.Database1254

                Case 1255

                    strupgradetext = My.Resources.Upgrade2014.Database1255

                Case 1256

                    strupgradetext = My.Resources.Upgrade2017.Database1256

                Case 1257

                    strupgradetext = My.Resources.Upgrade2017.Database1257

                Case 1258

                    strupgradetext = My.Resources.Upgrade2017.Database1258

                Case 1259

                    strupgradetext = My.Resources.Upgrade2017.Database1259

                Case 1260

                    strupgradetext = My.Resources.Upgrade2017.Database1260

                Case 1261

                    strupgradetext = My.Resources.Upgrade2017.Database1261

                Case 1262

                    strupgradetext = My.Resources.Upgrade2017.Database1262

                Case 1263

                    strupgradetext = My.Resources.Upgrade2017.Database1263

                Case 1264

                    strupgradetext = My.Resources.Upgrade2017.Database1264

                Case 1265

                    strupgradetext = My.Resources.Upgrade2017.Database1265

                Case 1266

                    strupgradetext = My.Resources.Upgrade2017.Database1266

                Case 1267

                    strupgradetext = My.Resources.Upgrade2017.Database1267

                Case 1268

                    strupgradetext = My.Resources.Upgrade2017.Database1268

                Case 1269

                    strupgradetext = My.Resources.Upgrade2017.Database1269

                Case 1270

                    strupgradetext = My.Resources.Upgrade2017.Database1270

                Case 1271

                    strupgradetext = My.Resources.Upgrade2017.Database1271

                Case 1272

                    strupgradetext = My.Resources.Upgrade2017.Database1272

                Case 1273

                    strupgradetext = My.Resources.Upgrade2017.Database1273

                Case 1274

                    strupgradetext = My.Resources.Upgrade2017.Database1274

                Case 1275

                    strupgradetext = My.Resources.Upgrade2017.Database1275

                Case 1276

                    strupgradetext = My.Resources.Upgrade2017.Database1276

                Case 1277

                    strupgradetext = My.Resources.Upgrade2017.Database1277

                Case 1278

                    strupgradetext = My.Resources.Upgrade2017.Database1278

                Case 1279

                    strupgradetext = My.Resources.Upgrade2017.Database1279

                Case 1280

                    strupgradetext = My.Resources.Upgrade2017.Database1280

                Case 1281

                    strupgradetext = My.Resources.Upgrade2017.Database1281

                Case 1282

                    strupgradetext = My.Resources.Upgrade2017.Database1282

                Case 1283

                    strupgradetext = My.Resources.Upgrade2017.Database1283

                Case 1284

                    strupgradetext = My.Resources.Upgrade2017.Database1284

                Case 1285

                    strupgradetext = My.Resources.Upgrade2017.Database1285

                Case 1286

                    strupgradetext = My.Resources.Upgrade2017.Database1286

                Case 1287

                    strupgradetext = My.Resources.Upgrade2017.Database1287

                Case 1288

                    strupgradetext = My.Resources.Upgrade2017.Database1288

                Case 1289

                    strupgradetext = My.Resources.Upgrade2017.Database1289

                Case 1290

                    strupgradetext = My.Resources.Upgrade2017.Database1290

                Case 1291

                    strupgradetext = My.Resources.Upgrade2017.Database1291

                Case 1292

                    strupgradetext = My.Resources.Upgrade2017.Database1292

                Case 1293

                    strupgradetext = My.Resources.Upgrade2017.Database1293

                Case 1294

                    strupgradetext = My.Resources.Upgrade2017.Database1294

                Case 1295

                    strupgradetext = My.Resources.Upgrade2017.Database1295

                Case 1296

                    strupgradetext = My.Resources.Upgrade2017.Database1296

                ' Last Enterprise step, equal to DatabaseVersionEnterprise.
                Case 1297

                    strupgradetext = My.Resources.Upgrade2017.Database1297

                ' Start of the 100000 range, reached from a stored 100001. There are no jumps in
                ' this range, so a database at 100023, 100040 or 100063 steps into a gap, finds no
                ' case and the loop ends there.
                Case 100002

                    strupgradetext = My.Resources.Upgrade2011.Database100002

                Case 100003

                    strupgradetext = My.Resources.Upgrade2011.Database100003

                Case 100004

                    strupgradetext = My.Resources.Upgrade2011.Database100004

                Case 100005

                    strupgradetext = My.Resources.Upgrade2011.Database100005

                Case 100006

                    strupgradetext = My.Resources.Upgrade2011.Database100006

                Case 100007

                    strupgradetext = My.Resources.Upgrade2011.Database100007

                Case 100008

                    strupgradetext = My.Resources.Upgrade2011.Database100008

                Case 100009

                    strupgradetext = My.Resources.Upgrade2011.Database100009

                Case 100010

                    strupgradetext = My.Resources.Upgrade2012.Database100010

                Case 100011

                    strupgradetext = My.Resources.Upgrade2012.Database100011

                Case 100012

                    strupgradetext = My.Resources.Upgrade2012.Database100012

                Case 100013

                    strupgradetext = My.Resources.Upgrade2012.Database100013

                Case 100014

                    strupgradetext = My.Resources.Upgrade2012.Database100014

                Case 100015

                    strupgradetext = My.Resources.Upgrade2012.Database100015

                Case 100016

                    strupgradetext = My.Resources.Upgrade2012.Database100016

                Case 100017

                    strupgradetext = My.Resources.Upgrade2012.Database100017

                Case 100018

                    strupgradetext = My.Resources.Upgrade2012.Database100018

                Case 100019

                    strupgradetext = My.Resources.Upgrade2012.Database100019

                Case 100020

                    strupgradetext = My.Resources.Upgrade2012.Database100020

                Case 100021

                    strupgradetext = My.Resources.Upgrade2012.Database100021

                Case 100022

                    strupgradetext = My.Resources.Upgrade2012.Database100022

                Case 100023

                    strupgradetext = My.Resources.Upgrade2012.Database100023

                ' Reached only from a stored 100029; likewise 100060 needs 100059 and 100080 needs
                ' 100079.
                Case 100030

                    strupgradetext = My.Resources.Upgrade2013.Database100030

                Case 100031

                    strupgradetext = My.Resources.Upgrade2013.Database100031

                Case 100032

                    strupgradetext = My.Resources.Upgrade2013.Database100032

                Case 100033

                    strupgradetext = My.Resources.Upgrade2014.Database100033

                Case 100034

                    strupgradetext = My.Resources.Upgrade2014.Database100034

                Case 100035

                    strupgradetext = My.Resources.Upgrade2014.Database100035

                Case 100036

                    strupgradetext = My.Resources.Upgrade2014.Database100036

                Case 100037

                    strupgradetext = My.Resources.Upgrade2014.Database100037

                Case 100038

                    strupgradetext = My.Resources.Upgrade2014.Database100038

                Case 100039

                    strupgradetext = My.Resources.Upgrade2014.Database100039

                Case 100040

                    strupgradetext = My.Resources.Upgrade2014.Database100040

                Case 100060

                    strupgradetext = My.Resources.Upgrade2014.Database100060

                Case 100061

                    strupgradetext = My.Resources.Upgrade2014.Database100061

                Case 100062

                    strupgradetext = My.Resources.Upgrade2014.Database100062

                Case 100063

                    strupgradetext = My.Resources.Upgrade2017.Database100063

                Case 100080

                    strupgradetext = My.Resources.Upgrade2017.Database100080

                ' Last step of the 100000 range, equal to DatabaseVersionRST.
                Case 100081

                    strupgradetext = My.Resources.Upgrade2017.Database100081

                Case Else

                    ' Also reached by a database already at the newest number of its range, which
                    ' is how a completed upgrade ends.
                    Exit Do

            End Select

            ' Each step's script runs batch by batch with no transaction here. If a batch fails,
            ' the exception leaves the loop, the batches already run stay applied, and the next
            ' call starts from whatever intVersion then holds.
            RunScript(strupgradetext)

        Loop

    End Sub

    ''' <summary>
    ''' Removes a column that may carry a default constraint. syscolumns.cdefault gives the
    ''' default's object id, or 0 when there is none, and its name is looked up from that id. The
    ''' constraint is dropped first because a column bound to a default cannot be dropped, then the
    ''' column goes. Both names resolve in the database cn is using.
    ''' </summary>
    Private Sub UpgradeDBVersionDropDefaultColumn(ByVal Table As String, ByVal Column As String)

        ' Drop the Column in previous upgrade to remove the obsolete reference constraint (field data no longer relevant)
        ' We are now dropping constraints and columns based on the importance added to applications, this is likely
        ' to be less error prone than relying on previous version script columns

        ' Please DO NOT DROP COLUMN without first having a column with a default constraint, dropping columns that need to be in a transaction work on
        ' earlier versions of MSSQL, dropping default constraints do not work in a transaction for SQL2005, running this function removes this issue.

        'Get the text name of the Defaults
        Dim cmdFindconstraint As New SqlCommand("SELECT cdefault FROM syscolumns WHERE id = object_id('" & Table & "') AND name = '" & Column & "'", cn)
        ' When the column does not exist the query returns no row, Nothing becomes 0, the
        ' constraint step is skipped and the DROP COLUMN below fails.
        Dim defaultid As Long = CType(cmdFindconstraint.ExecuteScalar, Long)
        If defaultid > 0 Then
            ' OBJECT_NAME resolves the id in the current database; selecting it over
            ' master.sys.objects with DISTINCT returns that single name as one row.
            Dim cmdGetConstraintName As New SqlCommand("SELECT DISTINCT OBJECT_NAME(" & defaultid & ") FROM master.sys.objects", cn)
            Dim defaultname As String = CType(cmdGetConstraintName.ExecuteScalar, String)
            ' We cannot drop the default without dropping the column (we have no default to drop), we cannot drop the column
            Dim cmdDropConstraint As New SqlCommand("ALTER TABLE " & Table & " DROP CONSTRAINT " & defaultname, cn)
            cmdDropConstraint.ExecuteNonQuery()
        End If
        'Drop the column without a constraint on it
        Dim cmdDropColumn As New SqlCommand("ALTER TABLE " & Table & " DROP COLUMN " & Column, cn)
        cmdDropColumn.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Splits at GO followed by a CR LF pair, ignoring case. "A\r\nGO\r\nB\r\nGO\r\n" gives
    ''' "A\r\n", "B\r\n" and a trailing empty string. The pattern is not tied to the start of a
    ''' line, so any text ending in go just before a CR LF also splits, and a script with bare LF
    ''' line ends comes back as one piece.
    ''' </summary>
    Private Function ParseScriptToCommands(ByVal Script As String) As String()

        Return Regex.Split(Script, "GO\r\n", RegexOptions.IgnoreCase)

    End Function

    Private Sub RunScript(ByVal ScriptFromFile As String)

        Dim ExplodedScript() As String = ParseScriptToCommands(ScriptFromFile)

        'Exploded Script

        For Each CommandString In ExplodedScript

            ' Skips the empty pieces the split leaves, such as the one after a final GO; pieces
            ' holding only whitespace still go to the server.
            If Len(CommandString) > 0 Then

                ' On Azure each batch is screened before it runs; otherwise every non-empty piece
                ' runs as it is.
                If IsSqlAzure = True Then

                    ' The check uses the upper-cased text, but the name is taken from between the
                    ' first [ and the next ] anywhere in the batch, lower-cased. If that first
                    ' bracketed name is dbo, the batch is treated as ordinary SQL and runs below.
                    If CommandString.ToUpper().Contains("USE [") Then

                        If CommandString.Split("["c)(1).Split("]"c)(0).ToString.ToLower <> "dbo" Then
                            ' If we have a use command and the user set default schema is "dbo" then this search will throw an error
                            ' Statements after the use command uses the new database

                            If cn.ConnectionString.ToLower.Contains("database=master") = True And CommandString.Split("["c)(1).Split("]"c)(0).ToString.ToLower = "master" Then
                                ' In the startup routines, Azure creates all databases before trying to alter the structures
                                ' changing databases from master would therefore break the script due to current bracket issues
                                ' If unable to find database as connection string is reading the correct server string - problem is elsewhere
                            ElseIf cn.ConnectionString.ToLower.Contains("database=master") = True And CommandString.Split("["c)(1).Split("]"c)(0).ToString.ToLower <> "master" Then
                                ' The second use statement will switch to the new database (do not switch from another database other than master)

                                If cn.State = ConnectionState.Open Then cn.Close()

                                ' Connected to master and asked for another database: cn is closed
                                ' and reopened with DBConnectSTR, where "Master" is replaced by
                                ' the lower-cased name. So USE [paldbAcme] turns Database=Master
                                ' into Database=paldbacme, and the USE batch itself is not sent.
                                Dim TempConstr As String = DBConnectSTR.Replace("Master", CommandString.Split("["c)(1).Split("]"c)(0).ToString.ToLower)

                                cn.ConnectionString = TempConstr

                                cn.Open()

                                Database = CommandString.Split("["c)(1).Split("]"c)(0).ToString.ToLower

                            ElseIf cn.ConnectionString.ToLower.Contains("database=master") = False And CommandString.Split("["c)(1).Split("]"c)(0).ToString.ToLower = "master" Then
                                ' We are in a database and wish to go back to master

                                If cn.State = ConnectionState.Open Then cn.Close()

                                ' In another database and asked for master, cn reconnects with
                                ' DBConnectSTR as stored. When cn is in a database other than
                                ' master and the USE names a third one, no branch matches and the
                                ' batch is dropped without a switch.
                                cn.ConnectionString = DBConnectSTR

                                cn.Open()

                                Database = "master"

                            End If

                            ' Every USE batch whose first bracketed name is not dbo stops here, so
                            ' any other statements sharing a batch with the USE never run on
                            ' Azure.
                            Continue For

                        End If

                    End If

                    ' Batches that mention these database-level options are skipped on Azure. The
                    ' match is a plain, case-sensitive substring, so any batch containing one of
                    ' these words, such as GLOBAL anywhere in its text, is dropped whole.
                    If CommandString.Contains("sp_fulltext_database") OrElse CommandString.Contains("sp_dbcmptlevel") OrElse CommandString.Contains("sp_dbcmptlevel") OrElse CommandString.Contains("GLOBAL") OrElse CommandString.Contains("DISABLE_BROKER") OrElse CommandString.Contains("DATE_CORRELATION_OPTIMIZATION") OrElse CommandString.Contains("TRUSTWORTHY") OrElse CommandString.Contains("READ_COMMITTED_SNAPSHOT") OrElse CommandString.Contains("RECOVERY ") OrElse CommandString.Contains("PAGE_VERIFY ") OrElse CommandString.Contains("DB_CHAINING ") Then
                        ' commandstring includes fulltext search unavailable in express, Azure, change of compatablity mode fails (if required change in Azure portal)
                        Continue For
                    End If

                End If

                ' Runs on cn in whatever database the earlier batches left it, allowing twelve
                ' minutes per batch.
                Dim cmdscript2005 As New SqlCommand(CommandString, cn)

                cmdscript2005.CommandTimeout = 720
                cmdscript2005.ExecuteNonQuery()

            End If

        Next

    End Sub

    ''' <summary>
    ''' Runs the functions, views and stored procedure scripts in that order, skipping any whose
    ''' resource is empty. RestoreSampleDB instead calls the public single-script versions below, in
    ''' the order views, procedures, functions.
    ''' </summary>
    Private Sub RunAdditionalScripts()

        Dim ScriptFunct As String = My.Resources.ProgrammabilityScripts.Functions

        If ScriptFunct.Length > 0 Then RunScript(ScriptFunct)

        Dim ScriptViews As String = My.Resources.ProgrammabilityScripts.Views

        If ScriptViews.Length > 0 Then RunScript(ScriptViews)

        Dim ScriptSTP As String = My.Resources.ProgrammabilityScripts.StoredProcedures

        If ScriptSTP.Length > 0 Then RunScript(ScriptSTP)

    End Sub

    ''' <summary>
    ''' Functions script alone, run through RunScript on the database cn is using; it is skipped
    ''' when the resource is empty. RestoreSampleDB calls it last of the three.
    ''' </summary>
    Public Sub RunScriptFunctions()

        Dim ScriptFunct As String = My.Resources.ProgrammabilityScripts.Functions

        If ScriptFunct.Length > 0 Then RunScript(ScriptFunct)

    End Sub

    ''' <summary>
    ''' Views script alone, skipped when empty; RestoreSampleDB calls it first of the three.
    ''' </summary>
    Public Sub RunScriptViews()

        Dim ScriptViews As String = My.Resources.ProgrammabilityScripts.Views

        If ScriptViews.Length > 0 Then RunScript(ScriptViews)

    End Sub

    ''' <summary>
    ''' Stored procedure script alone, skipped when empty; RestoreSampleDB calls it between the
    ''' views and the functions.
    ''' </summary>
    Public Sub RunScriptSPs()

        Dim ScriptSTP As String = My.Resources.ProgrammabilityScripts.StoredProcedures

        If ScriptSTP.Length > 0 Then RunScript(ScriptSTP)

    End Sub

End Class
End Namespace
