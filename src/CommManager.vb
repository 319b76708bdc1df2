Imports System.IO.Ports
Imports System.Text.RegularExpressions

''' <summary>
''' The serial scale. A reader thread keeps what the port receives; the weight is the number in the
''' last complete line, shown in GewichtTextbox less the value of TaraTextbox. In Hex mode the scale
''' sends hex pairs of the reading's bytes, which are decoded first.
''' </summary>
Public Class CommManager : Implements IDisposable

    Public Enum TransmissionType
        Text
        Hex
    End Enum

    Private _Port As SerialPort
    Private _Strom As IO.Stream
    Private _Empfangen As String = ""

    Public Property PortName As String = "COM1"
    ''' <summary>
    ''' The name of a System.IO.Ports.Parity value, such as "None".
    ''' </summary>
    Public Property Parity As String = "None"
    ''' <summary>
    ''' The name of a System.IO.Ports.StopBits value, such as "One".
    ''' </summary>
    Public Property StopBits As String = "One"
    Public Property DataBits As Integer = 8
    Public Property BaudRate As Integer = 9600
    Public Property CurrentTransmissionType As TransmissionType = TransmissionType.Text
    Public Property GewichtTextbox As System.Windows.Forms.TextBox
    Public Property TaraTextbox As System.Windows.Forms.TextBox

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return Not IsNothing(_Strom)
        End Get
    End Property

    ''' <summary>
    ''' A port that can't be opened is written to the console; the form then shows no reading.
    ''' </summary>
    Public Sub OpenPort()
        Try
            _Port = New SerialPort(_PortName, _BaudRate, CType([Enum].Parse(GetType(IO.Ports.Parity), _Parity, True), IO.Ports.Parity),
                                   _DataBits, CType([Enum].Parse(GetType(IO.Ports.StopBits), _StopBits, True), IO.Ports.StopBits))
            _Port.Open()
            _Strom = _Port.BaseStream
        Catch ex As IO.IOException When IO.File.Exists(_PortName)
            ' A pseudo-terminal (socat's stand-in for the scale) takes none of the modem signals that
            ' Mono's SerialPort sets on opening, so it is read as a plain stream.
            _Strom = New IO.FileStream(_PortName, IO.FileMode.Open, IO.FileAccess.Read)
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            Exit Sub
        End Try
        Dim Leser As New Threading.Thread(AddressOf Lesen)
        Leser.IsBackground = True
        Leser.Start()
    End Sub

    Private Sub Lesen()
        Dim Puffer(255) As Byte
        Try
            Do
                Dim Anzahl = _Strom.Read(Puffer, 0, Puffer.Length)
                If Anzahl = 0 Then Exit Do
                ' Only the tail is kept; a reading is one short line.
                Dim Neu = _Empfangen & Text.Encoding.ASCII.GetString(Puffer, 0, Anzahl)
                _Empfangen = If(Neu.Length > 1000, Neu.Substring(Neu.Length - 1000), Neu)
            Loop
        Catch ex As Exception
            ' The port was closed.
        End Try
    End Sub

    Public Sub ClosePort()
        If IsOpen Then _Strom.Close()
        If Not IsNothing(_Port) AndAlso _Port.IsOpen Then _Port.Close()
        _Strom = Nothing
    End Sub

    ''' <summary>
    ''' Shows the last complete reading of what has arrived (the form's timer calls it with retry).
    ''' </summary>
    Public Sub Reparse_Weight(retry As Boolean)
        Dim Text As String = _Empfangen
        If _CurrentTransmissionType = TransmissionType.Hex Then
            Dim Ziffern = Regex.Replace(Text, "[^0-9A-Fa-f]", "")
            Text = String.Concat(Enumerable.Range(0, Ziffern.Length \ 2).Select(Function(i) ChrW(Convert.ToByte(Ziffern.Substring(i * 2, 2), 16))))
        End If

        ' The part after the last line end is still arriving.
        Dim Zeilen = Text.Split({vbCr, vbLf}, StringSplitOptions.None)
        Dim Zeile = Zeilen.Take(Zeilen.Length - 1).LastOrDefault(Function(z) Regex.IsMatch(z, "\d"))
        If IsNothing(Zeile) OrElse IsNothing(_GewichtTextbox) Then Exit Sub

        Dim Gewicht As Double = Val(Regex.Match(Zeile, "-?\d+([.,]\d+)?").Value.Replace(",", "."))
        Dim Tara As Double = If(IsNothing(_TaraTextbox), 0, Val(_TaraTextbox.Text))
        If _GewichtTextbox.InvokeRequired Then
            _GewichtTextbox.Invoke(Sub() _GewichtTextbox.Text = CStr(Gewicht - Tara))
        Else
            _GewichtTextbox.Text = CStr(Gewicht - Tara)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ClosePort()
    End Sub
End Class
