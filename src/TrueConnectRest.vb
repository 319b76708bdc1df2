''' <summary>
''' Holds one weighing reading as plain properties with no logic of their own: a GPS position, a
''' timestamp, a total weight, a truck serial number and a weighing method.
''' </summary>
Public Class TrueConnectRest
    ''' <summary>
    ''' Latitude and longitude both start at 0, so an unfilled reading cannot be told apart from a
    ''' real position at 0,0 by these values alone.
    ''' </summary>
    Private _gps_latitude As Double = 0

    Public Property gps_latitude() As Double
        Get
            Return _gps_latitude
        End Get
        Set(ByVal value As Double)
            _gps_latitude = value
        End Set
    End Property

    Private _gps_longitude As Double = 0

    Public Property gps_longitude() As Double
        Get
            Return _gps_longitude
        End Get
        Set(ByVal value As Double)
            _gps_longitude = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a Long with no conversion or unit in this class; how it is read is left to the
    ''' callers.
    ''' </summary>
    Private _timestamp As Long = 0

    Public Property timestamp() As Long
        Get
            Return _timestamp
        End Get
        Set(ByVal value As Long)
            _timestamp = value
        End Set
    End Property

    Private _total_weight As Double = 0

    Public Property total_weight() As Double
        Get
            Return _total_weight
        End Get
        Set(ByVal value As Double)
            _total_weight = value
        End Set
    End Property

    ''' <summary>
    ''' Strings start as "" so a fresh instance returns no Nothing, though the setters still accept
    ''' Nothing.
    ''' </summary>
    Private _truck_serial_number As String = ""

    Public Property truck_serial_number() As String
        Get
            Return _truck_serial_number
        End Get
        Set(ByVal value As String)
            _truck_serial_number = value
        End Set
    End Property

    Private _weighing_method As String = ""

    Public Property weighing_method() As String
        Get
            Return _weighing_method
        End Get
        Set(ByVal value As String)
            _weighing_method = value
        End Set
    End Property
End Class
