Namespace My

    ''' <summary>
    ''' The program's settings, user scope, kept by ApplicationSettingsBase in user.config.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono's settings provider writes a value that still is the default as empty; every value
        ''' is assigned before the save, so the defaults are written as they are.
        ''' </summary>
        Public Overrides Sub Save()
            For Each Eigenschaft As Global.System.Configuration.SettingsProperty In Properties
                Me(Eigenschaft.Name) = Me(Eigenschaft.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property StackerID() As String
            Get
                Return CType(Me("StackerID"), String)
            End Get
            Set(value As String)
                Me("StackerID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SettingsVersion() As String
            Get
                Return CType(Me("SettingsVersion"), String)
            End Get
            Set(value As String)
                Me("SettingsVersion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property WiegeZertifikatNr() As String
            Get
                Return CType(Me("WiegeZertifikatNr"), String)
            End Get
            Set(value As String)
                Me("WiegeZertifikatNr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Transferweg() As String
            Get
                Return CType(Me("Transferweg"), String)
            End Get
            Set(value As String)
                Me("Transferweg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Seriell")> _
        Public Property WaagenSchnittstelle() As String
            Get
                Return CType(Me("WaagenSchnittstelle"), String)
            End Get
            Set(value As String)
                Me("WaagenSchnittstelle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("DESC")> _
        Public Property Sortierung() As String
            Get
                Return CType(Me("Sortierung"), String)
            End Get
            Set(value As String)
                Me("Sortierung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SpaltenDaten() As String
            Get
                Return CType(Me("SpaltenDaten"), String)
            End Get
            Set(value As String)
                Me("SpaltenDaten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TabletMode() As Boolean
            Get
                Return CType(Me("TabletMode"), Boolean)
            End Get
            Set(value As Boolean)
                Me("TabletMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property GueltigerLagerplatzNoetig() As Boolean
            Get
                Return CType(Me("GueltigerLagerplatzNoetig"), Boolean)
            End Get
            Set(value As Boolean)
                Me("GueltigerLagerplatzNoetig") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property NichtHeuteAngeliefert() As Boolean
            Get
                Return CType(Me("NichtHeuteAngeliefert"), Boolean)
            End Get
            Set(value As Boolean)
                Me("NichtHeuteAngeliefert") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SendDisplay() As Boolean
            Get
                Return CType(Me("SendDisplay"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SendDisplay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property GefahrgutSpalteAnzeigen() As Boolean
            Get
                Return CType(Me("GefahrgutSpalteAnzeigen"), Boolean)
            End Get
            Set(value As Boolean)
                Me("GefahrgutSpalteAnzeigen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("30")> _
        Public Property ErledigtBisMinuten() As Integer
            Get
                Return CType(Me("ErledigtBisMinuten"), Integer)
            End Get
            Set(value As Integer)
                Me("ErledigtBisMinuten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1000")> _
        Public Property MinWeight() As Integer
            Get
                Return CType(Me("MinWeight"), Integer)
            End Get
            Set(value As Integer)
                Me("MinWeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("45000")> _
        Public Property MaxWeight() As Integer
            Get
                Return CType(Me("MaxWeight"), Integer)
            End Get
            Set(value As Integer)
                Me("MaxWeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("COM1")> _
        Public Property SerialPort() As String
            Get
                Return CType(Me("SerialPort"), String)
            End Get
            Set(value As String)
                Me("SerialPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("9600")> _
        Public Property BaudRate() As Integer
            Get
                Return CType(Me("BaudRate"), Integer)
            End Get
            Set(value As Integer)
                Me("BaudRate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("None")> _
        Public Property Parity() As String
            Get
                Return CType(Me("Parity"), String)
            End Get
            Set(value As String)
                Me("Parity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("One")> _
        Public Property StopBits() As String
            Get
                Return CType(Me("StopBits"), String)
            End Get
            Set(value As String)
                Me("StopBits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("8")> _
        Public Property DataBits() As Integer
            Get
                Return CType(Me("DataBits"), Integer)
            End Get
            Set(value As Integer)
                Me("DataBits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Text")> _
        Public Property CurrentTransmissionType() As String
            Get
                Return CType(Me("CurrentTransmissionType"), String)
            End Get
            Set(value As String)
                Me("CurrentTransmissionType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property REST_URL() As String
            Get
                Return CType(Me("REST_URL"), String)
            End Get
            Set(value As String)
                Me("REST_URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property REST_Username() As String
            Get
                Return CType(Me("REST_Username"), String)
            End Get
            Set(value As String)
                Me("REST_Username") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property REST_PASSWORD() As String
            Get
                Return CType(Me("REST_PASSWORD"), String)
            End Get
            Set(value As String)
                Me("REST_PASSWORD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTPServer() As String
            Get
                Return CType(Me("FTPServer"), String)
            End Get
            Set(value As String)
                Me("FTPServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTPUser() As String
            Get
                Return CType(Me("FTPUser"), String)
            End Get
            Set(value As String)
                Me("FTPUser") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTPPass() As String
            Get
                Return CType(Me("FTPPass"), String)
            End Get
            Set(value As String)
                Me("FTPPass") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTPVerzIn() As String
            Get
                Return CType(Me("FTPVerzIn"), String)
            End Get
            Set(value As String)
                Me("FTPVerzIn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTPVerzOut() As String
            Get
                Return CType(Me("FTPVerzOut"), String)
            End Get
            Set(value As String)
                Me("FTPVerzOut") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property FTPIntervall() As Integer
            Get
                Return CType(Me("FTPIntervall"), Integer)
            End Get
            Set(value As Integer)
                Me("FTPIntervall") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sFTPServer() As String
            Get
                Return CType(Me("sFTPServer"), String)
            End Get
            Set(value As String)
                Me("sFTPServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sFTPUser() As String
            Get
                Return CType(Me("sFTPUser"), String)
            End Get
            Set(value As String)
                Me("sFTPUser") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sFTPPass() As String
            Get
                Return CType(Me("sFTPPass"), String)
            End Get
            Set(value As String)
                Me("sFTPPass") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sFTPHostKeyFingerprint() As String
            Get
                Return CType(Me("sFTPHostKeyFingerprint"), String)
            End Get
            Set(value As String)
                Me("sFTPHostKeyFingerprint") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sFTPVerzIn() As String
            Get
                Return CType(Me("sFTPVerzIn"), String)
            End Get
            Set(value As String)
                Me("sFTPVerzIn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sFTPVerzOut() As String
            Get
                Return CType(Me("sFTPVerzOut"), String)
            End Get
            Set(value As String)
                Me("sFTPVerzOut") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property sFTPIntervall() As String
            Get
                Return CType(Me("sFTPIntervall"), String)
            End Get
            Set(value As String)
                Me("sFTPIntervall") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("22")> _
        Public Property sFTPPort() As Integer
            Get
                Return CType(Me("sFTPPort"), Integer)
            End Get
            Set(value As Integer)
                Me("sFTPPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SambaVerzIn() As String
            Get
                Return CType(Me("SambaVerzIn"), String)
            End Get
            Set(value As String)
                Me("SambaVerzIn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SambaVerzOut() As String
            Get
                Return CType(Me("SambaVerzOut"), String)
            End Get
            Set(value As String)
                Me("SambaVerzOut") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property SambaIntervall() As String
            Get
                Return CType(Me("SambaIntervall"), String)
            End Get
            Set(value As String)
                Me("SambaIntervall") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property AbgleichRestUrl() As String
            Get
                Return CType(Me("AbgleichRestUrl"), String)
            End Get
            Set(value As String)
                Me("AbgleichRestUrl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property AbgleichRestIntervall() As String
            Get
                Return CType(Me("AbgleichRestIntervall"), String)
            End Get
            Set(value As String)
                Me("AbgleichRestIntervall") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("pool.ntp.org")> _
        Public Property NTPServer() As String
            Get
                Return CType(Me("NTPServer"), String)
            End Get
            Set(value As String)
                Me("NTPServer") = value
            End Set
        End Property
    End Class
End Namespace
