''' <summary>
''' One employee as the Easy Roster sync reads it from Personnel and tblEmployees. Dates that may be
''' missing are Nullable, so an empty value is sent as NULL.
''' </summary>
Public Class clEmployees
    Public strEmpNumber As String
    Public strEmpName As String
    Public strSurname As String
    Public strTagNo As String
    Public strTelNo As String
    Public strEmail As String
    Public intDept As Integer?
    Public strDefaultApprover As String
    Public blnInactive As Boolean
    Public dteLastUpdated As Date?
    Public dteSince As Date?
    Public uID As Guid?
    Public dteInactiveDate As Date?
End Class
