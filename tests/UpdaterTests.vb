Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports NorreLio.ObberenUpdater
Imports Xunit

''' <summary>
''' The updater's jobs through the classes it runs, against the update-service stand-in
''' (stubs/UpdateServer) in this process. build.sh runs the tests inside scripts/loopback, where the
''' download host updates.example is 127.0.0.1, and under Xvfb for the forms. Dialogs a user would
''' answer are answered by AnswerDialogs.
''' </summary>
Public Class UpdaterTests
    ''' <summary>
    ''' The listener's prefix is built from this port. UpdateCheck_WithTheServiceDown_Fails points
    ''' the updater at Port + 1, where nothing listens.
    ''' </summary>
    Private Const Port As Integer = 18095
    ''' <summary>
    ''' Each run gets a fresh, randomly named temp folder. It holds the file the listener serves and
    ''' the history.rtf that the save test writes. It must be declared before Service, because
    ''' shared initializers run in declaration order and StartService writes into this folder.
    ''' </summary>
    Private Shared ReadOnly Downloads As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' This starts once, when the class is first used. The order matters: Downloads is set before
    ''' this runs, and Args is parsed after it.
    ''' </summary>
    Private Shared ReadOnly Service As HttpListener = StartService()
    ''' <summary>
    ''' The arguments go through frmMain.ReadArguments, so the tests use the updater's own parsing.
    ''' Build 120 is below the 130 of the release that the service offers.
    ''' </summary>
    Private Shared ReadOnly Args As Specialized.NameValueCollection = frmMain.ReadArguments({"/release=7", "/product=6", "/build=120", "/database=0", "/buildstr=7.0.120"})

    Private Shared Function StartService() As HttpListener
        ' Outside the loopback environment, updates.example would not lead back to this machine,
        ' so the whole class stops here rather than reach another host.
        If Environment.GetEnvironmentVariable("LOOPBACK_INSIDE") <> "1" Then Throw New InvalidOperationException("Run the tests with build.sh (inside scripts/loopback).")
        ' VB sizes an array by its upper bound, so Byte(299999) holds 300000 bytes.
        ' Download_WritesTheWholeFile expects exactly that length.
        File.WriteAllBytes(Path.Combine(Downloads, "ObberenSetup.exe"), New Byte(299999) {})
        Return UpdateServer.Start(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "releases.xml"), Downloads, "http://127.0.0.1:" & Port & "/", "http://updates.example:80/")
    End Function

    Private Shared Sub UseService(ByVal intPort As Integer)
        ' This changes the setting in memory for the whole process. Each test sets it first
        ' because the service-down test leaves it pointing at Port + 1.
        Global.NorreLio.ObberenUpdater.My.MySettings.Default("ObberenUpdater_ObberenWeb_PalladWebV10") = "http://127.0.0.1:" & intPort & "/PalladWebWPF.asmx"
    End Sub

    ''' <summary>Presses OK/Save on (or closes) each message box or file dialog that opens.</summary>
    Private Shared Function AnswerDialogs() As Timer
        ' A Windows Forms timer ticks only while a message loop runs, such as during ShowDialog or
        ' the modal dialog a handler opens.
        Dim tmrAnswer As New Timer With {.Interval = 200}
        AddHandler tmrAnswer.Tick, Sub()
                                       ' The list is copied with ToArray because closing a form
                                       ' changes Application.OpenForms during the loop.
                                       For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           ' Only forms from the framework's own assembly are
                                           ' answered, so the updater's forms stay open.
                                           If oForm.GetType().Assembly IsNot GetType(Form).Assembly Then Continue For
                                           If oForm.AcceptButton IsNot Nothing Then oForm.AcceptButton.PerformClick() Else oForm.Close()
                                       Next
                                   End Sub
        tmrAnswer.Start()
        Return tmrAnswer
    End Function

    <Fact>
    Public Sub UpdateCheck_OffersTheNewerRelease_AndNoneToTheNewestBuild()
        UseService(Port)
        Dim oUpdate As ObberenWeb.clUpdate = frmMain.CheckForUpdate(Args)
        Assert.True(oUpdate.UpdateAvailable)
        Assert.Equal("7.1.130", oUpdate.BuildString)
        Assert.Equal("ObberenSetup.exe", oUpdate.FileLocation)
        ' Build 130 equals the newest release, so nothing is offered.
        Assert.False(frmMain.CheckForUpdate(frmMain.ReadArguments({"/release=7", "/product=6", "/build=130"})).UpdateAvailable)
    End Sub

    <Fact>
    Public Sub SaveToFile_WritesTheVersionHistoryAsRtf()
        UseService(Port)
        Dim strFile As String = Path.Combine(Downloads, "history.rtf")
        ' Both the form and the timer are disposed when the block ends, which stops the timer.
        Using oFound As frmUpdatesFound = frmMain.FillFound(frmMain.CheckForUpdate(Args), Args), tmrAnswer As Timer = AnswerDialogs()
            ' The file name is set first, so the save dialog, answered with OK, writes to a known
            ' path.
            oFound.rtfSave.FileName = strFile
            ' The handler gets the link as sender and Nothing as its event arguments.
            Host(oFound, "lnkSaveToFile_LinkClicked", oFound.lnkSaveToFile, Nothing)
        End Using
        Dim strRtf As String = File.ReadAllText(strFile)
        Assert.StartsWith("{\rtf", strRtf)
        Assert.Contains("Remote backup clean-up after upload.", strRtf)
    End Sub

    <Fact>
    Public Sub Download_WritesTheWholeFile()
        Dim strLocal As String = Path.Combine(Downloads, "Setup-copy.exe")
        Using oDownload As New frmUpdatesDownload("ObberenSetup.exe", strLocal, False, 6), tmrAnswer As Timer = AnswerDialogs()
            oDownload.ShowDialog()
        End Using
        ' 300000 bytes is the whole served file, so a partial download fails this check.
        Assert.Equal(300000, New FileInfo(strLocal).Length)
    End Sub

    <Fact>
    Public Sub UpdateCheck_WithTheServiceDown_Fails()
        UseService(Port + 1)
        ' Nothing listens on that port, so the check surfaces as a WebException.
        Assert.Throws(Of WebException)(Function() frmMain.CheckForUpdate(Args))
    End Sub
End Class
