' Collects an old password and a new password typed twice, then closes with OK or Cancel for the
' caller to read. Each edit in any of the three boxes reruns GoodToGo, which updates the tick and
' cross labels and enables OK only when the rules pass. OK then rejects apostrophes before
' closing. The checkbox shows or masks all three boxes together.
Namespace NorreLio.QuataRoController
Public Class frmServerPwd

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' THE SINGLE QUOTE (APOSTROPHE) CHARACTER CANNOT BE USED IN SQL SERVER PASSWORDS
        If txtPassword.Text.Contains("'") Then
            MessageBox.Show("Single quote characters are not allowed in passwords.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If txtAgain.Text.Contains("'") Then
            MessageBox.Show("Single quote characters are not allowed in passwords.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ALL OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub chkShow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShow.CheckedChanged
        If chkShow.Checked = True Then
            txtPassword.PasswordChar = ""
            txtAgain.PasswordChar = ""
            txtOldPassword.PasswordChar = ""
        Else
            txtPassword.PasswordChar = "*"
            txtAgain.PasswordChar = "*"
            txtOldPassword.PasswordChar = "*"
        End If
    End Sub

    Private Sub txt_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassword.TextChanged, txtAgain.TextChanged, txtOldPassword.TextChanged
        GoodToGo()
    End Sub

    Private Sub GoodToGo()
        ' MINIMUM 8 CHARACTERS
        If Len(txtPassword.Text) >= 8 And Len(txtOldPassword.Text) > 0 Then
            lblPwdOk.Visible = True
            lblPwdNo.Visible = False
        Else
            lblPwdOk.Visible = False
            lblPwdNo.Visible = True
            ' Exiting here leaves the match labels showing whatever state they last had.
            OK_Button.Enabled = False
            Exit Sub
        End If

        ' FIRST MATCHES SECOND
        If StrComp(txtPassword.Text, txtAgain.Text, CompareMethod.Binary) = 0 Then
            lblAgainOk.Visible = True
            lblAgainNo.Visible = False
            OK_Button.Enabled = True
        Else
            lblAgainOk.Visible = False
            lblAgainNo.Visible = True
            OK_Button.Enabled = False
        End If
    End Sub

End Class
End Namespace
