' Carries one part's figures for one bin as a plain property bag with no logic: part and bin
' identifiers, location text, quantity figures, two flags, an issue quantity and a row and
' document reference.
Namespace Global.NorreLio.QuataRoController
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
    ''' <summary>
    ''' Nothing here ties this value to decAvail, decOnHand or decMaximumQty.
    ''' </summary>
    Public Property decIssueQty As Decimal
    Public Property intRowId As Integer
    Public Property strDocId As String
End Class
End Namespace
