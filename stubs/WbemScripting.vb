' Stand-in for Windows' WMI scripting object "WbemScripting.SWbemLocator", which Mono lacks.
' Lizenz creates it with CreateObject, as on Windows, and asks for Win32_DiskDrive; this answers
' with this machine's real drives, read from /sys/block (loop, ram and zram devices left out).
Imports System.IO
Imports System.Runtime.InteropServices

Namespace WbemScripting

    <ProgId("WbemScripting.SWbemLocator")>
    Public Class SWbemLocator
        Public Function ConnectServer(Optional Server As String = ".", Optional Namensraum As String = "") As SWbemServices
            Return New SWbemServices
        End Function
    End Class

    Public Class SWbemServices
        ''' <summary>
        ''' Every query lists the drives; Win32_DiskDrive is the only one the program asks.
        ''' </summary>
        Public Function ExecQuery(Abfrage As String) As List(Of Win32_DiskDrive)
            Dim Liste As New List(Of Win32_DiskDrive)
            If Not Directory.Exists("/sys/block") Then Return Liste
            For Each Geraet In Directory.GetDirectories("/sys/block").OrderBy(Function(g) g)
                Dim Name = Path.GetFileName(Geraet)
                If Name.StartsWith("loop") OrElse Name.StartsWith("ram") OrElse Name.StartsWith("zram") OrElse Not Directory.Exists(Path.Combine(Geraet, "device")) Then Continue For
                Dim Seriennummer = Lies(Geraet, "device/serial")
                If Seriennummer = "" Then Seriennummer = Lies(Geraet, "serial")
                Liste.Add(New Win32_DiskDrive With {.Model = Lies(Geraet, "device/model"), .InterfaceType = Lies(Geraet, "device/modalias").Split(":"c)(0), .SerialNumber = Seriennummer})
            Next
            Return Liste
        End Function

        Private Shared Function Lies(Geraet As String, Datei As String) As String
            Dim Pfad = Path.Combine(Geraet, Datei)
            Return If(File.Exists(Pfad), File.ReadAllText(Pfad).Trim, "")
        End Function
    End Class

    Public Class Win32_DiskDrive
        Public Property Model As String
        Public Property InterfaceType As String
        Public Property SerialNumber As String
    End Class
End Namespace
