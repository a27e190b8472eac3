' Stand-in for the Dropbox.Api package and Dropbox's servers, which can't be had here: only what PU1's Form1 calls.
' Each access token is one account, a folder of its own under the temp folder; every call finishes before it returns.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Dropbox.Api

    Public Class DropboxClient

        Public ReadOnly Files As Dropbox.Api.Files.FilesRoutes
        Public ReadOnly Sharing As Dropbox.Api.Sharing.SharingRoutes
        Private ReadOnly account As String

        Public Sub New(oauth2AccessToken As String)
            If String.IsNullOrEmpty(oauth2AccessToken) Then Throw New ArgumentException("An access token is required.")
            account = Path.Combine(Path.GetTempPath(), "Dropbox", oauth2AccessToken)
            Files = New Dropbox.Api.Files.FilesRoutes(Me)
            Sharing = New Dropbox.Api.Sharing.SharingRoutes(Me)
        End Sub

        ' Where a path of the account is kept on this machine.
        Friend Function Stored(dropboxPath As String) As String
            Return Path.Combine(account, dropboxPath.TrimStart("/"c))
        End Function
    End Class
End Namespace

Namespace Dropbox.Api.Files

    Public Class FileMetadata
    End Class

    Public Class FilesRoutes
        Private ReadOnly client As DropboxClient

        Friend Sub New(client As DropboxClient)
            Me.client = client
        End Sub

        Public Function UploadAsync(path As String, body As Stream) As Task(Of FileMetadata)
            Dim target As String = client.Stored(path)
            Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            Using file As FileStream = IO.File.Create(target)
                body.CopyTo(file)
            End Using
            Return Task.FromResult(New FileMetadata())
        End Function
    End Class
End Namespace

Namespace Dropbox.Api.Sharing

    Public Class PathLinkMetadata
        Public Url As String
    End Class

    Public Class SharingRoutes
        Private ReadOnly client As DropboxClient

        Friend Sub New(client As DropboxClient)
            Me.client = client
        End Sub

        Public Function CreateSharedLinkAsync(path As String) As Task(Of PathLinkMetadata)
            If Not File.Exists(client.Stored(path)) Then
                Return Task.FromException(Of PathLinkMetadata)(New FileNotFoundException("Not found: " & path))
            End If
            ' One path, one key: the first bytes of the path's hash.
            Dim hash As Byte() = SHA1.Create().ComputeHash(Encoding.UTF8.GetBytes(path))
            Dim key As String = BitConverter.ToString(hash, 0, 8).Replace("-", "").ToLowerInvariant()
            Return Task.FromResult(New PathLinkMetadata With {
                .Url = "https://www.dropbox.com/s/" & key & "/" & Uri.EscapeDataString(IO.Path.GetFileName(path)) & "?dl=0"})
        End Function
    End Class
End Namespace
