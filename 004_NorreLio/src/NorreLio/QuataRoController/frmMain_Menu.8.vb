Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Imports NorreLio.QuataRo.Common
Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.Obberen.Common

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' exports the data table to CSV file
    ''' </summary>
    Private Sub ExportDataTableToCSV(dt As DataTable, filePath As String)

        ' Create CSV content
        Dim csvContent As New System.Text.StringBuilder()
        ' File.Delete does not throw when the file is missing, but it does throw when the folder
        ' is missing. That failure surfaces through the Catch below.
        Try
            Call File.Delete(filePath)

            ' Add headers
            For Each column As DataColumn In dt.Columns
                ' Every name is followed by a comma, and the last one is trimmed after the loop.
                ' With no columns, Length would become -1 and throw.
                csvContent.Append(column.ColumnName & ",")
            Next
            ' Remove the last comma
            csvContent.Length -= 1
            csvContent.AppendLine()

            ' Add data rows
            For Each row As DataRow In dt.Rows
                For Each column As DataColumn In dt.Columns
                    ' Values holding a comma, quote or line break are quoted, with inner quotes
                    ' doubled. DBNull values come out as empty fields.
                    Dim cellValue As String = row(column).ToString()
                    If cellValue.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                        cellValue = """" & cellValue.Replace("""", """""") & """"
                    End If
                    csvContent.Append(cellValue & ",")
                Next
                ' Remove the last comma
                csvContent.Length -= 1
                csvContent.AppendLine()
            Next

            ' Save the CSV content to the file
            File.WriteAllText(filePath, csvContent.ToString())

        Catch ex As Exception
            ' Every failure, including the delete, comes back as an ArgumentException. Only the
            ' message is carried over, not the original exception.
            Throw New ArgumentException("Vecta Sync Processing CSV File Error: " & ex.Message)
        End Try

    End Sub

    Private Sub btnALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnALL.Click

    End Sub

    ''' <summary>
    ''' This will process delivery orders
    ''' </summary>
    Private Sub btnDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDO.Click

        ' Any exception in this handler, including the rethrown ArgumentExceptions below, ends up
        ' in the Catch at the bottom. Processing stops and the message is shown.
        Try
            'Reads in the Promtek Setting details from the settings files.
            Dim cmdQuery As SqlCommand

            Dim myPromtekSettings As New clSettings

            Dim PromtekInstance As String
            Dim PromtekDatabase As String
            Try
                'Reads the Promtek instance name and database name from the settings file

                PromtekInstance = myPromtekSettings.PromtekInstance
                PromtekDatabase = myPromtekSettings.PromtekDatabase


                'Checks that the Promtek server has been setup in the configure promtek settings
                If PromtekInstance = "" Or PromtekDatabase = "" Then
                    Throw New Exception("Promtek Settings have not been setup properly.")
                End If


            Catch ex As Exception
                'Something went wrong error message
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try


            Dim PromtekConnection As String
            'Reads the Promtek instance and creates the connection string.
            Try

                PromtekConnection = ""

                For Each mySetting As clSettingsServers In myPromtekSettings


                    ' The comparison is case-insensitive. If several servers match the instance
                    ' name, the last one in the list supplies the connection string.
                    If StrComp(PromtekInstance, mySetting.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                        PromtekConnection = mySetting.ReturnEComConnectString(PromtekDatabase)
                    End If

                Next

                ' An empty string here means no configured server matched the instance name.
                If PromtekConnection = "" Then
                    Throw New Exception("Promtek Settings have not been setup properly.")
                End If


            Catch ex As Exception
                'Something went wrong error message
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try

            ' Create and open a new Obberen database connection
            Dim conn As New SqlConnection(PromtekConnection)
            If conn.State <> ConnectionState.Open Then
                conn.Open()
            End If

            'This section determines what the current date is supposed to be for processing things.
            Try

                'Checks the company date and financial year
                ' Setup the command
                cmdQuery = New SqlCommand("SELECT dteLYStarted, dteLYEnded, dteYearStarts, dteYearEnds, dteEarliestTran FROM tblCompany", conn)
                ' get query results
                Using drPL As SqlDataReader = cmdQuery.ExecuteReader

                    ' If tblCompany has several rows, the last one wins. If it has none,
                    ' mSysVariables keeps whatever values it held before.
                    While drPL.Read
                        mSysVariables.dteLYStarted = drPL("dteLYStarted")
                        mSysVariables.dteLYEnded = drPL("dteLYEnded")

                        mSysVariables.dteCurrentYearBegan = drPL("dteYearStarts")
                        mSysVariables.dteCurrentYearEnds = drPL("dteYearEnds")
                        'the earliest date in the company database and is set by user for
                        mSysVariables.dteEarliestAllowed = drPL("dteEarliestTran")

                    End While
                    ' close data reader
                    drPL.Close()
                End Using

                ' DateDiff(Day, Today, X) is X minus today in days. If the year ends in 5 days and
                ' the earliest allowed date was 20 days ago, it gives 5 and -20, so today is used.
                ' If the year ended 10 days ago, it gives -10, and the session date becomes the
                ' year end.
                If DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteCurrentYearEnds) >= 0 And DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteEarliestAllowed) <= 0 Then
                    'if today with in financial year and latest transaction date
                    mSysVariables.dteSessionDate = Date.Today
                Else
                    ' This is reached when today is outside the window. If the earliest allowed
                    ' date is today or later, the session date moves forward to it. Otherwise
                    ' today is past the year end.
                    If DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteEarliestAllowed) >= 0 Then
                        'if today is at or before earlest date
                        mSysVariables.dteSessionDate = mSysVariables.dteEarliestAllowed
                    Else
                        'if today is at or after the year end
                        mSysVariables.dteSessionDate = mSysVariables.dteCurrentYearEnds
                    End If
                End If

            Catch ex As Exception
                'Something went wrong error message
                conn.Close()
                Throw New ArgumentException("Promtek Company Financial Year Error: " & ex.Message)
            End Try

            'This section reads in the option settings for the organisation
            Try

                ' Setup the command and parameters
                cmdQuery = New SqlCommand("SELECT bitManStandardCost, bitNonIntegrated,ISNULL(bitARDelAdvSO,0) AS bitARDelAdvSO FROM tblCoOpts", conn)

                ' get query results
                Using drPL As SqlDataReader = cmdQuery.ExecuteReader
                    While drPL.Read
                        ' bitManStandardCost and bitNonIntegrated are cast straight to Boolean, so
                        ' a NULL in either fails here. bitARDelAdvSO is mapped to 0 by ISNULL in
                        ' the query.
                        PL_ManStandardCost = drPL("bitManStandardCost")
                        PL_NonIntegratedStock = drPL("bitNonIntegrated")
                        PL_DAFromSO = drPL("bitARDelAdvSO") ' if false then allow add of DA 
                    End While
                    ' close data reader
                    drPL.Close()
                End Using

                ' Setup the command and parameters
                cmdQuery = New SqlCommand("SELECT strCurrency, strCurrName, strCurrSymbol FROM tblCurrency WHERE bitHome = 1", conn)

                ' get query results
                Using drPL2 As SqlDataReader = cmdQuery.ExecuteReader
                    ' The check is needed because Read on an empty result would leave Item(0) with
                    ' nothing to return. If more than one currency has bitHome set, only the first
                    ' row read is used.
                    If drPL2.HasRows = False Then
                        Throw New ArgumentException("Home Currency Not Found.")
                    End If
                    drPL2.Read()
                    'Sets the default home currency code
                    PL_HomeCurrencyCode = drPL2.Item(0)
                    'Sets the default home currency name
                    PL_HomeCurrencyName = drPL2.Item(1)
                    'Sets the default home currency symbol
                    PL_HomeCurrencySymbol = drPL2.Item(2)
                    ' close data reader
                    drPL2.Close()
                End Using

                ' COUNT always returns one row with a number, so ExecuteScalar gives 0 rather than
                ' Nothing when tblDepartments is empty.
                Dim intNoOfDepartments As Integer

                ' Setup the command and parameters
                cmdQuery = New SqlCommand("SELECT COUNT(intDept) FROM tblDepartments", conn)

                ' get query results
                intNoOfDepartments = cmdQuery.ExecuteScalar

                ' departments are enabled when at least one exists
                If intNoOfDepartments > 0 Then
                    PL_DepartmentsEnabled = True
                Else
                    PL_DepartmentsEnabled = False
                End If

            Catch ex As Exception
                'Something went wrong error message
                conn.Close()
                Throw New ArgumentException("Promtek Settings Error: " & ex.Message)

            End Try

            ' The connection is closed before the file loop. Each file reopens it as needed.
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
            End If

            Try

                ' The folder holding incoming files. Its Error and Completed subfolders receive
                ' each file after processing.
                Dim targetDirectory As String = "C:\Development Specifications\Promtek Test"
                Dim strFileName As String
                ' GetFiles without a pattern lists only the top folder, so files already moved to
                ' Error or Completed are not picked up again. The list is taken once, before any
                ' file is moved.
                For Each strFileName2 As String In Directory.GetFiles(targetDirectory)
                    ' READ XML FILE NAMES and check that they have already been processed.
                    ' MOVE XML file directory

                    strFileName = strFileName2

                    'Processes the file names and moves them based on if they have already been imported and completed or an error has happened.

                    If strFileName.Contains("_DO_") Then
                        'checks if file has already been imported

                        If conn.State <> ConnectionState.Open Then
                            ' RecordDOXMLfile closes the connection in its Finally block, so it
                            ' has to be reopened here for every file before the duplicate check
                            ' runs.
                            conn.Open()
                        End If
                        ' Setup the command and parameters
                        cmdQuery = New SqlCommand("SELECT COUNT(lngID) FROM tblManWIP WHERE strFileName = @SQFileName", conn)
                        ' Duplicates are detected by bare file name only. It is the same name
                        ' passed to LoadRecordWIPImport, so moving or re-copying a file does not
                        ' make it new.
                        cmdQuery.Parameters.AddWithValue("@SQFileName", Path.GetFileName(strFileName))
                        ' get query results
                        If CInt(cmdQuery.ExecuteScalar) > 0 Then
                            ' already done, move to error folder
                            Dim newcomputer2 As Microsoft.VisualBasic.Devices.Computer
                            newcomputer2 = New Microsoft.VisualBasic.Devices.Computer
                            ' MoveFile without overwrite throws if a file with this name is
                            ' already in the target folder. That exception ends the loop for all
                            ' remaining files.
                            newcomputer2.FileSystem.MoveFile(strFileName, targetDirectory & "\Error\" & Path.GetFileName(strFileName))
                        Else
                            ' RecordDOXMLfile commits or rolls back its own transaction. This only
                            ' decides which folder the file goes to.
                            If RecordDOXMLfile(strFileName, conn) = True Then
                                ' commit and move to completed
                                Dim newcomputer2 As Microsoft.VisualBasic.Devices.Computer
                                newcomputer2 = New Microsoft.VisualBasic.Devices.Computer
                                newcomputer2.FileSystem.MoveFile(strFileName, targetDirectory & "\Completed\" & Path.GetFileName(strFileName))
                            Else
                                'rollback and move to error
                                Dim newcomputer2 As Microsoft.VisualBasic.Devices.Computer
                                newcomputer2 = New Microsoft.VisualBasic.Devices.Computer
                                newcomputer2.FileSystem.MoveFile(strFileName, targetDirectory & "\Error\" & Path.GetFileName(strFileName))
                            End If
                        End If
                    End If
                Next
            Catch ex As Exception
                'Something went wrong error message
                Throw New ArgumentException("Promtek Processing XML File Error: " & ex.Message)
            Finally

                Try
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                Catch
                End Try
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the first WONumber is present and non-empty and LoadRecordWIPImport
    ''' returns no error text. A missing node, an empty node or an empty document gives False, a
    ''' rollback and an "Error" tracking row. An exception gives False and an "Error" tracking row.
    ''' </summary>
    Private Function RecordDOXMLfile(fileName As String, cn As SqlConnection) As Boolean
        Dim tran As SqlTransaction = Nothing
        Dim blnOK As Boolean = False
        Dim PromtekErrors As String
        PromtekErrors = String.Empty
        ' Stored as the tracking status: "Processed" on success, otherwise "Error".
        Dim PromtekReason As String
        PromtekReason = ""

        Try

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            tran = cn.BeginTransaction

            ' Reached with the transaction already open. An empty name returns False, and the
            ' Finally block still closes the connection.
            If Len(fileName) = 0 Then
                Exit Function
            End If

            Dim docNumber As String = String.Empty
            ' LOAD XML FILE

            Dim importXMLDoc As New XmlDataDocument()
            ' With no resolver, the load does not fetch external DTDs or entities that the file
            ' refers to.
            importXMLDoc.XmlResolver = Nothing
            importXMLDoc.Load(fileName)

            ' load the header
            If importXMLDoc.InnerXml.Length > 0 Then

                ' The path is absolute and SelectSingleNode returns only the first match. The
                ' first ComponentResult's WONumber is the document number for the whole file.
                Dim xmlItemNumber As XmlNode = importXMLDoc.SelectSingleNode("/ComponentResults/ComponentResult/WONumber")

                If Not IsNothing(xmlItemNumber) Then
                    'gets the work order number
                    If xmlItemNumber.InnerText.Length > 0 Then

                        docNumber = xmlItemNumber.InnerText

                        ' check exists in obberen first
                        PromtekErrors = LoadRecordWIPImport(docNumber, importXMLDoc, cn, tran, Path.GetFileName(fileName))

                        ' LoadRecordWIPImport signals failure by returning text. Any non-empty
                        ' string, even whitespace, counts as an error.
                        If Len(PromtekErrors) > 0 Then
                            blnOK = False
                        Else
                            blnOK = True
                        End If
                    End If
                End If

            End If

            If blnOK = True Then
                PromtekReason = "Processed"
            Else
                PromtekReason = "Error"
            End If

            ' The transaction ends here, before the tracking row is written. The tblFTPTracking
            ' insert below is not part of it, so the insert is kept even when the import was
            ' rolled back.
            If blnOK = True Then
                tran.Commit()
            Else
                tran.Rollback()
            End If

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            ' The tracking insert has its own empty Catch, so a failed log write does not change
            ' the import result.
            Try


                Dim cmdQuery As SqlCommand
                ' Setup the command and parameters
                cmdQuery = New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) " & _
                                        "VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)

                cmdQuery.Parameters.AddWithValue("@SQFileName", Path.GetFileName(fileName))
                cmdQuery.Parameters.AddWithValue("@SQUserName", "Promtek")

                cmdQuery.Parameters.AddWithValue("@SQModule", "DO")
                cmdQuery.Parameters.AddWithValue("@SQStatus", PromtekReason)
                cmdQuery.Parameters.AddWithValue("@SQDesc", "Manufacture Issue Work In Progress (Inventory)")
                ' run query
                cmdQuery.ExecuteNonQuery()
            Catch
            End Try
        Catch ex As Exception
            ' Rollback sits in its own Try because it throws if the transaction has already been
            ' committed or rolled back. That second failure is swallowed, and the function still
            ' returns False.
            Try
                PromtekErrors = PromtekErrors & ex.Message & Environment.NewLine

                blnOK = False
                If Not tran Is Nothing Then
                    tran.Rollback()
                End If
            Catch
            End Try
            Try
                If cn.State <> ConnectionState.Open Then cn.Open()
                Dim cmdQuery As New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                cmdQuery.Parameters.AddWithValue("@SQFileName", Path.GetFileName(fileName))
                cmdQuery.Parameters.AddWithValue("@SQUserName", "Promtek")
                cmdQuery.Parameters.AddWithValue("@SQModule", "DO")
                cmdQuery.Parameters.AddWithValue("@SQStatus", "Error")
                cmdQuery.Parameters.AddWithValue("@SQDesc", "Manufacture Issue Work In Progress (Inventory)")
                cmdQuery.ExecuteNonQuery()
            Catch
            End Try
        Finally
            ' The connection is always closed on the way out, whatever the path. Callers must
            ' reopen it before using it again.
            Try
                If cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
            Catch
            End Try

        End Try

        RecordDOXMLfile = blnOK

    End Function

    ''' <summary>
    ''' This will calculate the next number for the obberen documents
    ''' </summary>
    Private Function GetNextDocNumber(ByVal doctype As String, Optional ByVal AddIncrement As Long = 0) As String
        Dim rtnString As String = ""

        ' The type is matched case-insensitively. An empty or unrecognised type returns an empty
        ' string.
        If Len(doctype) > 0 Then

            If doctype.ToUpper.Equals("WIP") Then

                ' The increment is stored back in the field, so every call with AddIncrement above
                ' zero advances the counter for later calls. The default of 0 returns the current
                ' number unchanged.
                lngNextWIPNumber = lngNextWIPNumber + AddIncrement

                Dim strLeadingZeros As String = ""


                ' Pads to nine digits. With lngNextWIPNumber at 42 and AddIncrement 1, the counter
                ' becomes 43 and the result is "WP-000000043". With nine or more digits the loop
                ' does not run and no zeros are added.
                For xLoop As Integer = 1 To 9 - Len(CStr(lngNextWIPNumber))
                    strLeadingZeros = strLeadingZeros & "0"
                Next

                rtnString = "WP" & "-" & strLeadingZeros & lngNextWIPNumber

            ElseIf doctype.ToUpper.Equals("ADJUSTMENT") Then

                ' Same layout as the WIP number but with an "IAJ-" prefix. For example, 7 gives
                ' "IAJ-000000007".
                lngNextDocNumber = lngNextDocNumber + AddIncrement

                Dim strLeadingZeros As String = ""


                For xLoop As Integer = 1 To 9 - Len(CStr(lngNextDocNumber))
                    strLeadingZeros = strLeadingZeros & "0"
                Next
                rtnString = "IAJ" & "-" & strLeadingZeros & lngNextDocNumber
            End If
        End If

        Return rtnString

    End Function

    ''' <summary>
    ''' Same flow as the delivery order handler, but for "_CS_" files. Duplicates are checked
    ''' against tblInvAdjDoc and the import goes through RecordCSXMLfile.
    ''' </summary>
    Private Sub btnCS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCS.Click


        Try
            'Reads in the Promtek Setting details from the settings files.
            Dim cmdQuery As SqlCommand

            Dim myPromtekSettings As New clSettings
            Dim PromtekInstance As String
            Dim PromtekDatabase As String
            Try
                'Reads the Promtek instance name and database name from the settings file

                PromtekInstance = myPromtekSettings.PromtekInstance
                PromtekDatabase = myPromtekSettings.PromtekDatabase


                'Checks that the Promtek server has been setup in the configure promtek settings
                If PromtekInstance = "" Or PromtekDatabase = "" Then
                    Throw New Exception("Promtek Settings have not been setup properly.")
                End If


            Catch ex As Exception
                'Something went wrong error message
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try


            Dim PromtekConnection As String
            'Reads the Promtek instance and creates the connection string.
            Try

                PromtekConnection = ""

                For Each mySetting As clSettingsServers In myPromtekSettings


                    If StrComp(PromtekInstance, mySetting.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                        PromtekConnection = mySetting.ReturnEComConnectString(PromtekDatabase)
                    End If

                Next

                If PromtekConnection = "" Then
                    Throw New Exception("Promtek Settings have not been setup properly.")
                End If


            Catch ex As Exception
                'Something went wrong error message
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try

            ' Create and open a new Obberen database connection
            Dim conn As New SqlConnection(PromtekConnection)
            If conn.State <> ConnectionState.Open Then
                conn.Open()
            End If

            'This section determines what the current date is supposed to be for processing things.
            Try

                'Checks the company date and financial year
                ' Setup the command
                cmdQuery = New SqlCommand("SELECT dteLYStarted, dteLYEnded, dteYearStarts, dteYearEnds, dteEarliestTran FROM tblCompany", conn)
                ' get query results
                Using drPL As SqlDataReader = cmdQuery.ExecuteReader

                    While drPL.Read
                        mSysVariables.dteLYStarted = drPL("dteLYStarted")
                        mSysVariables.dteLYEnded = drPL("dteLYEnded")

                        mSysVariables.dteCurrentYearBegan = drPL("dteYearStarts")
                        mSysVariables.dteCurrentYearEnds = drPL("dteYearEnds")
                        'the earliest date in the company database and is set by user for
                        mSysVariables.dteEarliestAllowed = drPL("dteEarliestTran")

                    End While
                    ' close data reader
                    drPL.Close()
                End Using

                If DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteCurrentYearEnds) >= 0 And DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteEarliestAllowed) <= 0 Then
                    'if today with in financial year and latest transaction date
                    mSysVariables.dteSessionDate = Date.Today
                Else
                    If DateDiff(DateInterval.Day, Date.Today, mSysVariables.dteEarliestAllowed) >= 0 Then
                        'if today is at or before earlest date
                        mSysVariables.dteSessionDate = mSysVariables.dteEarliestAllowed
                    Else
                        'if today is at or after the year end
                        mSysVariables.dteSessionDate = mSysVariables.dteCurrentYearEnds
                    End If
                End If

            Catch ex As Exception
                'Something went wrong error message
                conn.Close()
                Throw New ArgumentException("Promtek Company Financial Year Error: " & ex.Message)
            End Try


            'This section reads in the option settings for the organisation
            Try

                ' Setup the command and parameters
                cmdQuery = New SqlCommand("SELECT bitManStandardCost, bitNonIntegrated,ISNULL(bitARDelAdvSO,0) AS bitARDelAdvSO FROM tblCoOpts", conn)

                ' get query results
                Using drPL As SqlDataReader = cmdQuery.ExecuteReader
                    While drPL.Read
                        PL_ManStandardCost = drPL("bitManStandardCost")
                        PL_NonIntegratedStock = drPL("bitNonIntegrated")
                        PL_DAFromSO = drPL("bitARDelAdvSO") ' if false then allow add of DA 
                    End While
                    ' close data reader
                    drPL.Close()
                End Using

                ' Setup the command and parameters
                cmdQuery = New SqlCommand("SELECT strCurrency, strCurrName, strCurrSymbol FROM tblCurrency WHERE bitHome = 1", conn)

                ' get query results
                Using drPL2 As SqlDataReader = cmdQuery.ExecuteReader
                    If drPL2.HasRows = False Then
                        Throw New ArgumentException("Home Currency Not Found.")
                    End If
                    drPL2.Read()
                    'Sets the default home currency code
                    PL_HomeCurrencyCode = drPL2.Item(0)
                    'Sets the default home currency name
                    PL_HomeCurrencyName = drPL2.Item(1)
                    'Sets the default home currency symbol
                    PL_HomeCurrencySymbol = drPL2.Item(2)
                    ' close data reader
                    drPL2.Close()
                End Using

                Dim intNoOfDepartments As Integer

                ' Setup the command and parameters
                cmdQuery = New SqlCommand("SELECT COUNT(intDept) FROM tblDepartments", conn)

                ' get query results
                intNoOfDepartments = cmdQuery.ExecuteScalar

                ' departments are enabled when at least one exists
                If intNoOfDepartments > 0 Then
                    PL_DepartmentsEnabled = True
                Else
                    PL_DepartmentsEnabled = False
                End If

            Catch ex As Exception
                'Something went wrong error message
                conn.Close()
                Throw New ArgumentException("Promtek Settings Error: " & ex.Message)

            End Try

            If conn.State <> ConnectionState.Closed Then
                conn.Close()
            End If

            Try

                Dim targetDirectory As String = "C:\Development Specifications\Promtek Test"
                Dim strFileName As String
                For Each strFileName2 As String In Directory.GetFiles(targetDirectory)
                    ' READ XML FILE NAMES and check that they have already been processed.
                    ' MOVE XML file directory

                    strFileName = strFileName2

                    'Processes the file names and moves them based on if they have already been imported and completed or an error has happened.

                    If strFileName.Contains("_CS_") Then
                        'checks if file has already been imported

                        If conn.State <> ConnectionState.Open Then
                            conn.Open()
                        End If
                        ' Setup the command and parameters
                        cmdQuery = New SqlCommand("SELECT COUNT(intAdjDocID) FROM tblInvAdjDoc WHERE strFileName = @SQFileName", conn)
                        ' As with DO files, a name already in tblInvAdjDoc sends the file to Error
                        ' without importing it.
                        cmdQuery.Parameters.AddWithValue("@SQFileName", Path.GetFileName(strFileName))
                        ' get query results
                        If CInt(cmdQuery.ExecuteScalar) > 0 Then
                            ' already done, move to error folder
                            Dim newcomputer2 As Microsoft.VisualBasic.Devices.Computer
                            newcomputer2 = New Microsoft.VisualBasic.Devices.Computer
                            newcomputer2.FileSystem.MoveFile(strFileName, targetDirectory & "\Error\" & Path.GetFileName(strFileName))
                        Else
                            If RecordCSXMLfile(strFileName, conn) = True Then
                                ' commit and move to completed
                                Dim newcomputer2 As Microsoft.VisualBasic.Devices.Computer
                                newcomputer2 = New Microsoft.VisualBasic.Devices.Computer
                                newcomputer2.FileSystem.MoveFile(strFileName, targetDirectory & "\Completed\" & Path.GetFileName(strFileName))
                            Else
                                'rollback and move to error
                                Dim newcomputer2 As Microsoft.VisualBasic.Devices.Computer
                                newcomputer2 = New Microsoft.VisualBasic.Devices.Computer
                                newcomputer2.FileSystem.MoveFile(strFileName, targetDirectory & "\Error\" & Path.GetFileName(strFileName))
                            End If
                        End If
                    End If
                Next
            Catch ex As Exception
                'Something went wrong error message
                Throw New ArgumentException("Promtek Processing XML File Error: " & ex.Message)
            Finally

                Try
                    If conn.State <> ConnectionState.Closed Then
                        conn.Close()
                    End If
                Catch
                End Try
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
End Namespace
