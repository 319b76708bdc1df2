''' <summary>
''' Holds one Stellplatz text value, with no logic beyond get and set.
''' </summary>
Public Class Stellplaetze
    Private _Stellplatz As String
    Public Property Stellplatz() As String
        Get
            Return _Stellplatz
        End Get
        Set(value As String)
            _Stellplatz = value
        End Set
    End Property
End Class
