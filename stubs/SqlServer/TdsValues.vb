' Stand-in for SQL Server (a host we lack here): the TDS data types as they cross the wire, read
' from RPC parameters and written in result sets, and the result model SqlEngine hands back.
Imports System.IO
Imports System.Text

''' <summary>
''' Turns RPC parameter bytes into .NET values (DBNull for NULL, a TableValue for a table-valued
''' parameter) and writes result-set column metadata and row values back to a stream. SqlColumn
''' drives both ColumnMetadata and WriteValue, so the metadata and the values sent with it agree.
''' </summary>
Public Enum ColumnKind
    Int
    BigInt
    Bit
    Float
    DateTime
    [Decimal]
    Guid
    Text
    Binary
End Enum

Public Class SqlColumn
    Public Name As String
    Public Kind As ColumnKind
    Public Scale As Integer = 4
End Class

''' <summary>
''' One statement's outcome: a result set (Columns and Rows), a row count, an error, or a change of
''' database.
''' </summary>
Public Class SqlResult
    Public Columns As List(Of SqlColumn)
    Public Rows As New List(Of Object())
    Public RowsAffected As Integer = -1
    Public ErrorNumber As Integer
    Public ErrorClass As Integer = 16
    Public ErrorMessage As String
    Public Infos As New List(Of String)
    Public NewDatabase As String
    Public OldDatabase As String

    Public Shared Function Failure(ByVal intNumber As Integer, ByVal strMessage As String, Optional ByVal intClass As Integer = 16) As SqlResult
        Return New SqlResult With {.ErrorNumber = intNumber, .ErrorMessage = strMessage, .ErrorClass = intClass}
    End Function
End Class

Public Class SessionState
    Public User As String
    Public Database As String = "master"
    Public Connection As Object
    Public TransactionNumber As Long = 0
    Public InTransaction As Boolean
    Public FmtOnly As Boolean
    Public BulkTable As String
End Class

Public Module TdsValues
    Private ReadOnly Epoch1900 As New Date(1900, 1, 1)

    ''' <summary>
    ''' TYPE_INFO of a parameter or a table-valued parameter's column.
    ''' </summary>
    Public Class TypeInfo
        Public Type As Integer
        Public MaxLength As Integer
        Public Scale As Integer
    End Class

    ''' <summary>
    ''' A table-valued parameter's rows (its column names come from the table type).
    ''' </summary>
    Public Class TableValue
        Public Rows As New List(Of Object())
    End Class

    ''' <summary>
    ''' Reads TYPE_INFO and the value of one RPC parameter; NULL comes back as DBNull.
    ''' </summary>
    Public Function ReadParameter(ByVal oReader As BinaryReader) As Object
        Dim oType As TypeInfo = ReadTypeInfo(oReader)
        If oType.Type = &HF3 Then Return ReadTable(oReader)
        Return ReadValue(oReader, oType)
    End Function

    Public Function ReadTypeInfo(ByVal oReader As BinaryReader) As TypeInfo
        Dim oType As New TypeInfo With {.Type = oReader.ReadByte()}
        Select Case oType.Type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                oType.MaxLength = oReader.ReadByte()
            Case &H6A, &H6C
                oType.MaxLength = oReader.ReadByte()
                oReader.ReadByte()
                oType.Scale = oReader.ReadByte()
            Case &HE7, &HA7, &HEF, &HAF
                oType.MaxLength = oReader.ReadUInt16()
                oReader.ReadBytes(5)
            Case &HA5, &HAD
                oType.MaxLength = oReader.ReadUInt16()
            Case &H2A
                oType.Scale = oReader.ReadByte()
            Case &HF1
                ' A typed xml parameter, one bound to a schema collection, throws here, whereas
                ' SQL Server accepts it.
                If oReader.ReadByte() <> 0 Then Throw New NotSupportedException("typed xml parameter")
                oType.MaxLength = &HFFFF
            Case &HF3
                oReader.ReadBytes(oReader.ReadByte() * 2)
                oReader.ReadBytes(oReader.ReadByte() * 2)
                oReader.ReadBytes(oReader.ReadByte() * 2)
            Case &H28, &H30, &H32, &H34, &H38, &H7F
            Case Else
                ' Any type missing from the cases above throws, including time and datetimeoffset,
                ' which SQL Server accepts as parameters.
                Throw New NotSupportedException("parameter type 0x" & oType.Type.ToString("X2"))
        End Select
        Return oType
    End Function

    Public Function ReadValue(ByVal oReader As BinaryReader, ByVal oType As TypeInfo) As Object
        Select Case oType.Type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                Dim intLength As Integer = oReader.ReadByte()
                If intLength = 0 Then Return DBNull.Value
                Dim bytValue() As Byte = oReader.ReadBytes(intLength)
                Select Case oType.Type
                    Case &H26
                        Select Case intLength
                            Case 1 : Return CInt(bytValue(0))
                            Case 2 : Return CInt(BitConverter.ToInt16(bytValue, 0))
                            Case 4 : Return BitConverter.ToInt32(bytValue, 0)
                            Case Else : Return BitConverter.ToInt64(bytValue, 0)
                        End Select
                    Case &H68 : Return bytValue(0) <> 0
                    Case &H6D : Return If(intLength = 4, CDbl(BitConverter.ToSingle(bytValue, 0)), BitConverter.ToDouble(bytValue, 0))
                    Case &H6E
                        If intLength = 4 Then Return CDec(BitConverter.ToInt32(bytValue, 0)) / 10000D
                        Return CDec((CLng(BitConverter.ToInt32(bytValue, 0)) << 32) Or BitConverter.ToUInt32(bytValue, 4)) / 10000D
                    Case &H6F
                        If intLength = 4 Then Return Epoch1900.AddDays(BitConverter.ToUInt16(bytValue, 0)).AddMinutes(BitConverter.ToUInt16(bytValue, 2))
                        Return Epoch1900.AddDays(BitConverter.ToInt32(bytValue, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(bytValue, 4) * 10 / 3.0))
                    Case Else : Return New Guid(bytValue)
                End Select
            Case &H6A, &H6C
                Dim intLength As Integer = oReader.ReadByte()
                If intLength = 0 Then Return DBNull.Value
                Dim intSign As Integer = oReader.ReadByte()
                Dim bytValue() As Byte = oReader.ReadBytes(intLength - 1)
                Dim bytFull(16) As Byte
                Array.Copy(bytValue, bytFull, bytValue.Length)
                Dim decValue As Decimal = CDec(New System.Numerics.BigInteger(bytFull).ToString) / CDec(Math.Pow(10, oType.Scale))
                Return If(intSign = 0, -decValue, decValue)
            Case &H28
                Dim intLength As Integer = oReader.ReadByte()
                If intLength = 0 Then Return DBNull.Value
                Dim bytValue() As Byte = oReader.ReadBytes(3)
                Return New Date(1, 1, 1).AddDays(bytValue(0) Or (CInt(bytValue(1)) << 8) Or (CInt(bytValue(2)) << 16))
            Case &H2A
                ' datetime2: the time in units of 10^-scale seconds, then the days as date has them.
                Dim intLength As Integer = oReader.ReadByte()
                If intLength = 0 Then Return DBNull.Value
                Dim bytValue() As Byte = oReader.ReadBytes(intLength)
                Dim bytTime(7) As Byte
                Array.Copy(bytValue, bytTime, intLength - 3)
                Return New Date(1, 1, 1).AddDays(bytValue(intLength - 3) Or (CInt(bytValue(intLength - 2)) << 8) Or (CInt(bytValue(intLength - 1)) << 16)).AddTicks(BitConverter.ToInt64(bytTime, 0) * CLng(Math.Pow(10, 7 - oType.Scale)))
            Case &HE7, &HA7, &HEF, &HAF
                Dim bytValue() As Byte = ReadVariable(oReader, oType.MaxLength)
                If bytValue Is Nothing Then Return DBNull.Value
                ' The one-byte-per-character kinds are always decoded with code page 1252. The
                ' five collation bytes that ReadTypeInfo skipped are never consulted, whereas SQL
                ' Server decodes such values by the collation's code page.
                Return If(oType.Type = &HE7 OrElse oType.Type = &HEF, Encoding.Unicode.GetString(bytValue), Encoding.GetEncoding(1252).GetString(bytValue))
            Case &HA5, &HAD
                Dim bytValue() As Byte = ReadVariable(oReader, oType.MaxLength)
                If bytValue Is Nothing Then Return DBNull.Value
                Return bytValue
            Case &HF1
                Dim bytValue() As Byte = ReadVariable(oReader, &HFFFF)
                If bytValue Is Nothing Then Return DBNull.Value
                Return Encoding.Unicode.GetString(bytValue).TrimStart(ChrW(&HFEFF))
            Case &H30, &H32 : Return CInt(oReader.ReadByte())
            Case &H34 : Return CInt(oReader.ReadInt16())
            Case &H38 : Return oReader.ReadInt32()
            Case Else : Return oReader.ReadInt64()
        End Select
    End Function

    ''' <summary>
    ''' A table-valued parameter after its type name: column metadata, optional ordering tokens,
    ''' then the rows (each behind 0x01) up to 0x00.
    ''' </summary>
    Private Function ReadTable(ByVal oReader As BinaryReader) As TableValue
        Dim oTable As New TableValue
        Dim lstTypes As New List(Of TypeInfo)
        Dim intColumns As Integer = oReader.ReadUInt16()
        If intColumns <> &HFFFF Then
            For i As Integer = 1 To intColumns
                oReader.ReadUInt32()
                oReader.ReadUInt16()
                lstTypes.Add(ReadTypeInfo(oReader))
                oReader.ReadBytes(oReader.ReadByte() * 2)
            Next
        End If
        Do
            Dim intToken As Integer = oReader.ReadByte()
            If intToken = &H10 Then
                oReader.ReadBytes(oReader.ReadUInt16() * 3)
            ElseIf intToken = &H11 Then
                oReader.ReadBytes(oReader.ReadUInt16() * 2)
            Else
                Exit Do
            End If
        Loop
        Do While oReader.ReadByte() = &H1
            oTable.Rows.Add(lstTypes.Select(Function(t) ReadValue(oReader, t)).ToArray)
        Loop
        Return oTable
    End Function

    ''' <summary>
    ''' A USHORT-length value, or a PLP value (chunks) when the maximum length is 0xFFFF.
    ''' </summary>
    Private Function ReadVariable(ByVal oReader As BinaryReader, ByVal intMax As Integer) As Byte()
        If intMax <> &HFFFF Then
            Dim intLength As Integer = oReader.ReadUInt16()
            If intLength = &HFFFF Then Return Nothing
            Return oReader.ReadBytes(intLength)
        End If
        Dim lngTotal As ULong = oReader.ReadUInt64()
        If lngTotal = ULong.MaxValue Then Return Nothing
        Dim msValue As New MemoryStream
        Do
            Dim intChunk As Integer = CInt(oReader.ReadUInt32())
            If intChunk = 0 Then Exit Do
            Dim bytChunk() As Byte = oReader.ReadBytes(intChunk)
            msValue.Write(bytChunk, 0, bytChunk.Length)
        Loop
        Return msValue.ToArray
    End Function

    Public Function ColumnMetadata(ByVal lstColumns As List(Of SqlColumn), ByVal bytCollation() As Byte) As Byte()
        Dim msMeta As New MemoryStream
        msMeta.Write(BitConverter.GetBytes(CUShort(lstColumns.Count)), 0, 2)
        For Each oColumn As SqlColumn In lstColumns
            msMeta.Write(BitConverter.GetBytes(0UI), 0, 4)
            msMeta.Write(BitConverter.GetBytes(CUShort(1)), 0, 2)
            ' Each column kind maps to one fixed wire type, whereas SQL Server describes a column
            ' by its declared type and length. DateTime is always the 8-byte form, Decimal always
            ' precision 38, and Binary and text are always max-length types whose values
            ' WriteValue sends as chunked PLP.
            Select Case oColumn.Kind
                Case ColumnKind.Int : msMeta.WriteByte(&H26) : msMeta.WriteByte(4)
                Case ColumnKind.BigInt : msMeta.WriteByte(&H26) : msMeta.WriteByte(8)
                Case ColumnKind.Bit : msMeta.WriteByte(&H68) : msMeta.WriteByte(1)
                Case ColumnKind.Float : msMeta.WriteByte(&H6D) : msMeta.WriteByte(8)
                Case ColumnKind.DateTime : msMeta.WriteByte(&H6F) : msMeta.WriteByte(8)
                Case ColumnKind.Decimal : msMeta.WriteByte(&H6A) : msMeta.WriteByte(17) : msMeta.WriteByte(38) : msMeta.WriteByte(CByte(oColumn.Scale))
                Case ColumnKind.Guid : msMeta.WriteByte(&H24) : msMeta.WriteByte(16)
                Case ColumnKind.Binary : msMeta.WriteByte(&HA5) : msMeta.WriteByte(&HFF) : msMeta.WriteByte(&HFF)
                Case Else
                    msMeta.WriteByte(&HE7) : msMeta.WriteByte(&HFF) : msMeta.WriteByte(&HFF)
                    msMeta.Write(bytCollation, 0, bytCollation.Length)
            End Select
            TdsSession.WriteBVarChar(msMeta, If(oColumn.Name, ""))
        Next
        Return msMeta.ToArray
    End Function

    Public Sub WriteValue(ByVal stOut As Stream, ByVal oColumn As SqlColumn, ByVal objValue As Object)
        Dim blnNull As Boolean = objValue Is Nothing OrElse TypeOf objValue Is DBNull
        Select Case oColumn.Kind
            Case ColumnKind.Int, ColumnKind.BigInt, ColumnKind.Bit, ColumnKind.Float, ColumnKind.DateTime, ColumnKind.Decimal, ColumnKind.Guid
                If blnNull Then stOut.WriteByte(0) : Exit Sub
                Dim bytValue() As Byte
                Select Case oColumn.Kind
                    Case ColumnKind.Int : bytValue = BitConverter.GetBytes(CInt(objValue))
                    Case ColumnKind.BigInt : bytValue = BitConverter.GetBytes(CLng(objValue))
                    Case ColumnKind.Bit : bytValue = New Byte() {If(CBool(objValue), CByte(1), CByte(0))}
                    Case ColumnKind.Float : bytValue = BitConverter.GetBytes(CDbl(objValue))
                    Case ColumnKind.DateTime
                        Dim dteValue As Date = CDate(objValue)
                        Dim tsSince As TimeSpan = dteValue - Epoch1900
                        bytValue = BitConverter.GetBytes(CInt(Math.Floor(tsSince.TotalDays))).Concat(BitConverter.GetBytes(CUInt(Math.Round(dteValue.TimeOfDay.TotalMilliseconds * 0.3)))).ToArray
                    Case ColumnKind.Decimal
                        Dim decValue As Decimal = Math.Round(CDec(objValue), oColumn.Scale)
                        Dim biValue As System.Numerics.BigInteger = System.Numerics.BigInteger.Parse(Math.Abs(decValue * CDec(Math.Pow(10, oColumn.Scale))).ToString("0"))
                        Dim bytInt(15) As Byte
                        Dim bytRaw() As Byte = biValue.ToByteArray
                        Array.Copy(bytRaw, bytInt, Math.Min(16, bytRaw.Length))
                        bytValue = New Byte() {If(decValue < 0, CByte(0), CByte(1))}.Concat(bytInt).ToArray
                    Case Else
                        bytValue = If(TypeOf objValue Is Guid, CType(objValue, Guid), New Guid(CStr(objValue))).ToByteArray
                End Select
                stOut.WriteByte(CByte(bytValue.Length))
                stOut.Write(bytValue, 0, bytValue.Length)
            Case Else
                If blnNull Then stOut.Write(BitConverter.GetBytes(ULong.MaxValue), 0, 8) : Exit Sub
                Dim bytValue() As Byte = If(oColumn.Kind = ColumnKind.Binary, CType(objValue, Byte()), Encoding.Unicode.GetBytes(TextOf(objValue)))
                stOut.Write(BitConverter.GetBytes(CULng(bytValue.Length)), 0, 8)
                If bytValue.Length > 0 Then
                    stOut.Write(BitConverter.GetBytes(CUInt(bytValue.Length)), 0, 4)
                    stOut.Write(bytValue, 0, bytValue.Length)
                End If
                stOut.Write(BitConverter.GetBytes(0UI), 0, 4)
        End Select
    End Sub

    Private Function TextOf(ByVal objValue As Object) As String
        If TypeOf objValue Is Date Then Return CDate(objValue).ToString("yyyy-MM-dd HH:mm:ss.fff")
        If TypeOf objValue Is Double Then Return CDbl(objValue).ToString(Globalization.CultureInfo.InvariantCulture)
        If TypeOf objValue Is Byte() Then Return Encoding.UTF8.GetString(CType(objValue, Byte()))
        Return Convert.ToString(objValue, Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
