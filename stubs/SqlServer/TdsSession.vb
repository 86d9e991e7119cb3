' Stand-in for SQL Server (a host we lack here): one client connection speaking TDS 7.4 as Mono's
' SqlClient does: PRELOGIN (no encryption), LOGIN7, SQL batches, RPC (sp_executesql and procedures by
' name), transaction requests, bulk loads (SqlBulkCopy) and attention. The statements go to SqlEngine.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Serves one client connection. It reassembles each message from its packets and dispatches it by
''' packet type to a handler, ending the session on an unknown type. Each handler calls SqlEngine
''' and buffers reply tokens in m_Out, which Flush sends as one reply. When the loop ends, the
''' engine closes the session state.
''' </summary>
Public Class TdsSession
    Private ReadOnly m_Client As TcpClient
    Private ReadOnly m_Stream As NetworkStream
    Private ReadOnly m_Engine As SqlEngine
    Private ReadOnly m_State As New SessionState
    Private Shared ReadOnly Collation() As Byte = {&H9, &H4, &HD0, &H0, &H34}
    Private m_Out As New MemoryStream

    Public Sub New(ByVal oClient As TcpClient, ByVal oEngine As SqlEngine)
        m_Client = oClient
        m_Stream = oClient.GetStream()
        m_Engine = oEngine
    End Sub

    Public Sub Run()
        Try
            Do
                Dim intType As Integer
                Dim bytMessage() As Byte = ReadMessage(intType)
                If bytMessage Is Nothing Then Exit Do
                Select Case intType
                    ' The PRELOGIN reply is fixed and lists only ENCRYPTION, as not supported,
                    ' whatever the client asked; SQL Server also returns its VERSION and can
                    ' require encryption.
                    Case &H12 : Send(&H4, New Byte() {&H1, &H0, &H6, &H0, &H1, &HFF, &H2})
                    Case &H10 : If Not Login(bytMessage) Then Exit Do
                    Case &H1 : Batch(bytMessage)
                    Case &H3 : Rpc(bytMessage)
                    Case &HE : TransactionRequest(bytMessage)
                    Case &H7 : BulkLoad(bytMessage)
                    Case &H6 : WriteDone(&HFD, &H20, 0, 0) : Flush()
                    Case Else : Exit Do
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.Error.WriteLine("session error: " & ex.ToString)
        Finally
            m_Engine.CloseSession(m_State)
            m_Client.Close()
        End Try
    End Sub

