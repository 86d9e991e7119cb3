' Detach dialog whose OK closes with DialogResult.OK only when lvwCos has a selected item; with no
' selection the click does nothing and the dialog stays open.
Namespace NorreLio.QuataRoController
Public Class frmDetachDatabase

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Me.lvwCos.SelectedItems.Count <> 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
