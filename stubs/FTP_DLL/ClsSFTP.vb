' Stand-in for ClsSFTP of the maker's transfer library FTP_DLL, which can't be had: the members
' that StackerPro calls, handed on to SSH.NET. It connects only to a server whose host key has
' the fingerprint it was given, in the form that GetFingerprint returns.
Imports System.IO
Imports Renci.SshNet

''' <summary>
''' Opens one SSH.NET SftpClient in the constructor, which every later call reuses until Dispose
''' disconnects and frees it; Download and Upload catch any failure and return False, while Dir, Del
''' and Rename let exceptions through; with isDebug set, each command is echoed to the console.
''' </summary>
Public Class ClsSFTP : Implements IDisposable

    Private ReadOnly _Client As SftpClient

    Public Property isDebug As Boolean

    Public Sub New(Server As String, User As String, Password As String, HostKeyFingerprint As String, PrivateKey As String, Port As Integer)
        If PrivateKey.Trim.Length > 0 Then
            _Client = New SftpClient(Server, Port, User, New PrivateKeyFile(PrivateKey))
        Else
            _Client = New SftpClient(Server, Port, User, Password)
        End If
        AddHandler _Client.HostKeyReceived, Sub(sender, e) e.CanTrust = Fingerprint(e) = HostKeyFingerprint.Trim
        _Client.Connect()
    End Sub

    ''' <summary>
    ''' The host key's MD5 fingerprint as colon-separated hex pairs, e.g. "3f:a2:...".
    ''' </summary>
    Private Shared Function Fingerprint(e As Common.HostKeyEventArgs) As String
        Return String.Join(":", e.FingerPrint.Select(Function(b) b.ToString("x2")))
    End Function

    Public Shared Function GetFingerprint(Server As String, User As String, Password As String, Port As Integer) As String
        Dim Ergebnis As String = ""
        Using Client As New SftpClient(Server, Port, User, Password)
            AddHandler Client.HostKeyReceived, Sub(sender, e)
                                                   Ergebnis = Fingerprint(e)
                                                   e.CanTrust = True
                                               End Sub
            Client.Connect()
            Client.Disconnect()
        End Using
        Return Ergebnis
    End Function

    Public Function Dir(Ordner As String) As List(Of String)
        If isDebug Then Console.WriteLine("SFTP> LIST " & Ordner)
        Return _Client.ListDirectory(Ordner).Where(Function(f) f.IsRegularFile).Select(Function(f) f.Name).ToList
    End Function

    Public Function Download(Remote As String, Lokal As String) As Boolean
        Try
            If isDebug Then Console.WriteLine("SFTP> GET " & Remote)
            Using Ziel = File.Create(Lokal)
                _Client.DownloadFile(Remote, Ziel)
            End Using
            Return True
        Catch ex As Exception
            If isDebug Then Console.WriteLine("SFTP! " & ex.Message)
            Return False
        End Try
    End Function

    Public Function Upload(Lokal As String, Remote As String) As Boolean
        Try
            If isDebug Then Console.WriteLine("SFTP> PUT " & Remote)
            Using Quelle = File.OpenRead(Lokal)
                _Client.UploadFile(Quelle, Remote, True)
            End Using
            Return True
        Catch ex As Exception
            If isDebug Then Console.WriteLine("SFTP! " & ex.Message)
            Return False
        End Try
    End Function

    Public Sub Del(Remote As String)
        If isDebug Then Console.WriteLine("SFTP> DELETE " & Remote)
        _Client.DeleteFile(Remote)
    End Sub

    Public Sub Rename(Von As String, Nach As String)
        If isDebug Then Console.WriteLine("SFTP> RENAME " & Von & " " & Nach)
        _Client.RenameFile(Von, Nach)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _Client.IsConnected Then _Client.Disconnect()
        _Client.Dispose()
    End Sub
End Class
