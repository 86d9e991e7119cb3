' Defines two typed lists built on CollectionBase and the records they hold: serial entries that
' keep Old copies of their values, and adjust entries that add a part number. Items go in through
' Add and come back by zero-based index; only the serial list can search by serial number.
Option Explicit On
Namespace Global.NorreLio.QuataRoController
Public Class clSerialNumbers
    Inherits CollectionBase

    Public Sub Add(ByVal MessageObject As clSerialNumber)
        ' Appends with no checks, so duplicates and Nothing are accepted; call SerialNumberExists
        ' first to keep serials unique.
        InnerList.Add(MessageObject)

    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As clSerialNumber
        Get
            ' An index outside 0 to Count - 1 makes the ArrayList throw
            ' ArgumentOutOfRangeException.
            Item = InnerList.Item(Index)
        End Get
    End Property
    Public Function SerialNumberExists(ByVal SerialNumber As String) As Boolean
        Dim intIndex As Integer
        For intIndex = 0 To InnerList.Count - 1
            Dim objSerialNumber As clSerialNumber
            objSerialNumber = InnerList(intIndex)
            ' The scan is linear and vbTextCompare ignores case, so "ab12" matches a stored
            ' "AB12".
            If StrComp(SerialNumber, objSerialNumber.SerialNumber, vbTextCompare) = 0 Then
                Return True
            End If
        Next
        ' Also the result for an empty list.
        Return False
    End Function
End Class
''' <summary>
''' The Old fields sit beside the current ones, and nothing in this class copies values between
''' them.
''' </summary>
Public Class clSerialNumber
    Public SerialNumber As String
    Public Location As String
    Public Quantity As Decimal
    Public Unit As String
    Public ExpiryDateExists As Boolean
    ''' <summary>
    ''' Without an initializer, this keeps the Date default unless set; ExpiryDateExists is a
    ''' separate flag.
    ''' </summary>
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

''' <summary>
''' Follows the same Add and indexer pattern as clSerialNumbers but offers no search.
''' </summary>
Public Class clSerialNumbersAdjusts
    Inherits CollectionBase

    Public Sub Add(ByVal MessageObject As clSerialNumberAdjust)
        InnerList.Add(MessageObject)

    End Sub

    Default Public ReadOnly Property SerialNumberAdjust(ByVal Index As Integer) As clSerialNumberAdjust
        Get
            SerialNumberAdjust = InnerList.Item(Index)
        End Get
    End Property

End Class
''' <summary>
''' Holds the same current fields as clSerialNumber plus PartNumber, with no Old fields.
''' </summary>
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
End Namespace
