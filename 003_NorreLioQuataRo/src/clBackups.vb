''' <summary>
''' The databases of one backup run, in the order they were found.
''' </summary>
Public Class clBackups
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal Backup As clBackup)
        InnerList.Add(Backup)
    End Sub
End Class

''' <summary>
''' One database of a backup run: the backup file and the zip or encrypted file made from it,
''' and how far it got.
''' </summary>
Public Class clBackup
    Public DatabaseName As String = ""
    Public BackupFileName As String = ""
    Public BackupSuccessful As Boolean = False
    Public UploadedSuccessful As Boolean = False
    Public ZippedFileName As String = ""
    Public ZippedFileNameOnly As String = ""
    Public EncryptedFileName As String = ""
    Public EncryptedFileNameOnly As String = ""
End Class
