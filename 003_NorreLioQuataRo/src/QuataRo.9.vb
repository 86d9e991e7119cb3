' Part of a Windows service class that imports XML files from two FTP sites into a SQL database.
' The download routine first builds a connection string from the configured server list and loads
' settings from the company options tables into shared state (mSysVariables and the PL_ values)
' before any file is read. It then hands each Promtek file to a record routine chosen by a tag in
' its name. The record routines share the caller's connection, and RecordDOXMLfile closes it when
' it returns. For that reason the caller reopens the connection before each file, and the order
' "load settings, then import files" must be kept.
Imports System.Management
Imports System.ServiceProcess
Imports System.Xml
Imports System.IO
Imports NorreLio.Obberen.Common
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports NorreLio.QuataRo.Common
Imports System.Configuration.Install
Imports System.ServiceModel
Imports NorreLio.QuataRo.Utilities
Imports NorreLio.QuataRo.Utilities.FTP
Imports System.Diagnostics
Imports System.Net.Mail
Imports System.Web
Imports Ionic.Zip
Imports System.Linq
Imports System.Web.Services
Imports NorreLio.Obberen.Common.Validations
Imports Microsoft.Win32

Partial Public Class QuataRo
    Inherits ServiceProcess.ServiceBase


    ''' <summary>
    ''' Each run reads the settings and company options, then imports the Promtek XML files in turn.
    ''' Each imported file is renamed on the FTP site to /Completed/ or /Error/. Then the Obberen
    ''' XML files are downloaded and deleted from their FTP site. Every failure ends in the outer
    ''' Catch, which logs and emails it and does not rethrow.
    ''' </summary>
    Private Sub DownloadAndRecordXMLFiles()

        ' Used only as the subject line that the outer Catch passes to SendEmail.
        Dim processName As String = "Promtek XML files Downloading Notification"
        ' Declared outside the Try so that the outer Finally can remove the working folder,
        ' whichever step failed. It stays empty until the Promtek download step sets it.
        Dim downloadFolder As String = String.Empty
        ' Starts as Nothing so the outer Finally can tell whether a connection was ever created
        ' before closing it.
        Dim Promtek_cn As SqlClient.SqlConnection = Nothing
        Try

            Dim cSettings As New clSettings

            Dim pInstance As String
            Dim pDatabase As String
            ' Each settings stage wraps its own failure in an ArgumentException with a stage
            ' prefix. The emailed message therefore names the stage, e.g. "Promtek Settings Access
            ' Error: Promtek Settings have not been setup properly."
            Try
                pInstance = cSettings.PromtekInstance
                pDatabase = cSettings.PromtekDatabase
                ' Or evaluates both sides, and a blank instance or a blank database name is
                ' rejected alike.
                If pInstance = "" Or pDatabase = "" Then
                    Throw New Exception("Promtek Settings have not been setup properly.")
                End If
            Catch ex As Exception
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try

            Dim connectionString As String = ""
            Try
                ' Each server entry is compared case-insensitively with the configured instance.
                ' The loop does not exit on a match, so if several entries match, the last one
                ' supplies the connection string.
                For Each InstD As clSettingsServers In cSettings
                    If StrComp(pInstance, InstD.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                        connectionString = InstD.ReturnEComConnectString(pDatabase)
                    End If
                Next
                ' No matching entry leaves the string empty, and this rejects it before any
                ' connection is attempted.
                If connectionString = "" Then
                    Throw New Exception("Promtek Settings have not been setup properly.")
                End If
            Catch ex As Exception
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try

            Dim bitManPromtekRead As Boolean = False
            Dim strPromtekFTPPath As String = String.Empty
            Dim strPromtekFTPUserId As String = String.Empty
            Dim strPromtekFTPPassword As String = String.Empty
            Dim strManPromtekLoc As String = String.Empty
            Dim strCompCode As String = String.Empty
            Dim strObberenFTPPath As String = String.Empty
            Dim strObberenFTPUserID As String = String.Empty
            Dim strObberenFTPPassword As String = String.Empty

            Promtek_cn = New SqlClient.SqlConnection(connectionString)

            ' The connection was just created, so this opens it unconditionally in practice.
            If Not Promtek_cn.State = ConnectionState.Open Then
                Promtek_cn.Open()
            End If

            Try
                ' The Boolean returned here selects which branch below reads the FTP columns,
                ' either through oEnc.uDecryptString or as stored.
                Dim bPE As Boolean = CheckFieldEncrypted(Promtek_cn, Nothing)

                ' Only the first row of tblCoopts is read, because Read is called once.
                Dim Promtek_cmd As New SqlClient.SqlCommand("SELECT bitManPromtekRead, strPromtekFTPPath, strPromtekFTPUserId ,strPromtekFTPPassword, strManPromtekLoc, strCompCode, strObberenFTPPath, strObberenFTPUserID, strObberenFTPPassword FROM tblCoopts", Promtek_cn)

                Using Promtek_dr As SqlClient.SqlDataReader = Promtek_cmd.ExecuteReader()
                    If Promtek_dr.HasRows Then
                        Promtek_dr.Read()
                        ' A NULL in column 0 (bitManPromtekRead) leaves every FTP string empty and
                        ' the flag False, so the run stops at the activation check below.
                        If Not Promtek_dr.IsDBNull(0) Then
                            ' In both branches strManPromtekLoc and strCompCode are read as
                            ' stored. Only the FTP paths, user IDs and passwords of the two sites
                            ' go through decryption.
                            If bPE Then
                                bitManPromtekRead = CBool(Promtek_dr("bitManPromtekRead"))
                                strPromtekFTPPath = oEnc.uDecryptString(CStr(Promtek_dr("strPromtekFTPPath")), (Ownership2017))
                                strPromtekFTPUserId = oEnc.uDecryptString(CStr(Promtek_dr("strPromtekFTPUserId")), (Ownership2017))
                                strPromtekFTPPassword = oEnc.uDecryptString(CStr(Promtek_dr("strPromtekFTPPassword")), (Ownership2017))
                                strManPromtekLoc = CStr(Promtek_dr("strManPromtekLoc"))
                                strCompCode = CStr(Promtek_dr("strCompCode"))
                                ' "/ObberenDownload" is appended after decryption, so the stored
                                ' path must not already include it.
                                strObberenFTPPath = oEnc.uDecryptString(CStr(Promtek_dr("strObberenFTPPath")), (Ownership2017)) & "/ObberenDownload"
                                strObberenFTPUserID = oEnc.uDecryptString(CStr(Promtek_dr("strObberenFTPUserID")), (Ownership2017))
                                strObberenFTPPassword = oEnc.uDecryptString(CStr(Promtek_dr("strObberenFTPPassword")), (Ownership2017))
                            Else
                                bitManPromtekRead = CBool(Promtek_dr("bitManPromtekRead"))
                                strPromtekFTPPath = CStr(Promtek_dr("strPromtekFTPPath"))
                                strPromtekFTPUserId = CStr(Promtek_dr("strPromtekFTPUserId"))
                                strPromtekFTPPassword = CStr(Promtek_dr("strPromtekFTPPassword"))
                                strManPromtekLoc = CStr(Promtek_dr("strManPromtekLoc"))
                                strCompCode = CStr(Promtek_dr("strCompCode"))
                                ' The same suffix is added here, so both branches produce the same
                                ' path shape.
                                strObberenFTPPath = CStr(Promtek_dr("strObberenFTPPath")) & "/ObberenDownload"
                                strObberenFTPUserID = CStr(Promtek_dr("strObberenFTPUserID"))
                                strObberenFTPPassword = CStr(Promtek_dr("strObberenFTPPassword"))
                            End If
                        Else
                            bitManPromtekRead = False
                        End If
                    End If
                    Promtek_dr.Close()
                End Using

            Catch ex As Exception
                Throw New ArgumentException("Promtek Company Options Error: " & ex.Message)
            End Try

            ' An empty tblCoopts also reaches this point, because the flag keeps its False default
            ' when HasRows is False.
            If bitManPromtekRead = False Then
                Throw New ArgumentException("Promtek not Activated.")
            End If

            Try
                ' Every row is read and the last one wins. A NULL date makes CDate throw, which is
                ' reported as a Financial Year Error.
                Dim Promtek_cmd As New SqlClient.SqlCommand("SELECT dteLYStarted, dteLYEnded, dteYearStarts, dteYearEnds, dteEarliestTran FROM tblCompany", Promtek_cn)
                Using Promtek_dr As SqlClient.SqlDataReader = Promtek_cmd.ExecuteReader()
                    While Promtek_dr.Read()
                        mSysVariables.dteLYStarted = CDate(Promtek_dr("dteLYStarted"))
                        mSysVariables.dteLYEnded = CDate(Promtek_dr("dteLYEnded"))
                        mSysVariables.dteCurrentYearBegan = CDate(Promtek_dr("dteYearStarts"))
                        mSysVariables.dteCurrentYearEnds = CDate(Promtek_dr("dteYearEnds"))
                        mSysVariables.dteEarliestAllowed = CDate(Promtek_dr("dteEarliestTran"))
                    End While
                    Promtek_dr.Close()
                End Using

                ' DateDiff(Day, Today, X) is X minus today in days. If today lies between the
                ' earliest allowed date and year end (both ends inclusive), the session date is
                ' today. Otherwise, if the earliest allowed date is today or later, the session
                ' date is that date. Otherwise it is year end. Example: earliest allowed 5 days
                ' ahead gives 5 in the first test, so that test fails and the second picks the
                ' earliest date. Year end 3 days ago with earliest allowed in the past falls to
                ' the last branch.
                If DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteCurrentYearEnds) >= 0 And DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteEarliestAllowed) <= 0 Then
                    mSysVariables.dteSessionDate = Date.Today
                ElseIf DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteEarliestAllowed) >= 0 Then
                    mSysVariables.dteSessionDate = mSysVariables.dteEarliestAllowed
                Else
                    mSysVariables.dteSessionDate = mSysVariables.dteCurrentYearEnds
                End If

            Catch ex As Exception
                Throw New ArgumentException("Promtek Company Financial Year Error: " & ex.Message)
            End Try


            Try
                ' ISNULL guards only bitARDelAdvSO. A NULL in the other two columns makes CBool
                ' throw, reported as a Promtek Settings Error.
                Dim Promtek_cmd As New SqlClient.SqlCommand("SELECT bitManStandardCost, bitNonIntegrated,ISNULL(bitARDelAdvSO,0) AS bitARDelAdvSO FROM tblCoOpts", Promtek_cn)
                Using Promtek_dr As SqlClient.SqlDataReader = Promtek_cmd.ExecuteReader()
                    While Promtek_dr.Read()
                        PL_ManStandardCost = CBool(Promtek_dr("bitManStandardCost"))
                        PL_NonIntegratedStock = CBool(Promtek_dr("bitNonIntegrated"))
                        PL_DAFromSO = CBool(Promtek_dr("bitARDelAdvSO"))
                    End While
                    Promtek_dr.Close()
                End Using

                ' Reuses the command variable. Only the first home-currency row is read.
                Promtek_cmd = New SqlClient.SqlCommand("SELECT strCurrency, strCurrName, strCurrSymbol FROM tblCurrency WHERE bitHome = 1", Promtek_cn)

                Using Promtek_dr As SqlClient.SqlDataReader = Promtek_cmd.ExecuteReader()
                    ' This exception is caught by the Catch below and rewrapped as "Promtek
                    ' Settings Error: Home Currency Not Found."
                    If Not Promtek_dr.HasRows Then
                        Throw New ArgumentException("Home Currency Not Found.")
                    End If
                    Promtek_dr.Read()
                    PL_HomeCurrencyCode = CStr(Promtek_dr.Item(0))
                    PL_HomeCurrencyName = CStr(Promtek_dr.Item(1))
                    PL_HomeCurrencySymbol = CStr(Promtek_dr.Item(2))
                    Promtek_dr.Close()
                End Using


                ' COUNT(intDept) counts only non-NULL department numbers. Any positive count turns
                ' departments on.
                Promtek_cmd = New SqlClient.SqlCommand("SELECT COUNT(intDept) FROM tblDepartments", Promtek_cn)
                Dim iDept As Integer
                iDept = CInt(Promtek_cmd.ExecuteScalar())
                If iDept > 0 Then
                    PL_DepartmentsEnabled = True
                Else
                    PL_DepartmentsEnabled = False
                End If


            Catch ex As Exception
                Throw New ArgumentException("Promtek Settings Error: " & ex.Message)
            End Try

            ' This archive folder persists between runs. It is only created when missing, unlike
            ' the working folder, which is rebuilt each run.
            Dim downloadPromtekXML As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\PromtekDownloadedXML"
            If Not System.IO.Directory.Exists(downloadPromtekXML) Then
                WriteLogEntry(String.Format("Promtek - Creating [PromtekDownloadedXML] Folder ({0})", downloadPromtekXML), EventLogEntryType.Information)
                System.IO.Directory.CreateDirectory(downloadPromtekXML)
            End If

            ' The connection is closed before the FTP work so it is not held open during
            ' downloads. Each tag block below reopens it on demand.
            If Not Promtek_cn.State = ConnectionState.Closed Then
                Promtek_cn.Close()
            End If

            Dim recList As New List(Of String)
            Dim recOtherList As New List(Of String)
            Dim bDownloaded As Boolean = False
            ' Built from the Promtek FTP path and credentials read from the company options.
            Dim promtekFtp As New NorreLio.QuataRo.Utilities.FTP.FTPclient(strPromtekFTPPath, strPromtekFTPUserId, strPromtekFTPPassword)

            Try
                WriteLogEntry("Promtek - Connecting to FTP Site.", EventLogEntryType.Information)
                ' Both lists come from the same root listing. Entries that fail the filter are
                ' removed from recList, so only bare XML names are left to download.
                recList = promtekFtp.ListDirectory("")

                WriteLogEntry("Promtek - Fetching Directory List.", EventLogEntryType.Information)
                recOtherList = promtekFtp.ListDirectory("")

                WriteLogEntry("Promtek - Fetching Temporary Directory List.", EventLogEntryType.Information)

                For Each sAuth As String In recOtherList
                    ' The test is case-insensitive and matches ".XML" anywhere in the name. An
                    ' entry whose GetFileName differs from itself has a directory part and is
                    ' dropped too.
                    If Not sAuth.ToUpper.Contains(".XML") OrElse System.IO.Path.GetFileName(sAuth) <> sAuth Then
                        recList.Remove(sAuth)
                    End If
                Next
                ' This working folder is wiped and recreated, so it holds only this run's
                ' downloads. The outer Finally deletes it again.
                downloadFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\DownloadedXML"
                WriteLogEntry(String.Format("Promtek - Creating [DownloadXML] Folder ({0})", downloadFolder), EventLogEntryType.Information)
                If System.IO.Directory.Exists(downloadFolder) Then
                    System.IO.Directory.Delete(downloadFolder, True)
                End If
                System.IO.Directory.CreateDirectory(downloadFolder)

                WriteLogEntry(String.Format("Promtek - Downloading XML Files ({0}).", recList.Count), EventLogEntryType.Information)
                For Each aList As String In recList
                    ' Each file is saved under its FTP name. bDownloaded becomes True only after
                    ' at least one download, so an empty list skips the processing block.
                    promtekFtp.Download(aList, downloadFolder & "\" & aList, False)
                    bDownloaded = True
                Next
                WriteLogEntry("Promtek - XML Files Downloaded Successfully.", EventLogEntryType.Information)
            Catch ex As Exception
                ' On a download failure nothing is processed. Files already saved are removed with
                ' the working folder by the outer Finally.
                bDownloaded = False
                Throw New ArgumentException("Promtek Downloading XML File Error: " & ex.Message)
            End Try

            Try
                If bDownloaded = True Then
                    For Each aList As String In recList

                        ' The four tag checks are separate If blocks using case-sensitive
                        ' Contains, unlike the Obberen filter further down, which upper-cases
                        ' names first.
                        If aList.Contains("_DO_") Then
                            If Promtek_cn.State <> ConnectionState.Open Then Promtek_cn.Open()
                            WriteLogEntry(String.Format("Promtek - Processing [DO] XML File ({0}).", aList), EventLogEntryType.Information)
                            ' Duplicate guard: a file name already present in tblManWIP is renamed
                            ' to /Error/ on the FTP site without being imported again. The DO and
                            ' OP blocks both check this table.
                            Dim Promtek_Cmd As New SqlClient.SqlCommand("SELECT COUNT(lngID) FROM tblManWIP WHERE strFileName = @SQFileName", Promtek_cn)
                            ' For a bare name, GetFileName returns it unchanged. This matches the
                            ' name RecordDOXMLfile passes on from the local path, so the lookup
                            ' compares like with like.
                            Promtek_Cmd.Parameters.AddWithValue("@SQFileName", System.IO.Path.GetFileName(aList))
                            If CInt(Promtek_Cmd.ExecuteScalar()) > 0 Then
                                WriteLogEntry(String.Format("Promtek - Processing [DO] XML File ({0}): File Imported Already", aList), EventLogEntryType.Information)
                                promtekFtp.FtpRename(aList, "/Error/" & aList)
                            Else
                                ' The record routine receives the local path for reading and the
                                ' FTP name for the tracking row. It may leave the connection
                                ' closed, which is why every tag block reopens it first.
                                If RecordDOXMLfile(downloadFolder & "\" & aList, Promtek_cn, aList) Then
                                    WriteLogEntry(String.Format("Promtek - Processing [DO] XML File ({0}): Completed", aList), EventLogEntryType.Information)
                                    ' Renaming into a subfolder takes the file out of the root
                                    ' listing, so the next run does not pick it up again.
                                    promtekFtp.FtpRename(aList, "/Completed/" & aList)
                                Else
                                    WriteLogEntry(String.Format("Promtek - Processing [DO] XML File ({0}): Error", aList), EventLogEntryType.Information)
                                    promtekFtp.FtpRename(aList, "/Error/" & aList)
                                End If
                            End If
                        End If

                        ' Same pattern as the DO block: duplicate check against tblManWIP, then
                        ' RecordOPXMLfile.
                        If aList.Contains("_OP_") Then
                            If Promtek_cn.State <> ConnectionState.Open Then Promtek_cn.Open()
                            WriteLogEntry(String.Format("Promtek - Processing [OP] XML File ({0}).", aList), EventLogEntryType.Information)
                            Dim Promtek_Cmd As New SqlClient.SqlCommand("SELECT COUNT(lngID) FROM tblManWIP WHERE strFileName = @SQFileName", Promtek_cn)
                            Promtek_Cmd.Parameters.AddWithValue("@SQFileName", System.IO.Path.GetFileName(aList))
                            If CInt(Promtek_Cmd.ExecuteScalar()) > 0 Then
                                WriteLogEntry(String.Format("Promtek - Processing [OP] XML File ({0}): File Imported Already", aList), EventLogEntryType.Information)
                                promtekFtp.FtpRename(aList, "/Error/" & aList)
                            Else
                                If RecordOPXMLfile(downloadFolder & "\" & aList, Promtek_cn, aList) Then
                                    WriteLogEntry(String.Format("Promtek - Processing [OP] XML File ({0}): Completed", aList), EventLogEntryType.Information)
                                    promtekFtp.FtpRename(aList, "/Completed/" & aList)
                                Else
                                    WriteLogEntry(String.Format("Promtek - Processing [OP] XML File ({0}): Error", aList), EventLogEntryType.Information)
                                    promtekFtp.FtpRename(aList, "/Error/" & aList)
                                End If
                            End If
                        End If

                        If aList.Contains("_CS_") Then
                            If Promtek_cn.State <> ConnectionState.Open Then Promtek_cn.Open()
                            WriteLogEntry(String.Format("Promtek - Processing [CS] XML File ({0}).", aList), EventLogEntryType.Information)
                            ' CS files are checked against tblInvAdjDoc instead of tblManWIP
                            ' before RecordCSXMLfile is called.
                            Dim Promtek_Cmd As New SqlClient.SqlCommand("SELECT COUNT(intAdjDocID) FROM tblInvAdjDoc WHERE strFileName = @SQFileName", Promtek_cn)
                            Promtek_Cmd.Parameters.AddWithValue("@SQFileName", System.IO.Path.GetFileName(aList))
                            If CInt(Promtek_Cmd.ExecuteScalar()) > 0 Then
                                WriteLogEntry(String.Format("Promtek - Processing [CS] XML File ({0}): File Imported Already", aList), EventLogEntryType.Information)
                                promtekFtp.FtpRename(aList, "/Error/" & aList)
                            Else
                                If RecordCSXMLfile(downloadFolder & "\" & aList, Promtek_cn, aList) Then
                                    WriteLogEntry(String.Format("Promtek - Processing [CS] XML File ({0}): Completed", aList), EventLogEntryType.Information)
                                    promtekFtp.FtpRename(aList, "/Completed/" & aList)
                                Else
                                    WriteLogEntry(String.Format("Promtek - Processing [CS] XML File ({0}): Error", aList), EventLogEntryType.Information)
                                    promtekFtp.FtpRename(aList, "/Error/" & aList)
                                End If
                            End If
                        End If

                        If aList.Contains("_EN_") Then
                            If Promtek_cn.State <> ConnectionState.Open Then Promtek_cn.Open()
                            WriteLogEntry(String.Format("Promtek - Processing [EN] XML File ({0}).", aList), EventLogEntryType.Information)
                            ' EN files are checked against tblManJobClose before RecordENXMLfile
                            ' is called.
                            Dim Promtek_Cmd As New SqlClient.SqlCommand("SELECT COUNT(lngID) FROM tblManJobClose WHERE strFileName = @SQFileName", Promtek_cn)
                            Promtek_Cmd.Parameters.AddWithValue("@SQFileName", System.IO.Path.GetFileName(aList))
                            If CInt(Promtek_Cmd.ExecuteScalar()) > 0 Then
                                WriteLogEntry(String.Format("Promtek - Processing [EN] XML File ({0}): File Imported Already", aList), EventLogEntryType.Information)
                                promtekFtp.FtpRename(aList, "/Error/" & aList)
                            Else
                                If RecordENXMLfile(downloadFolder & "\" & aList, Promtek_cn, aList) Then
                                    WriteLogEntry(String.Format("Promtek - Processing [EN] XML File ({0}): Completed", aList), EventLogEntryType.Information)
                                    promtekFtp.FtpRename(aList, "/Completed/" & aList)
                                Else
                                    WriteLogEntry(String.Format("Promtek - Processing [EN] XML File ({0}): Error", aList), EventLogEntryType.Information)
                                    promtekFtp.FtpRename(aList, "/Error/" & aList)
                                End If
                            End If
                        End If

                        ' Every downloaded file is moved to the archive, including one that
                        ' matched no tag. If the archive already holds a file of that name, the
                        ' archived copy is kept and this one is left in the working folder.
                        If Not System.IO.File.Exists(downloadPromtekXML & "\" & aList) Then System.IO.File.Move(downloadFolder & "\" & aList, downloadPromtekXML & "\" & aList)

                    Next
                End If
            Catch ex As Exception
                ' An exception from any file ends the loop. Files earlier in the list are already
                ' renamed and archived; later ones stay in the FTP root for the next run.
                Throw New ArgumentException("Promtek Processing XML File Error: " & ex.Message)
            Finally

                Try
                    ' Runs on success too, and errors from Close are swallowed so that they cannot
                    ' replace the original exception.
                    If Not Promtek_cn.State = ConnectionState.Closed Then
                        Promtek_cn.Close()
                    End If
                Catch

                End Try

            End Try

            ' The Obberen download is reached only when the Promtek section raised no exception.
            WriteLogEntry("Promtek - Download XML Files and Process Completed Successfully.", EventLogEntryType.Information)


            Dim downloadObberenXML As String = String.Empty
            Dim recListP As New List(Of String)
            Dim recOtherListP As New List(Of String)
            ' The path already carries the "/ObberenDownload" suffix added when the company
            ' options were read.
            Dim obberenFtp As New NorreLio.QuataRo.Utilities.FTP.FTPclient(strObberenFTPPath, strObberenFTPUserID, strObberenFTPPassword)

            Try
                WriteLogEntry("Obberen - Connecting to FTP Site.", EventLogEntryType.Information)
                recListP = obberenFtp.ListDirectory("")

                WriteLogEntry("Obberen - Fetching Directory List.", EventLogEntryType.Information)
                recOtherListP = obberenFtp.ListDirectory("")

                WriteLogEntry("Obberen - Fetching Temporary Directory List.", EventLogEntryType.Information)

                ' Obberen entries must be bare XML names and must also contain _AT_, _RX_ or _OX_
                ' after upper-casing. For example, "a_rx_1.xml" is kept and "a_DO_1.xml" is
                ' removed.
                For Each sAuth As String In recOtherListP
                    If Not sAuth.ToUpper.Contains(".XML") OrElse System.IO.Path.GetFileName(sAuth) <> sAuth Then
                        recListP.Remove(sAuth)
                    Else
                        If Not (sAuth.ToUpper.Contains("_AT_") Or sAuth.ToUpper.Contains("_RX_") Or sAuth.ToUpper.Contains("_OX_")) Then
                            recListP.Remove(sAuth)
                        End If
                    End If
                Next

                ' Like the Promtek archive, this folder persists and is only created when missing.
                ' Files are downloaded straight into it, with no working folder.
                downloadObberenXML = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\ObberenDownloadedXML"
                If Not System.IO.Directory.Exists(downloadObberenXML) Then
                    WriteLogEntry(String.Format("Obberen - Creating [ObberenDownloadXML] Folder ({0})", downloadObberenXML), EventLogEntryType.Information)
                    System.IO.Directory.CreateDirectory(downloadObberenXML)
                End If

                WriteLogEntry(String.Format("Obberen - Downloading XML Files ({0}).", recListP.Count), EventLogEntryType.Information)
                For Each aList As String In recListP
                    ' Each file is deleted from the server right after its download. If one
                    ' download throws, earlier files are already gone from the server and that
                    ' file and later ones remain there.
                    obberenFtp.Download(aList, downloadObberenXML & "\" & aList, False)
                    obberenFtp.FtpDelete(aList)
                Next
                WriteLogEntry("Obberen - XML Files Downloaded Successfully.", EventLogEntryType.Information)
            Catch ex As Exception
                Throw New ArgumentException("Obberen Downloading XML File Error: " & ex.Message)
            End Try

        Catch ex As Exception
            ' The message already carries the stage prefix added by the inner Catch blocks, so the
            ' log entry and the email identify where the run stopped.
            WriteLogEntry(ex.Message, EventLogEntryType.Error)
            SendEmail(ex.Message, processName)
        Finally

            ' The working folder is removed in every outcome, including any file left behind
            ' because the archive already held a copy.
            If System.IO.Directory.Exists(downloadFolder) Then
                System.IO.Directory.Delete(downloadFolder, True)
            End If
            ' SqlConnection.Close can be called on a connection that is already closed, so this
            ' runs even after the inner Finally has closed it.
            If Promtek_cn IsNot Nothing Then Promtek_cn.Close()
        End Try

    End Sub

#Region " Promtek XML "
    ''' <summary>
    ''' Imports one DO file in a transaction on cn. It returns True only when a WONumber is found
    ''' and LoadRecordWIPImport returns no errors. It then writes a Processed or Error row to
    ''' tblFTPTracking and always closes cn on exit.
    ''' </summary>
    Private Function RecordDOXMLfile(ByVal fileName As String, ByVal cn As SqlClient.SqlConnection, ByVal fileNameFTP As String) As Boolean

        Dim trn As SqlClient.SqlTransaction = Nothing
        Dim bSucceeded As Boolean = False
        Dim sErrors As String = String.Empty
        Dim result As String = ""

        Try
            If Not cn.State = ConnectionState.Open Then cn.Open()
            ' The transaction is started before the file is examined, so every later path has
            ' something to commit or roll back.
            trn = cn.BeginTransaction

            ' An empty name jumps straight to Finally. No tracking row is written and False is
            ' returned.
            If Len(fileName) = 0 Then
                Exit Try
            End If

            Dim jobNumberSingle As String = String.Empty

            ' If the document is empty or lacks a WONumber, bSucceeded stays False, which leads to
            ' rollback and an Error tracking row.
            Dim doc As New XmlDataDocument
            doc.Load(fileName)
            If doc.InnerXml.Length > 0 Then
                ' Only the first WONumber under ComponentResults/ComponentResult is used as the
                ' job number for the whole file.
                Dim node As XmlNode = doc.SelectSingleNode("/ComponentResults/ComponentResult/WONumber")
                If Not IsNothing(node) Then
                    If node.InnerText.Length > 0 Then
                        jobNumberSingle = node.InnerText
                        ' The bare file name is passed on, and this is the value the caller's
                        ' duplicate check later finds in tblManWIP. The same connection and
                        ' transaction are shared, so the import's writes commit or roll back
                        ' together.
                        sErrors = LoadRecordWIPImport(jobNumberSingle, doc, cn, trn, System.IO.Path.GetFileName(fileName))
                        ' A non-empty return from LoadRecordWIPImport sets bSucceeded to False,
                        ' which leads to rollback and a False result. An empty return leads to
                        ' commit.
                        If Len(sErrors) > 0 Then
                            bSucceeded = False
                        Else
                            bSucceeded = True
                        End If
                    End If
                End If
            End If

            If bSucceeded = True Then
                result = "Processed"
            Else
                result = "Error"
            End If


            If bSucceeded Then
                trn.Commit()
            Else
                trn.Rollback()
            End If

            ' The tracking insert runs after commit or rollback, outside the transaction, so the
            ' row survives a rollback. Its own failure is swallowed and does not change the
            ' result.
            Try
                If Not cn.State = ConnectionState.Open Then cn.Open()
                ' This uses cn without the transaction, which is allowed because trn has already
                ' completed.
                Dim cmd1 As New SqlClient.SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                cmd1.Parameters.AddWithValue("@SQFileName", fileNameFTP)
                cmd1.Parameters.AddWithValue("@SQUserName", "Promtek")
                cmd1.Parameters.AddWithValue("@SQModule", "DO")
                cmd1.Parameters.AddWithValue("@SQStatus", result)
                cmd1.Parameters.AddWithValue("@SQDesc", "Manufacture Issue Work In Progress (Inventory)")
                cmd1.ExecuteNonQuery()
            Catch

            End Try


        Catch ex As Exception
            ' On an exception the transaction is rolled back, False is returned and an Error
            ' tracking row is written.
            Try
                ' Appends the exception message to any errors LoadRecordWIPImport already
                ' returned, so the log shows both.
                sErrors &= ex.Message & System.Environment.NewLine
                bSucceeded = False
                ' Rollback is wrapped because it can itself throw, for example if the exception
                ' came from Commit. Such a second failure is ignored.
                If Not trn Is Nothing Then trn.Rollback()
            Catch

            End Try
            ' Only this exception path writes to the event log. A False result from import errors
            ' is recorded only in tblFTPTracking.
            WriteLogEntry("DO import " & fileNameFTP & ": " & sErrors, EventLogEntryType.Error)
            Try
                ' The connection may have been lost with the failure, so it is reopened before the
                ' Error tracking row is written.
                If Not cn.State = ConnectionState.Open Then cn.Open()
                Dim cmd1 As New SqlClient.SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                cmd1.Parameters.AddWithValue("@SQFileName", fileNameFTP)
                cmd1.Parameters.AddWithValue("@SQUserName", "Promtek")
                cmd1.Parameters.AddWithValue("@SQModule", "DO")
                cmd1.Parameters.AddWithValue("@SQStatus", "Error")
                cmd1.Parameters.AddWithValue("@SQDesc", "Manufacture Issue Work In Progress (Inventory)")
                cmd1.ExecuteNonQuery()
            Catch
            End Try
        Finally
            Try
                ' cn is closed on every path. The caller depends on this by reopening the
                ' connection before each file.
                If Not cn.State = ConnectionState.Closed Then cn.Close()
            Catch

            End Try

        End Try

        ' True only after a successful commit. Every other path, including an exception, returns
        ' False, and the caller then renames the file to /Error/.
        Return bSucceeded

    End Function

#End Region

End Class
