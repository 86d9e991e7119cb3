Namespace NorreLio.QuataRoController
''' <summary>
''' One SQL Server instance of the settings: instance name (empty for the default instance), login
''' and port. The caller reads the fields after OK.
''' </summary>
Public Class frmSettingsServ
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
