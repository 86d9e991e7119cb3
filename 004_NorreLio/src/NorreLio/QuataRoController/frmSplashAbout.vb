' Fills an about window with the product name and the four-part version at load, and opens the web
' or mail link that was clicked.
Namespace NorreLio.QuataRoController
Public Class frmSplashAbout

  Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.Text = "About " & Application.ProductName
    lblName.Text = Application.ProductName
    lblVersion.Text = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
  End Sub

  Private Sub lnkWeb_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkWeb.LinkClicked
    ' Any error starting the handler is swallowed, so a failed launch does nothing visible.
    Try
      System.Diagnostics.Process.Start(lnkWeb.Text)
    Catch
    End Try
  End Sub

  Private Sub lnkSales_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSales.LinkClicked
    Try
      ' The "mailto:" prefix makes the shell hand the label's address to the default mail program.
      System.Diagnostics.Process.Start("mailto:" & lnkSales.Text)
    Catch
    End Try
  End Sub

  Private Sub lnkSupport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSupport.LinkClicked
    Try
      System.Diagnostics.Process.Start("mailto:" & lnkSupport.Text)
    Catch
    End Try
  End Sub
End Class
End Namespace
