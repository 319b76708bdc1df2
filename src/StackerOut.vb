' Represents an outgoing stacker report as a Container whose XML form is queued in the
' Uebertragungen table instead of being written as a row. The constructor stamps the stacker ID
' and certificate number from settings and the name of the logged-in user. The ShouldSerialize
' overrides hide the planning fields. Save serializes the object and inserts the XML under a
' generated file name.
Imports System.Xml.Serialization
Imports SQLite

Public Class StackerOut : Inherits Container : Implements IDisposable

#Region "Öffentliche Eigenschaften"
    Public Overrides Function ShouldSerializeReeder() As Boolean
        Return False
    End Function
    Public Overrides Function ShouldSerializePlatzVon() As Boolean
        Return False
    End Function
    Public Overrides Function ShouldSerializePlatzNach() As Boolean
        Return False
    End Function
    Public Overrides Function ShouldSerializeWiegen() As Boolean
        Return False
    End Function
    Public Overrides Function ShouldSerializeGewichtSoll() As Boolean
        Return False
    End Function
    Public Overrides Function ShouldSerializeMemo() As Boolean
        Return False
    End Function
    Public Overrides Function ShouldSerializeContainerTyp() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Manual weight and tara appear only when set: GewichtManuell only when it is True, and Tara
    ''' only when it is above zero, so a tara of 0.0 is left out.
    ''' </summary>
    Public Overrides Function ShouldSerializeGewichtManuell() As Boolean
        Return Me.GewichtManuell
    End Function
    Public Overrides Function ShouldSerializeTara() As Boolean
        Return Me.Tara > 0.0
    End Function
    Private _StackerID As String
    Public Property StackerID() As String
        Get
            Return _StackerID
        End Get
        Set(value As String)
            _StackerID = value
        End Set
    End Property
    Private _Mitarbeiter As String
    Public Property Mitarbeiter() As String
        Get
            Return _Mitarbeiter
        End Get
        Set(value As String)
            _Mitarbeiter = value
        End Set
    End Property
    Private _WiegeZertifikatNr As String
    Public Property WiegeZertifikatNr() As String
        Get
            Return _WiegeZertifikatNr
        End Get
        Set(value As String)
            _WiegeZertifikatNr = value
        End Set
    End Property

    Public Function SerializeXML() As String
        Dim serializer As XmlSerializer = New XmlSerializer(Me.GetType)
        ' Add an empty namespace and empty value
        Dim ns As XmlSerializerNamespaces = New XmlSerializerNamespaces
        ns.Add("", "")
        Using Str As Utf8StringWriter = New Utf8StringWriter
            serializer.Serialize(Str, Me, ns)
            Return Str.ToString
        End Using
    End Function

    Public Overrides Function Save(Optional bAktualisieren As Boolean = False) As Boolean
        Dim XMLInhalt As String = Me.SerializeXML

        ' An empty or whitespace-only serialization inserts nothing.
        If XMLInhalt.Trim.Length > 0 Then
            Using SQL As New SQLite.clsSqLite
                Dim myParam As New Dictionary(Of String, Object)
                ' ParentID links the queued file to this container's MyID.
                myParam.Add("@ParentID", Me.MyID)
                ' The name joins the stacker ID, "_TRM_" and a 15-digit timestamp running from a
                ' two-digit year down to milliseconds. For example, stacker "S1" gives S1_TRM_
                ' followed by those digits and .xml.
                myParam.Add("@Dateiname", My.Settings.StackerID & "_TRM_" & Format(clsHelpers.getDate, "yyMMddHHmmssfff") & ".xml")
                myParam.Add("@Dateiinhalt", XMLInhalt)
                Try
                    SQL.ExecuteInsertWithParameter("INSERT INTO Uebertragungen (ParentID, Dateiname, Dateiinhalt) VALUES (@ParentID, @Dateiname, @Dateiinhalt)", myParam)
                Catch
                    Return False
                End Try
            End Using
            Return True
        End If

    End Function

    ''' <summary>
    ''' The identity fields are fixed at construction, so changes to settings made after creation do
    ''' not reach an existing instance.
    ''' </summary>
    Public Sub New()
        Me.StackerID = My.Settings.StackerID
        Me.Mitarbeiter = clsHelpers.MyLogin.Name
        Me.WiegeZertifikatNr = My.Settings.WiegeZertifikatNr
    End Sub

#End Region

#Region "Memory Management"
    Private disposedValue As Boolean
    Protected Overridable Sub Dispose(disposing As Boolean)
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub
#End Region
End Class
