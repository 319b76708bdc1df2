' Collects three facts about one container: an inner-check result and a remark, both fetched from
' the REST service at the configured comparison URL under this stacker's ID, and whether a local
' SQLite table shows an assignment in the last ten minutes. The constructor runs the three loaders
' in turn, and each fills one property. The class also serves as the JSON shape that both service
' responses are deserialized into.
Imports RestSharp
Imports Newtonsoft.Json

Public Class clsContainerInnencheckergebnis
    Implements System.IDisposable

    Private disposedValue As Boolean
    ' IDisposable


    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released here; the method only sets the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode in der Methode "Dispose(disposing As Boolean)" ein.
        Dispose(True)
    End Sub
    Public Sub New(ByVal sContainerID As String)
        ' A Nothing ID skips every lookup, so all three properties keep their defaults.
        If Not IsNothing(sContainerID) Then
            GetInnencheckergebnis(sContainerID)
            GetBemerkung(sContainerID)
            GetContainer_kuerzlich_Zugewiesen(sContainerID)
        End If
    End Sub

    Public Property Bemerkung As String = ""
    Public Property InnencheckErgebnis As String = ""
    Public Property Container_kuerzlich_Zugewiesen As Boolean = False


    Public Sub GetInnencheckergebnis(ByVal sContainerID As String)
        If My.Settings.AbgleichRestUrl.Trim.Length > 0 Then
            Dim client = New RestClient(My.Settings.AbgleichRestUrl)
            Dim request = New RestRequest("GetContainerZustand/{Stacker}/{ContainerID}", Method.GET)
            request.AddUrlSegment("Stacker", My.Settings.StackerID)
            request.AddUrlSegment("ContainerID", sContainerID)
            Dim response = client.Execute(request)
            ' A non-OK status leaves the previous value in place.
            If response.StatusCode = Net.HttpStatusCode.OK Then
                Try
                    ' Json.NET has to build this type through its one-argument constructor. It
                    ' passes Nothing unless the JSON holds a matching field, so no nested lookups
                    ' run. A malformed body is swallowed and the property stays unchanged.
                    Dim x As clsContainerInnencheckergebnis = JsonConvert.DeserializeObject(Of clsContainerInnencheckergebnis)(response.Content)
                    InnencheckErgebnis = x.InnencheckErgebnis
                Catch
                End Try
            End If
        Else
            InnencheckErgebnis = ""
        End If
    End Sub
    Public Sub GetContainer_kuerzlich_Zugewiesen(ByVal sContainerID As String)
        ' The flag is reset first so that finding no row yields False.
        Me.Container_kuerzlich_Zugewiesen = False
        ' The cutoff is ten minutes before now: at 14:30, only rows dated 14:20 or later match.
        ' The date goes into the SQL as text formatted by SqlDatum, while the ID is a parameter.
        Dim sSQL As String = "select ID from CONTAINER_Zugewiesen WHERE ContainerID = @ContainerID AND Datum >= '" & SQLite.clsSqLite.SqlDatum(Now.AddMinutes(-10)) & "'"
        Dim parameters As New Dictionary(Of String, Object)
        parameters.Add("@ContainerID", sContainerID)
        Using db As New SQLite.clsSqLite
            db.ExecuteWithParametersAsDatareader(sSQL, parameters)
            ' A single matching row is enough.
            If db.DataReader.Read Then
                Me.Container_kuerzlich_Zugewiesen = True
            End If
        End Using
    End Sub

    Public Sub GetBemerkung(ByVal sContainerID As String)
        If My.Settings.AbgleichRestUrl.Trim.Length > 0 Then
            Dim client = New RestClient(My.Settings.AbgleichRestUrl)
            Dim request = New RestRequest("GetContainerBemerkung/{Stacker}/{ContainerID}", Method.GET)
            request.AddUrlSegment("Stacker", My.Settings.StackerID)
            request.AddUrlSegment("ContainerID", sContainerID)
            Dim response = client.Execute(request)
            If response.StatusCode = Net.HttpStatusCode.OK Then
                Try
                    Dim x As clsContainerInnencheckergebnis = JsonConvert.DeserializeObject(Of clsContainerInnencheckergebnis)(response.Content)
                    Me.Bemerkung = x.Bemerkung
                Catch
                End Try
            End If
        Else
            Bemerkung = ""
        End If
    End Sub
End Class
