' Handles the OP button by reading the Promtek instance and database from settings and building a
' connection string from them. It then loads the company financial year into
' Settings.mSysVariables and the home currency and department flag into form properties. Finally
' it imports each OP XML file from a fixed folder. Each file not already named in tblManWIP goes
' through RecordOPXMLfile in its own transaction and is moved to Completed or Error by the result.
' Each stage rewraps its failure as an ArgumentException with a stage prefix, so the outer handler
' can close the connection and show one message box.
Imports NorreLio.Obberen.Common
Imports System.Data.SqlClient
Imports NorreLio.QuataRo.Common

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits System.Windows.Forms.Form

#Region "Globals"

#End Region

#Region "Promtek OP datafile Processing"

    ''' <summary>
    ''' Stages run strictly in order (settings, connection string, financial year, currency and
    ''' departments, file import), and the first failure stops the rest.
    ''' </summary>
    Private Sub btnOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOP.Click
        Dim strInstance As String
        Dim strDatabase As String
        Dim strCnErpCore As String
        Dim cn As SqlConnection = Nothing

        Try

            Dim oStg As New QuataRo.Common.clSettings
            'get promtek database info

            Try

                'check to see if settings exist
                strInstance = oStg.PromtekInstance
                strDatabase = oStg.PromtekDatabase
                ' Either value being empty counts as missing; this exception is caught just below
                ' and rewrapped, so the user sees "Promtek Settings Access Error: Promtek Settings
                ' have not been setup properly."
                If strInstance = "" Or strDatabase = "" Then
                    Throw New Exception("Promtek Settings have not been setup properly.")
                End If
            Catch ex As Exception
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try

            strCnErpCore = ""

            Try
                'get connection string
                Dim oSv As clSettingsServers
                ' Instance names are compared case-insensitively, and the loop does not stop on a
                ' match, so if several servers match, the last one's connection string is used.
                For Each oSv In oStg
                    If StrComp(strInstance, oSv.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                        strCnErpCore = oSv.ReturnEComConnectString(strDatabase)
                    End If
                Next

                'check to see if connection string was formed
                If strCnErpCore = "" Then
                    Throw New Exception("Promtek Settings have not been setup properly.")
                End If
            Catch ex As Exception
                Throw New ArgumentException("Promtek Settings Access Error: " & ex.Message)
            End Try

            'get obberen settings
            Dim strServerInstance As String = String.Empty
            Dim strServerDatabase As String = String.Empty
            Dim strServerController As String = String.Empty
            Dim strServerCollator As String = String.Empty
            Dim strEndUserSysMgr As String = String.Empty

            ' The same connection object is reused for every later stage, including each file
            ' import, which is why it is reopened before each use.
            cn = New SqlConnection(strCnErpCore)

            With cn
                If .State <> ConnectionState.Open Then
                    .Open()
                End If
            End With

            Try

                'load sql Company information - Financial Year
                Dim cmdTSQL As New SqlClient.SqlCommand("SELECT dteLYStarted, dteLYEnded, dteYearStarts, dteYearEnds, dteEarliestTran FROM tblCompany", cn)

                Using dataReader As SqlClient.SqlDataReader = cmdTSQL.ExecuteReader
                    With dataReader
                        Do While .Read
                            ' If tblCompany has several rows, each overwrites the previous values,
                            ' so the last row read wins; with no rows, the old values in
                            ' mSysVariables are kept.
                            NorreLio.Obberen.Common.Settings.mSysVariables.dteLYStarted = CDate(.Item("dteLYStarted"))
                            NorreLio.Obberen.Common.Settings.mSysVariables.dteLYEnded = CDate(.Item("dteLYEnded"))
                            NorreLio.Obberen.Common.Settings.mSysVariables.dteCurrentYearBegan = CDate(.Item("dteYearStarts"))
                            NorreLio.Obberen.Common.Settings.mSysVariables.dteCurrentYearEnds = CDate(.Item("dteYearEnds"))
                            NorreLio.Obberen.Common.Settings.mSysVariables.dteEarliestAllowed = CDate(.Item("dteEarliestTran"))
                        Loop
                        ' After the reader closes, the session date is clamped into the allowed
                        ' range: today if it lies between the earliest allowed date and the year
                        ' end. Otherwise it becomes the earliest allowed date when that is today
                        ' or later, for example earliest 5 days ahead and year end 20 days ahead.
                        ' In any other case it becomes the year end, for example when the year
                        ' ended 3 days ago.
                        .Close()
                    End With
                End Using

                'set activation date
                If DateDiff(DateInterval.Day, Date.Today, NorreLio.Obberen.Common.Settings.mSysVariables.dteCurrentYearEnds) >= 0 And _
                    DateDiff(DateInterval.Day, Date.Today, NorreLio.Obberen.Common.Settings.mSysVariables.dteEarliestAllowed) <= 0 Then

                    'active year active period
                    NorreLio.Obberen.Common.Settings.mSysVariables.dteSessionDate = Date.Today

                ElseIf DateDiff(DateInterval.Day, Date.Today, NorreLio.Obberen.Common.Settings.mSysVariables.dteEarliestAllowed) >= 0 Then

                    'earliest allowed
                    NorreLio.Obberen.Common.Settings.mSysVariables.dteSessionDate = NorreLio.Obberen.Common.Settings.mSysVariables.dteEarliestAllowed

                Else

                    'latest allowed
                    NorreLio.Obberen.Common.Settings.mSysVariables.dteSessionDate = NorreLio.Obberen.Common.Settings.mSysVariables.dteCurrentYearEnds

                End If

            Catch ex As Exception

                Throw New ArgumentException("Promtek Company Financial Year Error: " & ex.Message)

            End Try

            Try

                'load sql home currency information
                Dim cmdTSQL As New SqlClient.SqlCommand("SELECT strCurrency, strCurrName, strCurrSymbol FROM tblCurrency WHERE bitHome = 1", cn)

                Using dataReader As SqlClient.SqlDataReader = cmdTSQL.ExecuteReader
                    With dataReader
                        ' Only the first home-currency row is read; with none, this message
                        ' surfaces as "Promtek Settings Error: Home Currency Not Found."
                        If Not .HasRows Then Throw New ArgumentException("Home Currency Not Found.")
                        .Read()
                        Me.PL_HomeCurrencyCode = CStr(.Item(0))
                        Me.PL_HomeCurrencyName = CStr(.Item(1))
                        Me.PL_HomeCurrencySymbol = CStr(.Item(2))
                        .Close()
                    End With
                End Using

                Dim docount As New SqlClient.SqlCommand("SELECT COUNT(intDept) FROM tblDepartments", cn)
                ' Departments are enabled only when at least one department row exists; a count of
                ' zero disables them.
                Dim intCount As Integer = CInt(docount.ExecuteScalar)
                If intCount > 0 Then
                    Me.PL_DepartmentsEnabled = True
                Else
                    Me.PL_DepartmentsEnabled = False
                End If

            Catch ex As Exception

                Throw New ArgumentException("Promtek Settings Error: " & ex.Message)

            End Try

            ' The connection is closed between stages and reopened per file, because
            ' RecordOPXMLfile always closes it in its Finally block.
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If

            Try
                'process Promtek XML files
                Dim di As String = "C:\Development Specifications\Promtek Test"
                Dim fi As String
                ' Only files whose full path contains "_OP_" are processed; other files in the
                ' folder are left where they are.
                For Each fi In System.IO.Directory.GetFiles(di)
                    If fi.Contains("_OP_") Then
                        'open connection if it has been closed
                        With cn
                            If .State <> ConnectionState.Open Then
                                .Open()
                            End If
                        End With

                        'record new xml file or move to error folder
                        Dim cmd As New Data.SqlClient.SqlCommand("SELECT COUNT(lngID) FROM tblManWIP WHERE strFileName = @SQFileName", cn)
                        ' Only the bare file name is stored and compared, so the same name from
                        ' any path counts as already imported.
                        cmd.Parameters.AddWithValue("@SQFileName", System.IO.Path.GetFileName(fi))
                        Dim intSQFiles As Integer = CInt(cmd.ExecuteScalar)
                        ' A file name already recorded in tblManWIP is not imported again but
                        ' moved straight to the Error subfolder.
                        If intSQFiles > 0 Then
                            Dim MyComputer As Microsoft.VisualBasic.Devices.Computer = New Microsoft.VisualBasic.Devices.Computer()
                            MyComputer.FileSystem.MoveFile(fi, di & "\Error\" & System.IO.Path.GetFileName(fi))
                        Else
                            ' A True result means the import transaction committed, so the file
                            ' goes to Completed; False means it rolled back and goes to Error.
                            If RecordOPXMLfile(fi, cn) Then
                                Dim MyComputer As Microsoft.VisualBasic.Devices.Computer = New Microsoft.VisualBasic.Devices.Computer()
                                MyComputer.FileSystem.MoveFile(fi, di & "\Completed\" & System.IO.Path.GetFileName(fi))
                            Else
                                Dim MyComputer As Microsoft.VisualBasic.Devices.Computer = New Microsoft.VisualBasic.Devices.Computer()
                                MyComputer.FileSystem.MoveFile(fi, di & "\Error\" & System.IO.Path.GetFileName(fi))
                            End If
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Any exception here, including a failed move, ends the loop, and files not yet
                ' reached stay in the source folder.
                Throw New ArgumentException("Promtek Processing XML File Error: " & ex.Message)
            Finally
                Try
                    ' Errors while closing are swallowed so that they do not replace the exception
                    ' being reported.
                    If cn.State <> ConnectionState.Closed Then
                        cn.Close()
                    End If
                Catch
                End Try
            End Try


        Catch ex As Exception
            ' cn is still Nothing if a failure happened before the connection was created, hence
            ' the null check before closing.
            If cn IsNot Nothing AndAlso cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
            System.Windows.Forms.MessageBox.Show(ex.Message, "Promtek OP datafile Processing", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Imports one OP XML file inside a new transaction on cn and returns True only when
    ''' LoadRecordWIPTimeImport reported no error and the commit ran. The connection is closed on
    ''' every path when it returns.
    ''' </summary>
    Private Function RecordOPXMLfile(ByVal fileName As String, _
                                     ByVal cn As SqlConnection) As Boolean
        Dim blResult As Boolean

        'validate parameters
        Dim trnNew As SqlClient.SqlTransaction = Nothing
        Dim blUpdateDone As Boolean = False
        Dim strError As String = String.Empty

        Try


            With cn
                If .State <> ConnectionState.Open Then
                    .Open()
                End If
                ' The transaction is begun before the file name is checked, so the empty-name exit
                ' below still passes through the Finally block that closes the connection.
                trnNew = .BeginTransaction
            End With

            ' For an empty name the function returns its default value, False, without reading the
            ' file.
            If Len(fileName) = 0 Then Exit Function
            Dim strWONumber As String = String.Empty

            'load xml document and if its ok read nodes
            Dim myXmlDocument As System.Xml.XmlDataDocument = New System.Xml.XmlDataDocument()
            ' With no resolver, external resources referenced by the document, such as DTDs or
            ' entities, are not fetched while loading.
            myXmlDocument.XmlResolver = Nothing
            myXmlDocument.Load(fileName)

            'operating time result file
            If myXmlDocument.InnerXml.Length > 0 Then

                ' The work order number is taken from the first matching node; if it is missing or
                ' empty, blUpdateDone stays False and the transaction is rolled back.
                Dim node As System.Xml.XmlNode = myXmlDocument.SelectSingleNode("/OperatingTimeResults/OperatingTimeResult/WONumber")
                If Not IsNothing(node) AndAlso node.InnerText.Length > 0 Then
                    strWONumber = node.InnerText
                    ' LoadRecordWIPTimeImport signals failure by returning a non-empty error text,
                    ' and success by returning an empty string.
                    strError = Me.LoadRecordWIPTimeImport(strWONumber, myXmlDocument, cn, trnNew, System.IO.Path.GetFileName(fileName))
                    If Len(strError) > 0 Then
                        blUpdateDone = False
                    Else
                        blUpdateDone = True
                    End If
                End If
            End If


            ' Commit or rollback is decided only by blUpdateDone, so any path that never reached
            ' the import rolls back.
            If blUpdateDone Then
                trnNew.Commit()
            Else
                trnNew.Rollback()
            End If

        Catch ex As Exception
            Try
                ' Errors raised inside this handler, including a failed rollback, are swallowed so
                ' that the function still returns False.
                strError &= ex.Message & Environment.NewLine
                blUpdateDone = False
                If Not trnNew Is Nothing Then
                    trnNew.Rollback()
                End If

            Catch
            End Try
        Finally
            Try
                ' The connection is closed whether the import succeeded or failed, which is why
                ' the caller reopens it before each file.
                If cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
            Catch
            End Try
        End Try

        'final result
        blResult = blUpdateDone
        ' The result mirrors blUpdateDone, so any exception or import error gives False.
        Return (blResult)
    End Function
#End Region


End Class
End Namespace
