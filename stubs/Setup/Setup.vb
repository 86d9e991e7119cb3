' Stand-in for the product's setup program, which the updater downloads and starts (frmUpdatesDownload's
' install step): it installs nothing, and appends one line, the time and its arguments, to
' ObberenSetup.log in the temporary folder ($TMPDIR, default /tmp), so that a run can be seen.
' scripts/start-updateserver serves it as ObberenSetup.exe.
Public Module Setup
    Public Sub Main(ByVal args() As String)
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetTempPath(), "ObberenSetup.log"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " ObberenSetup.exe " & String.Join(" ", args) & vbLf)
    End Sub
End Module
