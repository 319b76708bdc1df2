Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Keeps clsHelpers.getDate in step with the time server of My.Settings.NTPServer (SNTP over UDP
''' port 123) on its own thread. Without an answer the last offset stays, at first none. It is
''' started after the licence check, so its offset never takes part in that check.
''' </summary>
Public Class clsNTP

    Public Sub Start()
        Dim Abgleich As New Threading.Thread(AddressOf NTP_Schleife)
        Abgleich.IsBackground = True
        Abgleich.Start()
    End Sub

    Private Sub NTP_Schleife()
        Do
            Abgleichen()
            Threading.Thread.Sleep(60000)
        Loop
    End Sub

    Public Sub Abgleichen()
        If My.Settings.NTPServer.Trim.Length = 0 Then Exit Sub
        Try
            Dim Anfrage(47) As Byte
            Anfrage(0) = &H1B ' Version 3, Client
            Using Udp As New UdpClient()
                Udp.Client.ReceiveTimeout = 3000
                Udp.Connect(My.Settings.NTPServer.Trim, 123)
                Dim Gesendet = Date.UtcNow
                Udp.Send(Anfrage, Anfrage.Length)
                Dim Absender As IPEndPoint = Nothing
                Dim Antwort = Udp.Receive(Absender)
                Dim Empfangen = Date.UtcNow
                ' Transmit timestamp: seconds since 1900 and fraction, both big-endian.
                Dim Sekunden As ULong = 0, Bruchteil As ULong = 0
                For i As Integer = 0 To 3
                    Sekunden = (Sekunden << 8) Or Antwort(40 + i)
                    Bruchteil = (Bruchteil << 8) Or Antwort(44 + i)
                Next
                Dim Serverzeit = New Date(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddSeconds(Sekunden + Bruchteil / 4294967296.0)
                clsHelpers.NTPAbweichung = Serverzeit - (Gesendet + TimeSpan.FromTicks((Empfangen - Gesendet).Ticks \ 2))
            End Using
        Catch ex As Exception
            Console.WriteLine("NTP: " & ex.Message)
        End Try
    End Sub
End Class
