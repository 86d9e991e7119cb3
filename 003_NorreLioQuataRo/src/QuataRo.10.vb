' Imports XML result files into the database, with one function for each file kind: operating-time
' results (module OP), production-order results (EN) and stock moves (CS). Each Record function
' opens the passed connection and starts a transaction. It then loads the file, checks one key
' node, and passes the document, connection and transaction to a loader that returns error text;
' empty text commits and anything else rolls back. Each then adds a row to tblFTPTracking with
' status Processed or Error, logs exceptions, closes the connection and returns whether the import
' succeeded. GetNextDocNumber builds zero-padded document numbers from two counter fields that it
' advances in place.
Imports System
Imports System.Data
Imports System.Linq
Imports System.ServiceProcess

Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Ports
Imports NorreLio.DBCommonLib
Imports NorreLio.DBCommonLibServices
Imports System.Xml
Imports System.Xml.Xsl
Imports System.Xml.Serialization
Imports System.Management

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase


    ''' <summary>
    ''' Imports one operating-time file and returns True only when the loader reports no error and
    ''' the commit succeeds. fileName is the local path that gets read, and fileNameFTP is the name
    ''' recorded in tracking and in the log. The caller's connection is always closed on return, so
    ''' the caller must not expect it to stay open.
    ''' </summary>
    Private Function RecordOPXMLfile(ByVal fileName As String, ByVal cn As SqlConnection, ByVal fileNameFTP As String) As Boolean
        Dim sqlTrans As SqlTransaction = Nothing
        RecordOPXMLfile = False
        Dim bolsucces As Boolean = False
        Dim strResultError As String = String.Empty
        Dim strFTPStatus = ""

        Try
            ' The transaction is begun before the file is read, so that every write the loader
            ' makes through sqlTrans lands or fails as one unit.
            If cn.State <> ConnectionState.Open Then cn.Open()
            sqlTrans = cn.BeginTransaction()

            ' An empty path returns False with no tracking row, but the Finally block still closes
            ' the connection.
            If Len(fileName) = 0 Then Exit Function
            'This is where the processing begins
            Dim strStocwitServerID As String = String.Empty

            Dim xmlDoc As New Xml.XmlDataDocument
            ' Load throws on a missing file or malformed XML, which sends control to the Catch
            ' block below.
            xmlDoc.Load(fileName)

            If xmlDoc.InnerXml.Length > 0 Then
                Dim node As System.Xml.XmlNode
                ' Only the first WONumber in the document is read; its text is the job ID handed
                ' to the loader.
                node = xmlDoc.SelectSingleNode("/OperatingTimeResults/OperatingTimeResult/WONumber")

                ' A missing or empty WONumber leaves bolsucces False, so the file is rolled back
                ' and tracked as Error without any event-log entry, because only the Catch block
                ' writes to the log.
                If Not IsNothing(node) Then
                    If (node.InnerText.Length > 0) Then
                        'Get the server Job ID from Stockwit....
                        strStocwitServerID = node.InnerText
                        strResultError = LoadRecordWIPTimeImport(strStocwitServerID, xmlDoc, cn, sqlTrans, System.IO.Path.GetFileName(fileName))
                        ' The loader signals failure only through non-empty returned text, so even
                        ' a single character of error text causes a rollback.
                        If Len(strResultError) > 0 Then
                            bolsucces = False
                        Else
                            bolsucces = True
                        End If
                    End If
                End If
            End If

            If bolsucces Then
                strFTPStatus = "Processed"
            Else
                strFTPStatus = "Error"
            End If

            ' The commit or rollback happens before the tracking insert, so the tracking row is
            ' never part of the import transaction.
            If bolsucces Then
                sqlTrans.Commit()
            Else
                sqlTrans.Rollback()
            End If

            ' Failures while writing the tracking row are swallowed, so they never change the
            ' returned result.
            Try
                If cn.State <> ConnectionState.Open Then cn.Open()

                ' The command has no transaction, so the tracking row persists even when the
                ' import was rolled back.
                Dim command As SqlCommand = New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                command.Parameters.AddWithValue("@SQFileName", fileNameFTP)
                command.Parameters.AddWithValue("@SQUserName", "Promtek")
                command.Parameters.AddWithValue("@SQModule", "OP")
                command.Parameters.AddWithValue("@SQStatus", strFTPStatus)
                command.Parameters.AddWithValue("@SQDesc", "Manufacture Issue Work In Progress (Labour & Machinery)")
                command.ExecuteNonQuery()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Try
                ' The exception message is appended to any loader error text already collected, so
                ' the log entry can hold both.
                strResultError = strResultError & ex.Message + System.Environment.NewLine
                bolsucces = False
                ' The rollback is wrapped in its own Try because it can throw again, for example
                ' after a failed commit.
                If Not sqlTrans Is Nothing Then sqlTrans.Rollback()
            Catch
            End Try
            ' Only this exception path writes to the event log; plain loader errors returned as
            ' text are recorded in tracking alone.
            WriteLogEntry("OP import " & fileNameFTP & ": " & strResultError, EventLogEntryType.Error)
            ' The Error row is still attempted after an exception, and the connection is reopened
            ' first in case the failure closed it.
            Try
                If cn.State <> ConnectionState.Open Then cn.Open()

                Dim command As SqlCommand = New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                command.Parameters.AddWithValue("@SQFileName", fileNameFTP)
                command.Parameters.AddWithValue("@SQUserName", "Promtek")
                command.Parameters.AddWithValue("@SQModule", "OP")
                command.Parameters.AddWithValue("@SQStatus", "Error")
                command.Parameters.AddWithValue("@SQDesc", "Manufacture Issue Work In Progress (Labour & Machinery)")
                command.ExecuteNonQuery()
            Catch
            End Try
        Finally
            ' Closing is guarded because the connection may already be closed or broken after an
            ' exception.
            Try
                If cn.State <> ConnectionState.Closed Then cn.Close()
            Catch
            End Try
        End Try
        ' bolsucces is False whenever an exception was caught, even if it was set True before the
        ' failure.
        RecordOPXMLfile = bolsucces
    End Function
    ''' <summary>
    ''' Follows the same flow as RecordOPXMLfile for production-order results, tracking them under
    ''' module EN and passing the WONumber to the closed-job loader.
    ''' </summary>
    Private Function RecordENXMLfile(ByVal fileName As String, ByVal cn As SqlConnection, ByVal fileNameFTP As String) As Boolean
        Dim sqlTrans As SqlTransaction = Nothing
        RecordENXMLfile = False
        Dim bolsucces As Boolean = False
        Dim strResultError As String = String.Empty
        Dim strFTPStatus = ""

        Try
            If cn.State <> ConnectionState.Open Then cn.Open()
            sqlTrans = cn.BeginTransaction()

            If Len(fileName) = 0 Then Exit Function
            'This is where the processing begins
            Dim strStocwitServerID As String = String.Empty

            Dim xmlDoc As New Xml.XmlDataDocument
            xmlDoc.Load(fileName)

            If xmlDoc.InnerXml.Length > 0 Then
                Dim node As System.Xml.XmlNode
                ' The key node sits under ProductionOrderResults instead of OperatingTimeResults;
                ' if it is absent, the file is tracked as Error.
                node = xmlDoc.SelectSingleNode("/ProductionOrderResults/ProductionOrderResult/WONumber")

                If Not IsNothing(node) Then
                    If (node.InnerText.Length > 0) Then
                        'Get the server Job ID from Stockwit....
                        strStocwitServerID = node.InnerText
                        ' The loader gets the bare file name for its own records, while tracking
                        ' uses fileNameFTP.
                        strResultError = LoadRecordClosedJobImport(strStocwitServerID, xmlDoc, cn, sqlTrans, System.IO.Path.GetFileName(fileName))
                        If Len(strResultError) > 0 Then
                            bolsucces = False
                        Else
                            bolsucces = True
                        End If
                    End If
                End If
            End If

            If bolsucces Then
                strFTPStatus = "Processed"
            Else
                strFTPStatus = "Error"
            End If

            ' If the commit throws, the Catch below rolls back inside its own Try, logs the error
            ' and tracks the file as Error.
            If bolsucces Then
                sqlTrans.Commit()
            Else
                sqlTrans.Rollback()
            End If

            Try
                If cn.State <> ConnectionState.Open Then cn.Open()

                Dim command As SqlCommand = New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                command.Parameters.AddWithValue("@SQFileName", fileNameFTP)
                command.Parameters.AddWithValue("@SQUserName", "Promtek")
                command.Parameters.AddWithValue("@SQModule", "EN")
                command.Parameters.AddWithValue("@SQStatus", strFTPStatus)
                command.Parameters.AddWithValue("@SQDesc", "Manufacture Close Job")
                command.ExecuteNonQuery()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Try
                strResultError = strResultError & ex.Message + System.Environment.NewLine
                bolsucces = False
                If Not sqlTrans Is Nothing Then sqlTrans.Rollback()
            Catch
            End Try
            WriteLogEntry("EN import " & fileNameFTP & ": " & strResultError, EventLogEntryType.Error)
            Try
                If cn.State <> ConnectionState.Open Then cn.Open()

                Dim command As SqlCommand = New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                command.Parameters.AddWithValue("@SQFileName", fileNameFTP)
                command.Parameters.AddWithValue("@SQUserName", "Promtek")
                command.Parameters.AddWithValue("@SQModule", "EN")
                command.Parameters.AddWithValue("@SQStatus", "Error")
                command.Parameters.AddWithValue("@SQDesc", "Manufacture Close Job")
                command.ExecuteNonQuery()
            Catch
            End Try
        Finally
            Try
                If cn.State <> ConnectionState.Closed Then cn.Close()
            Catch
            End Try
        End Try
        RecordENXMLfile = bolsucces
    End Function
    ''' <summary>
    ''' Follows the same flow for stock-move files, tracking them under module CS and recording the
    ''' result as an inventory adjustment.
    ''' </summary>
    Private Function RecordCSXMLfile(ByVal fileName As String, ByVal cn As SqlConnection, ByVal fileNameFTP As String) As Boolean
        Dim sqlTrans As SqlTransaction = Nothing
        RecordCSXMLfile = False
        Dim bolsucces As Boolean = False
        Dim strResultError As String = String.Empty
        Dim strFTPStatus = ""

        Try
            If cn.State <> ConnectionState.Open Then cn.Open()
            sqlTrans = cn.BeginTransaction()

            If Len(fileName) = 0 Then Exit Function
            'This is where the processing begins
            Dim strStocwitServerID As String = String.Empty

            Dim xmlDoc As New Xml.XmlDataDocument
            xmlDoc.Load(fileName)

            If xmlDoc.InnerXml.Length > 0 Then
                Dim node As System.Xml.XmlNode
                ' ReasonCode only gates the import here: it must exist and be non-empty, but its
                ' value is not passed to the loader.
                node = xmlDoc.SelectSingleNode("/StockMoves/StockMove/ReasonCode")

                If Not IsNothing(node) Then
                    If (node.InnerText.Length > 0) Then
                        strStocwitServerID = node.InnerText
                        ' The loader receives the whole document and reads the stock moves from it
                        ' itself.
                        strResultError = LoadRecordInvAdjustmentImport(xmlDoc, cn, sqlTrans, System.IO.Path.GetFileName(fileName))
                        If Len(strResultError) > 0 Then
                            bolsucces = False
                        Else
                            bolsucces = True
                        End If
                    End If
                End If
            End If

            If bolsucces Then
                strFTPStatus = "Processed"
            Else
                strFTPStatus = "Error"
            End If

            ' Commit and rollback affect only the loader's writes made through sqlTrans.
            If bolsucces Then
                sqlTrans.Commit()
            Else
                sqlTrans.Rollback()
            End If

            Try
                If cn.State <> ConnectionState.Open Then cn.Open()

                Dim command As SqlCommand = New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                command.Parameters.AddWithValue("@SQFileName", fileNameFTP)
                command.Parameters.AddWithValue("@SQUserName", "Promtek")
                command.Parameters.AddWithValue("@SQModule", "CS")
                command.Parameters.AddWithValue("@SQStatus", strFTPStatus)
                command.Parameters.AddWithValue("@SQDesc", "Inventory Adjustment")
                command.ExecuteNonQuery()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Try
                strResultError = strResultError & ex.Message + System.Environment.NewLine
                bolsucces = False
                If Not sqlTrans Is Nothing Then sqlTrans.Rollback()
            Catch
            End Try
            WriteLogEntry("CS import " & fileNameFTP & ": " & strResultError, EventLogEntryType.Error)
            Try
                If cn.State <> ConnectionState.Open Then cn.Open()

                Dim command As SqlCommand = New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                command.Parameters.AddWithValue("@SQFileName", fileNameFTP)
                command.Parameters.AddWithValue("@SQUserName", "Promtek")
                command.Parameters.AddWithValue("@SQModule", "CS")
                command.Parameters.AddWithValue("@SQStatus", "Error")
                command.Parameters.AddWithValue("@SQDesc", "Inventory Adjustment")
                command.ExecuteNonQuery()
            Catch
            End Try
        Finally
            Try
                If cn.State <> ConnectionState.Closed Then cn.Close()
            Catch
            End Try
        End Try
        RecordCSXMLfile = bolsucces
    End Function
    ''' <summary>
    ''' Returns the next number for a document type as a prefix plus a counter padded to nine
    ''' digits, or an empty string for an empty or unknown type. AddIncrement is added to the shared
    ''' counter before formatting, so the default of 0 returns the current value without advancing
    ''' it.
    ''' </summary>
    Private Function GetNextDocNumber(ByVal doctype As String, Optional ByVal AddIncrement As Long = 0) As String
        GetNextDocNumber = ""
        ' An empty doctype returns the empty default before any counter is touched.
        If Len(doctype) <= 0 Then Exit Function
        ' The type is matched without regard to case, so "wip" and "WIP" both select the WIP
        ' counter.
        If doctype.ToUpper.Equals("WIP") Then
            ' The counter field itself is changed, so repeated calls with an increment of 1 keep
            ' advancing it for later callers.
            lngNextWIPNumber = lngNextWIPNumber + AddIncrement
            Dim stringlng As String = ""
            ' The loop adds one zero for each missing digit; for example, a counter of 43 has 2
            ' digits, so 7 zeros are added and the result is WP-000000043. A counter with 9 or
            ' more digits gets no padding, because the loop then runs zero times.
            For count = 1 To (9 - Len(CStr(lngNextWIPNumber)))
                stringlng = stringlng & "0"
            Next
            GetNextDocNumber = "WP-" & stringlng & lngNextWIPNumber
        ElseIf doctype.ToUpper.Equals("ADJUSTMENT") Then
            ' Adjustments use their own counter, lngNextDocNumber, which is separate from the WIP
            ' counter.
            lngNextDocNumber = lngNextDocNumber + AddIncrement
            Dim stringlng As String = ""
            For count = 1 To (9 - Len(CStr(lngNextDocNumber)))
                stringlng = stringlng & "0"
            Next
            ' The result takes the form IAJ- plus a padded counter; for example, a counter of 1205
            ' gives IAJ-000001205.
            GetNextDocNumber = "IAJ-" & stringlng & lngNextDocNumber
        End If
        ' Any type other than WIP or ADJUSTMENT falls through to here and returns the empty
        ' string.
        Exit Function
    End Function


End Class
