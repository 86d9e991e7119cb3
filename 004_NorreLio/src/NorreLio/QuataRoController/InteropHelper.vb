' Keeps one process-wide table that maps a string key to a GLEntry record.
Namespace Global.NorreLio.QuataRoController
Public Class InteropHelper
    Public Structure GLEntry
        Public Property AccType As Integer
        Public Property GroupCode As Integer
        Public Property IsRecon As Boolean
        Public Property strCurrency As String
    End Structure

    ''' <summary>
    ''' Shared, so every caller reads and writes the same entries.
    ''' </summary>
    Public Shared GLExists As New Dictionary(Of String, GLEntry)
End Class
End Namespace
