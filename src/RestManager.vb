' Polls a weighing REST endpoint once a second on a background thread and pushes the results into
' Windows Forms controls. RestTransfer loops over Rest_DataReceived, which builds a text dump of
' the response in sTempData for DisplayData and passes the body to ParseData. ParseData keeps the
' deserialized JsonData for DisplayGewicht. Both display methods marshal to the UI thread with
' Invoke, so the worker waits while the controls read those shared fields. The URL, credentials
' and target controls must be set before OpenRest starts the thread.
Imports RestSharp
Imports RestSharp.Authenticators
Imports System.Net
Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security

Public Class RestManager : Implements IDisposable
    Private tThread As New Threading.Thread(AddressOf RestTransfer)
    Private _URL As String
    Public Property URL() As String
        Get
            Return _URL
        End Get
        Set(value As String)
            _URL = value
        End Set
    End Property
    Private _Username As String
    Public Property Username() As String
        Get
            Return _Username
        End Get
        Set(value As String)
            _Username = value
        End Set
    End Property
    Private _Password As String
    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(value As String)
            _Password = value
        End Set
    End Property
    Private _GewichtTextbox As System.Windows.Forms.TextBox
    Public Property GewichtTextbox() As System.Windows.Forms.TextBox
        Get
            Return _GewichtTextbox
        End Get
        Set(value As System.Windows.Forms.TextBox)
            _GewichtTextbox = value
        End Set
    End Property
    Private _TaraTextbox As System.Windows.Forms.TextBox
    Public Property TaraTextbox() As System.Windows.Forms.TextBox
        Get
            Return _TaraTextbox
        End Get
        Set(value As System.Windows.Forms.TextBox)
            _TaraTextbox = value
        End Set
    End Property
    Private _displayWindow As System.Windows.Forms.RichTextBox
    Public Property DisplayWindow() As System.Windows.Forms.RichTextBox
        Get
            Return _displayWindow
        End Get
        Set(value As System.Windows.Forms.RichTextBox)
            _displayWindow = value
        End Set
    End Property

    ' Accepts the server certificate only if it validated without errors.
    Function ValidateServerCertificate(ByVal sender As Object, ByVal certification As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function

    ''' <summary>
    ''' Leaves TaraTextbox unset, so the displayed weight is the raw total until that property is
    ''' assigned.
    ''' </summary>
    Public Sub New(Url As String, Username As String, Passwort As String, GewichtTextbox As System.Windows.Forms.TextBox)
        _URL = Url
        _Username = Username
        _Password = Passwort
        _GewichtTextbox = GewichtTextbox
    End Sub

    Public Sub New()
        _URL = String.Empty
        _Username = String.Empty
        _Password = String.Empty
        _GewichtTextbox = Nothing
        _TaraTextbox = Nothing
    End Sub


    Private MessageColor As System.Drawing.Color() = {Drawing.Color.Blue, Drawing.Color.Green, Drawing.Color.Black, Drawing.Color.Orange, Drawing.Color.Red}
    Private JsonData As TrueConnectRest
    Private sTempData As String
    Public Sub ParseData(data As String)
        Try
            JsonData = JsonConvert.DeserializeObject(Of TrueConnectRest)(data)
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
            JsonData = Nothing
        End Try

        ' Gewicht anzeigen; an unreadable or empty response is no reading
        If Not IsNothing(JsonData) Then DisplayGewicht()

    End Sub


    Public Sub OpenRest()
        ' tThread is created once with the instance, and a .NET thread can be started only once,
        ' so a second OpenRest on the same object throws.
        tThread.Start()
    End Sub

    Public Sub CloseRest()
        tThread.Abort()
    End Sub

    Private Sub Rest_DataReceived()
        ' Sets the process-wide callback, which affects every HTTPS connection made through
        ' ServicePointManager and not just this client; it is reassigned on each poll.
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ValidateServerCertificate)
        Try

            Dim client As New RestClient(_URL)
            Dim request As New RestRequest
            ' Basic authentication is added only when a non-blank user name is configured;
            ' otherwise the request is sent without credentials.
            If Username.Trim.Length > 0 Then client.Authenticator = New HttpBasicAuthenticator(_Username, _Password)

            request.Resource = "rest/cgmv/weighing_info"


            Dim pResponse As IRestResponse = client.Execute(request)

            ' Builds a four-line dump of status, encoding, error text and raw body, which
            ' DoDisplayData later shows verbatim.
            sTempData = String.Format("Status: {0} - {1}" & vbCrLf, pResponse.StatusCode, pResponse.StatusDescription)
            sTempData &= String.Format("Encoding: {0}" & vbCrLf, pResponse.ContentEncoding)
            sTempData &= String.Format("Error: {0}" & vbCrLf, pResponse.ErrorMessage)
            sTempData &= String.Format("Content: " & vbCrLf & "{0}" & vbCrLf, pResponse.Content)


            ' Shown before parsing so that the raw response appears even when the body cannot be
            ' deserialized.
            DisplayData()
            ' If deserialization throws or gives nothing, no weight is displayed for this poll.
            ParseData(pResponse.Content)
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
    End Sub


    <STAThread()>
    Private Sub DisplayData()
        If IsNothing(_displayWindow) = False Then
            Try
                ' Invoke runs DoDisplayData on the thread that owns the control and blocks until
                ' it finishes; an exception, for instance when the control's handle is not yet
                ' created, is only logged.
                _displayWindow.Invoke(New EventHandler(Sub() DoDisplayData()))
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
            End Try
        End If
    End Sub

    <STAThread()>
    Private Sub DisplayGewicht()
        If IsNothing(_GewichtTextbox) = False Then
            Try
                _GewichtTextbox.Invoke(New EventHandler(Sub() DoDisplayWeight()))
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and relies on JsonData being non-null, which ParseData checks before
    ''' it calls DisplayGewicht.
    ''' </summary>
    Private Sub DoDisplayWeight()
        Dim Tara As Integer = 0
        If IsNothing(_TaraTextbox) = False Then
            ' Val reads the leading number and yields 0 for non-numeric text, and the Integer
            ' assignment rounds the result. A tara of "2200.6 kg" becomes 2201, so a total_weight
            ' of 24350 is shown as 22149.
            Tara = Val(_TaraTextbox.Text)
        End If
        ' Gewicht = Wert aus Stapelcomputer minus Tara aus Fahrersatz

        _GewichtTextbox.Text = JsonData.total_weight - Tara

    End Sub

    Private Sub DoDisplayData()
        _displayWindow.Text = sTempData
    End Sub


    Private Sub RestTransfer()
        ' Never exits on its own; each cycle takes the request time plus a one-second pause, and
        ' only CloseRest ends it.
        While True

            Rest_DataReceived()

            Threading.Thread.Sleep(1000)
        End While
    End Sub


#Region "Memory Management"
    Private disposedValue As Boolean
    Protected Overridable Sub Dispose(disposing As Boolean)
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Stops the polling thread as part of disposal.
        CloseRest()
    End Sub
#End Region

End Class
