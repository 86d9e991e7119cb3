' Lets the user pick one configured server instance from a list. On load, LoadTheForm fills
' lvwServers with one row per server from clSettings, showing its formatted instance name, user
' name and port, then selects the first row. The OK button is enabled only while a row is
' selected, and activating a row acts like clicking OK. The form closes with a DialogResult of OK
' or Cancel.
Imports NorreLio.QuataRo.Common

Namespace NorreLio.QuataRoController
Public Class frmInstancePicker

    Private Sub frmInstancePicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadTheForm()

    End Sub

    Private Sub LoadTheForm()

        Try

            Dim li As ListViewItem
            Dim clSettings As New clSettings

            ' Redraw is suspended while rows are added; the Finally block always calls EndUpdate,
            ' including after an error.
            lvwServers.BeginUpdate()
            lvwServers.Items.Clear()

            ' populate the list
            For Each s As clSettingsServers In clSettings

                li = lvwServers.Items.Add(s.InstanceNameFormatted, 0)
                li.SubItems.Add(s.UserName)
                li.SubItems.Add(s.PortNumber)

            Next

            ' Selecting the first row raises SelectedIndexChanged, which enables OK.
            If lvwServers.Items.Count > 0 Then lvwServers.Items.Item(0).Selected = True

        Catch ex As Exception
            MessageBox.Show("Error reading server instances. Error: " & ex.Message, Application.ProductName, _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A read failure closes the dialog as Cancel.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Finally
            lvwServers.EndUpdate()
        End Try

    End Sub

    Private Sub lvwServers_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwServers.ItemActivate

        ' Activation goes through the OK handler, so both paths close the form the same way.
        OK_Button.PerformClick()

    End Sub

    Private Sub lvwServers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwServers.SelectedIndexChanged

        If lvwServers.SelectedItems.Count = 0 Then
            OK_Button.Enabled = False
        Else
            OK_Button.Enabled = True
        End If

    End Sub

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
