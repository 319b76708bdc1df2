' Stand-in for the maker's sync server (AbgleichRestUrl) and the truck scale's REST interface
' (REST_URL), which can't be had: the calls that StackerPro makes, answered from a data folder.
'   mono SyncServer.exe <port> <data folder> [<scale user> <scale password>] [--ntp <offset seconds>]
' Data folder:
'   files/<Stacker>/<name>        files waiting for that stacker (ListFromServer, GetFileFromServerZipV2, DeleteFileFromServer)
'   received/<Stacker>/<name>     files the stacker posted (ToServer)
'   containers/<ContainerID>.json a container's data: the fields of clsContainerStackerAnzeige plus Bemerkung
'   weight.txt                    the scale's total_weight (rest/cgmv/weighing_info)
' With --ntp it also answers SNTP on 127.0.0.1 port 123 with its clock moved by the offset.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports Ionic.Zip
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Module SyncServer

    Private Daten As String
    Private Benutzer As String = ""
    Private Passwort As String = ""
    Private ReadOnly Zugewiesen As New Dictionary(Of String, Date)

    Public Sub Main(Args As String())
        Dim Port = CInt(Args(0))
        Daten = Path.GetFullPath(Args(1))
        Dim Rest = Args.Skip(2).ToList
        Dim NTP = Rest.IndexOf("--ntp")
        If NTP >= 0 Then
            Dim Versatz = CDbl(Rest(NTP + 1))
            Rest.RemoveRange(NTP, 2)
            Dim Zeitserver As New Threading.Thread(Sub() Zeit_beantworten(Versatz)) With {.IsBackground = True}
            Zeitserver.Start()
        End If
        If Rest.Count >= 2 Then
            Benutzer = Rest(0)
            Passwort = Rest(1)
        End If

        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        Console.WriteLine("SyncServer listening on 127.0.0.1:" & Port & ", data " & Daten)
        Do
            Dim Kontext = Listener.GetContext()
            Try
                Beantworten(Kontext)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
                Kontext.Response.StatusCode = 500
            End Try
            Kontext.Response.Close()
        Loop
    End Sub

    Private Sub Beantworten(Kontext As HttpListenerContext)
        Dim Teile = Kontext.Request.Url.AbsolutePath.Trim("/"c).Split("/"c).Select(Function(t) Uri.UnescapeDataString(t)).ToArray
        Dim Methode = Kontext.Request.HttpMethod
        Console.WriteLine(Methode & " " & Kontext.Request.Url.AbsolutePath)
        Select Case Teile(0)
            Case "ListFromServer"
                Dim Ordner = Path.Combine(Daten, "files", Name(Teile(1)))
                Dim Dateien = If(Directory.Exists(Ordner), Directory.GetFiles(Ordner).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d).ToArray, New String() {})
                Senden(Kontext, If(Dateien.Length = 0, "null", JsonConvert.SerializeObject(Dateien)))
            Case "GetFileFromServerZipV2"
                Dim Datei = Path.Combine(Daten, "files", Name(Teile(1)), Name(Teile(2)))
                If Not File.Exists(Datei) Then Kontext.Response.StatusCode = 404 : Exit Sub
                Using Archiv As New ZipFile, Puffer As New MemoryStream
                    Archiv.AddEntry(Path.GetFileName(Datei), File.ReadAllBytes(Datei))
                    Archiv.Save(Puffer)
                    Dim Inhalt = Convert.ToBase64String(Puffer.ToArray)
                    Senden(Kontext, JsonConvert.SerializeObject(New With {.FileContent = Inhalt, .HASH = SHA1_Hex(Inhalt)}))
                End Using
            Case "DeleteFileFromServer"
                File.Delete(Path.Combine(Daten, "files", Name(Teile(1)), Name(Teile(2))))
                Senden(Kontext, "true")
            Case "ToServer"
                Dim Felder = Web.HttpUtility.ParseQueryString(New StreamReader(Kontext.Request.InputStream, Encoding.UTF8).ReadToEnd)
                Dim Ordner = Path.Combine(Daten, "received", Name(Felder("Stacker")))
                Directory.CreateDirectory(Ordner)
                File.WriteAllText(Path.Combine(Ordner, Name(Felder("Filename"))), Felder("FileContent"))
                Senden(Kontext, "true")
            Case "ContainerUsed"
                Dim Schluessel = Teile(1) & "/" & Teile(2)
                SyncLock Zugewiesen
                    If Methode = "POST" Then
                        Zugewiesen(Schluessel) = Now
                        Senden(Kontext, "1")
                    Else
                        Senden(Kontext, If(Zugewiesen.ContainsKey(Schluessel) AndAlso Zugewiesen(Schluessel) > Now.AddMinutes(-10), "1", "0"))
                    End If
                End SyncLock
            Case "GetContainerZustand"
                Senden(Kontext, New JObject From {{"InnencheckErgebnis", Containerdaten(Teile(2)).Value(Of String)("InnencheckErgebnis")}}.ToString)
            Case "GetContainerBemerkung"
                Senden(Kontext, New JObject From {{"Bemerkung", Containerdaten(Teile(2)).Value(Of String)("Bemerkung")}}.ToString)
            Case "GetContainerData"
                Senden(Kontext, Containerdaten(Teile(2)).ToString)
            Case "GetContainerList"
                Dim Ordner = Path.Combine(Daten, "containers")
                Dim Liste = If(Directory.Exists(Ordner), Directory.GetFiles(Ordner, "*.json").OrderBy(Function(d) d).Select(Function(d) New With {.C = Path.GetFileNameWithoutExtension(d)}).ToArray, {})
                Senden(Kontext, JsonConvert.SerializeObject(Liste))
            Case "rest"
                If Benutzer <> "" AndAlso Kontext.Request.Headers("Authorization") <> "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(Benutzer & ":" & Passwort)) Then
                    Kontext.Response.StatusCode = 401
                    Exit Sub
                End If
                Dim Gewicht = Path.Combine(Daten, "weight.txt")
                Senden(Kontext, JsonConvert.SerializeObject(New StackerPro.TrueConnectRest With {
                                                            .total_weight = If(File.Exists(Gewicht), Double.Parse(File.ReadAllText(Gewicht).Trim, Globalization.CultureInfo.InvariantCulture), 0),
                                                            .timestamp = DateTimeOffset.UtcNow.ToUnixTimeSeconds,
                                                            .weighing_method = "static"}))
            Case Else
                Kontext.Response.StatusCode = 404
        End Select
    End Sub

    ''' <summary>
    ''' A container's data file, with every text field of clsContainerStackerAnzeige that it lacks
    ''' set to "" (and Bemerkung).
    ''' </summary>
    Private Function Containerdaten(ContainerID As String) As JObject
        Dim Datei = Path.Combine(Daten, "containers", Name(ContainerID) & ".json")
        Dim Objekt = If(File.Exists(Datei), JObject.Parse(File.ReadAllText(Datei)), New JObject)
        Dim Textfelder = GetType(StackerPro.clsContainerStackerAnzeige).GetProperties.Where(Function(p) p.PropertyType Is GetType(String)).Select(Function(p) p.Name).Concat({"Bemerkung"})
        For Each Feld In Textfelder
            If Objekt(Feld) Is Nothing Then Objekt(Feld) = ""
        Next
        Return Objekt
    End Function

    ''' <summary>
    ''' Only the last part of a name, so no request reaches outside the data folder.
    ''' </summary>
    Private Function Name(sName As String) As String
        Return Path.GetFileName(sName)
    End Function

    Private Function SHA1_Hex(Text As String) As String
        Using Hash = SHA1.Create()
            Return String.Concat(Hash.ComputeHash(Encoding.UTF8.GetBytes(Text)).Select(Function(b) b.ToString("X2")))
        End Using
    End Function

    Private Sub Senden(Kontext As HttpListenerContext, Text As String)
        Dim Bytes = Encoding.UTF8.GetBytes(Text)
        Kontext.Response.ContentType = "application/json; charset=utf-8"
        Kontext.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
    End Sub

    ''' <summary>
    ''' SNTP: each request is answered with this clock, moved by Versatz seconds, as transmit time.
    ''' </summary>
    Private Sub Zeit_beantworten(Versatz As Double)
        Using Udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 123))
            Do
                Dim Absender As IPEndPoint = Nothing
                ' The request's bytes are dropped and only its sender is kept for the reply, so
                ' the answer is the same for every request.
                Udp.Receive(Absender)
                Dim Zeit = (Date.UtcNow.AddSeconds(Versatz) - New Date(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds
                ' The reply fills only byte 0, stratum 1 and the transmit timestamp, and leaves
                ' the reference, originate and receive timestamps at zero. A server that follows
                ' the SNTP standard instead copies the request's transmit timestamp into the
                ' originate field and sets its own receive time.
                Dim Antwort(47) As Byte
                Antwort(0) = &H1C ' Version 3, Server
                Antwort(1) = 1
                Dim Sekunden = CULng(Math.Floor(Zeit))
                Dim Bruchteil = CULng((Zeit - Math.Floor(Zeit)) * 4294967296.0)
                For i As Integer = 0 To 3
                    Antwort(43 - i) = CByte((Sekunden >> (8 * i)) And &HFF)
                    Antwort(47 - i) = CByte((Bruchteil >> (8 * i)) And &HFF)
                Next
                Udp.Send(Antwort, Antwort.Length, Absender)
            Loop
        End Using
    End Sub
End Module
