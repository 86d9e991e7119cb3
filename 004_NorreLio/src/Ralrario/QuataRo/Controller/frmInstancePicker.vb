Imports Ralrario.QuataRo.Common

Namespace Ralrario.QuataRo.Controller
Public Class frmInstancePicker

    Private Sub frmInstancePicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTheForm()
    End Sub


    Private Sub LoadTheForm()
        Try
            Dim oSettings As New clSettings
            Dim lvi As ListViewItem
            Dim oServer As clSettingsServers

            '###############################################################################################################################
            '##
            '##  The first thing we need to do is populate the list of servers that we know about from the settings file.
            '##  To do that we'll need to load in the settings file, then loop thru the array of servers and build the list.
            '##
            '###
            lvwServers.BeginUpdate()
            lvwServers.Items.Clear()

            For Each oServer In oSettings
                ' Image index 0 is the only image in ImageList1.
                lvi = lvwServers.Items.Add(oServer.InstanceNameFormatted, 0)
                lvi.SubItems.Add(oServer.UserName)
                lvi.SubItems.Add(oServer.PortNumber)
            Next
            ' Selecting the first row raises SelectedIndexChanged, which enables OK. With no
            ' stored instances nothing is selected and OK stays disabled, as set in the designer.
            If lvwServers.Items.Count > 0 Then lvwServers.Items(0).Selected = True

        Catch ex As Exception
            MessageBox.Show("Error reading server instances. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The caller sees Cancel whenever the list could not be built.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Finally
            ' Always paired with BeginUpdate above, so the list repaints again even when reading
            ' the settings fails.
            lvwServers.EndUpdate()
        End Try

    End Sub
    Private Sub lvwServers_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwServers.ItemActivate
        '###############################################################################################################################
        '##
        '##  If they double click in the ListView then perform the click operation.
        '##
        '###
        OK_Button.PerformClick()
    End Sub

    Private Sub lvwServers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwServers.SelectedIndexChanged
        '###############################################################################################################################
        '##
        '##  Disable the OK button when there isn't a selection
        '##
        '###
        If lvwServers.SelectedItems.Count = 0 Then
            Me.OK_Button.Enabled = False
        Else
            Me.OK_Button.Enabled = True
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
