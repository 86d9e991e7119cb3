' Prepares the main menu on load by pointing the service controller at a service on the local
' machine, re-saving settings that report as unencrypted, and refreshing status. It stops the
' timer when the form closes.
Imports NorreLio.QuataRo.Common

Namespace NorreLio.QuataRoController

Partial Public Class frmMain_Menu
    Inherits System.Windows.Forms.Form

#Region " Initialize Form "

    Private Sub frmMain_Menu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ''Set Form Title
        Me.Text = Application.ProductName

        ''Set Machine Name
        Try

            ' Any failure here is caught and ignored, so the form still loads.
            Me.ServControl.MachineName = Environment.MachineName
            Me.ServControl.ServiceName = "PalladSERV"

        Catch

        End Try

        ''Check if settings are decrypted
        Dim Settings As New clSettings

        Try
            ' AndAlso skips the IsEncrypted check when there are no settings, so an empty set is
            ' never saved.
            If Settings.Count > 0 AndAlso Settings.IsEncrypted = False Then
                Settings.SaveSettings()
            End If
        Catch ex As Exception
        End Try

        UpdateStatus()

    End Sub

    Private Sub frmMain_Menu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ''Dispose of timer
        Me.Timer1.Stop()

    End Sub

#End Region

End Class

End Namespace
