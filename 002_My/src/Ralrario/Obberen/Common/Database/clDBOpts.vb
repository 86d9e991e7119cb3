Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions


Namespace Ralrario.Obberen.Common.Database

    ''' <summary>
    ''' Class containing Database Options and Routines for Creation, Backup, Upgrade and Maintenance.
    ''' </summary>
    Public Class clDBOpts

        Private cn As SqlConnection

        ''' <summary>
        ''' Enum for the Various Obberen Applications. This is used to control the behaviour of the methods in this
        ''' class.
        ''' </summary>
        ''' <remarks>
        ''' This enum is only intended for future use in a server application for remotely opening connections to 
        ''' server databases and for copying between different databases with patreciular enteraction suites. At the
        ''' moment its implementation is minimal and provides only limited protection against improper manipulation
        ''' of the classes due to the design.
        ''' </remarks>
        Enum ObberenApplication
            ''' <summary>
            ''' Values run Business2011 0, Individual2011 1, then from 3 because of the explicit
            ''' value: Server2011 4, Premium2009 5, Enterprise2009 6, RemoteSalesTerminal2011 7,
            ''' through RemoteSalesTerminal2010 11. No member has the value 2.
            ''' </summary>
            Business2011
            Individual2011
            Enterprise2011 = 3
            Server2011
            Premium2009_SampleDataOnly
            Enterprise2009_SampleDataOnly
            RemoteSalesTerminal2011
            Individual2010_SampleDataOnly
            Business2010_SampleDataOnly
            Enterprise2010_SampleDataOnly
            RemoteSalesTerminal2010_SampleDataOnly
        End Enum

        'Interface for the private variable for the edition of obberen calling the class.
        Private CurrentObberenApplication As ObberenApplication


        ''' <summary>
        ''' Constructor for the Class. A reference to an open db connection is taken as a parameter.
        ''' </summary>
        ''' <param name="OpenConnection">[in,out] An open database connection.</param>
        ''' <remarks>
        ''' The database library does not open or close db connections. It is the responsibility of the 
        ''' calling procedure to do this. If a non-open connection is given as a parameter an error will
        ''' be thrown at the first database call.
        ''' </remarks>
        Public Sub New(ByRef OpenConnection As SqlConnection, ByVal PalladApp As ObberenApplication)
            ' Only the reference is stored. This class never opens or closes cn, and the restore
            ' methods leave it switched to master.
            cn = OpenConnection
            CurrentObberenApplication = PalladApp
        End Sub

        ''' <summary>
        ''' Inserts a copy of the Obberen GL Template into a new database (Only valid for individual and bus).
        ''' </summary>
        ''' <remarks>
        ''' An exception will be thrown if there are any non-zero Account templates in the database.
        ''' </remarks>
        Public Sub InsertGLTemplate(Optional ByVal HomeCurrencyEnterpriseOnly As String = "")
            If CurrentObberenApplication = clDBOpts.ObberenApplication.Server2011 Then
                Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")
            End If
            If CurrentObberenApplication = clDBOpts.ObberenApplication.RemoteSalesTerminal2011 Then
                Throw New ArgumentException("Remote Sales Terminal Not Allowed in Database Library Functions.")
            End If
            ' COUNT skips NULL intGLNumber values, so rows with NULL there do not block the
            ' insert.
            Dim cmdCheckAccounts As New SqlCommand("SELECT COUNT(intGLNumber) FROM tblAccounts", cn)
            Dim intAccounts As Integer = cmdCheckAccounts.ExecuteScalar()
            If intAccounts <> 0 Then
                Throw New ArgumentException("Cannot insert accounts template while accounts exist in company.")
            End If
            Dim cmd As New SqlCommand
            cmd.Connection = cn

            ' The template runs as a single command, not through RunScript, so it must not contain
            ' GO separators.
            Select Case CurrentObberenApplication
                Case clDBOpts.ObberenApplication.Individual2011
                    'Personal BS GL
                    cmd.CommandText = My.Resources.LedgerTemplates.GLIndGeneric

                Case clDBOpts.ObberenApplication.Business2011
                    'Business Default Ledger (Fixed)
                    cmd.CommandText = My.Resources.LedgerTemplates.GLBusinessGeneric

                Case clDBOpts.ObberenApplication.Enterprise2011
                    If Len(HomeCurrencyEnterpriseOnly) = 0 Then
                        Throw New ArgumentException("Cannot insert accounts without home currency code.")
                    End If
                    Dim GLEntGen As String
                    GLEntGen = My.Resources.LedgerTemplates.GLEntGeneric
                    ' Every N'ZAR in the template becomes N' followed by the given code, so USD
                    ' turns N'ZAR into N'USD. Single quotes in the code are doubled so the code
                    ' stays inside the N'...' literal.
                    GLEntGen = Replace(GLEntGen, "N'ZAR", "N'" & Replace(HomeCurrencyEnterpriseOnly, "'", "''"))
                    cmd.CommandText = GLEntGen
            End Select

            'GL Template for New 2011 Company
            cmd.ExecuteNonQuery()


        End Sub

        ''' <summary>
        ''' Inserts a copy of the Obberen Extended GL Template into a new database (Only valid for individual and bus).
        ''' </summary>
        ''' <remarks>
        ''' An exception will be thrown if there are any non-zero Account templates in the database.
        ''' </remarks>
        Public Sub InsertExtendedGLTemplate(Optional ByVal HomeCurrencyEnterpriseOnly As String = "")
            If CurrentObberenApplication = clDBOpts.ObberenApplication.Server2011 Then
                Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")
            End If
            If CurrentObberenApplication = clDBOpts.ObberenApplication.RemoteSalesTerminal2011 Then
                Throw New ArgumentException("Remote Sales Terminal Not Allowed in Database Library Functions.")
            End If
            Dim cmdCheckAccounts As New SqlCommand("SELECT COUNT(intGLNumber) FROM tblAccounts", cn)
            Dim intAccounts As Integer = cmdCheckAccounts.ExecuteScalar()
            If intAccounts <> 0 Then
                Throw New ArgumentException("Cannot insert accounts template while accounts exist in company.")
            End If
            Dim cmd As New SqlCommand
            cmd.Connection = cn

            ' As in InsertGLTemplate, the chosen template runs as one command with no GO
            ' splitting.
            Select Case CurrentObberenApplication
                Case clDBOpts.ObberenApplication.Individual2011
                    'Personal BS GL
                    cmd.CommandText = My.Resources.LedgerTemplates.GLIndExtended

                Case clDBOpts.ObberenApplication.Business2011
                    'Business Default Ledger (Fixed)
                    cmd.CommandText = My.Resources.LedgerTemplates.GLBusinessExtended

                Case clDBOpts.ObberenApplication.Enterprise2011
                    If Len(HomeCurrencyEnterpriseOnly) = 0 Then
                        Throw New ArgumentException("Cannot insert accounts without home currency code.")
                    End If
                    Dim GLEntGen As String
                    GLEntGen = My.Resources.LedgerTemplates.GLEntExtended
                    ' This uses the same N'ZAR substitution as InsertGLTemplate, applied to the
                    ' extended Enterprise template.
                    GLEntGen = Replace(GLEntGen, "N'ZAR", "N'" & Replace(HomeCurrencyEnterpriseOnly, "'", "''"))
                    cmd.CommandText = GLEntGen
            End Select

            'GL Template for New 2011 Company
            cmd.ExecuteNonQuery()


        End Sub

        ''' <summary>
        ''' Creates a new database and runs the script to create tables. 
        ''' No copy of the Template GL is Inserted.
        ''' </summary>
        ''' <param name="CompanyName">Name of Company to be created. This must be without the prefix,
        ''' as the prefix is automatically inserted by the library. CompanyName must be less than
        ''' 75 characters</param>
        ''' <remarks>
        ''' An exception will be thrown if the Database already exists.
        ''' </remarks>
        Public Sub NewDB(CompanyName As String)
            If CurrentObberenApplication = clDBOpts.ObberenApplication.Server2011 Then
                Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")
            End If
            ' The name replaces <<CompName>> in the script text. A quote or closing bracket would
            ' end the literal or identifier it lands in.
            If CompanyName Is Nothing OrElse CompanyName.IndexOfAny(New Char() {"'"c, "]"c}) >= 0 Then
                Throw New ArgumentException("Company name contains characters that are not allowed in a database name.")
            End If

            Dim strNewScript As String

            If CurrentObberenApplication = clDBOpts.ObberenApplication.Enterprise2011 Then
                strNewScript = My.Resources.NewCompany.ObberenNewEnt.ToString
            ElseIf CurrentObberenApplication = clDBOpts.ObberenApplication.RemoteSalesTerminal2011 Then
                strNewScript = My.Resources.NewCompany.ObberenNewRST.ToString
            Else
                strNewScript = My.Resources.NewCompany.ObberenNew.ToString
            End If

            If CurrentObberenApplication <> clDBOpts.ObberenApplication.RemoteSalesTerminal2011 Then
                ' For example, Acme becomes paldbAcme, or palrsAcme for a Remote Sales Terminal.
                strNewScript = Replace(strNewScript, "<<CompName>>", DatabasePrefix & CompanyName)
            Else
                strNewScript = Replace(strNewScript, "<<CompName>>", DatabasePrefixRST & CompanyName)
            End If
            RunScript(strNewScript)


            Dim cmdCheckVer As New SqlCommand("", cn)
            Select Case CurrentObberenApplication
                Case clDBOpts.ObberenApplication.Individual2011
                    ' For Individual the row is (57, 57, 2011, 'major.minor', 0, NewID()).
                    ' Business writes 1 in the edition position. These literals match
                    ' IndividualDBNumber and BusinessDBNumber.
                    cmdCheckVer.CommandText = "INSERT INTO [dbo].[tblVersion] VALUES (" & DatabaseVersion & "," & DatabaseVersion & "," & ProductYearVersion & ",'" & ProductSoftVersion & "'," & 0 & ",NewID())"

                    RunScript(My.Resources.LedgerTemplates.DepositSlipDenom)

                Case clDBOpts.ObberenApplication.Business2011
                    cmdCheckVer.CommandText = "INSERT INTO [dbo].[tblVersion] VALUES (" & DatabaseVersion & "," & DatabaseVersion & "," & ProductYearVersion & ",'" & ProductSoftVersion & "'," & 1 & ",NewID())"

                    RunScript(My.Resources.LedgerTemplates.DepositSlipDenom)

                Case clDBOpts.ObberenApplication.Enterprise2011

                    ' The Enterprise row has a seventh value: (1030, 1030, 2011, 'major.minor', 3,
                    ' NewID(), 100009).
                    cmdCheckVer.CommandText = "INSERT INTO [dbo].[tblVersion] VALUES (" & DatabaseVersionEnterprise & "," _
                                              & DatabaseVersionEnterprise & "," _
                                              & ProductYearVersion & ",'" _
                                              & ProductSoftVersion & "'," _
                                              & EnterpriseDBNumber & ",NewID()," _
                                              & DatabaseVersionRST & ")"

                    Dim cmdCurrDict As New SqlCommand
                    cmdCurrDict.Connection = cn

                    ' The currency dictionary runs as one command, not split on GO.
                    cmdCurrDict.CommandText = My.Resources.LedgerTemplates.CurrencyDictionary
                    cmdCurrDict.ExecuteNonQuery()

                    RunScript(My.Resources.LedgerTemplates.DepositSlipDenom)

                Case clDBOpts.ObberenApplication.RemoteSalesTerminal2011
                    ' The Remote Sales Terminal row has five values and no edition number:
                    ' (100009, 100009, 2011, 'major.minor', NewID()).
                    cmdCheckVer.CommandText = "INSERT INTO [dbo].[tblVersion] VALUES (" & DatabaseVersionRST & "," & DatabaseVersionRST & "," & ProductYearVersion & ",'" & ProductSoftVersion & "',NewID())"
            End Select

            cmdCheckVer.ExecuteNonQuery()

        End Sub

        ''' <summary>
        ''' Creates a copy of the attached database with the given new company name.
        ''' </summary>
        ''' <param name="NewCompanyName">Name of the new company. This should not contain the prefix as
        ''' this is applied automatically.</param>
        ''' <remarks>
        ''' Throws error if an invalid database name is given, or the new database name already exists. Also
        ''' a copy of the original database will be placed in the "C:\" directory as "C:/newCompanyName.palbk"
        ''' </remarks>
        Public Sub CopyDB(NewCompanyName As String)
            Dim strDataDirectory As String
            ' The directory is read while cn is still on the source database, so the copy's files
            ' land next to that database's first file.
            strDataDirectory = GetSQLDataDirectory()

            'Setup New DB on Server
            Dim cmdBackup As New SqlCommand
            cmdBackup.Connection = cn

            ' SQL Server writes this path on its own machine. The file is left in place after the
            ' copy, and INIT overwrites any backup sets already in it. The name here has no
            ' prefix: Acme gives C:\Acme.palbk.
            Dim strBackupFile As String = "C:\" & NewCompanyName & ".palbk"
            Dim StrBackupExistingDB As String = "BACKUP DATABASE @SQDatabase"
            Dim StrBkupExistingFile As String = " TO DISK = @SQFileName WITH DESCRIPTION = 'Obberen', PASSWORD = '<BACKUP_PASSWORD>', INIT, SKIP"
            cmdBackup.CommandText = StrBackupExistingDB & StrBkupExistingFile
            cmdBackup.Parameters.AddWithValue("@SQDatabase", cn.Database)
            cmdBackup.Parameters.AddWithValue("@SQFileName", strBackupFile)
            cmdBackup.CommandTimeout = 240
            cmdBackup.ExecuteNonQuery()

            'Restore the Database.
            Dim strDataFileName As String
            Dim strLogFileName As String

            ' Here the prefix is added: Acme becomes database paldbAcme, with files paldbAcme.mdf
            ' and paldbAcme.ldf.
            Dim strNewDBName As String = DatabasePrefix & NewCompanyName

            Dim cmdGetFileNames As New SqlCommand("RESTORE FILELISTONLY FROM DISK = @SQFileName WITH PASSWORD = '<BACKUP_PASSWORD>'", cn)
            cmdGetFileNames.Parameters.AddWithValue("@SQFileName", strBackupFile)

            strDataFileName = ""
            strLogFileName = ""
            ' The logical names come from the backup just written so MOVE can relocate the files.
            ' Without MOVE, the restore would point at the files of the database being copied.
            Using DBList As SqlDataReader = cmdGetFileNames.ExecuteReader
                While DBList.Read
                    If StrComp(Trim(DBList(2)), "D", CompareMethod.Binary) = 0 Then
                        strDataFileName = Trim(DBList(0))
                    ElseIf StrComp(Trim(DBList(2)), "L", CompareMethod.Binary) = 0 Then
                        strLogFileName = Trim(DBList(0))
                    End If
                End While
                DBList.Close()
            End Using

            Dim cmdCopyDB As New SqlCommand
            cmdCopyDB.Connection = cn
            ' There is no REPLACE, so the restore is refused when a database of the new name
            ' already exists.
            Dim strCopyNewDB As String = "RESTORE DATABASE @SQDatabase FROM DISK = @SQFileName WITH PASSWORD = '<BACKUP_PASSWORD>', " & _
                                         "MOVE @SQDataName TO @SQDataFile, MOVE @SQLogName TO @SQLogFile, RECOVERY"

            cmdCopyDB.CommandText = strCopyNewDB
            cmdCopyDB.Parameters.AddWithValue("@SQDatabase", strNewDBName)
            cmdCopyDB.Parameters.AddWithValue("@SQFileName", strBackupFile)
            cmdCopyDB.Parameters.AddWithValue("@SQDataName", strDataFileName)
            cmdCopyDB.Parameters.AddWithValue("@SQDataFile", strDataDirectory & "\" & DatabasePrefix & NewCompanyName & ".mdf")
            cmdCopyDB.Parameters.AddWithValue("@SQLogName", strLogFileName)
            cmdCopyDB.Parameters.AddWithValue("@SQLogFile", strDataDirectory & "\" & DatabasePrefix & NewCompanyName & ".ldf")
            cmdCopyDB.CommandTimeout = 240
            cmdCopyDB.ExecuteNonQuery()

        End Sub

        ''' <summary>
        ''' Attaches the lastest available sample database for the connected ObberenApplication to the Server.
        ''' </summary>
        ''' <remarks>
        ''' If CurrentObberenApplication is set to server2011 then an error is thrown.
        ''' </remarks>
        Public Sub RestoreSampleDB2011()
            If CurrentObberenApplication = clDBOpts.ObberenApplication.Server2011 Then
                Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")
            End If

            ' Only the four 2011 editions have a case. The sample-data-only values do nothing
            ' here.
            Select Case CurrentObberenApplication
                Case clDBOpts.ObberenApplication.Individual2011
                    RunScript(My.Resources.Sample2011.SampleIndividual2011)

                Case clDBOpts.ObberenApplication.Business2011
                    RunScript(My.Resources.Sample2011.SampleBusiness2011)

                Case clDBOpts.ObberenApplication.Enterprise2011
                    RunScript(My.Resources.Sample2011.SampleEnterprise2011)

                Case clDBOpts.ObberenApplication.RemoteSalesTerminal2011
                    RunScript(My.Resources.Sample2011.SampleRST2011)

            End Select

        End Sub

        Public Sub RestoreSampleDB2010()
            If CurrentObberenApplication = clDBOpts.ObberenApplication.Server2011 Then
                Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")
            End If

            ' Enterprise2010_SampleDataOnly has no case and does nothing here.
            Select Case CurrentObberenApplication
                Case clDBOpts.ObberenApplication.Individual2010_SampleDataOnly
                    RunScript(My.Resources.Sample2010.SampleIndividual2010)

                Case clDBOpts.ObberenApplication.Business2010_SampleDataOnly
                    RunScript(My.Resources.Sample2010.SampleBusiness2010)

                Case clDBOpts.ObberenApplication.RemoteSalesTerminal2010_SampleDataOnly
                    RunScript(My.Resources.Sample2010.SampleRST2010)

            End Select
        End Sub

        Public Sub RestoreSampleDB2009QuataRoOnly()
            If CurrentObberenApplication = clDBOpts.ObberenApplication.Server2011 Then
                Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")
            End If

            ' Only the two 2009 sample-data values do anything. Every other application returns
            ' without running a script.
            Select Case CurrentObberenApplication
                Case clDBOpts.ObberenApplication.Premium2009_SampleDataOnly
                    RunScript(My.Resources.Sample2009.SampleBusiness2009)

                Case clDBOpts.ObberenApplication.Enterprise2009_SampleDataOnly
                    RunScript(My.Resources.Sample2009.SampleEnterprise2009)
            End Select

        End Sub

        ''' <summary>
        ''' Returns the directory which SQL Server stores the databases into. This is returned from the master
        ''' database on the server.
        ''' </summary>
        ''' <returns>The SQL Data Directory in which databases are stored.</returns>
        ''' <remarks>
        ''' There are a couple different methods used in order to obtain this information which are tried in
        ''' sequence until one returns a result.
        ''' </remarks>
        Public Function GetSQLDataDirectory() As String
            Dim strDataDirectory As String = ""
            Try
                ' sp_helpfile lists the files of the database cn is currently on, so the result is
                ' that database's folder, not necessarily the server default. Any failure,
                ' including an empty result, falls through to the master lookup below.
                Dim cmdGetData As New SqlCommand("sp_helpfile", cn)
                cmdGetData.CommandType = System.Data.CommandType.StoredProcedure

                Using rdrGetData As SqlDataReader = cmdGetData.ExecuteReader()
                    rdrGetData.Read()
                    ' Only the filename column of the first row is used.
                    strDataDirectory = rdrGetData(2)
                    rdrGetData.Close()
                End Using

                strDataDirectory = Trim(strDataDirectory)
                If Len(strDataDirectory) > 0 Then
                    Dim myFileInfo As New FileInfo(strDataDirectory)
                    ' For example, D:\SQLData\paldbAcme.mdf gives D:\SQLData.
                    strDataDirectory = myFileInfo.DirectoryName
                    Return strDataDirectory
                End If
            Catch ex As Exception
                strDataDirectory = ""
            End Try
            Try

                ' This cuts master's data file path just before master.mdf. C:\Data\master.mdf
                ' gives C:\Data\, and FileInfo.DirectoryName then drops the trailing slash,
                ' leaving C:\Data.
                Dim cmdGetData As New SqlCommand("SELECT SUBSTRING(physical_name, 1, CHARINDEX(N'master.mdf', LOWER(physical_name)) - 1) FROM master.sys.master_files WHERE database_id = 1 AND file_id = 1", cn)
                strDataDirectory = cmdGetData.ExecuteScalar()

                strDataDirectory = Trim(strDataDirectory)
                If Len(strDataDirectory) > 0 Then
                    Dim myFileInfo As New FileInfo(strDataDirectory)
                    strDataDirectory = myFileInfo.DirectoryName
                    Return strDataDirectory
                End If
                ' This is only reached when both lookups return an empty path.
                Throw New Exception("Default SQL data directory cannot be located.")
            Catch ex As Exception
                Throw ex
            End Try

        End Function

        ''' <summary>
        ''' Returns a string array of header information from a backup file. This can be used
        ''' on a Obberen backup file or on the raw file before or after restoring to get 
        ''' database information. The string array is arranged as follows:
        ''' Index 0 - Database Foldername
        ''' Index 1 - Database name
        ''' Index 2 - Database owner on server
        ''' Index 3 - Base dbname of file
        ''' Index 4 - The original name of the database (including prefix)
        ''' Index 5 - Date and time of database creation
        ''' Index 6 - Date and time of database modification
        ''' Index 7 - Date and time of backup creation
        ''' Index 8 - Vendor number of version of database (Not dotnet version) - Version numbers not matched.
        ''' Index 9 - Version of Database Backed up (Not related to dotnet version numbers)
        ''' </summary>
        ''' <returns>An array containing values in this form:
        ''' [ FolderName, DBName, DBOwner, RawDBName, PalOrigDBName, DBCreation, DBModification, 
        '''   BackupCreation, ServerVersion, PalDBVersion ]
        ''' and indexed 0 to 9.
        ''' </returns>
        ''' <remarks>This procedure uses the RESTORE HEADERONLY command to obtain the information.</remarks>
        Public Function RestoreHeaderListOnly(ByVal FileToRestore As String) As String()
            Dim cmdLoadList As New SqlCommand("RESTORE HEADERONLY FROM DISK = @SQFileName", cn)
            cmdLoadList.Parameters.AddWithValue("@SQFileName", FileToRestore)

            ' Bounds 0 to 10 give eleven slots. Index 10 is never set and stays Nothing.
            Dim strHeaderArr(10) As String

            Using BackupInfo As SqlDataReader = cmdLoadList.ExecuteReader()
                ' Only the first backup set in the file is read. A file with no set makes Read
                ' return False, and the field reads below then throw.
                BackupInfo.Read()

                If Not BackupInfo.IsDBNull(1) Then
                    strHeaderArr(0) = BackupInfo(1)
                Else
                    strHeaderArr(0) = ""
                End If
                strHeaderArr(1) = BackupInfo(7)
                strHeaderArr(2) = BackupInfo(8)
                ' Replace is case-sensitive and removes the prefix anywhere in the name: paldbAcme
                ' gives Acme.
                strHeaderArr(3) = Replace(BackupInfo(9), DatabasePrefix, "")
                strHeaderArr(4) = BackupInfo(9)
                strHeaderArr(5) = Format(CDate(BackupInfo(11)), "GENERAL DATE")
                strHeaderArr(6) = Format(CDate(BackupInfo(17)), "GENERAL DATE")
                strHeaderArr(7) = Format(CDate(BackupInfo(18)), "GENERAL DATE")
                Dim strServerVersion As String = BackupInfo(23)
                strServerVersion = Trim(strServerVersion)
                ' The text is trimmed and compared ignoring case. Any value other than 80, 90 or
                ' 100 is returned as read.
                If StrComp(strServerVersion, "80", CompareMethod.Text) = 0 Then
                    strHeaderArr(8) = "SQL Server 2000"
                ElseIf StrComp(strServerVersion, "90", CompareMethod.Text) = 0 Then
                    strHeaderArr(8) = "SQL Server 2005"
                ElseIf StrComp(strServerVersion, "100", CompareMethod.Text) = 0 Then
                    strHeaderArr(8) = "SQL Server 2008"
                Else
                    strHeaderArr(8) = BackupInfo(23)
                End If
                strHeaderArr(9) = BackupInfo(10)

                BackupInfo.Close()
            End Using

            Return strHeaderArr

        End Function

        ''' <summary>
        ''' Restores the existing DB on server under the database name given. 
        ''' </summary>
        ''' <param name="DatabaseName">The name of the database to be restored over.</param>
        ''' <param name="FileToRestore">The complete path and filename to be restored from.</param>
        ''' <returns>String containing the SQL DB Folder name.</returns>
        ''' <remarks>
        ''' 1) OK for Premium->Individual conversion, no new company is created.
        ''' 2) Not OK for creating a new company for same reasons as 1)
        ''' </remarks>
        Public Function RestoreDB(ByVal DatabaseName As String, ByVal FileToRestore As String) As String
            Dim strDataDirectory As String = ""
            Dim strDataFileName As String = ""
            Dim strLogFileName As String = ""

            ' This must come before the switch to master. sp_helpfile reports on the current
            ' database, so after ChangeDatabase the folder would come from master's files instead.
            strDataDirectory = GetSQLDataDirectory() 'SQL Directory

            'Change Current Database And Restore From Disk
            cn.ChangeDatabase("Master")

            ' cn stays on master after this method returns. The caller owns the connection and
            ' must switch it back.
            Dim cmdGetFileNames As New SqlCommand("RESTORE FILELISTONLY FROM DISK = @SQFileName", cn)
            cmdGetFileNames.Parameters.AddWithValue("@SQFileName", FileToRestore)

            Using DBList As SqlDataReader = cmdGetFileNames.ExecuteReader
                While DBList.Read
                    ' Type D marks a data file and L a log file. Only the last file of each type
                    ' is kept, and the MOVE clauses below relocate just one data file and one log
                    ' file.
                    If StrComp(Trim(DBList(2)), "D", CompareMethod.Binary) = 0 Then
                        strDataFileName = Trim(DBList(0))
                    ElseIf StrComp(Trim(DBList(2)), "L", CompareMethod.Binary) = 0 Then
                        strLogFileName = Trim(DBList(0))
                    End If
                End While
                DBList.Close()
            End Using

            Dim cmdCopyDB As New SqlCommand
            cmdCopyDB.Connection = cn

            ' REPLACE overwrites an existing database of this name. The files are named after
            ' DatabaseName exactly as passed, so passing paldbAcme gives paldbAcme.mdf and
            ' paldbAcme.ldf in the data directory.
            Dim strCopyNewDB As String = "RESTORE DATABASE @SQDatabase FROM DISK = @SQFileName WITH " & _
                                         "MOVE @SQDataName TO @SQDataFile, MOVE @SQLogName TO @SQLogFile, RECOVERY, REPLACE"

            cmdCopyDB.CommandText = strCopyNewDB
            cmdCopyDB.Parameters.AddWithValue("@SQDatabase", DatabaseName)
            cmdCopyDB.Parameters.AddWithValue("@SQFileName", FileToRestore)
            cmdCopyDB.Parameters.AddWithValue("@SQDataName", strDataFileName)
            cmdCopyDB.Parameters.AddWithValue("@SQDataFile", strDataDirectory & "\" & DatabaseName & ".mdf")
            cmdCopyDB.Parameters.AddWithValue("@SQLogName", strLogFileName)
            cmdCopyDB.Parameters.AddWithValue("@SQLogFile", strDataDirectory & "\" & DatabaseName & ".ldf")
            cmdCopyDB.CommandTimeout = 240
            cmdCopyDB.ExecuteNonQuery()

            Return strDataFileName 'For use in case a new company needs to be 
            'created with this database name. By passing this value back to the 
            'calling procedure it is possible for the calling procedure to use 
            'this same data file name without reloading the file list.

        End Function

        ''' <summary>
        ''' Restores the database file given into a new company under the new name given. If the new company
        ''' exists on the server it is replaced with the backup file being restored.
        ''' </summary>
        ''' <param name="FileToRestore">Full path name of the palbk file to be restored.</param>
        ''' <param name="NewCoName">Name of new company excluding prefix. Prefix is applied automatically.</param>
        Public Sub RestoreDBAsNew(ByVal FileToRestore As String, ByVal NewCoName As String)
            Dim strDataDirectory As String
            strDataDirectory = GetSQLDataDirectory() 'SQL Directory

            'Change Current Database And Restore From Disk
            cn.ChangeDatabase("Master")


            ' cn stays on master after this method returns, as in RestoreDB.
            Dim cmdGetFileNames As New SqlCommand("RESTORE FILELISTONLY FROM DISK = @SQFileName", cn)
            cmdGetFileNames.Parameters.AddWithValue("@SQFileName", FileToRestore)

            Dim strDataFileName As String = ""
            Dim strLogFileName As String = ""

            Using DBList As SqlDataReader = cmdGetFileNames.ExecuteReader
                While DBList.Read
                    If StrComp(Trim(DBList(2)), "D", CompareMethod.Binary) = 0 Then
                        strDataFileName = Trim(DBList(0))
                    ElseIf StrComp(Trim(DBList(2)), "L", CompareMethod.Binary) = 0 Then
                        strLogFileName = Trim(DBList(0))
                    End If
                End While
                DBList.Close()
            End Using

            Dim cmdCopyDB As New SqlCommand
            cmdCopyDB.Connection = cn

            Dim strCopyNewDB As String = "RESTORE DATABASE @SQDatabase FROM DISK = @SQFileName WITH " & _
                                         "MOVE @SQDataName TO @SQDataFile, MOVE @SQLogName TO @SQLogFile, RECOVERY"

            cmdCopyDB.CommandText = strCopyNewDB
            ' The prefix is added to NewCoName for the database and both file names. For example,
            ' Acme restores as database paldbAcme with paldbAcme.mdf. Unlike RestoreDB,
            ' there is no REPLACE.
            cmdCopyDB.Parameters.AddWithValue("@SQDatabase", DatabasePrefix & NewCoName)
            cmdCopyDB.Parameters.AddWithValue("@SQFileName", FileToRestore)
            cmdCopyDB.Parameters.AddWithValue("@SQDataName", strDataFileName)
            cmdCopyDB.Parameters.AddWithValue("@SQDataFile", strDataDirectory & "\" & DatabasePrefix & NewCoName & ".mdf")
            cmdCopyDB.Parameters.AddWithValue("@SQLogName", strLogFileName)
            cmdCopyDB.Parameters.AddWithValue("@SQLogFile", strDataDirectory & "\" & DatabasePrefix & NewCoName & ".ldf")
            cmdCopyDB.CommandTimeout = 240
            cmdCopyDB.ExecuteNonQuery()

        End Sub

        ''' <summary>
        ''' Creates a Obberen Accounting backup of the currently active database according to the 
        ''' file location passed as a parameter.
        ''' </summary>
        ''' <param name="FileLocation">The location where the backup file will be created.</param>
        ''' <remarks>
        ''' No validation is performed on the file location or name. A backup will be created on the server
        ''' in the location given if it is a valid and an error message will be displayed if there are any
        ''' problems.
        ''' </remarks>
        Public Sub BackupCurrent(ByVal FileLocation As String)
            ' INIT overwrites existing backup sets in the file, and SKIP ignores their expiry
            ' dates. The path is resolved on the SQL Server machine.
            Dim cmdBackup As New SqlCommand("BACKUP DATABASE @SQDataBase TO DISK = @SQFileName WITH DESCRIPTION = 'Obberen Accounting Company Backup', INIT, SKIP", cn)

            cmdBackup.Parameters.AddWithValue("@SQDatabase", cn.Database)
            cmdBackup.Parameters.AddWithValue("@SQFileName", FileLocation)
            cmdBackup.CommandTimeout = 240
            cmdBackup.ExecuteNonQuery()

        End Sub

        ''' <summary>
        ''' Attaches a database to the server under NewDatabaseName. The database name for the existing mdf file 
        ''' cannot already be attached to the server under any database name. If its already attached this procedure
        ''' will throw an SQL error.
        ''' </summary>
        ''' <param name="NewDatabaseName">The database and company name for Obberen</param>
        ''' <param name="DataFile">The MDF file to be attached</param>
        ''' <remarks>
        ''' This does not VALIDATE the DB prefix creation.
        ''' This only attaches the database, and assumes that the associate LDF file is in the same directory.
        ''' 
        ''' syntax:    CREATE DATABASE newname ON (FILENAME = 'dbpath') FOR ATTACH_REBUILD_LOG
        ''' </remarks>
        Public Sub AttachDatabase(ByVal NewDatabaseName As String, ByVal DataFile As String)
            ' Closing brackets are doubled to keep the name inside the identifier, so A]B becomes
            ' [A]]B]. Single quotes in the path are doubled to keep it inside the literal.
            ' ATTACH_REBUILD_LOG creates a new log when the LDF cannot be found.
            Dim cmdAttachDB As New SqlCommand("CREATE DATABASE [" & Replace(NewDatabaseName, "]", "]]") & "] ON (FILENAME = '" & Replace(DataFile, "'", "''") & "') FOR ATTACH_REBUILD_LOG", cn)
            cmdAttachDB.CommandTimeout = 240
            cmdAttachDB.ExecuteNonQuery()
        End Sub

        ''' <summary>
        ''' Detaches a Obberen Accounting database from the server.
        ''' </summary>
        ''' <param name="DatabaseName">The database name as provided by SQL Server.</param>
        ''' <remarks>
        ''' Utilizes the system SQL Server Stored Procedure for this functionality. 
        ''' NO VALIDATION IS PERFORMED ON THE INPUT DATABASE NAME. However, an error will be 
        ''' thrown if the connection to the Obberen database model being used does not match
        ''' this database.
        ''' In this way, the Database server model can be used prior to attaching to a company
        ''' while versions relating to a company can be used as protection against invalid
        ''' inputs.
        ''' </remarks>
        Public Sub DetachDatabase(ByVal DatabaseName As String)
            Dim cmdDetachDB As New SqlCommand("sp_detach_db", cn)
            cmdDetachDB.CommandType = System.Data.CommandType.StoredProcedure
            cmdDetachDB.Parameters.AddWithValue("@dbname", DatabaseName)
            ' With skipchecks False, sp_detach_db updates statistics before detaching. The
            ' database must not be in use, including by cn itself.
            cmdDetachDB.Parameters.AddWithValue("@skipchecks", "False")
            cmdDetachDB.CommandTimeout = 240
            cmdDetachDB.ExecuteNonQuery()
        End Sub

#Region "Database Utility Interfaces"
        ''' <summary>
        ''' Interface to a validation option for Obberen Accounting databases. All databases created with validation code
        ''' will have a prefix applied to enable filtering of the databases from the server.
        ''' </summary>
        ''' <param name="DatabaseName">The database name as specified by the SQL Server master model.</param>
        ''' <returns>Boolean giving the database status (TRUE = Obberen Accounting Database).</returns>
        Public Function IsObberenCompanyDatabase(ByVal DatabaseName As String) As Boolean
            ' The comparison ignores case, so PALDBAcme and paldbAcme both count. A name shorter
            ' than the prefix returns False.
            If StrComp(Mid(DatabaseName, 1, Len(clDBOpts.DatabasePrefix)), clDBOpts.DatabasePrefix, CompareMethod.Text) = 0 Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Interface to a validation option for Obberen Accounting RST databases. All databases created with validation code
        ''' will have a prefix applied to enable filtering of the databases from the server.
        ''' </summary>
        ''' <param name="DatabaseName">The database name as specified by the SQL Server master model.</param>
        ''' <returns>Boolean giving the RST database status (TRUE = Obberen Accounting RST Database).</returns>
        Public Function IsRemoteSalesTerminalDatabase(ByVal DatabaseName As String) As Boolean
            If StrComp(Mid(DatabaseName, 1, Len(clDBOpts.DatabasePrefixRST)), clDBOpts.DatabasePrefixRST, CompareMethod.Text) = 0 Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Returns the name of a company without the database prefix. Can be used for both RST and normal databases.
        ''' </summary>
        ''' <param name="DatabaseName">The name of the databse with prefix.</param>
        ''' <returns>The database name without the prefix.</returns>
        ''' <remarks>
        ''' If an empty string is passed as a parameter this will always return an empty prefix.
        ''' </remarks>
        Public Function ReturnCoNameWithoutPrefix(ByVal DatabaseName As String) As String
            ' This always strips as many characters as DatabasePrefix has. It works for RST names
            ' only because palrs is the same length. paldbAcme gives Acme, palrsShop gives Shop,
            ' and a name of five characters or fewer gives "".
            Return Mid(DatabaseName, Len(clDBOpts.DatabasePrefix) + 1)
        End Function

#End Region

        ''' <summary>
        ''' Enterprise 2011 code for connecting to a Premium 2011 database.
        ''' Inserts new tables and fields into Premium Database and renames original tables to 
        ''' appropriate values. This P2P version is just the Tables, as most application requires
        ''' or supports this part first.
        ''' </summary>
        Public Sub UpgradeDBforEnterpriseCross()
            If CurrentObberenApplication <> clDBOpts.ObberenApplication.Enterprise2011 Then
                Throw New ArgumentException("Upgrade to Enterprise is only allowed to be performed by Enterprise application.")
            End If

            ' 57 equals DatabaseVersion and CrossToEnterpriseDBNumber, so this walks the ordinary
            ' step chain up to version 57.
            UpgradeDB(57)
        End Sub

        ''' <summary>
        ''' Enterprise 2011 Release code for new tables and support for Premium Database
        ''' under code. Development of tables only, supports functionality.
        ''' </summary>
        Public Sub UpgradeDBEnterpriseCross1Tables()
            If CurrentObberenApplication <> clDBOpts.ObberenApplication.Enterprise2011 Then
                Throw New ArgumentException("Upgrade to Enterprise is only allowed to be performed by Enterprise application.")
            End If

            RunScript(My.Resources.EnterpriseCross.EnterpriseCross1)

            'Insert Default 
            Dim cmdCurrDict As New SqlCommand
            cmdCurrDict.Connection = cn

            cmdCurrDict.CommandText = My.Resources.LedgerTemplates.CurrencyDictionary
            ' The dictionary resource runs as a single command, so it must be one batch with no GO
            ' separators.
            cmdCurrDict.ExecuteNonQuery()

            ' These VALUES lists are positional and depend on the column order of tblTerms after
            ' EnterpriseCross1. Running this method a second time inserts both terms again.
            Dim cmdTerms As New SqlCommand("INSERT INTO [dbo].[tblTerms] VALUES ('30 Days From Invoice',2,30,0,0,10,0,0,0,1,1,0,1)", cn)
            cmdTerms.ExecuteNonQuery()

            Dim cmdTermsSt As New SqlCommand("INSERT INTO [dbo].[tblTerms] VALUES ('30 Days From Statement',2,30,1,0,10,0,0,0,0,0,0,1)", cn)
            cmdTermsSt.ExecuteNonQuery()

        End Sub

        ''' <summary>
        ''' Enterprise 2011 Release code for adding new relationships and tables for
        ''' cross upgrading of a premium database to Enterprise 2011 format.
        ''' </summary>
        Public Sub UpgradeDBEnterpriseCross2Relationships()
            If CurrentObberenApplication <> clDBOpts.ObberenApplication.Enterprise2011 Then
                Throw New ArgumentException("Upgrade to Enterprise is only allowed to be performed by Enterprise application.")
            End If

            RunScript(My.Resources.EnterpriseCross.EnterpriseCross2)

            ' There is no WHERE clause, so every tblVersion row is set: intVersion to 1030,
            ' intYear to 2011 and intDBVersion to 3.
            Dim cmdVerChk As New SqlCommand("UPDATE tblVersion SET intVersion = @SQVersion, intYear = @SQYear," & _
                                             "intDBVersion = @SQDBVersion", cn)
            cmdVerChk.Parameters.AddWithValue("@SQVersion", DatabaseVersionEnterprise)
            cmdVerChk.Parameters.AddWithValue("@SQYear", ProductYearVersion)
            cmdVerChk.Parameters.AddWithValue("@SQDBVersion", EnterpriseDBNumber)
            cmdVerChk.ExecuteNonQuery()

        End Sub

        ''' <summary>
        ''' Upgrades a database based on version. 
        ''' </summary>
        ''' <param name="SoftwareDBVersion">The current database version based on the software.</param>
        Public Sub UpgradeDB(ByVal SoftwareDBVersion As Integer)
            If CurrentObberenApplication = clDBOpts.ObberenApplication.Server2011 Then
                Throw New ArgumentException("Server Application Not Allowed in Database Library Functions.")
            End If

            'Checks and upgrades version.
            Do
                'Fetch current database version
                Dim cmdVerChk As New SqlCommand("SELECT intVersion FROM tblVersion", cn)
                ' intVersion is read again on every pass, so each upgrade script must raise it; a
                ' script that leaves it unchanged makes the same step run again. If tblVersion has
                ' no row, ExecuteScalar returns Nothing, which reads as 0.
                Dim intDBVersion As Integer = cmdVerChk.ExecuteScalar()

                ' This is the normal way out. For example, a database at 55 upgraded to 57 runs
                ' step 56, then step 57, and returns on the third read.
                If intDBVersion >= SoftwareDBVersion Then
                    Return
                End If

                'We are upgrading from the next number
                intDBVersion += 1

                ' The stored version has already been incremented, so each Case label is the
                ' version being reached. A database stored at 16 runs Case 17.
                Dim strUpgradeScript As String = ""

                'Upgrade Script
                Select Case intDBVersion
                    ' Stored versions 1 to 15 stop here before anything changes. A stored 0, or an
                    ' empty tblVersion, becomes 1 and falls to Case Else instead.
                    Case 2 To 16
                        Throw New Exception("Database Version earlier than 16 not supported.")

                    Case 17
                        strUpgradeScript = My.Resources.Upgrade2008.Database17
                        UpgradeDBVersionDropDefaultColumn("tblInvCat", "decMarkup")
                    Case 18
                        strUpgradeScript = My.Resources.Upgrade2008.Database18
                        UpgradeDBVersionDropDefaultColumn("tblForms", "strSTQ")
                    Case 19
                        strUpgradeScript = My.Resources.Upgrade2008.Database19
                    ' DatabaseVersionSMS is 20, so this label is step 20. Changing that constant
                    ' moves the Database20 script to another step.
                    Case DatabaseVersionSMS
                        strUpgradeScript = My.Resources.Upgrade2008.Database20
                    Case 21
                        strUpgradeScript = My.Resources.Upgrade2008.Database21
                    Case 22
                        strUpgradeScript = My.Resources.Upgrade2008.Database22
                    Case 23
                        strUpgradeScript = My.Resources.Upgrade2008.Database23
                    Case 24
                        strUpgradeScript = My.Resources.Upgrade2008.Database24
                    Case 25
                        strUpgradeScript = My.Resources.Upgrade2008.Database25
                    Case 26
                        strUpgradeScript = My.Resources.Upgrade2008.Database26
                    Case 27
                        strUpgradeScript = My.Resources.Upgrade2008.Database27
                    Case 28
                        strUpgradeScript = My.Resources.Upgrade2008.Database28
                    Case 29
                        strUpgradeScript = My.Resources.Upgrade2008.Database29
                    Case 30
                        strUpgradeScript = My.Resources.Upgrade2008.Database30
                    Case 31
                        strUpgradeScript = My.Resources.Upgrade2008.Database31

                        ' This UPDATE runs before the Database31 script, because RunScript is only
                        ' reached after the Select. It has no WHERE clause, so every tblVersion
                        ' row gets the edition number. Only Individual, Business and Enterprise
                        ' 2011 add @SQDBVersion; for any other application the parameter is never
                        ' declared and the UPDATE fails at this step.
                        Dim cmdUpgradeDBType As New SqlCommand("UPDATE tblVersion SET intDBVersion = @SQDBVersion", cn)
                        Select Case CurrentObberenApplication
                            Case ObberenApplication.Individual2011
                                cmdUpgradeDBType.Parameters.AddWithValue("@SQDBVersion", IndividualDBNumber).SqlDbType = SqlDbType.Int

                            Case ObberenApplication.Business2011
                                cmdUpgradeDBType.Parameters.AddWithValue("@SQDBVersion", BusinessDBNumber).SqlDbType = SqlDbType.Int

                            Case ObberenApplication.Enterprise2011
                                cmdUpgradeDBType.Parameters.AddWithValue("@SQDBVersion", EnterpriseDBNumber).SqlDbType = SqlDbType.Int

                        End Select
                        cmdUpgradeDBType.ExecuteNonQuery()
                    Case 32
                        strUpgradeScript = My.Resources.Upgrade2008.Database32
                    Case 33
                        strUpgradeScript = My.Resources.Upgrade2008.Database33
                    Case 34
                        strUpgradeScript = My.Resources.Upgrade2008.Database34
                        UpgradeDBVersionDropDefaultColumn("tblTax", "bitProcessed")
                    Case 35
                        strUpgradeScript = My.Resources.Upgrade2008.Database35
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOSItem")
                    Case 36
                        strUpgradeScript = My.Resources.Upgrade2008.Database36
                    Case 37
                        strUpgradeScript = My.Resources.Upgrade2009.Database37
                    Case 38
                        strUpgradeScript = My.Resources.Upgrade2009.Database38
                    Case 39
                        strUpgradeScript = My.Resources.Upgrade2009.Database39
                    Case 40
                        strUpgradeScript = My.Resources.Upgrade2009.Database40
                    Case 41
                        strUpgradeScript = My.Resources.Upgrade2009.Database41
                    Case 42
                        strUpgradeScript = My.Resources.Upgrade2010.Database42
                    Case 43
                        ' Any drawer whose intStatus is not 3 stops the upgrade here, before the
                        ' drops below touch tblUsers.
                        Dim cmdPOSdr As New SqlCommand("SELECT COUNT(strDrawerName) FROM tblPOSDrs WHERE intStatus <> 3", cn)

                        Dim intOpenData As Integer = cmdPOSdr.ExecuteScalar()
                        If intOpenData > 0 Then
                            Throw New ArgumentException("All POS drawers must be closed before upgrading data. POS is no longer supported in Premium beginning in 2010. Please upgrade to Enterprise Edition")
                        End If

                        strUpgradeScript = My.Resources.Upgrade2010.Database43
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOS")
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOSCash")
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOSDrop")
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnPOSReports")
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnWHRec")
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnWHPick")
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnWHBatch")
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnWHReports")

                    Case 44

                        ' The drops run before the Database44 script, which only executes after
                        ' the Select ends. Nothing is wrapped in a transaction, so if the script
                        ' then fails, these columns are already gone while intVersion still reads
                        ' 43.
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
                        strUpgradeScript = My.Resources.Upgrade2010.Database44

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
                        strUpgradeScript = My.Resources.Upgrade2010.Database45

                    Case 46
                        UpgradeDBVersionDropDefaultColumn("tblInvBOM", "strPartDesc")
                        strUpgradeScript = My.Resources.Upgrade2010.Database46

                    Case 47
                        strUpgradeScript = My.Resources.Upgrade2010.Database47

                    Case 48
                        strUpgradeScript = My.Resources.Upgrade2010.Database48

                    Case 49
                        strUpgradeScript = My.Resources.Upgrade2011.Database49

                    Case 50
                        strUpgradeScript = My.Resources.Upgrade2011.Database50

                    Case 51
                        strUpgradeScript = My.Resources.Upgrade2011.Database51

                    Case 52
                        strUpgradeScript = My.Resources.Upgrade2011.Database52

                    Case 53
                        strUpgradeScript = My.Resources.Upgrade2011.Database53

                    Case 54
                        strUpgradeScript = My.Resources.Upgrade2011.Database54
                    Case 55
                        strUpgradeScript = My.Resources.Upgrade2011.Database55
                    Case 56
                        strUpgradeScript = My.Resources.Upgrade2011.Database56
                    Case 57
                        strUpgradeScript = My.Resources.Upgrade2011.Database57

                        ''''
                        ''Enterprise Versions
                        ''''
                    Case 1000
                        Exit Do
                    Case 1001
                        strUpgradeScript = My.Resources.Upgrade2009.Database1001
                    Case 1002
                        strUpgradeScript = My.Resources.Upgrade2009.Database1002
                    Case 1003
                        strUpgradeScript = My.Resources.Upgrade2009.Database1003
                    Case 1004
                        strUpgradeScript = My.Resources.Upgrade2009.Database1004
                    Case 1005
                        strUpgradeScript = My.Resources.Upgrade2009.Database1005
                    Case 1006
                        strUpgradeScript = My.Resources.Upgrade2009.Database1006
                    Case 1007
                        strUpgradeScript = My.Resources.Upgrade2009.Database1007
                    Case 1008
                        strUpgradeScript = My.Resources.Upgrade2009.Database1008
                    Case 1009
                        strUpgradeScript = My.Resources.Upgrade2009.Database1009
                    Case 1010
                        strUpgradeScript = My.Resources.Upgrade2009.Database1010
                    Case 1011
                        strUpgradeScript = My.Resources.Upgrade2009.Database1011
                    Case 1012
                        strUpgradeScript = My.Resources.Upgrade2009.Database1012
                    Case 1013
                        strUpgradeScript = My.Resources.Upgrade2009.Database1013
                    Case 1014
                        strUpgradeScript = My.Resources.Upgrade2009.Database1014
                    Case 1015
                        ' As in step 44, the columns are dropped before the Database1015 script
                        ' runs.
                        UpgradeDBVersionDropDefaultColumn("tblInvoiceDocP", "bitExpenseEntry")
                        UpgradeDBVersionDropDefaultColumn("tblUsers", "blnAPExpEnt")
                        UpgradeDBVersionDropDefaultColumn("tblUsersDocs", "strEENumber")
                        UpgradeDBVersionDropDefaultColumn("tblLastIDs", "lngEENumber")
                        UpgradeDBVersionDropDefaultColumn("tblCoOpts", "bitPCExp")

                        strUpgradeScript = My.Resources.Upgrade2010.Database1015
                    Case 1016
                        UpgradeDBVersionDropDefaultColumn("tblInvBOM", "strPartDesc")
                        strUpgradeScript = My.Resources.Upgrade2010.Database1016
                    Case 1017
                        strUpgradeScript = My.Resources.Upgrade2010.Database1017
                    Case 1018
                        strUpgradeScript = My.Resources.Upgrade2010.Database1018
                    Case 1019
                        strUpgradeScript = My.Resources.Upgrade2010.Database1019
                    Case 1020
                        strUpgradeScript = My.Resources.Upgrade2010.Database1020
                    Case 1021
                        strUpgradeScript = My.Resources.Upgrade2010.Database1021
                    Case 1022
                        strUpgradeScript = My.Resources.Upgrade2011.Database1022
                    Case 1023
                        strUpgradeScript = My.Resources.Upgrade2011.Database1023
                    Case 1024
                        strUpgradeScript = My.Resources.Upgrade2011.Database1024
                    Case 1025
                        strUpgradeScript = My.Resources.Upgrade2011.Database1025
                    Case 1026
                        strUpgradeScript = My.Resources.Upgrade2011.Database1026
                    Case 1027
                        strUpgradeScript = My.Resources.Upgrade2011.Database1027
                    Case 1028
                        strUpgradeScript = My.Resources.Upgrade2011.Database1028
                    Case 1029
                        strUpgradeScript = My.Resources.Upgrade2011.Database1029
                    Case 1030
                        strUpgradeScript = My.Resources.Upgrade2011.Database1030
                    Case 100002
                        strUpgradeScript = My.Resources.Upgrade2011.Database100002
                    Case 100003
                        strUpgradeScript = My.Resources.Upgrade2011.Database100003
                    Case 100004
                        strUpgradeScript = My.Resources.Upgrade2011.Database100004
                    Case 100005
                        strUpgradeScript = My.Resources.Upgrade2011.Database100005
                    Case 100006
                        strUpgradeScript = My.Resources.Upgrade2011.Database100006
                    Case 100007
                        strUpgradeScript = My.Resources.Upgrade2011.Database100007
                    Case 100008
                        strUpgradeScript = My.Resources.Upgrade2011.Database100008
                    ' DatabaseVersionRST is 100009, so this label is step 100009. Changing that
                    ' constant moves the Database100009 script to another step.
                    Case DatabaseVersionRST
                        strUpgradeScript = My.Resources.Upgrade2011.Database100009
                    ' A version with no case ends the loop without an error. For example, a
                    ' database at 57 asked for 60 reaches 58, lands here, and stays at 57.
                    Case Else
                        Exit Do
                End Select

                ' One script runs per pass. Steps already run stay applied if a later step fails.
                RunScript(strUpgradeScript)
            Loop


        End Sub

        ''' <summary>
        ''' Private Method for dropping the default columns of version tables.
        ''' </summary>
        ''' <param name="Table">Name of Table</param>
        ''' <param name="Column">Column name to drop the default value on.</param>
        Private Sub UpgradeDBVersionDropDefaultColumn(ByVal Table As String, ByVal Column As String)
            ' cdefault holds the object id of the column's default constraint, or 0 when there is
            ' none. If the column no longer exists, no row comes back, the value reads 0, and the
            ' DROP COLUMN below fails. So a half-applied step stops here when it is run again.
            Dim cmdDefault As New SqlCommand("SELECT cdefault FROM syscolumns WHERE id = object_id('" & Table & "') AND name = '" & Column & "'", cn)
            Dim lngDefaultValue As Long = cmdDefault.ExecuteScalar
            If lngDefaultValue > 0 Then
                ' OBJECT_NAME resolves the id in the current database. DISTINCT reduces the result
                ' to the one name, which is otherwise repeated once per row of master.sys.objects.
                Dim cmdConstraintName As New SqlCommand("SELECT DISTINCT OBJECT_NAME(" & lngDefaultValue & ") FROM master.sys.objects", cn)

                Dim strConstraintName As String = cmdConstraintName.ExecuteScalar
                ' The default constraint has to go first, because SQL Server will not drop a
                ' column that a default constraint still depends on.
                Dim cmdDropDefault As New SqlCommand("ALTER TABLE " & Table & " DROP CONSTRAINT " & strConstraintName, cn)
                cmdDropDefault.ExecuteNonQuery()
            End If

            Dim cmdDropColumn As New SqlCommand("ALTER TABLE " & Table & " DROP COLUMN " & Column, cn)
            cmdDropColumn.ExecuteNonQuery()

        End Sub

        ''' <summary>
        ''' Breaks a static script text file into individual commands. Designed only for use with Obberen backup
        ''' scripts and not fine text scripts.
        ''' </summary>
        ''' <param name="Script">A script in text format to be broken into individual commands.</param>
        ''' <returns>The individual commands of the script.</returns>
        Private Function ParseScriptToCommands(ByVal Script As String) As String()
            Dim ParsedCmds() As String
            ' The pattern is not tied to the start of a line, so any line ending in "go", in any
            ' case, followed by CRLF splits there. Scripts must use CRLF line endings; a script
            ' with LF-only endings stays one command. A script ending in GO and a line break
            ' leaves a trailing empty element.
            ParsedCmds = Regex.Split(Script, "GO\r\n", RegexOptions.IgnoreCase)
            Return ParsedCmds
        End Function

        ''' <summary>
        ''' Private method for running a script to the currently open server and database.
        ''' </summary>
        ''' <param name="ScriptFromFile">String containing the script to be run.</param>
        Private Sub RunScript(ByVal ScriptFromFile As String)
            Dim ArrayCmd() As String

            'I Hate Regular Expressions. This ends up breaking up the database where my delimited GO characters are. I do
            'not exactly know how it detects them, but this seems to work right now. If for some future reason I decide
            'to change it, please test the create new db, create from sample and upgrade from previous ver, for full 
            'testing. The .NET framework seemingly doesn't like the GO tag being split with a Line feed type split, 
            'possibly a problem with invisible characters that are read from the text when restoring.

            'Another caution: The regexoptions.ignorecase is required or the replace will be case sensitive and the 
            'substitution of lowercase go in the sample data will not take place. We defaul to UPPER case generally.

            ArrayCmd = ParseScriptToCommands(ScriptFromFile)

            Dim cmdT As SqlCommand
            Dim tmpCmd As String
            For Each tmpCmd In ArrayCmd
                ' Empty pieces, such as the one after a final GO, are skipped. Batches run one by
                ' one with no transaction, so a failing batch leaves the earlier batches
                ' committed.
                If Len(tmpCmd) > 0 Then
                    cmdT = New SqlCommand(tmpCmd, cn)
                    ' The 240 second timeout applies to each batch, not to the whole script.
                    cmdT.CommandTimeout = 240
                    cmdT.ExecuteNonQuery()
                End If
            Next

        End Sub

        Public Const ProductYearVersion As Integer = 2011

        ''' <summary>
        ''' This takes the application's major and minor numbers, so 3.2.x gives "3.2". It is
        ''' written inside single quotes in the tblVersion insert.
        ''' </summary>
        Public ProductSoftVersion As String = CStr(My.Application.Info.Version.Major) + "." + CStr(My.Application.Info.Version.Minor)

        'Should be constants here to ensure they are only initialized once, and referenced from a single library.
        Public Const DatabasePrefixRST As String = "palrs"
        ''' <summary>
        ''' Both prefixes are five characters long. ReturnCoNameWithoutPrefix relies on that when it
        ''' strips RST names.
        ''' </summary>
        Public Const DatabasePrefix As String = "paldb"
        Public Const DefaultUserName As String = "sa"
        Public Const DefaultPassword As String = "<DEFAULT_PASSWORD>"

        'Scripts for Versions
        '57 as the last version before upgrade to Enterprise Cross in Feb 2011.
        Public Const DatabaseVersion = 57
        ''' <summary>
        ''' This is the target version of the Enterprise chain, written into new Enterprise
        ''' databases and by UpgradeDBEnterpriseCross2Relationships.
        ''' </summary>
        Public Const DatabaseVersionEnterprise = 1030
        Public Const DatabaseVersionRST = 100009
        Public Const DatabaseVersionSMS = 20

        'Cross upgrade DB version
        Public Const CrossToEnterpriseDBNumber As Integer = 57
        Public Const CrossToEnterpriseDBNumberEnterprise As Integer = 1030

        'Enterprise DB Edition List
        Public Const IndividualDBNumber As Integer = 0
        Public Const BusinessDBNumber As Integer = 1
        Public Const ExpressDBNumber As Integer = 2
        Public Const EnterpriseDBNumber As Integer = 3

    End Class


End Namespace
