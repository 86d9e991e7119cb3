' Imports a stock-move XML file as an inventory adjustment inside one SQL transaction, then
' records the outcome in tblFTPTracking. The connection is opened and a transaction begun before
' the file is read. The parsed document goes to LoadRecordInvAdjustmentImport only when the first
' StockMove has a non-empty ReasonCode, and an empty message returned from that call means
' success. The transaction is then committed or rolled back, and the connection is closed in the
' Finally block.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports System.Data

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits System.Windows.Forms.Form

    Private Function RecordCSXMLfile(ByVal fileName As String, ByVal cn As System.Data.SqlClient.SqlConnection) As Boolean

        Dim returnValue As Boolean
        Dim transaction As SqlClient.SqlTransaction = Nothing
        Dim blnSuccess As Boolean = False

        Dim strErrMsg As String = String.Empty
        Dim strProcessed As String = ""

        Try

            If cn.State <> ConnectionState.Open Then cn.Open()
            transaction = cn.BeginTransaction

            ' An empty fileName jumps to ExitLoad, so no tracking row is written and the function
            ' returns False; the Finally block still runs.
            If Len(fileName) = 0 Then GoTo ExitLoad

            Dim CSFileName As String = String.Empty

            ' Create instance of DOM.
            Dim objData As New XmlDataDocument()

            ' Load the xml file into the DOM.
            objData.Load(fileName)

            If objData.InnerXml.Length > 0 Then

                ' The absolute path only reads the first StockMove. A missing node or empty text
                ' leaves blnSuccess False, so the file is rolled back and logged as Error.
                Dim CSxmlReason = objData.SelectSingleNode("/StockMoves/StockMove/ReasonCode")

                If Not IsNothing(CSxmlReason) Then
                    If CSxmlReason.InnerText.Length > 0 Then
                        CSFileName = CSxmlReason.InnerText
                        ' Passing cn and transaction lets the import's writes join this
                        ' transaction. Only the bare file name, without its directory, is handed
                        ' on.
                        strErrMsg = LoadRecordInvAdjustmentImport(objData, cn, transaction, Path.GetFileName(fileName))
                        If Len(strErrMsg) > 0 Then
                            blnSuccess = False
                        Else
                            blnSuccess = True
                        End If
                    End If
                End If
            End If

            If blnSuccess Then
                strProcessed = "Processed"
            Else
                strProcessed = "Error"
            End If

            If blnSuccess Then
                transaction.Commit()
            Else
                transaction.Rollback()
            End If

            ' The tracking insert runs after the commit or rollback and outside the transaction,
            ' so its row is kept either way; any failure here is swallowed.
            If cn.State <> ConnectionState.Open Then cn.Open()

            Try
                Dim cmdFTPTracking As New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                cmdFTPTracking.Parameters.AddWithValue("@SQFileName", Path.GetFileName(fileName))
                cmdFTPTracking.Parameters.AddWithValue("@SQUserName", "Batchworks")
                cmdFTPTracking.Parameters.AddWithValue("@SQModule", "CS")
                cmdFTPTracking.Parameters.AddWithValue("@SQStatus", strProcessed)
                cmdFTPTracking.Parameters.AddWithValue("@SQDesc", "Inventory Adjustment")
                cmdFTPTracking.ExecuteNonQuery()
            Catch
            End Try
        Catch ex As Exception
            ' An exception writes an Error tracking row; a failed rollback is swallowed.
            Try
                ' Any exception, such as a failed Load of malformed XML, ends here. The rollback
                ' is attempted and a row with status Error is written.
                strErrMsg = strErrMsg & ex.Message & Environment.NewLine
                blnSuccess = False
                If Not transaction Is Nothing Then
                    transaction.Rollback()
                End If
            Catch
            End Try
            Try
                If cn.State <> ConnectionState.Open Then cn.Open()
                Dim cmdFTPTracking As New SqlCommand("INSERT INTO tblFTPTracking (dteSystemDateTime, strModule, strStatus, strFileName, strDesc, strUserName) VALUES (GetDate(), @SQModule, @SQStatus, @SQFileName, @SQDesc, @SQUserName)", cn)
                cmdFTPTracking.Parameters.AddWithValue("@SQFileName", Path.GetFileName(fileName))
                cmdFTPTracking.Parameters.AddWithValue("@SQUserName", "Batchworks")
                cmdFTPTracking.Parameters.AddWithValue("@SQModule", "CS")
                cmdFTPTracking.Parameters.AddWithValue("@SQStatus", "Error")
                cmdFTPTracking.Parameters.AddWithValue("@SQDesc", "Inventory Adjustment")
                cmdFTPTracking.ExecuteNonQuery()
            Catch
            End Try
        Finally
            Try
                ' The connection is closed even if the caller passed it in already open, so
                ' callers cannot rely on it staying open.
                If cn.State <> ConnectionState.Closed Then cn.Close()
            Catch
            End Try
        End Try

        ' On the exception path blnSuccess was forced to False, so the caller sees False.
        returnValue = blnSuccess
ExitLoad:
        Return returnValue

    End Function

End Class
End Namespace
