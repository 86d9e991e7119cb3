' Calls a web service through a fresh proxy object for each request: two lookups that return
' datasets, an error report, and an install-key request. Each proxy gets a WebProxy that carries
' the logged-on user's default credentials. No state is kept between calls, and service errors are
' not caught here.
Option Explicit On
Option Strict On

Namespace Ralrario.Obberen.Common.Settings
Public Class clObberenWeb
    Function uGetAccountants() As DataSet
        Dim PalladWeb As New ObberenWeb.PalladWeb5
        PalladWeb.Proxy = New System.Net.WebProxy With {.Credentials = System.Net.CredentialCache.DefaultCredentials}

        Return PalladWeb.FindAccountants()
    End Function
    Function uGetDealers() As DataSet
        Dim PalladWeb As New ObberenWeb.PalladWeb5
        PalladWeb.Proxy = New System.Net.WebProxy With {.Credentials = System.Net.CredentialCache.DefaultCredentials}

        Return PalladWeb.FindDealers()
    End Function

    Sub uReportError(ByVal FromEmailAddress As String, _
        ByVal Message As String, ByVal StackTrace As String)
        Dim PalladWeb As New ObberenWeb.PalladWeb5
        PalladWeb.Proxy = New System.Net.WebProxy With {.Credentials = System.Net.CredentialCache.DefaultCredentials}

        ' Sends two values from mPalladWeb ahead of the caller's data; GetBasicInstallKey sends
        ' the same pair.
        PalladWeb.ErrorReport2(mPalladWeb.PalladVal, mPalladWeb.PalladVal2, FromEmailAddress, Message, StackTrace)
    End Sub

    Function GetBasicInstallKey() As String
        Dim PalladWeb As New ObberenWeb.PalladWeb5
        PalladWeb.Proxy = New System.Net.WebProxy With {.Credentials = System.Net.CredentialCache.DefaultCredentials}
        Return PalladWeb.ReturnIndividualInstallKey(mPalladWeb.PalladVal, mPalladWeb.PalladVal2)
    End Function
End Class
End Namespace
