' Shows an About dialog that fills its caption, product name and version from the running
' application's info when it loads. Each link label opens its own displayed text, either as a web
' target or as a mail address, and ignores any launch failure.
Namespace Ralrario.QuataRo.Controller

Public Class frmSplashAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & Application.ProductName
        Me.lblName.Text = Application.ProductName
        Me.lblVersion.Text = My.Application.Info.Version.Major & "." & _
                My.Application.Info.Version.Minor & "." & _
                My.Application.Info.Version.Build
    End Sub

    Private Sub lnkWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWeb.LinkClicked
        Try
            ' The label's text is the launch target, so editing that text changes what opens.
            System.Diagnostics.Process.Start(lnkWeb.Text)
        Catch
            'do nothing
        End Try
    End Sub

    Private Sub lnkSales_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSales.LinkClicked
        Try
            ' The mailto prefix asks the shell to open the default mail client addressed to the
            ' label text.
            System.Diagnostics.Process.Start("mailto:" & lnkSales.Text)
        Catch
            'do nothing
        End Try
       
    End Sub

    Private Sub lnkSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSupport.LinkClicked
        Try
            System.Diagnostics.Process.Start("mailto:" & lnkSupport.Text)
        Catch
            'do nothing
        End Try
    End Sub

End Class
End Namespace
