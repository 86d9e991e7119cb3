' Runs an end-of-day import of production job results. The button handler reads the company's
' financial-year dates and options from the Promtek SQL Server database into shared variables and
' picks a session date. It then scans a fixed folder for files whose names contain "_EN_" and
' hands each new file to RecordENXMLfile. That function runs the import in one transaction, logs a
' tracking row and returns whether the import succeeded; the file is then moved to the Completed
' or Error subfolder. The connection is opened, closed and reopened between stages, because
' RecordENXMLfile always closes it.
Imports NorreLio.Obberen.Common.Settings.mSysVariables
Imports NorreLio.QuataRo.Common
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits Form

#Region "Public Variables"

#End Region

#Region "End Of Day"

    ''' <summary>
    ''' Each stage rethrows with a prefix naming that stage, and the outer handler ends the action
    ''' and shows the message to the user.
    ''' </summary>
    Private Sub btnEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEN.Click
        Try
            Dim oSettings As clSettings
            Dim PromtekInstance As String
            Dim PromtekDatabase As String
            Dim PromtekConnectionString As String
            PromtekConnectionString = ""
            Try
                oSettings = New clSettings
                PromtekInstance = oSettings.PromtekInstance
                PromtekDatabase = oSettings.PromtekDatabase

                ' Or evaluates both sides, so an empty instance or an empty database name fails.
                ' The throw is caught just below and rewrapped with the stage prefix.
                If PromtekInstance = "" Or PromtekDatabase = "" Then
                    Throw New System.Exception("Promtek Settings have not been setup properly.")
                End If
            Catch ex As Exception
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try
            Try
                ' Instance names are compared case-insensitively. If several servers match, the
                ' last one's connection string is kept. If none match, the string stays empty and
                ' the check after the loop throws.
                For Each js As clSettingsServers In oSettings
                    If StrComp(PromtekInstance, js.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                        PromtekConnectionString = js.ReturnEComConnectString(PromtekDatabase)
                    End If
                Next
                If PromtekConnectionString = "" Then Throw New System.Exception("Promtek Settings have not been setup properly.")
            Catch ex As Exception
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try
            Dim cnPromtek As New SqlConnection(PromtekConnectionString)
            ' The connection stays open across the two query stages. Each stage's Catch closes it
            ' before rethrowing, so no stage leaves it open on failure.
            If cnPromtek.State <> ConnectionState.Open Then cnPromtek.Open()
            Try
                Dim sqlComm As New SqlCommand("SELECT dteLYStarted, dteLYEnded, dteYearStarts, dteYearEnds, dteEarliestTran FROM tblCompany", cnPromtek)
                Using sqlRead As SqlDataReader = sqlComm.ExecuteReader
                    ' Every row of tblCompany is read, so with several rows the last one's dates
                    ' remain. With no rows the shared dates keep whatever values they already
                    ' held.
                    Do While sqlRead.Read
                        dteLYStarted = CDate(sqlRead.Item("dteLYStarted")) : dteLYEnded = CDate(sqlRead.Item("dteLYEnded"))
                        dteCurrentYearBegan = CDate(sqlRead.Item("dteYearStarts")) : dteCurrentYearEnds = CDate(sqlRead.Item("dteYearEnds"))
                        dteEarliestAllowed = CDate(sqlRead.Item("dteEarliestTran"))
                    Loop
                    sqlRead.Close()
                End Using
                ' DateDiff(Day, Today, X) is positive when X is later than today. Example: today
                ' 10 Mar, year ends 31 Dec, earliest 1 Jan gives today. If the earliest date is 15
                ' Mar, the session date is 15 Mar. If the year ended 28 Feb, the session date is
                ' 28 Feb.
                If DateDiff(DateInterval.Day, Date.Today, dteCurrentYearEnds) >= 0 And DateDiff(DateInterval.Day, Date.Today, dteEarliestAllowed) <= 0 Then
                    'today's date is ok
                    dteSessionDate = Date.Today
                Else
                    ' This branch is reached only when today is after the year end or before the
                    ' earliest allowed date. A future earliest date takes priority over the year
                    ' end.
                    If DateDiff(DateInterval.Day, Date.Today, dteEarliestAllowed) >= 0 Then
                        dteSessionDate = dteEarliestAllowed
                    Else
                        dteSessionDate = dteCurrentYearEnds
                    End If
                End If
            Catch ex As Exception
                If cnPromtek.State <> ConnectionState.Closed Then cnPromtek.Close()
                Throw New ArgumentException("Promtek Company Financial Year Error: " & ex.Message)
            End Try
            'get connection options
            Try
                ' Only bitARDelAdvSO is null-guarded. A null in the other two columns makes CBool
                ' throw, which is reported as a Promtek Settings Error.
                Dim sqlComm As New SqlCommand("SELECT bitManStandardCost, bitNonIntegrated,ISNULL(bitARDelAdvSO,0) AS bitARDelAdvSO FROM tblCoOpts", cnPromtek)
                Using sqlRead As SqlDataReader = sqlComm.ExecuteReader
                    Do While sqlRead.Read
                        PL_ManStandardCost = CBool(sqlRead.Item("bitManStandardCost"))
                        PL_NonIntegratedStock = CBool(sqlRead.Item("bitNonIntegrated"))
                        PL_DAFromSO = CBool(sqlRead.Item("bitARDelAdvSO"))
                    Loop
                    sqlRead.Close()
                End Using
                'get currencies
                Dim sqlComm2 As New SqlCommand("SELECT strCurrency, strCurrName, strCurrSymbol FROM tblCurrency WHERE bitHome = 1", cnPromtek)
                Using sqlRead As SqlDataReader = sqlComm2.ExecuteReader
                    ' A missing home currency aborts the whole action. If several currencies are
                    ' flagged home, only the first row returned is used.
                    If sqlRead.HasRows = False Then
                        Throw New ArgumentException("Home Currency Not Found.")
                    Else
                        sqlRead.Read()
                        PL_HomeCurrencyCode = CStr(sqlRead(0))
                        PL_HomeCurrencyName = CStr(sqlRead(1))
                        PL_HomeCurrencySymbol = CStr(sqlRead(2))
                        sqlRead.Close()
                    End If
                End Using
                'get departments
                Dim sqlComm5 As New SqlCommand("SELECT COUNT(intDept) FROM tblDepartments", cnPromtek)
                ' Departments count as enabled as soon as tblDepartments has at least one row.
                If CInt(sqlComm5.ExecuteScalar) > 0 Then
                    PL_DepartmentsEnabled = True
                Else
                    PL_DepartmentsEnabled = False
                End If
            Catch ex As Exception
                If cnPromtek.State <> ConnectionState.Closed Then cnPromtek.Close()
                Throw New ArgumentException("Promtek Settings Error: " & ex.Message)
            End Try
            ' The connection is closed before the file loop. Each "_EN_" file reopens it, because
            ' RecordENXMLfile closes it every time.
            If cnPromtek.State <> ConnectionState.Closed Then cnPromtek.Close()

            'process each xml file
            Try
                ' The Error and Completed subfolders under this path are the move targets.
                ' MoveFile without overwrite throws if a file of that name is already there, which
                ' ends the loop through the Catch below.
                Dim LocalFTPFolder As String = "C:\Development Specifications\Promtek Test"
                For Each tempfileName As String In System.IO.Directory.GetFiles(LocalFTPFolder)
                    'check if it is an end of day file
                    If tempfileName.Contains("_EN_") Then
                        If cnPromtek.State <> ConnectionState.Open Then cnPromtek.Open()
                        ' Duplicates are detected by bare file name in tblManJobClose, so the same
                        ' name arriving again goes straight to Error.
                        Dim sqlCommFile3 As New SqlCommand("SELECT COUNT(lngID) FROM tblManJobClose WHERE strFileName = @SQFileName", cnPromtek)
                        sqlCommFile3.Parameters.AddWithValue("@SQFileName", System.IO.Path.GetFileName(tempfileName))
                        Dim ExistingFileCount As Integer = CInt(sqlCommFile3.ExecuteScalar)
                        If ExistingFileCount > 0 Then
                            'already processed move to the error folder
                            Dim tempComputer3 As New Microsoft.VisualBasic.Devices.Computer
                            tempComputer3.FileSystem.MoveFile(tempfileName, LocalFTPFolder & "\Error\" & System.IO.Path.GetFileName(tempfileName))
                        Else
                            ' True means the import committed. False covers rollbacks, an empty or
                            ' unusable document, and caught exceptions.
                            If RecordENXMLfile(tempfileName, cnPromtek) Then
                                'move to processed folder
                                Dim tempComputer As New Microsoft.VisualBasic.Devices.Computer
                                tempComputer.FileSystem.MoveFile(tempfileName, LocalFTPFolder & "\Completed\" & System.IO.Path.GetFileName(tempfileName))
                            Else
                                'move to error folder
                                Dim tempComputer2 As New Microsoft.VisualBasic.Devices.Computer
                                tempComputer2.FileSystem.MoveFile(tempfileName, LocalFTPFolder & "\Error\" & System.IO.Path.GetFileName(tempfileName))
                            End If
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Any exception here stops the remaining files from being processed and is shown
                ' to the user by the outermost handler.
                Throw New ArgumentException("Promtek Processing XML File Error: " & ex.Message)
            Finally
                'return defaults
                Try
                    ' Close errors are swallowed so they cannot replace the exception already
                    ' propagating.
                    If cnPromtek.State <> ConnectionState.Closed Then cnPromtek.Close()
                Catch
                End Try
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the import routine returns an empty error string. Every other path
    ''' returns False, including a missing WONumber.
    ''' </summary>
    Private Function RecordENXMLfile(ByVal fileName As String, ByVal cn As SqlConnection) As Boolean
        Dim trnPromtek As SqlTransaction = Nothing
        Dim pCommited As Boolean = False
        Dim xError As String = String.Empty
        Dim strStatus As String = ""
        'process the file
        Try
            If cn.State <> ConnectionState.Open Then cn.Open()
            ' The transaction starts before the file is parsed, so all writes made by
            ' LoadRecordClosedJobImport are committed or rolled back together.
            trnPromtek = cn.BeginTransaction
            If Len(fileName) Then
                Dim xrefCode As String = String.Empty
                Dim fileXML As New XmlDataDocument
                ' With no resolver, external DTDs and entities referenced by the file are not
                ' fetched while loading.
                fileXML.XmlResolver = Nothing
                fileXML.Load(fileName)
                With fileXML
                    If fileXML.InnerXml.Length > 0 Then
                        Dim WONumber As XmlNode
                        ' The absolute path takes the first ProductionOrderResult's WONumber only.
                        ' A missing or empty element leaves pCommited False, so the transaction is
                        ' rolled back.
                        WONumber = fileXML.SelectSingleNode("/ProductionOrderResults/ProductionOrderResult/WONumber") 'this is the element name in the xml file
                        If IsNothing(WONumber) = False Then
                            If WONumber.InnerText.Length > 0 Then
                                xrefCode = WONumber.InnerText
                                ' The transaction and the bare file name are passed along. A
                                ' non-empty return string signals failure.
                                xError = LoadRecordClosedJobImport(xrefCode, fileXML, cn, trnPromtek, System.IO.Path.GetFileName(fileName))
                                If Len(xError) > 0 Then
                                    pCommited = False
                                Else
                                    pCommited = True
                                End If
                            End If
                        End If
                    End If
                End With
                If pCommited = True Then
                    strStatus = "Processed"
                Else
                    strStatus = "Error"
                End If
                'check if there has been an error writing and processing these statements
                If pCommited = True Then
                    trnPromtek.Commit()
                Else
                    trnPromtek.Rollback()
                End If
                If cn.State <> ConnectionState.Open Then cn.Open()
                Try
                    'record the file has been processed with or without errors
                    Dim sqlCommFile2 As New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                    sqlCommFile2.Parameters.AddWithValue("@SQFileName", System.IO.Path.GetFileName(fileName))
                    sqlCommFile2.Parameters.AddWithValue("@SQUserName", "Promtek")
                    sqlCommFile2.Parameters.AddWithValue("@SQModule", "EN")
                    sqlCommFile2.Parameters.AddWithValue("@SQStatus", strStatus)
                    sqlCommFile2.Parameters.AddWithValue("@SQDesc", "Manufacture Close Job")
                    sqlCommFile2.ExecuteNonQuery()
                Catch
                End Try
            End If
        Catch ex As Exception
            ' An exception rolls back and writes an Error tracking row. The rollback is guarded
            ' because it can itself throw.
            Try
                xError &= ex.Message & Environment.NewLine
                pCommited = False
                ' trnPromtek is still Nothing if opening the connection or BeginTransaction threw,
                ' hence the check.
                If Not trnPromtek Is Nothing Then trnPromtek.Rollback()
            Catch
            End Try
            Try
                ' After an exception an Error tracking row is attempted on the same connection,
                ' reopened if needed.
                If cn.State <> ConnectionState.Open Then cn.Open()
                Dim sqlCommFile2 As New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                sqlCommFile2.Parameters.AddWithValue("@SQFileName", System.IO.Path.GetFileName(fileName))
                sqlCommFile2.Parameters.AddWithValue("@SQUserName", "Promtek")
                sqlCommFile2.Parameters.AddWithValue("@SQModule", "EN")
                sqlCommFile2.Parameters.AddWithValue("@SQStatus", "Error")
                sqlCommFile2.Parameters.AddWithValue("@SQDesc", "Manufacture Close Job")
                sqlCommFile2.ExecuteNonQuery()
            Catch
            End Try
        Finally
            'return defaults
            Try
                ' The connection is closed on every path, which is why the caller reopens it for
                ' the next file.
                If cn.State <> ConnectionState.Closed Then cn.Close()
            Catch
            End Try
        End Try
        RecordENXMLfile = pCommited
    End Function

#End Region

End Class
End Namespace
