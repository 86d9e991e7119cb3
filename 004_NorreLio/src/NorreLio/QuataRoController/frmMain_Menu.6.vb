' Holds helpers for the main menu form that turn an error XML payload into an HTML email body,
' send alert emails, and import delivery documents into a database. GetEmailMessage produces the
' body that SendEmail delivers, and it also records duplicate-error codes in the form's
' lstDuplicateInvoices list. ImportPOD reads every file in a configured folder into an in-memory
' table and passes it to a stored procedure in one call. When its settings are incomplete it
' reports through both WriteLogEntry and SendEmail. Every method catches its own exceptions, so
' callers never see them.
Imports System.Xml
Imports System.Management
Imports NorreLio.QuataRo.Common
Imports NorreLio.QuataRo.Com
Imports NorreLio.QuataRo.Database
Imports System.IO
Imports System.Data.SqlClient
Imports NorreLio.QuataRo.St
Imports System.Net.Mail
Imports System.ServiceProcess

Namespace NorreLio.QuataRoController
    Partial Public Class frmMain_Menu
        Inherits Form

#Region "Declaractions"

#End Region

        ''' <summary>
        ''' Returns Message unchanged when ErrorXML has no errorinfo element or when anything later
        ''' fails. Otherwise it returns an HTML page with Message at the top and one table row per
        ''' erroritem.
        ''' </summary>
        Private Function GetEmailMessage(Message As String, ErrorXML As String) As String
            Try
                Dim strXML As String
                'Extract Error Portion Of the XML
                If ErrorXML.Contains("<errorinfo>") Then
                    ' Everything before the first errorinfo tag is dropped, including any
                    ' declaration already there, and a fresh UTF-8 declaration is put in front.
                    ' LoadXml still throws if more than one root or malformed text follows, which
                    ' lands in the Catch and returns Message.
                    strXML = "<?xml version=" & ControlChars.Quote & "1.0" & ControlChars.Quote & " encoding=" & ControlChars.Quote & "UTF-8" & ControlChars.Quote & "?>" & ErrorXML.Substring(ErrorXML.IndexOf("<errorinfo>"))
                Else
                    Return Message
                End If

                Dim strBuffer As String
                'Build the email header
                strBuffer = String.Format("<Font face=" & ControlChars.Quote & "Calibri" & ControlChars.Quote & " size=" & ControlChars.Quote & "3" & ControlChars.Quote & " /><p>{0}</p><p>Please correct the following error(s) for the sales documents to be synchronized successfully</p><table border=" & ControlChars.Quote & "0" & ControlChars.Quote & " width=" & ControlChars.Quote & "1500" & ControlChars.Quote & "><tr><th align=" & ControlChars.Quote & "left" & ControlChars.Quote & ">Error Time Stamp</th><th align=" & ControlChars.Quote & "left" & ControlChars.Quote & ">Error Code</th><th align=" & ControlChars.Quote & "left" & ControlChars.Quote & ">Error Section</th><th align=" & ControlChars.Quote & "left" & ControlChars.Quote & ">Error Message</th></tr>", Message)
                Dim oDocumentXML As New XmlDocument
                oDocumentXML.LoadXml(strXML)
                'Build the table errors
                For Each elErrors As XmlElement In oDocumentXML.GetElementsByTagName("erroritem")
                    strBuffer = strBuffer & "<tr>"
                    ' Each child node becomes one cell in document order. The header has four
                    ' columns, so the row lines up only when an erroritem has its children in
                    ' timestamp, code, section, message order.
                    For y = 0 To elErrors.ChildNodes.Count - 1
                        strBuffer = strBuffer & String.Format("<td>{0}</td>", elErrors.ChildNodes(y).InnerText)
                    Next
                    ' The fourth child is the message column, matched case-insensitively. An
                    ' erroritem with fewer than four children throws here, and the whole body
                    ' falls back to the plain Message.
                    If elErrors.ChildNodes(3).InnerText.ToUpper.Contains("DUPLICATE") Then
                        ' Inserts "N-" after the first character of the error code, so "X123" is
                        ' stored as "XN-123".
                        lstDuplicateInvoices.Add(elErrors.ChildNodes(1).InnerText.Insert(1, "N-"))
                    End If

                    strBuffer = strBuffer & "</tr>"
                Next
                strBuffer = strBuffer & "</table><p>Kind Regards</p>"
                Return strBuffer

            Catch ex As Exception
                Return Message
            End Try
        End Function

        Private Sub WriteLogEntry(ByVal EntryString As String, ByVal EntryType As EventLogEntryType)
            Try
                ' Shows the text in a modal message box; the entry type does not affect what is
                ' shown.
                MessageBox.Show(EntryString, "QuataRo eCommerce", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Catch ex As Exception

            End Try

        End Sub

        ''' <summary>
        ''' Does nothing unless setup is completed and error reporting is switched on. Both settings
        ''' objects are read from a new clSettings on each call.
        ''' </summary>
        Private Sub SendEmail(MessageToSend As String, Optional MessageSubject As String = "Obberen Backup Failure Notification")
            Try
                Dim oUserSettings As New clSettings

                'Check if the setup has been completed or not.
                If Not oUserSettings.IsSetupCompleted Then Exit Sub

                'Check if the error reporting is turned on
                If Not oUserSettings.ErrorReportOn Then Exit Sub

                'Create a new email
                Using objMailMessage As New MailMessage
                objMailMessage.From = New MailAddress(oUserSettings.ErrorFrom, "QuataRo")
                objMailMessage.To.Add(oUserSettings.ErrorTo)
                'This is the default format
                objMailMessage.IsBodyHtml = True
                objMailMessage.Subject = MessageSubject
                objMailMessage.Body = MessageToSend
                objMailMessage.Priority = MailPriority.High

                'Mail Client Object
                Using objSMTPClient As New SmtpClient(oUserSettings.ErrorSMTP)
                'Client Authentication Required?
                If oUserSettings.ErrorAuthenticationOn Then
                    ' Credentials are attached only when authentication is enabled; otherwise the
                    ' client sends without them.
                    objSMTPClient.Credentials = New System.Net.NetworkCredential(oUserSettings.ErrorSMTPUser, oUserSettings.ErrorSMTPPassword)
                End If
                'Send the Mail Message
                objSMTPClient.Send(objMailMessage)
                End Using
                End Using

            Catch ex As Exception
                ' A failure to send is shown through WriteLogEntry rather than rethrown, so
                ' callers carry on.
                WriteLogEntry("Error sending email. Error: " & ex.Message, EventLogEntryType.Error)
            End Try
        End Sub

        ''' <summary>
        ''' Runs only when POD import is enabled. The instance and database must both be set and
        ''' must resolve to a connection string, otherwise it reports and exits before touching the
        ''' folder.
        ''' </summary>
        Private Sub ImportPOD()
            Try
                Dim oUserSettings As New clSettings

                If Not oUserSettings.ImportPODOn Then Exit Sub

                Dim strPODInstance As String = oUserSettings.PODInstance
                Dim strPODDatabase As String = oUserSettings.PODDatabase
                Dim strSubject As String = "Obberen POD Synchronization Notification"

                Try
                    ' Throwing into the adjacent Catch sends both blank-setting cases down the
                    ' same report-and-exit path.
                    If strPODInstance = "" Or strPODDatabase = "" Then Throw New Exception("POD Settings have not been setup properly.")
                Catch ex As Exception
                    WriteLogEntry("POD Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("POD Settings Access Error: " & ex.Message, strSubject)
                    Exit Sub
                End Try

                Dim strConString As String = ""
                ' The instance names are compared case-insensitively. The loop does not stop at a
                ' match, so if several servers match, the last one's connection string is used.
                For Each oInstance As clSettingsServers In oUserSettings
                    If StrComp(strPODInstance, oInstance.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                        strConString = oInstance.ReturnEComConnectString(strPODDatabase)
                    End If
                Next

                Try
                    If strConString = "" Then Throw New Exception("POD Settings have not been setup properly.")
                Catch ex As Exception
                    WriteLogEntry("POD Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("POD Settings Access Error: " & ex.Message, strSubject)
                    Exit Sub
                End Try

                With New DirectoryInfo(oUserSettings.PODFolderPath)
                    ' Only files directly in the folder are listed, and each one's full contents
                    ' are read into memory below. Nothing here moves or deletes the files, so each
                    ' run sends every file present.
                    Dim fileList As IEnumerable(Of FileInfo) = .GetFiles()

                    Dim dtDocuments
                    dtDocuments = New DataTable

                    ' Rows are filled by column index below and the table is passed as a
                    ' structured parameter, which maps columns by position. The order of these Add
                    ' calls must therefore stay in step with both.
                    dtDocuments.Columns.Add("lngDocumentID", GetType(Long))
                    dtDocuments.Columns.Add("strDocumentNumber", GetType(String))
                    dtDocuments.Columns.Add("strFileName", GetType(String))
                    dtDocuments.Columns.Add("strDescription", GetType(String))
                    dtDocuments.Columns.Add("strExtension", GetType(String))
                    dtDocuments.Columns.Add("varFile", GetType(Byte()))

                    dtDocuments.Columns.Add("dteModified", GetType(Date))
                    dtDocuments.Columns.Add("strType", GetType(String))

                    dtDocuments.Columns.Add("intSize", GetType(Long))
                    dtDocuments.Columns.Add("strUserName", GetType(String))
                    dtDocuments.Columns.Add("bitEnc", GetType(Boolean))
                    dtDocuments.Columns.Add("intAttachOn", GetType(Integer))

                    For Each fi As FileInfo In fileList
                        Dim drDocuments As DataRow

                        drDocuments = dtDocuments.NewRow()

                        drDocuments.Item(0) = 0
                        ' The document number is the name before the last dash, but only when that
                        ' dash is past the third character. For example, "ABC-123-1.pdf" gives
                        ' "ABC-123". "AB-1.pdf" has its last dash at index 2 and "ABC.pdf" has
                        ' none, so each keeps its whole name.
                        If Path.GetFileNameWithoutExtension(fi.Name).LastIndexOf("-") > 2 Then
                            drDocuments.Item(1) = Path.GetFileNameWithoutExtension(fi.Name).Substring(0, (Path.GetFileNameWithoutExtension(fi.Name).LastIndexOf("-")))
                        Else
                            drDocuments.Item(1) = Path.GetFileNameWithoutExtension(fi.Name)
                        End If
                        drDocuments.Item(2) = fi.FullName
                        drDocuments.Item(3) = ""
                        drDocuments.Item(4) = fi.Extension
                        drDocuments.Item(5) = File.ReadAllBytes(fi.FullName)

                        drDocuments.Item(6) = fi.LastWriteTime
                        drDocuments.Item(7) = "POD"

                        drDocuments.Item(8) = fi.Length
                        drDocuments.Item(9) = ""
                        drDocuments.Item(10) = False
                        drDocuments.Item(11) = 0

                        dtDocuments.Rows.Add(drDocuments)

                    Next

                    Using cnDocuments As New SqlConnection(strConString)

                    ' A newly created connection is always closed, so this check always opens it.
                    If (cnDocuments.State = ConnectionState.Closed) Then
                        cnDocuments.Open()
                    End If
                    Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("prImportPODViaService", cnDocuments)
                        cmd.CommandType = CommandType.StoredProcedure
                        ' The whole table goes as one table-valued parameter, so all files are
                        ' imported in a single call.
                        cmd.Parameters.AddWithValue("@tblDocuments", dtDocuments).SqlDbType = SqlDbType.Structured
                        cmd.ExecuteNonQuery()
                    End Using
                    End Using

                End With

            Catch ex As Exception
                ' Any failure after the settings checks, such as an unreadable folder or file or a
                ' database error, is only shown in a message box and sends no email.
                MessageBox.Show("An error has been reported. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End Sub
    End Class
End Namespace
