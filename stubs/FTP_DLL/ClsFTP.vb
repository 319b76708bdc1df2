' Stand-in for ClsFTP of the maker's transfer library FTP_DLL, which can't be had: the members
' that StackerPro calls, handed on to the framework's FtpWebRequest. Remote paths are relative to
' the login folder.
Imports System.IO
Imports System.Net

Public Class ClsFTP : Implements IDisposable

    Private ReadOnly _Server As String
    Private ReadOnly _Anmeldung As NetworkCredential
    Private ReadOnly _Port As Integer

    ''' <summary>
    ''' Writes each request and the server's answer to the console.
    ''' </summary>
    Public Property isDebug As Boolean

    Public Sub New(Server As String, User As String, Password As String, Port As Integer)
        _Server = Server
        _Anmeldung = New NetworkCredential(User, Password)
        _Port = Port
    End Sub

    Private Function Anfrage(Methode As String, Pfad As String) As FtpWebRequest
        Dim Request = CType(WebRequest.Create("ftp://" & _Server & ":" & _Port & "/" & Pfad.TrimStart("/"c)), FtpWebRequest)
        Request.Method = Methode
        Request.Credentials = _Anmeldung
        Request.UsePassive = True
        Request.UseBinary = True
        Request.KeepAlive = False
        If isDebug Then Console.WriteLine("FTP> " & Methode & " " & Request.RequestUri.ToString)
        Return Request
    End Function

    Private Function Antwort(Request As FtpWebRequest) As FtpWebResponse
        Dim Response = CType(Request.GetResponse(), FtpWebResponse)
        If isDebug Then Console.WriteLine("FTP< " & Response.StatusDescription.Trim)
        Return Response
    End Function

    ''' <summary>
    ''' The names of the files in a folder.
    ''' </summary>
    Public Function Dir(Ordner As String) As List(Of String)
        Dim Liste As New List(Of String)
        Using Response = Antwort(Anfrage(WebRequestMethods.Ftp.ListDirectory, Ordner & "/"))
            Using Leser As New StreamReader(Response.GetResponseStream())
                Do Until Leser.EndOfStream
                    Dim Zeile = Leser.ReadLine().Trim
                    If Zeile.Length > 0 Then Liste.Add(Zeile.Substring(Zeile.LastIndexOf("/"c) + 1))
                Loop
            End Using
        End Using
        Return Liste
    End Function

    Public Function Download(Remote As String, Lokal As String) As Boolean
        Try
            Using Response = Antwort(Anfrage(WebRequestMethods.Ftp.DownloadFile, Remote))
                Using Ziel = File.Create(Lokal)
                    Response.GetResponseStream().CopyTo(Ziel)
                End Using
            End Using
            Return True
        Catch ex As Exception
            If isDebug Then Console.WriteLine("FTP! " & ex.Message)
            Return False
        End Try
    End Function

    Public Function Upload(Lokal As String, Remote As String) As Boolean
        Try
            Dim Request = Anfrage(WebRequestMethods.Ftp.UploadFile, Remote)
            Using Quelle = File.OpenRead(Lokal), Ziel = Request.GetRequestStream()
                Quelle.CopyTo(Ziel)
            End Using
            Antwort(Request).Close()
            Return True
        Catch ex As Exception
            If isDebug Then Console.WriteLine("FTP! " & ex.Message)
            Return False
        End Try
    End Function

    Public Sub Del(Remote As String)
        Antwort(Anfrage(WebRequestMethods.Ftp.DeleteFile, Remote)).Close()
    End Sub

    ''' <summary>
    ''' Renames a file inside its folder (the callers keep the folder).
    ''' </summary>
    Public Sub Rename(Von As String, Nach As String)
        Dim Request = Anfrage(WebRequestMethods.Ftp.Rename, Von)
        Request.RenameTo = Path.GetFileName(Nach)
        Antwort(Request).Close()
    End Sub

    ''' <summary>
    ''' Each request has its own connection, so nothing stays open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
