' Wraps four POST endpoints of a REST service, each sent with StackerID and Passwort as
' parameters. Every call builds a new RestClient for URL. The constructor sets only URL, so
' StackerID and Passwort must be assigned before any call. Dir lists integer IDs, Download stores
' one entry's body in a file, and Del confirms an ID.
Imports System.IO
Imports RestSharp
Imports RestSharp.SimpleJson ' für die Desierialisierung von Json-Daten

Public Class clsRestClient
    Property URL As String
    Property StackerID As String
    Property Passwort As String


    Public Sub New(Url As String)
        ' Assigns the auto-property's backing field directly.
        _URL = Url
    End Sub

    Public Function Dir() As List(Of Integer)
        Dim request = New RestRequest("TIN_LIST", Method.POST)

        request.AddParameter("StackerID", _StackerID)
        request.AddParameter("Passwort", _Passwort)

        Dim client As New RestClient(_URL)
        ' execute the request
        Dim response As IRestResponse = client.Execute(request)
        Dim content = response.Content ' raw content as string
        ' The body is read as a JSON array of integers, and the status code is not checked before
        ' this step.
        Dim TinList = DeserializeObject(Of List(Of Integer))(content)
        Debug.WriteLine(response.Content)
        Return TinList
    End Function

    Public Function Download(id As Integer, sFile As String) As Boolean
        Dim request = New RestRequest("GET_TIN", Method.POST)

        request.AddParameter("StackerID", _StackerID)
        request.AddParameter("Passwort", _Passwort)
        request.AddParameter("ID", id)

        Dim client As New RestClient(_URL)
        ' execute the request
        Dim response As IRestResponse = client.Execute(request)
        If response.StatusCode = Net.HttpStatusCode.OK Then
            ' Writes the raw body as text and overwrites sFile. On a non-OK status the file is
            ' left untouched and False is returned.
            File.WriteAllText(sFile, response.Content)
            Return True
        End If
        Return False
    End Function

    Public Function Upload(sFile As String) As Boolean
        Dim request = New RestRequest("TRM", Method.POST)
        request.AddParameter("StackerID", _StackerID)
        request.AddParameter("Passwort", _Passwort)

        Return False
    End Function

    ''' <summary>
    ''' Sends TIN_OK for the given ID and reports whether the server answered with status OK.
    ''' </summary>
    Public Function Del(id As Integer)
        Dim request = New RestRequest("TIN_OK", Method.POST)

        request.AddParameter("StackerID", _StackerID)
        request.AddParameter("Passwort", _Passwort)
        request.AddParameter("ID", id)

        Dim client As New RestClient(_URL)
        ' execute the request
        Dim response As IRestResponse = client.Execute(request)
        If response.StatusCode = Net.HttpStatusCode.OK Then
            Return True
        End If
        Return False
    End Function

End Class
