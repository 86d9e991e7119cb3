Imports System.Collections.Specialized
Imports System.IO
Imports NorreLio.ObberenUpdater.ObberenWeb

Namespace NorreLio.ObberenUpdater

''' <summary>
''' Start form, written for the build (the project lacks it): reads the arguments the controller
''' passes (/release= /product= /build= /database= [/interactive] /buildstr=), asks the update
''' service, shows frmUpdatesFound with what came back, and on Update hands the chosen download to
''' frmUpdatesDownload.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole check on load and closes the form on every path: no update, an error, a
    ''' declined dialog or a finished download.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim colArgs As NameValueCollection = ReadArguments(Global.My.Application.CommandLineArgs)
        ' True only when an /interactive argument was given; ReadArguments stores /interactive
        ' itself as the value since it has no equals sign, so the entry is not Nothing.
        Dim blnInteractive As Boolean = colArgs("interactive") IsNot Nothing
        Try
            Dim oUpdate As clUpdate = CheckForUpdate(colArgs)
            If oUpdate Is Nothing OrElse Not oUpdate.UpdateAvailable Then
                If blnInteractive Then MessageBox.Show("No updates are available for your version.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim oFound As frmUpdatesFound = FillFound(oUpdate, colArgs)
                ' Only an OK result leads to a download; the product number is parsed again for
                ' frmUpdatesDownload.
                If oFound.ShowDialog() = DialogResult.OK Then Download(oFound, oUpdate, CInt(colArgs("product")))
            End If
        Catch ex As Exception
            If blnInteractive Then MessageBox.Show("Error checking for updates: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Close()
    End Sub

    Friend Shared Function ReadArguments(ByVal astrArgs As IEnumerable(Of String)) As NameValueCollection
        Dim colArgs As New NameValueCollection
        For Each strArg As String In astrArgs
            ' Key is the text before the first equals sign with leading slashes removed, value
            ' everything after it: /buildstr=1.2=b gives key buildstr, value 1.2=b. A repeated key
            ' keeps its last value.
            colArgs(strArg.TrimStart("/"c).Split("="c)(0)) = strArg.Substring(strArg.IndexOf("="c) + 1)
        Next
        Return colArgs
    End Function

    Friend Shared Function CheckForUpdate(ByVal colArgs As NameValueCollection) As clUpdate
        ' Each argument goes through CInt, so a non-numeric one throws InvalidCastException before
        ' the service is called.
        Return New PalladWebWPF().UpdatesCheck(PalladVal(), PalladVal2(), CInt(colArgs("release")), CInt(colArgs("product")), CInt(colArgs("build")))
    End Function

    Friend Shared Function FillFound(ByVal oUpdate As clUpdate, ByVal colArgs As NameValueCollection) As frmUpdatesFound
        Dim oFound As New frmUpdatesFound
        With oFound
            .lblYourSoftware.Text = colArgs("buildstr")
            .lblCurrentSoftware.Text = oUpdate.BuildString
            .lblSoftUpReg.Text = "Yes"
            .lblYourDatabase.Text = colArgs("database")
            .lblCurrentDatabase.Text = CStr(oUpdate.DBVersion)
            ' Yes only when the service's database version is strictly higher: 12 against a passed
            ' 11 gives Yes, 12 against 12 gives No.
            .lblDBUpReg.Text = If(oUpdate.DBVersion > CInt(colArgs("database")), "Yes", "No")
            .lblDatePublished.Text = oUpdate.DatePublished.ToShortDateString()
            .txtNotes.Text = oUpdate.Notes
            ' VersionHistory is read as RTF bytes; when it is Nothing the history box stays empty.
            If oUpdate.VersionHistory IsNot Nothing Then .rtfAllHistory.LoadFile(New MemoryStream(oUpdate.VersionHistory), RichTextBoxStreamType.RichText)
            .optAutomatic.Enabled = oUpdate.CanAutoUpdate
        End With
        Return oFound
    End Function

    Private Sub Download(ByVal oFound As frmUpdatesFound, ByVal oUpdate As clUpdate, ByVal intProduct As Integer)
        ' Only the file name part of the service's location is kept, e.g. setup.exe from a
        ' location ending in /setup.exe.
        Dim strLocal As String = Path.GetFileName(oUpdate.FileLocation)
        If oFound.optCustomDownload.Checked Then
            Using dlgSave As New SaveFileDialog With {.FileName = strLocal}
                ' Cancelling the save dialog abandons the download altogether.
                If dlgSave.ShowDialog() <> DialogResult.OK Then Exit Sub
                strLocal = dlgSave.FileName
            End Using
        ElseIf oFound.optAutomatic.Checked Then
            strLocal = Path.Combine(Path.GetTempPath(), strLocal)
        Else
            strLocal = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), strLocal)
        End If
        Dim oDownload As New frmUpdatesDownload(oUpdate.FileLocation, strLocal, oFound.optAutomatic.Checked, intProduct)
        oDownload.ShowDialog()
        ' Cancel closes the dialog at once: let the worker finish, as it deletes a partial file.
        Do While oDownload.BackgroundWorker1.IsBusy
            ' DoEvents lets the worker's completion, posted back to this thread, run; without it
            ' IsBusy would stay True and the loop never end. The sleep avoids spinning the CPU.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

End Class
End Namespace