#Region " Packets "

    Private Function ReadMessage(ByRef intType As Integer) As Byte()
        Dim msMessage As New MemoryStream
        Do
            Dim bytHeader(7) As Byte
            If Not ReadExact(bytHeader, 8) Then Return Nothing
            intType = bytHeader(0)
            Dim intLength As Integer = (CInt(bytHeader(2)) << 8) Or bytHeader(3)
            Dim bytBody(intLength - 9) As Byte
            If intLength > 8 AndAlso Not ReadExact(bytBody, intLength - 8) Then Return Nothing
            msMessage.Write(bytBody, 0, intLength - 8)
            If (bytHeader(1) And 1) = 1 Then Return msMessage.ToArray
        Loop
    End Function

    Private Function ReadExact(ByVal bytBuffer() As Byte, ByVal intCount As Integer) As Boolean
        Dim intRead As Integer = 0
        Do While intRead < intCount
            Dim intGot As Integer = m_Stream.Read(bytBuffer, intRead, intCount - intRead)
            If intGot <= 0 Then Return False
            intRead += intGot
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Sends a whole message in packets of at most 4096 bytes, the last one flagged end-of-message.
    ''' </summary>
    Private Sub Send(ByVal intType As Integer, ByVal bytData() As Byte)
        ' Packets never exceed 4096 bytes and their SPID bytes stay zero; SQL Server uses the
        ' packet size agreed at login and puts the session's SPID in each header.
        Const PacketSize As Integer = 4096
        Dim intOffset As Integer = 0
        Dim intPacket As Integer = 1
        Do
            Dim intChunk As Integer = Math.Min(PacketSize - 8, bytData.Length - intOffset)
            Dim blnLast As Boolean = intOffset + intChunk >= bytData.Length
            Dim bytPacket(intChunk + 7) As Byte
            bytPacket(0) = CByte(intType)
            bytPacket(1) = If(blnLast, CByte(1), CByte(0))
            bytPacket(2) = CByte((intChunk + 8) >> 8)
            bytPacket(3) = CByte((intChunk + 8) And &HFF)
            bytPacket(6) = CByte(intPacket And &HFF)
            Array.Copy(bytData, intOffset, bytPacket, 8, intChunk)
            m_Stream.Write(bytPacket, 0, bytPacket.Length)
            intOffset += intChunk
            intPacket += 1
            If blnLast Then Exit Do
        Loop
    End Sub

    Private Sub Flush()
        Send(&H4, m_Out.ToArray)
        m_Out = New MemoryStream
    End Sub

#End Region

#Region " Requests "

    Private Function Login(ByVal bytLogin() As Byte) As Boolean
        Dim strUser As String = LoginText(bytLogin, 40)
        Dim bytPassword() As Byte = LoginBytes(bytLogin, 44)
        For i As Integer = 0 To bytPassword.Length - 1
            Dim b As Integer = bytPassword(i) Xor &HA5
            bytPassword(i) = CByte(((b And &HF) << 4) Or (b >> 4))
        Next
        Dim strPassword As String = Encoding.Unicode.GetString(bytPassword)
        Dim strDatabase As String = LoginText(bytLogin, 68)
        Dim oResult As SqlResult = m_Engine.Login(m_State, strUser, strPassword, strDatabase)
        If oResult IsNot Nothing Then
            WriteMessage(&HAA, oResult.ErrorNumber, oResult.ErrorClass, oResult.ErrorMessage)
            WriteDone(&HFD, &H2, 0, 0)
            Flush()
            Return False
        End If
        ' Only database and collation changes are sent, with the old database always given as
        ' master; SQL Server also reports language and packet size at login.
        WriteEnvChangeText(1, m_State.Database, "master")
        Dim bytEnv As New MemoryStream
        bytEnv.WriteByte(7) : bytEnv.WriteByte(CByte(Collation.Length)) : bytEnv.Write(Collation, 0, Collation.Length) : bytEnv.WriteByte(0)
        WriteToken(&HE3, bytEnv.ToArray)
        Dim msAck As New MemoryStream
        msAck.WriteByte(1)
        msAck.Write(New Byte() {&H74, &H0, &H0, &H4}, 0, 4)
        WriteBVarChar(msAck, "Microsoft SQL Server")
        msAck.Write(New Byte() {15, 0, &H7, &HD0}, 0, 4)
        WriteToken(&HAD, msAck.ToArray)
        WriteDone(&HFD, 0, 0, 0)
        Flush()
        Return True
    End Function

    Private Shared Function LoginBytes(ByVal bytLogin() As Byte, ByVal intAt As Integer) As Byte()
        Dim intOffset As Integer = BitConverter.ToUInt16(bytLogin, intAt)
        Dim intChars As Integer = BitConverter.ToUInt16(bytLogin, intAt + 2)
        Dim bytValue(intChars * 2 - 1) As Byte
        Array.Copy(bytLogin, intOffset, bytValue, 0, intChars * 2)
        Return bytValue
    End Function

    Private Shared Function LoginText(ByVal bytLogin() As Byte, ByVal intAt As Integer) As String
        Return Encoding.Unicode.GetString(LoginBytes(bytLogin, intAt))
    End Function

    ''' <summary>
    ''' ALL_HEADERS heads every batch, RPC and transaction request: its first four bytes give its
    ''' length.
    ''' </summary>
    Private Shared Function SkipHeaders(ByVal bytMessage() As Byte) As Integer
        ' The transaction descriptor inside ALL_HEADERS is never read, so requests are not checked
        ' against the open transaction as SQL Server does.
        Return CInt(BitConverter.ToUInt32(bytMessage, 0))
    End Function

    Private Sub Batch(ByVal bytMessage() As Byte)
        Dim intStart As Integer = SkipHeaders(bytMessage)
        Dim strSql As String = Encoding.Unicode.GetString(bytMessage, intStart, bytMessage.Length - intStart)
        WriteResults(m_Engine.Execute(m_State, strSql, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)), False)
        Flush()
    End Sub

    Private Sub Rpc(ByVal bytMessage() As Byte)
        Dim oReader As New BinaryReader(New MemoryStream(bytMessage))
        oReader.BaseStream.Position = SkipHeaders(bytMessage)
        Dim intNameLength As Integer = oReader.ReadUInt16()
        Dim strProcedure As String
        If intNameLength = &HFFFF Then
            Dim intProcId As Integer = oReader.ReadUInt16()
            strProcedure = If(intProcId = 10, "sp_executesql", "proc" & intProcId)
        Else
            strProcedure = Encoding.Unicode.GetString(oReader.ReadBytes(intNameLength * 2))
        End If
        oReader.ReadUInt16()
        Dim lstValues As New List(Of KeyValuePair(Of String, Object))
        Do While oReader.BaseStream.Position < oReader.BaseStream.Length
            Dim strName As String = Encoding.Unicode.GetString(oReader.ReadBytes(oReader.ReadByte() * 2))
            oReader.ReadByte()
            lstValues.Add(New KeyValuePair(Of String, Object)(strName, TdsValues.ReadParameter(oReader)))
        Loop

        Dim lstResults As List(Of SqlResult)
        If StrComp(strProcedure, "sp_executesql", CompareMethod.Text) = 0 Then
            Dim dicParams As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each pValue In lstValues.Skip(2)
                dicParams(pValue.Key) = pValue.Value
            Next
            lstResults = m_Engine.Execute(m_State, CStr(lstValues(0).Value), dicParams)
        Else
            lstResults = m_Engine.ExecuteProcedure(m_State, strProcedure, lstValues)
        End If
        WriteResults(lstResults, True)
        Flush()
    End Sub

    ''' <summary>
    ''' BULKLOAD: COLMETADATA of the columns sent, ROW tokens, DONE; the table is the one the batch
    ''' before named ("insert bulk").
    ''' </summary>
    Private Sub BulkLoad(ByVal bytMessage() As Byte)
        Dim oReader As New BinaryReader(New MemoryStream(bytMessage))
        Dim lstNames As New List(Of String)
        Dim lstTypes As New List(Of TdsValues.TypeInfo)
        Dim lstRows As New List(Of Object())
        If oReader.ReadByte() = &H81 Then
            Dim intColumns As Integer = oReader.ReadUInt16()
            For i As Integer = 1 To intColumns
                oReader.ReadUInt32()
                oReader.ReadUInt16()
                lstTypes.Add(TdsValues.ReadTypeInfo(oReader))
                lstNames.Add(Encoding.Unicode.GetString(oReader.ReadBytes(oReader.ReadByte() * 2)))
            Next
            Do While oReader.ReadByte() = &HD1
                lstRows.Add(lstTypes.Select(Function(t) TdsValues.ReadValue(oReader, t)).ToArray)
            Loop
        End If
        WriteResults(New List(Of SqlResult) From {m_Engine.BulkInsert(m_State, lstNames, lstRows)}, False)
        Flush()
    End Sub

    Private Sub TransactionRequest(ByVal bytMessage() As Byte)
        Dim intAt As Integer = SkipHeaders(bytMessage)
        Dim intRequest As Integer = BitConverter.ToUInt16(bytMessage, intAt)
        Dim bytDescriptor() As Byte = BitConverter.GetBytes(CLng(m_State.TransactionNumber + 1))
        Dim oError As SqlResult = Nothing
        Dim msEnv As New MemoryStream
        ' Only begin, commit and rollback act here; any other request, such as a save point, gets
        ' a plain DONE with nothing done, unlike SQL Server.
        Select Case intRequest
            Case 5
                oError = m_Engine.Transaction(m_State, "BEGIN")
                msEnv.WriteByte(8) : msEnv.WriteByte(8) : msEnv.Write(bytDescriptor, 0, 8) : msEnv.WriteByte(0)
            Case 7, 8
                oError = m_Engine.Transaction(m_State, If(intRequest = 7, "COMMIT", "ROLLBACK"))
                Dim bytOld() As Byte = BitConverter.GetBytes(CLng(m_State.TransactionNumber))
                msEnv.WriteByte(CByte(If(intRequest = 7, 9, 10))) : msEnv.WriteByte(0) : msEnv.WriteByte(8) : msEnv.Write(bytOld, 0, 8)
        End Select
        If oError IsNot Nothing Then
            WriteMessage(&HAA, oError.ErrorNumber, oError.ErrorClass, oError.ErrorMessage)
            WriteDone(&HFD, &H2, 0, 0)
        Else
            If intRequest = 5 Then m_State.TransactionNumber += 1
            If msEnv.Length > 0 Then WriteToken(&HE3, msEnv.ToArray)
            WriteDone(&HFD, 0, 0, 0)
        End If
        Flush()
    End Sub

#End Region

#Region " Tokens "

    ''' <summary>
    ''' Each result ends with a DONE (DONEINPROC inside an RPC) carrying its row count; a SELECT is
    ''' flagged with curCmd 0xC1, other statements with 0. An RPC ends with RETURNSTATUS and DONEPROC.
    ''' </summary>
    Private Sub WriteResults(ByVal lstResults As List(Of SqlResult), ByVal blnRpc As Boolean)
        Dim blnError As Boolean = False
        For Each oResult As SqlResult In lstResults
            For Each strInfo As String In oResult.Infos
                WriteMessage(&HAB, 0, 0, strInfo)
            Next
            If oResult.NewDatabase IsNot Nothing Then WriteEnvChangeText(1, oResult.NewDatabase, oResult.OldDatabase)
            If oResult.ErrorMessage IsNot Nothing Then
                WriteMessage(&HAA, oResult.ErrorNumber, oResult.ErrorClass, oResult.ErrorMessage)
                WriteDone(If(blnRpc, &HFF, &HFD), &H2 Or &H1, 0, 0)
                blnError = True
                Exit For
            End If
            If oResult.Columns IsNot Nothing Then
                WriteToken(&H81, TdsValues.ColumnMetadata(oResult.Columns, Collation), False)
                For Each objRow() As Object In oResult.Rows
                    m_Out.WriteByte(&HD1)
                    For i As Integer = 0 To oResult.Columns.Count - 1
                        TdsValues.WriteValue(m_Out, oResult.Columns(i), objRow(i))
                    Next
                Next
                WriteDone(If(blnRpc, &HFF, &HFD), &H10 Or &H1, &HC1, oResult.Rows.Count)
            ElseIf oResult.RowsAffected >= 0 Then
                WriteDone(If(blnRpc, &HFF, &HFD), &H10 Or &H1, 0, oResult.RowsAffected)
            Else
                WriteDone(If(blnRpc, &HFF, &HFD), &H1, 0, 0)
            End If
        Next
        If blnRpc Then
            ' The return status is fixed at 0, or -6 after an error, where SQL Server returns the
            ' value the procedure itself returned.
            WriteToken(&H79, BitConverter.GetBytes(If(blnError, -6, 0)), False)
            WriteDone(&HFE, If(blnError, &H2, 0), 0, 0)
        Else
            WriteDone(&HFD, If(blnError, &H2, 0), 0, 0)
        End If
    End Sub

    Private Sub WriteToken(ByVal intToken As Integer, ByVal bytData() As Byte, Optional ByVal blnLength As Boolean = True)
        m_Out.WriteByte(CByte(intToken))
        If blnLength Then m_Out.Write(BitConverter.GetBytes(CUShort(bytData.Length)), 0, 2)
        m_Out.Write(bytData, 0, bytData.Length)
    End Sub

    Private Sub WriteDone(ByVal intToken As Integer, ByVal intStatus As Integer, ByVal intCurCmd As Integer, ByVal lngCount As Long)
        m_Out.WriteByte(CByte(intToken))
        m_Out.Write(BitConverter.GetBytes(CUShort(intStatus)), 0, 2)
        m_Out.Write(BitConverter.GetBytes(CUShort(intCurCmd)), 0, 2)
        m_Out.Write(BitConverter.GetBytes(lngCount), 0, 8)
    End Sub

    Private Sub WriteMessage(ByVal intToken As Integer, ByVal intNumber As Integer, ByVal intClass As Integer, ByVal strMessage As String)
        Dim msMessage As New MemoryStream
        msMessage.Write(BitConverter.GetBytes(intNumber), 0, 4)
        ' State and line number are always 1, the server name is this machine's name and the
        ' procedure name is empty, where SQL Server gives the real ones.
        msMessage.WriteByte(1)
        msMessage.WriteByte(CByte(intClass))
        Dim bytText() As Byte = Encoding.Unicode.GetBytes(strMessage)
        msMessage.Write(BitConverter.GetBytes(CUShort(strMessage.Length)), 0, 2)
        msMessage.Write(bytText, 0, bytText.Length)
        WriteBVarChar(msMessage, Environment.MachineName)
        WriteBVarChar(msMessage, "")
        msMessage.Write(BitConverter.GetBytes(1), 0, 4)
        WriteToken(intToken, msMessage.ToArray)
    End Sub

    Private Sub WriteEnvChangeText(ByVal intType As Integer, ByVal strNew As String, ByVal strOld As String)
        Dim msEnv As New MemoryStream
        msEnv.WriteByte(CByte(intType))
        WriteBVarChar(msEnv, strNew)
        WriteBVarChar(msEnv, If(strOld, ""))
        WriteToken(&HE3, msEnv.ToArray)
    End Sub

    Friend Shared Sub WriteBVarChar(ByVal stOut As Stream, ByVal strText As String)
        Dim bytText() As Byte = Encoding.Unicode.GetBytes(strText)
        stOut.WriteByte(CByte(strText.Length))
        stOut.Write(bytText, 0, bytText.Length)
    End Sub

#End Region
End Class
