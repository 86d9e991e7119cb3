''' <summary>
''' Saves the form's rich-text update history to a file the user picks in a save dialog, and shows
''' any failure in an error message box.
''' </summary>
Public Class frmUpdatesFound

    Private Sub lnkSaveToFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSaveToFile.LinkClicked
        Try
            If rtfSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Len gives zero for an empty file name, which converts to False, so saving is
                ' skipped.
                If Len(rtfSave.FileName) Then
                    rtfAllHistory.SaveFile(rtfSave.FileName)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error saving file. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
