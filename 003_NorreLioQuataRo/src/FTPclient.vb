Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Utilities.FTP

    ''' <summary>
    ''' A small FTP client over the framework's FtpWebRequest: list, upload, download, rename and
    ''' delete on one server with one login. Paths are relative to the login's home folder.
    ''' </summary>
    Public Class FTPclient
        Private m_Hostname As String
        Private m_Username As String
        Private m_Password As String

        ''' <summary>
        ''' The host may be given with or without "ftp://", e.g. "ftp.example.com" or
        ''' "ftp://ftp.example.com/folder".
        ''' </summary>
        Public Sub New(ByVal Hostname As String, ByVal Username As String, ByVal Password As String)
            m_Hostname = If(Hostname, "").Trim.TrimEnd("/"c)
            If Not m_Hostname.StartsWith("ftp://", StringComparison.OrdinalIgnoreCase) Then m_Hostname = "ftp://" & m_Hostname
            m_Username = Username
            m_Password = Password
        End Sub

        ''' <summary>
        ''' The names in a folder (NLST), as the server gives them.
        ''' </summary>
        Public Function ListDirectory(ByVal directory As String) As List(Of String)
            Dim lstResult As New List(Of String)
            Using srReader As New StreamReader(GetResponse(directory, WebRequestMethods.Ftp.ListDirectory).GetResponseStream())
                Do While Not srReader.EndOfStream
                    Dim strLine As String = srReader.ReadLine()
                    If strLine.Length > 0 Then lstResult.Add(strLine)
                Loop
            End Using
            Return lstResult
        End Function

        ''' <summary>
        ''' The entries of a folder with their sizes, dates and kinds (LIST, Unix or Windows
        ''' format).
        ''' </summary>
        Public Function ListDirectoryDetail(ByVal directory As String) As FTPdirectory
            Dim strListing As String
            Using srReader As New StreamReader(GetResponse(directory, WebRequestMethods.Ftp.ListDirectoryDetails).GetResponseStream())
                strListing = srReader.ReadToEnd()
            End Using
            Return New FTPdirectory(strListing, directory)
        End Function

        Public Sub Upload(ByVal localFilename As String, ByVal targetFilename As String)
            Dim ftpRequest As FtpWebRequest = GetRequest(targetFilename, WebRequestMethods.Ftp.UploadFile)
            Using fsLocal As FileStream = File.OpenRead(localFilename)
                ftpRequest.ContentLength = fsLocal.Length
                Using stRequest As Stream = ftpRequest.GetRequestStream()
                    fsLocal.CopyTo(stRequest)
                End Using
            End Using
            ftpRequest.GetResponse().Close()
        End Sub

        Public Sub Download(ByVal sourceFilename As String, ByVal localFilename As String, ByVal PermitOverwrite As Boolean)
            If File.Exists(localFilename) AndAlso Not PermitOverwrite Then Throw New ApplicationException("Target file already exists")
            Using wrResponse As WebResponse = GetResponse(sourceFilename, WebRequestMethods.Ftp.DownloadFile), fsLocal As FileStream = File.Create(localFilename)
                wrResponse.GetResponseStream().CopyTo(fsLocal)
            End Using
        End Sub

        ''' <summary>
        ''' Removes the file; one that is not there is no failure, as the callers delete before
        ''' each upload or what they have just listed.
        ''' </summary>
        Public Sub FtpDelete(ByVal filename As String)
            Try
                GetResponse(filename, WebRequestMethods.Ftp.DeleteFile).Close()
            Catch ex As WebException When TypeOf ex.Response Is FtpWebResponse AndAlso CType(ex.Response, FtpWebResponse).StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable AndAlso Not FtpFileExists(filename)
            End Try
        End Sub

        Public Sub FtpRename(ByVal sourceFilename As String, ByVal newName As String)
            Dim ftpRequest As FtpWebRequest = GetRequest(sourceFilename, WebRequestMethods.Ftp.Rename)
            ftpRequest.RenameTo = newName
            ftpRequest.GetResponse().Close()
        End Sub

        ''' <summary>
        ''' Looks the file up in its folder's listing, which every server gives in any transfer
        ''' mode (SIZE may be refused in ASCII mode).
        ''' </summary>
        Public Function FtpFileExists(ByVal filename As String) As Boolean
            Return FindFile(filename) IsNot Nothing
        End Function

        Public Function GetFileSize(ByVal filename As String) As Long
            Dim oFile As FTPfileInfo = FindFile(filename)
            If oFile Is Nothing Then Throw New FileNotFoundException("No such file on the FTP server: " & filename)
            Return oFile.Size
        End Function

        Private Function FindFile(ByVal filename As String) As FTPfileInfo
            Dim strPath As String = If(filename, "")
            Dim intSlash As Integer = strPath.LastIndexOf("/"c)
            Dim strFolder As String = If(intSlash > 0, strPath.Substring(0, intSlash), "/")
            Return ListDirectoryDetail(strFolder).GetFiles("").FirstOrDefault(Function(f) f.Filename = strPath.Substring(intSlash + 1))
        End Function

        Private Function GetRequest(ByVal path As String, ByVal method As String) As FtpWebRequest
            Dim strPath As String = If(path, "")
            If strPath.Length > 0 AndAlso Not strPath.StartsWith("/") Then strPath = "/" & strPath
            Dim ftpRequest As FtpWebRequest = CType(WebRequest.Create(m_Hostname & strPath), FtpWebRequest)
            ftpRequest.Credentials = New NetworkCredential(m_Username, m_Password)
            ftpRequest.Method = method
            ftpRequest.UseBinary = True
            ftpRequest.KeepAlive = False
            Return ftpRequest
        End Function

        Private Function GetResponse(ByVal path As String, ByVal method As String) As FtpWebResponse
            Return CType(GetRequest(path, method).GetResponse(), FtpWebResponse)
        End Function
    End Class

    ''' <summary>
    ''' One entry of a LIST answer.
    ''' </summary>
    Public Class FTPfileInfo
        Public Enum DirectoryEntryTypes
            File
            Directory
        End Enum

        Private Shared ReadOnly UnixFormat As New Regex("^(?<dir>[\-ld])[\w\-]{9}\s+\d+\s+\S+\s+\S+\s+(?<size>\d+)\s+\w{3}\s+\d{1,2}\s+(?:\d{1,2}:\d{2}|\d{4})\s+(?<name>.+)$")
        Private Shared ReadOnly WindowsFormat As New Regex("^\d{2}-\d{2}-\d{2,4}\s+\d{2}:\d{2}\s*[AP]M\s+(?<dir><DIR>|(?<size>\d+))\s+(?<name>.+)$", RegexOptions.IgnoreCase)

        Public ReadOnly Filename As String
        Public ReadOnly Path As String
        Public ReadOnly Size As Long
        Public ReadOnly FileType As DirectoryEntryTypes

        Public Sub New(ByVal line As String, ByVal path As String)
            Dim mUnix As Match = UnixFormat.Match(line)
            Dim mWindows As Match = WindowsFormat.Match(line)
            Me.Path = path
            If mUnix.Success Then
                Filename = mUnix.Groups("name").Value
                Size = CLng(mUnix.Groups("size").Value)
                FileType = If(mUnix.Groups("dir").Value = "d", DirectoryEntryTypes.Directory, DirectoryEntryTypes.File)
            ElseIf mWindows.Success Then
                Filename = mWindows.Groups("name").Value
                FileType = If(mWindows.Groups("dir").Value.ToUpper = "<DIR>", DirectoryEntryTypes.Directory, DirectoryEntryTypes.File)
                If FileType = DirectoryEntryTypes.File Then Size = CLng(mWindows.Groups("size").Value)
            Else
                Throw New ApplicationException("Unable to parse line: " & line)
            End If
        End Sub

        Public ReadOnly Property FullName() As String
            Get
                Return Path.TrimEnd("/"c) & "/" & Filename
            End Get
        End Property

        ''' <summary>
        ''' The extension without its dot, e.g. "zip"; "" when the name has none.
        ''' </summary>
        Public ReadOnly Property Extension() As String
            Get
                Dim intDot As Integer = Filename.LastIndexOf("."c)
                Return If(intDot >= 0 AndAlso intDot < Filename.Length - 1, Filename.Substring(intDot + 1), "")
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The entries of one folder.
    ''' </summary>
    Public Class FTPdirectory
        Inherits List(Of FTPfileInfo)

        Public Sub New()
        End Sub

        Public Sub New(ByVal dir As String, ByVal path As String)
            For Each strLine As String In dir.Replace(vbCr, "").Split(New Char() {vbLf(0)}, StringSplitOptions.RemoveEmptyEntries)
                If strLine.StartsWith("total ") Then Continue For
                Me.Add(New FTPfileInfo(strLine, path))
            Next
        End Sub

        ''' <summary>
        ''' The files (no folders), all of them for "" or those with the given extension.
        ''' </summary>
        Public Function GetFiles(ByVal ext As String) As FTPdirectory
            Dim oResult As New FTPdirectory
            For Each oFile As FTPfileInfo In Me
                If oFile.FileType = FTPfileInfo.DirectoryEntryTypes.File AndAlso (ext = "" OrElse StrComp(oFile.Extension, ext.TrimStart("."c), CompareMethod.Text) = 0) Then oResult.Add(oFile)
            Next
            Return oResult
        End Function
    End Class
End Namespace
