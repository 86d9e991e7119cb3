' Name-entry dialog that reports OK or Cancel to its caller through DialogResult; keystrokes other
' than letters, digits and control keys are refused, and OK is enabled only while txtName holds
' text.
Namespace NorreLio.QuataRoController
Public Class frmCompanyNew
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        ' Control keys such as Backspace still pass so editing works; any other non-alphanumeric
        ' key beeps and is discarded via Handled.
        If Not Char.IsControl(e.KeyChar) AndAlso (Not Char.IsLetter(e.KeyChar) And Not Char.IsNumber(e.KeyChar)) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ' Empty text disables OK.
        If Len(Me.txtName.Text) > 0 Then
            Me.OK_Button.Enabled = True
        Else
            Me.OK_Button.Enabled = False
        End If
    End Sub
End Class
End Namespace
