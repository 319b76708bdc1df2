''' <summary>
''' Holds a process-wide string list and a timestamp starting one day before first access.
''' </summary>
Public Class clsContainerStackerAnzeigeCache
    Public Shared Property Zeitpunkt As Date = Now.AddDays(-1)
    Public Shared Property CacheListe As New List(Of String)
End Class
