Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' The licence file, read with Crypt. Its text holds "Schluessel=Wert" pairs separated by ";":
''' HardwareID (the machine it is valid for), FTP, sFTP, Samba (True/False) and ExpireDate
''' (yyyy-MM-dd). Parameter is filled only from a file that is valid for this machine.
''' </summary>
Public Class Lizenz

    Private Const Schluessel As String = "StackerProLizenzSchluess"
    Private Const Vektor As String = "StPro-IV"

    Public Property Parameter As New clsParameter
    Private _HardwareID As String = ""

    Public Sub Laden(Datei As String)
        Parameter = New clsParameter
        _HardwareID = ""
        If Not File.Exists(Datei) Then Exit Sub
        Try
            Dim Inhalt As String = New Crypt(Schluessel, Vektor).decryptTextFile(Datei)
            If IsNothing(Inhalt) Then Exit Sub
            Dim Werte As New Dictionary(Of String, String)
            For Each Teil In Inhalt.Split(";"c)
                Dim SchluesselWert = Teil.Split(New Char() {"="c}, 2)
                If SchluesselWert.Length = 2 Then Werte(SchluesselWert(0).Trim) = SchluesselWert(1).Trim
            Next
            If Not Werte.ContainsKey("HardwareID") Then Exit Sub
            _HardwareID = Werte("HardwareID")
            If Not checkLizenz() Then Exit Sub
            If Werte.ContainsKey("FTP") Then Parameter.FTP = CBool(Werte("FTP"))
            If Werte.ContainsKey("sFTP") Then Parameter.sFTP = CBool(Werte("sFTP"))
            If Werte.ContainsKey("Samba") Then Parameter.Samba = CBool(Werte("Samba"))
            If Werte.ContainsKey("ExpireDate") Then Parameter.ExpireDate = Date.ParseExact(Werte("ExpireDate"), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            Parameter = New clsParameter
            _HardwareID = ""
        End Try
    End Sub

    ''' <summary>
    ''' True only when the loaded file named this machine's hardware ID.
    ''' </summary>
    Public Function checkLizenz() As Boolean
        Return _HardwareID.Length > 0 AndAlso _HardwareID = get_HDD_HardwareID()
    End Function

    ''' <summary>
    ''' SHA-1 over model, type and serial number of every drive that WMI lists.
    ''' </summary>
    Public Shared Function get_HDD_HardwareID() As String
        Dim Laufwerke As New List(Of clsDriveInfo)
        Dim Locator As Object = CreateObject("WbemScripting.SWbemLocator")
        Dim Dienst As Object = Locator.ConnectServer(".", "root\cimv2")
        For Each Laufwerk As Object In Dienst.ExecQuery("SELECT Model, InterfaceType, SerialNumber FROM Win32_DiskDrive")
            Laufwerke.Add(New clsDriveInfo With {.Model = Laufwerk.Model & "", .Type = Laufwerk.InterfaceType & "", .SerialNumber = Laufwerk.SerialNumber & ""})
        Next
        Dim Kennung As String = String.Join("|", Laufwerke.Select(Function(d) d.Model.Trim & ";" & d.Type.Trim & ";" & d.SerialNumber.Trim))
        Using Hash As SHA1 = SHA1.Create()
            Return String.Concat(Hash.ComputeHash(Text.Encoding.UTF8.GetBytes(Kennung)).Select(Function(b) b.ToString("X2")))
        End Using
    End Function
End Class
