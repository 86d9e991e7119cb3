''' <summary>
''' Stores serial and lot records in typed lists and holds plain data classes for serial numbers,
''' serial adjustments, general-ledger entries and bin stock. clSerialNumbers and
''' clSerialNumbersAdjusts wrap the ArrayList that CollectionBase supplies as InnerList: items go in
''' through Add and come out by zero-based index. clSerialNumber pairs most of its fields with an
''' Old-prefixed field of the same kind. InteropHelper holds one shared dictionary of GLEntry values
''' that every caller in the application domain reads and writes.
''' </summary>
Public Class clSerialNumbers
    Inherits CollectionBase

    Sub Add(ByVal MessageObject As clSerialNumber)
        InnerList.Add(MessageObject)
    End Sub

    Default Public ReadOnly Property SerialNumbers(ByVal Index As Integer) As clSerialNumber
        Get
            ' An index below zero or at or past Count throws ArgumentOutOfRangeException from the
            ' underlying ArrayList.
            Return InnerList.Item(Index)
        End Get
    End Property

    ''' <summary>
    ''' Scans the list in order and returns True at the first match, so an empty list gives False.
    ''' CompareMethod.Text ignores case, so "ab12" matches a stored "AB12".
    ''' </summary>
    Public Function SerialNumberExists(ByVal SerialNumber As String) As Boolean
        Dim Counter As Integer
        Dim ColItem As clSerialNumber

        For Counter = 0 To InnerList.Count - 1
            ' DirectCast expects every item to be a clSerialNumber, and the typed Add enforces
            ' that.
            ColItem = DirectCast(InnerList(Counter), clSerialNumber)
            With ColItem
                If StrComp(SerialNumber, .SerialNumber, CompareMethod.Text) = 0 Then
                    Return True
                End If
            End With
        Next

        Return False

    End Function

End Class

Public Class clSerialNumber
    Public SerialNumber As String
    Public Location As String
    Public Quantity As Decimal
    Public Unit As String
    Public ExpiryDateExists As Boolean
    Public ExpiryDate As Date
    Public LastDoc As String = ""
    Public LastStatus As Integer = 0
    Public SerialLotType As Integer = 0
    Public LineNumber As Integer = 0
    Public DimensionExists As Boolean = False
    Public Dimension As String = ""
    Public OldSerialNumber As String = ""
    Public OldSerialNumberGRV As String = ""
    Public OldLocation As String = ""
    ''' <summary>
    ''' Without initializers, OldQuantity starts at 0 and OldExpiryDate at Date's default value.
    ''' </summary>
    Public OldQuantity As Decimal
    Public OldExpiryDate As Date
    Public OldLastDoc As String = ""
    Public OldLastStatus As Integer = 0
    Public OldSerialLotType As Integer = 0
    Public OldLineNumber As Integer = 0
    Public InvSerialType As String = ""
    Public BinId As Long = 0
    Public Bin As String = ""
End Class

Public Class clSerialNumbersAdjusts
    Inherits CollectionBase

    Sub Add(ByVal MessageObject As clSerialNumberAdjust)
        InnerList.Add(MessageObject)
    End Sub

    Default Public ReadOnly Property SerialNumberAdjust(ByVal Index As Integer) As clSerialNumberAdjust
        Get
            ' Same index rules as clSerialNumbers.
            Return InnerList.Item(Index)
        End Get
    End Property

End Class

Public Class clSerialNumberAdjust
    Public PartNumber As String = ""
    Public SerialNumber As String = ""
    Public LineNumber As Integer = 0
    Public Location As String = ""
    Public Quantity As Decimal = 0
    Public Unit As String = ""
    Public ExpiryDateExists As Boolean = False
    Public ExpiryDate As Date
    Public LastDoc As String = ""
    Public LastStatus As Integer = 0
    Public SerialLotType As Integer = 0
    Public DimensionExists As Boolean = False
    Public Dimension As String = ""
    Public BinId As Long
    Public Bin As String = ""
End Class

Public Class InteropHelper
    ''' <summary>
    ''' GLEntry is a structure, so a value read from GLExists is a copy. To change an entry, store a
    ''' new value under its key.
    ''' </summary>
    Public Structure GLEntry
        Property AccType As Integer
        Property GroupCode As Integer
        Property IsRecon As Boolean
        Property strCurrency As String
    End Structure

    ''' <summary>
    ''' Shared means there is one dictionary per application domain. Its keys use the default
    ''' comparer, which is ordinal and case-sensitive.
    ''' </summary>
    Public Shared GLExists As Dictionary(Of String, GLEntry) = New Dictionary(Of String, GLEntry)
End Class

Public Class InvBinExt
    Public Property strPartNumber As String
    Public Property strDesc As String
    Public Property lngBinId As Long
    Public Property strBinCode As String
    Public Property strLocName As String
    Public Property strDescription As String
    Public Property decAvail As Decimal
    Public Property decAlloc As Decimal
    Public Property decOnHand As Decimal
    Public Property decMaximumQty As Decimal
    Public Property bitAllowed As Boolean
    Public Property bitDefault As Boolean
    Public Property decIssueQty As Decimal
    Public Property intRowId As Integer
    Public Property strDocId As String
End Class
