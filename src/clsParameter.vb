''' <summary>
''' Holds switches for FTP, sFTP and Samba plus an expiry date. Each getter yields a fixed demo
''' value while Demo is true and the stored value otherwise.
''' </summary>
Public Class clsParameter
    Private _FTP As Boolean = False
    Public Property FTP() As Boolean
        Get
            ' Setters still store values in demo mode, and those values take effect once Demo
            ' turns false.
            If Demo Then Return True
            Return _FTP
        End Get
        Set(ByVal value As Boolean)
            _FTP = value
        End Set
    End Property
    Private _sFTP As Boolean = False
    Public Property sFTP() As Boolean
        Get
            If Demo Then Return True
            Return _sFTP
        End Get
        Set(ByVal value As Boolean)
            _sFTP = value
        End Set
    End Property
    Private _Samba As Boolean = False
    Public Property Samba() As Boolean
        Get
            If Demo Then Return True
            Return _Samba
        End Get
        Set(ByVal value As Boolean)
            _Samba = value
        End Set
    End Property
    ''' <summary>
    ''' The far-future default is converted from text to a Date when an instance is created.
    ''' </summary>
    Private _ExpireDate As Date = "31.12.3000 23:59:59"
    Public Property ExpireDate() As Date
        Get
            If Demo Then Return "31.12.2020 00:00:00"
            Return _ExpireDate
        End Get
        Set(ByVal value As Date)
            _ExpireDate = value
        End Set
    End Property
End Class
