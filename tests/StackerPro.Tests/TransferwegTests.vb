Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Each transfer route against a real peer on this machine: pyftpdlib on 127.0.0.1:21, sshd with
''' the user stackersftp (password SftpTest1) on a free port, two folders for the Samba share, and
''' the sync stand-in for REST. The tests set the licence parameter themselves.
''' </summary>
<Collection("SyncServer")>
Public Class TransferwegTests : Implements IDisposable

    Private ReadOnly _Sync As SyncServerFixture
    ''' <summary>
    ''' This is the program's default settings instance, the same one the route classes under test
    ''' read. Setting its properties here is how each test picks and configures a route without
    ''' saving anything.
    ''' </summary>
    Private ReadOnly Einstellungen As Global.StackerPro.My.MySettings = Global.StackerPro.My.MySettings.Default
    ''' <summary>
    ''' Not ReadOnly, because the SFTP test points it at a folder in the SFTP user's home through
    ''' Wurzel_auf. Each test gets a new instance of the class, so each starts with its own
    ''' GUID-named folder.
    ''' </summary>
    Private Wurzel As String = Path.Combine(Path.GetTempPath(), "Transferweg" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' Peer server processes started by a test. Dispose kills the ones still running, so a fixed
    ''' port such as 21 is free again for the next test.
    ''' </summary>
    Private ReadOnly Peers As New List(Of Process)

    ''' <summary>
    ''' Runs before every test, in this order: a freshly migrated database, settings reloaded from
    ''' disk, a new licence object, empty local in and out boxes, then the out and in folders that
    ''' stand for the peer's side.
    ''' </summary>
    Public Sub New(Sync As SyncServerFixture)
        _Sync = Sync
        Datenbank_Neu()
        Einstellungen.Reload()
        ' "S1" is the prefix the route must match. S1_51.xml belongs to this stacker and S2_52.xml
        ' does not.
        Einstellungen.StackerID = "S1"
        clsHelpers.MyLizenz = New Lizenz
        ' Files left in the local boxes by an earlier test would break the assertions that the
        ' inbox stays empty and that only S1_TRM_1.xml is uploaded.
        Ein_und_Ausgang_leeren()
        For Each Ordner In {"out", "in"}
            Directory.CreateDirectory(Path.Combine(Wurzel, Ordner))
        Next
    End Sub

    ''' <summary>
    ''' Undoes the shared state a test changed: licence flags and unsaved setting values. The peer
    ''' folders under the temp path are left where they are.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        clsHelpers.MyLizenz = New Lizenz
        Einstellungen.Reload()
        For Each Peer In Peers
            ' Process.Kill throws on a process that has already exited, so exited peers are
            ' skipped.
            If Not Peer.HasExited Then Peer.Kill()
        Next
    End Sub

    ''' <summary>
    ''' A job for this stacker and one for another one waiting on the peer, and a result in the outbox.
    ''' </summary>
    Private Sub Dateien_anlegen(Optional Ausgang As String = "out")
        ' Both peer files get the same serialized job. Only the file name's prefix tells the route
        ' which stacker a file is for, so S2_52.xml has to stay on the peer.
        Dim Job As New StackerIn With {.FremdID = 51, .Referenz = "R51", .Reeder = "MSK", .ContainerID = "", .ContainerTyp = "20DV", .PlatzVon = "A01", .PlatzNach = "B01", .Kunde = ""}
        File.WriteAllText(Path.Combine(Wurzel, Ausgang, "S1_51.xml"), Job.SerializeXML())
        File.WriteAllText(Path.Combine(Wurzel, Ausgang, "S2_52.xml"), Job.SerializeXML())
        ' The result waiting in the local outbox. Its content is a bare root element, because only
        ' the transfer and the deletion after upload are checked.
        File.WriteAllText(Path.Combine(clsHelpers.GetLocalOut, "S1_TRM_1.xml"), "<StackerOut/>")
    End Sub

    ''' <summary>
    ''' Polls every 200 ms until the condition holds or the deadline passes; the default of 20 s
    ''' gives about 100 tries. The condition is evaluated once more at the end, so a result that
    ''' turns true just after the deadline still counts.
    ''' </summary>
    Private Shared Function Warte_auf(Bedingung As Func(Of Boolean), Optional Sekunden As Integer = 20) As Boolean
        Dim Bis = Now.AddSeconds(Sekunden)
        Do Until Bedingung() OrElse Now > Bis
            Thread.Sleep(200)
        Loop
        Return Bedingung()
    End Function

    ''' <summary>
    ''' What a route has moved: this stacker's job arrived and is imported, the other stacker's stays
    ''' on the peer, the result went up and left the outbox.
    ''' </summary>
    Private Sub Pruefe_Austausch(Eingang As String, Ausgang As String)
        ' AndAlso binds tighter than OrElse. The wait therefore ends when (the result is on the
        ' peer and the job is in the local inbox) or when container 51 is already imported, in
        ' case the route imported it itself and the inbox file is gone.
        Assert.True(Warte_auf(Function() File.Exists(Path.Combine(Wurzel, Eingang, "S1_TRM_1.xml")) AndAlso File.Exists(Path.Combine(clsHelpers.GetLocalIn, "S1_51.xml")) OrElse
                                         Not IsNothing(Wert("SELECT ID FROM Container WHERE FremdID = 51"))))
        ' The import runs again on purpose. Whether or not the route imported job 51 already, the
        ' count must come out as exactly 1, so a second import must not add a duplicate row.
        Call New clsGetIN().Einlesen()
        Assert.Equal(1L, Wert("SELECT count(*) FROM Container WHERE FremdID = 51"))
        Assert.False(File.Exists(Path.Combine(Wurzel, Ausgang, "S1_51.xml")))
        Assert.True(File.Exists(Path.Combine(Wurzel, Ausgang, "S2_52.xml")))
        ' Deleting the uploaded result can lag behind the upload, so this is waited for
        ' separately.
        Assert.True(Warte_auf(Function() Not File.Exists(Path.Combine(clsHelpers.GetLocalOut, "S1_TRM_1.xml"))))
        ' The peer's in folder must hold only the final file name. No temporary upload file may be
        ' left behind.
        Assert.Equal({"S1_TRM_1.xml"}, Directory.GetFiles(Path.Combine(Wurzel, Eingang)).Select(Function(d) Path.GetFileName(d)).ToArray)
    End Sub

    ''' <summary>
    ''' The next pass comes after the route's interval, 0.05 minutes (3 s) with a decimal point.
    ''' </summary>
    Private Sub Pruefe_naechste_Runde()
        ' A new job dropped on the peer after the first pass. It can only vanish within the 20 s
        ' wait if the route runs another pass. At an interval of "0.05" minutes, read with a
        ' decimal point, that pass comes after 3 s.
        File.WriteAllText(Path.Combine(Wurzel, "out", "S1_53.xml"), "<StackerIn/>")
        Assert.True(Warte_auf(Function() Not File.Exists(Path.Combine(Wurzel, "out", "S1_53.xml"))))
    End Sub

    ''' <summary>
    ''' Nothing moves while the route is not chosen or not licensed.
    ''' </summary>
    Private Sub Pruefe_Stillstand(Start As Action)
        ' The route is started, given a fixed 3 s window, and must neither upload the waiting
        ' result nor fetch anything into the local inbox.
        Start()
        Thread.Sleep(3000)
        Assert.True(File.Exists(Path.Combine(clsHelpers.GetLocalOut, "S1_TRM_1.xml")))
        Assert.Empty(Directory.GetFiles(clsHelpers.GetLocalIn))
    End Sub

    <Fact>
    Public Sub FTP_holt_Auftraege_und_sendet_Ergebnisse()
        Dateien_anlegen()
        ' Collects pyftpdlib's log, which it writes to stderr. ErrorDataReceived fires on a pool
        ' thread while the test reads the text later, so both sides lock on the builder.
        Dim Protokoll As New Text.StringBuilder
        ' -w grants write access, -d makes Wurzel the FTP root, and -u/-P set the only login. Port
        ' 21 is fixed, not a free one.
        Dim Server = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format("-m pyftpdlib -i 127.0.0.1 -p 21 -w -d ""{0}"" -u stacker -P FtpTest1", Wurzel)) With {
                                   .UseShellExecute = False, .RedirectStandardError = True})
        AddHandler Server.ErrorDataReceived, Sub(s, e)
                                                 SyncLock Protokoll
                                                     Protokoll.AppendLine(e.Data)
                                                 End SyncLock
                                             End Sub
        ' Without BeginErrorReadLine the ErrorDataReceived handler is never called.
        Server.BeginErrorReadLine()
        Peers.Add(Server)
        ' Settings are set only once the server accepts connections, so the route never starts
        ' against a closed port.
        Assert.True(Warte_auf(Function() Offen(21)))
        Einstellungen.FTPServer = "127.0.0.1"
        Einstellungen.FTPUser = "stacker"
        Einstellungen.FTPPass = "FtpTest1"
        ' For FTP the folders are relative to the server's root (Wurzel). The SFTP and Samba
        ' routes get absolute paths instead.
        Einstellungen.FTPVerzOut = "out"
        Einstellungen.FTPVerzIn = "in"

        Einstellungen.Transferweg = "FTP"
        ' First negative case: FTP is the chosen route but FTP is not licensed.
        Pruefe_Stillstand(Sub() Call New clsFTP().Start())
        clsHelpers.MyLizenz.Parameter.FTP = True
        ' Second negative case: FTP is licensed but another route is chosen. Both cases must move
        ' nothing.
        Einstellungen.Transferweg = "Samba"
        Pruefe_Stillstand(Sub() Call New clsFTP().Start())

        Einstellungen.Transferweg = "FTP"
        Call New clsFTP().Start()
        Pruefe_Austausch("in", "out")
        Dim Log As String
        SyncLock Protokoll
            Log = Protokoll.ToString
        End SyncLock
        ' The server log shows how the upload is done: it goes first to the hidden name
        ' .S1_TRM_1.tmp in the in folder and is then renamed to S1_TRM_1.xml.
        Assert.Contains("STOR " & Path.Combine(Wurzel, "in", ".S1_TRM_1.tmp") & " completed=1", Log)
        Assert.Contains("RNTO " & Path.Combine(Wurzel, "in", "S1_TRM_1.xml") & " 250", Log)
    End Sub

    ''' <summary>
    ''' Any exception from the connect counts as "not listening". The Using block closes a
    ''' successful connection straight away.
    ''' </summary>
    Private Shared Function Offen(Port As Integer) As Boolean
        Try
            Using Client As New TcpClient("127.0.0.1", Port)
                Return True
            End Using
        Catch
            Return False
        End Try
    End Function

    <Fact>
    Public Sub SFTP_prueft_den_Fingerabdruck_und_tauscht_Dateien()
        ' Listening on port 0 lets the system assign a free port. It is read from the endpoint and
        ' released at once, so sshd can bind it.
        Dim Freier As New TcpListener(IPAddress.Loopback, 0)
        Freier.Start()
        Dim Port = CType(Freier.LocalEndpoint, IPEndPoint).Port
        Freier.Stop()
        Dim Schluessel = Path.Combine(Wurzel, "hostkey")
        ' A new ed25519 host key with an empty passphrase. WaitForExit makes sure the key file
        ' exists before sshd is started.
        Process.Start(New ProcessStartInfo("ssh-keygen", String.Format("-q -t ed25519 -N """" -f ""{0}""", Schluessel)) With {.UseShellExecute = False}).WaitForExit()
        ' sshd refuses to start without its privilege separation directory /run/sshd.
        Directory.CreateDirectory("/run/sshd")
        Dim Konfiguration = Path.Combine(Wurzel, "sshd_config")
        ' sshd listens on loopback only, with password login and the built-in SFTP server. PidFile
        ' none means no pid file is written. The trailing empty element ends the file with a
        ' newline.
        File.WriteAllText(Konfiguration, String.Join(vbLf, {"ListenAddress 127.0.0.1", "Port " & Port, "HostKey " & Schluessel, "PasswordAuthentication yes",
                                                            "KbdInteractiveAuthentication no", "UsePAM yes", "PidFile none", "Subsystem sftp internal-sftp", ""}))
        ' -D keeps sshd in the foreground so the process can be killed in Dispose, and -e sends
        ' its log to stderr.
        Peers.Add(Process.Start(New ProcessStartInfo("/usr/sbin/sshd", String.Format("-D -e -f ""{0}""", Konfiguration)) With {.UseShellExecute = False}))
        Assert.True(Warte_auf(Function() Offen(Port)))

        Dim Heim = "/home/stackersftp/"
        ' The peer folders move into the SFTP user's home so that this login can reach them; the
        ' 8-character suffix keeps test runs apart.
        Wurzel_auf(Heim & "sftp" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Dateien_anlegen()
        ' The SFTP user has to own the folders: it deletes the fetched job and writes the result.
        Process.Start("chown", "-R stackersftp """ & Wurzel & """").WaitForExit()
        Einstellungen.sFTPServer = "127.0.0.1"
        Einstellungen.sFTPPort = Port
        Einstellungen.sFTPUser = "stackersftp"
        Einstellungen.sFTPPass = "SftpTest1"
        Einstellungen.sFTPVerzOut = Path.Combine(Wurzel, "out")
        Einstellungen.sFTPVerzIn = Path.Combine(Wurzel, "in")
        Einstellungen.Transferweg = "sFTP"
        clsHelpers.MyLizenz.Parameter.sFTP = True

        ' A fixed fingerprint that is not the one of the key generated above. With it the route
        ' must refuse the server and move nothing, even though it is chosen and licensed.
        Einstellungen.sFTPHostKeyFingerprint = "00:11:22:33:44:55:66:77:88:99:aa:bb:cc:dd:ee:ff"
        Pruefe_Stillstand(Sub() Call New clssFTP().Start())

        ' The server's real fingerprint, read over the same login.
        Einstellungen.sFTPHostKeyFingerprint = FTP_DLL.ClsSFTP.GetFingerprint("127.0.0.1", "stackersftp", "SftpTest1", Port)
        Einstellungen.sFTPIntervall = "0.05"
        Call New clssFTP().Start()
        Pruefe_Austausch("in", "out")
        Pruefe_naechste_Runde()
    End Sub

    ''' <summary>
    ''' Creates out and in under the new folder before Wurzel is switched, so Dateien_anlegen writes
    ''' into existing folders. The constructor's temp folder is left unused.
    ''' </summary>
    Private Sub Wurzel_auf(Ordner As String)
        For Each Unterordner In {"out", "in"}
            Directory.CreateDirectory(Path.Combine(Ordner, Unterordner))
        Next
        Wurzel = Ordner
    End Sub

    <Fact>
    Public Sub Samba_tauscht_mit_den_Freigabeordnern()
        Dateien_anlegen()
        Einstellungen.SambaVerzOut = Path.Combine(Wurzel, "out")
        Einstellungen.SambaVerzIn = Path.Combine(Wurzel, "in")
        Einstellungen.Transferweg = "Samba"
        ' Samba is chosen but not yet licensed, so nothing may move.
        Pruefe_Stillstand(Sub() Call New clsSamba().Start())
        clsHelpers.MyLizenz.Parameter.Samba = True
        Einstellungen.SambaIntervall = "0.05"
        Call New clsSamba().Start()
        Pruefe_Austausch("in", "out")
        Pruefe_naechste_Runde()
    End Sub

    ''' <summary>
    ''' REST: waiting files come as zips checked by hash and are deleted on the server, the outbox
    ''' is posted; a zip whose hash does not match is neither written nor deleted.
    ''' </summary>
    <Fact>
    Public Sub REST_holt_Zips_mit_Hash_und_sendet_den_Ausgang()
        Dim Stacker = Path.Combine(_Sync.Daten, "files", "S1")
        Directory.CreateDirectory(Stacker)
        Directory.CreateDirectory(Path.Combine(_Sync.Daten, "files", "S2"))
        Dim Job As New StackerIn With {.FremdID = 51, .Referenz = "R51", .Reeder = "MSK", .ContainerID = "", .ContainerTyp = "20DV", .PlatzVon = "A01", .PlatzNach = "B01", .Kunde = ""}
        File.WriteAllText(Path.Combine(Stacker, "S1_51.xml"), Job.SerializeXML())
        File.WriteAllText(Path.Combine(_Sync.Daten, "files", "S2", "S2_52.xml"), Job.SerializeXML())
        File.WriteAllText(Path.Combine(clsHelpers.GetLocalOut, "S1_TRM_1.xml"), "<StackerOut/>")
        Einstellungen.AbgleichRestUrl = _Sync.Url
        Einstellungen.Transferweg = "REST"
        ' REST is chosen but no licence flag is set, so nothing may move.
        Pruefe_Stillstand(Sub() Call New clsREST().Start())

        ' The REST route is enabled here by the FTP licence flag; no other flag is set before it
        ' runs.
        clsHelpers.MyLizenz.Parameter.FTP = True
        Call New clsREST().Start()
        ' Two things must happen: job S1_51 is gone from the server after its download, and the
        ' result has arrived as a received file for S1.
        Assert.True(Warte_auf(Function() Not File.Exists(Path.Combine(Stacker, "S1_51.xml")) AndAlso File.Exists(Path.Combine(_Sync.Daten, "received", "S1", "S1_TRM_1.xml"))))
        Call New clsGetIN().Einlesen()
        Assert.Equal(1L, Wert("SELECT count(*) FROM Container WHERE FremdID = 51"))
        Assert.True(File.Exists(Path.Combine(_Sync.Daten, "files", "S2", "S2_52.xml")))
        Assert.True(Warte_auf(Function() Not File.Exists(Path.Combine(clsHelpers.GetLocalOut, "S1_TRM_1.xml"))))

        ' A server whose hash does not fit its zip.
        Dim Falsch As New HttpListener
        ' Random.Next excludes its upper bound, so the port lies between 20000 and 29999.
        Dim Port = New Random().Next(20000, 30000)
        Falsch.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Falsch.Start()
        Dim Geloescht As Boolean
        ' Answers by path: the list names one file, S1_60.xml; the zip request returns content
        ' with a hash that does not fit it; any other request gets "true". A delete request sets
        ' Geloescht. When Stop is called, the exception from a blocked GetContext is swallowed and
        ' IsListening ends the loop.
        Dim Antworten = Sub()
                            Do While Falsch.IsListening
                                Try
                                    Dim Kontext = Falsch.GetContext()
                                    Dim Pfad = Kontext.Request.Url.AbsolutePath
                                    Dim Antwort = If(Pfad.StartsWith("/ListFromServer"), "[""S1_60.xml""]", If(Pfad.StartsWith("/GetFileFromServerZipV2"), "{""FileContent"": ""UEsFBgAAAAAAAAAAAAAAAAAAAAAAAA=="", ""HASH"": ""0000""}", "true"))
                                    If Pfad.StartsWith("/DeleteFileFromServer") Then Geloescht = True
                                    Dim Bytes = System.Text.Encoding.UTF8.GetBytes(Antwort)
                                    Kontext.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
                                    Kontext.Response.Close()
                                Catch
                                End Try
                            Loop
                        End Sub
        ' A background thread, so a GetContext still blocked cannot keep the test process alive.
        Dim Server As New Thread(Antworten) With {.IsBackground = True}
        Server.Start()
        Einstellungen.AbgleichRestUrl = "http://127.0.0.1:" & Port & "/"
        Call New clsREST().Start()
        ' Gives the route 3 s for one pass against the mismatching server before the listener
        ' stops.
        Thread.Sleep(3000)
        Falsch.Stop()
        Assert.False(Geloescht)
        ' The zip that failed its hash check must not have been written to the local inbox.
        Assert.False(File.Exists(Path.Combine(clsHelpers.GetLocalIn, "S1_60.xml.zip")))
    End Sub
End Class
