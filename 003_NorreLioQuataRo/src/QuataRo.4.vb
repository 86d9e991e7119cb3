' Part of the QuataRo service class; it writes a DataTable to disk as a comma-separated text file,
' building the whole text in memory before one write.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.ServiceProcess
Imports System.Text
Imports System.IO
Imports System.Web
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.IO.Compression
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports System.ServiceModel
Imports System.Data.Common
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Numerics
Imports System.Web.HttpUtility
Imports System.Net.Mime.MediaTypeNames
Imports System.Data.OleDb.OleDbException
Imports System.Globalization.CultureInfo

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Replaces the file at filePath with a header line of column names, then one line per row,
    ''' with fields in dt.Columns order.
    ''' </summary>
    Private Sub ExportDataTableToCSV(dt As DataTable, filePath As String)

        Dim sb As StringBuilder = New StringBuilder()

        Try

            ' Delete existing target file
            IO.File.Delete(filePath)

            ' CSV column header names
            For Each column As DataColumn In dt.Columns
                ' Header names are written unquoted, each followed by a comma that is trimmed once
                ' the loop ends.
                sb.Append(column.ColumnName + ",")
            Next

            ' Remove last triling comma
            sb.Length -= 1
            sb.AppendLine()

            ' CSV rows
            For Each row As DataRow In dt.Rows
                For Each column As DataColumn In dt.Columns
                    ' A DBNull cell's ToString gives an empty string, so null values become empty
                    ' fields.
                    Dim value As String = row(column).ToString()
                    ' A value containing a comma, quote, CR or LF is quoted with inner quotes
                    ' doubled, so 5"x7 becomes "5""x7".
                    If value.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then value = """" & value.Replace("""", """""") & """"
                    sb.Append(value + ",")
                Next

                ' Remove last triling comma
                sb.Length -= 1
                sb.AppendLine()
            Next

            ' Write CSV file
            IO.File.WriteAllText(filePath, sb.ToString())

        Catch ex As Exception
            ' Any failure while deleting, building or writing is rethrown as an ArgumentException
            ' that carries only the original message text.
            Throw New ArgumentException("Vecta Sync Processing CSV File Error: " & ex.Message)
        End Try

    End Sub

End Class ' class QuataRo
