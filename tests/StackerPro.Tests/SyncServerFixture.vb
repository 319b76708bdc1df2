Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The sync stand-in (stubs/SyncServer), started once for the tests that talk to it, on a free
''' port with a data folder of its own and the scale's credentials waage/geheim. Its SNTP answer is
''' five minutes ahead.
''' </summary>
Public Class SyncServerFixture : Implements IDisposable

    Public ReadOnly Property Url As String
    Public ReadOnly Property Daten As String = Path.Combine(Path.GetTempPath(), "SyncServer" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _Prozess As Process

    Public Sub New()
        Dim Freier As New TcpListener(IPAddress.Loopback, 0)
        Freier.Start()
        Dim Port = CType(Freier.LocalEndpoint, IPEndPoint).Port
        Freier.Stop()
        Directory.CreateDirectory(Daten)
        Url = "http://127.0.0.1:" & Port & "/"
        _Prozess = Process.Start(New ProcessStartInfo("mono", String.Format("SyncServer.exe {0} ""{1}"" waage geheim --ntp 300", Port, Daten)) With {
                                 .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False})
        Dim Bis = Now.AddSeconds(30)
        Do
            Try
                Using Client As New WebClient
                    Client.DownloadString(Url & "GetContainerList/S1")
                    Exit Do
                End Using
            Catch When Now < Bis
                Threading.Thread.Sleep(300)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Prozess.Kill()
    End Sub
End Class

<CollectionDefinition("SyncServer")>
Public Class SyncServerCollection : Implements ICollectionFixture(Of SyncServerFixture)
End Class
