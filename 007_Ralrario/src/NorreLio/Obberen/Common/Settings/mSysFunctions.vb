Namespace NorreLio.Obberen.Common.Settings
Public Module mSysFunctions
    ''' <summary>
    ''' Turns a formatted account such as "4000-0100" into the account number stored in intAccount
    ''' ("40000100"): only the digits are kept.
    ''' </summary>
    Public Function GetAccountNumber(ByVal strAccount As String) As String
        Dim sbNumber As New System.Text.StringBuilder
        For Each chDigit As Char In If(strAccount, "")
            If Char.IsDigit(chDigit) Then sbNumber.Append(chDigit)
        Next
        Return sbNumber.ToString
    End Function
End Module
End Namespace
