' Holds one container's display record and loads it as JSON from a REST service whose base URL is
' set in My.Settings. LadeByContainerID builds a GET request from the configured stacker ID and
' the given container ID. Newtonsoft.Json then fills the properties by matching JSON names. Almost
' every field is a string, so values arrive as raw text, and only ID and Aktualisiert are typed.
' When a step fails, the method returns an empty instance instead of Nothing.
Imports RestSharp
Public Class clsContainerStackerAnzeige
    Public Property ID As Integer
    Public Property ContainerNR As String
    Public Property Typ As String
    Public Property Bauart As String
    Public Property Reeder As String
    Public Property CSC_ACEP As String
    Public Property CSC_Gueltig_Bis As String
    Public Property BuchungsNr As String
    Public Property Zustand As String
    Public Property Status As String
    Public Property Schiff As String
    Public Property ContainerTara As String
    Public Property GewichtAvisiert As String
    Public Property GewichtGewogen As String
    Public Property Loeschhafen As String
    Public Property Zollgut As String
    Public Property ThermoPlusMinus As String
    Public Property ThermoVon As String
    Public Property ThermoBis As String
    Public Property eThermoEinheit As String
    Public Property SiegelNr As String
    Public Property ChassisNr As String
    Public Property BemerkungBuchungsstelle As String
    Public Property Ueberhoehe As String
    Public Property Ueberbreite_Links As String
    Public Property Ueberbreite_Rechts As String
    Public Property Ueberlaenge_Vorne As String
    Public Property Ueberlaenge_Hinten As String
    Public Property Gefahrenklasse As String
    Public Property UN_Nummer As String
    Public Property InnencheckErgebnis As String
    Public Property ISO_Code As String
    Public Property Stellplatz As String
    Public Property Freigestellt As String
    Public Property Freigestellt_Fuer As String
    Public Property Freigestellt_BuchungsNr As String
    Public Property Muss_Verwogen_Werden As String
    Public Property VerkehrstraegerEingang As String
    Public Property VorgangsNrEingang As String
    Public Property DatumEingang As String
    Public Property KennzeichenEingang As String
    Public Property TruckerEingang As String
    Public Property VerkehrstraegerAusgang As String
    Public Property Umfuhrliste As String
    Public Property UmfuhrArt As String
    Public Property UmfuhrlisteDatum As String
    Public Property VorgangsNrAusgang As String
    Public Property DatumAusgang As String
    Public Property KennzeichenAusgang As String
    Public Property TruckerAusgang As String
    Public Property ContainerPro_Sachbearbeiter As String
    Public Property LQ As String
    Public Property MP As String
    ''' <summary>
    ''' When the JSON has no value for this property, it keeps the Date default of 1 January 0001.
    ''' </summary>
    Public Property Aktualisiert As Date
    ''' <summary>
    ''' The result is never Nothing, because ret starts as a new instance and replaces the
    ''' deserialized value when that is Nothing. Callers can skip a null check but must treat ID 0
    ''' as meaning no data came back.
    ''' </summary>
    Public Shared Function LadeByContainerID(sContainerID As String) As clsContainerStackerAnzeige
        Dim ret As New clsContainerStackerAnzeige
        ' If the URL setting is empty or only whitespace, no request is sent and the default
        ' record is returned.
        If My.Settings.AbgleichRestUrl.Trim.Length > 0 Then
            Dim client As New RestClient(My.Settings.AbgleichRestUrl)
            ' AddUrlSegment fills each braced placeholder, so stacker "S1" and container "C42"
            ' give GetContainerData/S1/C42 on the base URL.
            Dim request As New RestRequest("GetContainerData/{Stacker}/{ContainerID}", Method.GET)
            request.AddUrlSegment("Stacker", My.Settings.StackerID)
            request.AddUrlSegment("ContainerID", sContainerID)
            Dim response As IRestResponse = client.Execute(request)
            ' Only a 200 response is parsed. Any other status, including 404 or 0 for a transport
            ' failure, leaves the defaults.
            If response.StatusCode = Net.HttpStatusCode.OK Then
                Try
                    ' An invalid body throws here and is swallowed, and an empty or null body gives
                    ' Nothing, so ret keeps its defaults (ID 0, strings Nothing).
                    ret = If(Newtonsoft.Json.JsonConvert.DeserializeObject(Of clsContainerStackerAnzeige)(response.Content), ret)
                Catch
                End Try
            End If
        End If
        Return ret
    End Function
End Class
