Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.QuataRo.Common

''' <summary>
''' What the tests share: the SQL Server stand-in (started by tests/run-in-loopback.sh with the login
''' sa / Secret1), the service's settings and handlers, and the mail received into TEST_MAILDIR.
''' </summary>
Friend Module TestSupport
    Friend Const Key As String = "Obberen Accounting (c) 2017 NorreLio - All Rights Reserved"
    Friend ReadOnly Master As String = "Database=master;Server=" & Environment.MachineName & ";User ID=sa;Password=Secret1;Pooling=FALSE"

    ''' <summary>Runs the statement in the database with the values as @p0, @p1, …; returns the first value.</summary>
    Friend Function Sql(ByVal strDatabase As String, ByVal strSql As String, ParamArray aobjValues() As Object) As Object
        Using cnSql As New SqlConnection(Master.Replace("Database=master", "Database=" & strDatabase))
            cnSql.Open()
            Dim cmdSql As New SqlCommand(strSql, cnSql)
            For i As Integer = 0 To aobjValues.Length - 1
                cmdSql.Parameters.AddWithValue("@p" & i, aobjValues(i))
            Next
            Return cmdSql.ExecuteScalar
        End Using
    End Function

    Friend Function Exists(ByVal strDatabase As String) As Boolean
        Return CInt(Sql("master", "SELECT COUNT(*) FROM master.dbo.sysdatabases WHERE name = @p0", strDatabase)) = 1
    End Function

    ''' <summary>The sample company as the controller's entry makes it, where missing; returns whether it was made.</summary>
    Friend Function MakeSample(ByVal enmApplication As clDBOpts.ObberenApplication) As Boolean
        If Exists("paldbSample" & enmApplication.ToString) Then Return False
        Using cnMaster As New SqlConnection(Master)
            cnMaster.Open()
            Call New clDBOpts(cnMaster, enmApplication).RestoreSampleDB()
        End Using
        Return True
    End Function

    ''' <summary>Detaches the database and removes its file, so DatabaseTests can make the sample again.</summary>
    Friend Sub DropDatabase(ByVal strDatabase As String)
        Using cnMaster As New SqlConnection(Master)
            cnMaster.Open()
            Call New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Server).DetachDatabase(strDatabase)
        End Using
        File.Delete(Path.Combine(Environment.GetEnvironmentVariable("TEST_SQLDATA"), strDatabase & ".mdf"))
    End Sub

    ''' <summary>Calls the service's or form's own non-public method (OnStart, a timer's or a button's handler).</summary>
    Friend Sub Host(ByVal oTarget As Object, ByVal strMethod As String, ParamArray args() As Object)
        oTarget.GetType.GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oTarget, args)
    End Sub

    ''' <summary>The service's settings with the default instance (sa / Secret1) as the only server, and error mails to the loopback SMTP server if asked.</summary>
    Friend Function NewSettings(Optional ByVal blnMail As Boolean = False) As clSettings
        Dim oSettings As New clSettings
        For Each oOld As clSettingsServers In New ArrayList(oSettings)
            oSettings.Remove(oOld.InstanceName)
        Next
        oSettings.Add(New clSettingsServers With {.InstanceName = "", .UserName = "sa", .Password = "Secret1"})
        If blnMail Then
            oSettings.ErrorReportOn = True
            oSettings.ErrorSMTP = "127.0.0.1"
            oSettings.ErrorFrom = "service@example.test"
            oSettings.ErrorTo = "admin@example.test"
        End If
        Return oSettings
    End Function

    ''' <summary>The mails received that contain the text.</summary>
    Friend Function Mails(ByVal strText As String) As List(Of String)
        Dim strFolder As String = Path.Combine(Environment.GetEnvironmentVariable("TEST_MAILDIR"), "new")
        If Not Directory.Exists(strFolder) Then Return New List(Of String)
        Return Directory.GetFiles(strFolder).Select(Function(f) File.ReadAllText(f)).Where(Function(m) m.Contains(strText)).ToList
    End Function

    Friend Function Ctl(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return CType(frm.Controls.Find(strName, True)(0), T)
    End Function
End Module
