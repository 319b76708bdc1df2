' Builds a snapshot of every Container row with Erledigt = 'False', newest ID first, serializes it
' to XML and queues it in the Uebertragungen table. Control runs save → SerializeXML →
' Fuelle_Daten → XmlSerializer → INSERT. The Data list is the shared state: Fuelle_Daten clears
' and refills it before each serialization. Struktur is filled from settings but never reaches the
' XML. Before the new entry is inserted, DISP entries that are still untransferred are deleted, so
' at most one pending snapshot from this code remains.
Imports System.Xml
Imports System.Xml.Serialization

Public Class clsDisplay

    Dim _Struktur As String

    ''' <summary>
    ''' XmlSerializer looks for a ShouldSerialize method named after each property. Returning False
    ''' here keeps Struktur out of the XML, even though Fuelle_Daten always sets it.
    ''' </summary>
    Public Function ShouldSerializeStruktur() As Boolean
        Return False
    End Function

    Property Struktur() As String
        Get
            Return _Struktur
        End Get
        Set(ByVal value As String)
            _Struktur = value
        End Set
    End Property

    ''' <summary>
    ''' Creating the list here means Data.Clear and Data.Add in Fuelle_Daten never meet Nothing.
    ''' XmlSerializer also needs this parameterless constructor.
    ''' </summary>
    Public Sub New()
        Data = New List(Of clsDisplayData)
    End Sub

    Dim _Data As List(Of clsDisplayData)
    ''' <summary>
    ''' Serialized as the list of clsDisplayData elements. Its content is whatever the last
    ''' Fuelle_Daten call loaded.
    ''' </summary>
    Public Property Data() As List(Of clsDisplayData)
        Get
            Return _Data
        End Get
        Set(ByVal value As List(Of clsDisplayData))
            _Data = value
        End Set
    End Property

    ''' <summary>
    ''' Holds one row of the Container query as strings. A column that is NULL leaves its property
    ''' Nothing, and XmlSerializer then leaves that element out.
    ''' </summary>
    Public Class clsDisplayData

        Dim _ID As String
        Property ID() As String
            Get
                Return _ID
            End Get
            Set(ByVal value As String)
                _ID = value
            End Set
        End Property

        Dim _FremdID As String
        Property FremdID() As String
            Get
                Return _FremdID
            End Get
            Set(ByVal value As String)
                _FremdID = value
            End Set
        End Property

        Dim _Referenz As String
        Property Referenz() As String
            Get
                Return _Referenz
            End Get
            Set(ByVal value As String)
                _Referenz = value
            End Set
        End Property

        Dim _Reeder As String
        Property Reeder() As String
            Get
                Return _Reeder
            End Get
            Set(ByVal value As String)
                _Reeder = value
            End Set
        End Property

        Dim _ContainerID As String
        Property ContainerID() As String
            Get
                Return _ContainerID
            End Get
            Set(ByVal value As String)
                _ContainerID = value
            End Set
        End Property

        Dim _ContainerTyp As String
        Property ContainerTyp() As String
            Get
                Return _ContainerTyp
            End Get
            Set(ByVal value As String)
                _ContainerTyp = value
            End Set
        End Property

        Dim _PlatzVon As String
        Property PlatzVon() As String
            Get
                Return _PlatzVon
            End Get
            Set(ByVal value As String)
                _PlatzVon = value
            End Set
        End Property

        Dim _PlatzNach As String
        Property PlatzNach() As String
            Get
                Return _PlatzNach
            End Get
            Set(ByVal value As String)
                _PlatzNach = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the text 'JA' or 'Nein' produced by the query's CASE, not the stored value. A
        ''' stored NULL or anything other than 'True' becomes 'Nein'.
        ''' </summary>
        Dim _Wiegen As String
        Property Wiegen() As String
            Get
                Return _Wiegen
            End Get
            Set(ByVal value As String)
                _Wiegen = value
            End Set
        End Property

        Dim _GewichtSoll As String
        Property GewichtSoll() As String
            Get
                Return _GewichtSoll
            End Get
            Set(ByVal value As String)
                _GewichtSoll = value
            End Set
        End Property

        Dim _Kennzeichen As String
        Property Kennzeichen() As String
            Get
                Return _Kennzeichen
            End Get
            Set(ByVal value As String)
                _Kennzeichen = value
            End Set
        End Property

        Dim _Kunde As String
        Property Kunde() As String
            Get
                Return _Kunde
            End Get
            Set(ByVal value As String)
                _Kunde = value
            End Set
        End Property

        Dim _Gefahrgut As String
        Property Gefahrgut() As String
            Get
                Return _Gefahrgut
            End Get
            Set(ByVal value As String)
                _Gefahrgut = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reloads Data from SQLite and copies the column layout setting into Struktur.
    ''' </summary>
    Private Sub Fuelle_Daten()

        Struktur = My.Settings.SpaltenDaten

        ' Clearing first stops repeated saves from piling up rows from earlier calls.
        Data.Clear()
        Using sqlDB = New SQLite.clsSqLite
            ' No parameters are passed because the query has none. Erledigt and Wiegen are
            ' compared as text, so only the exact strings 'False' and 'True' match.
            sqlDB.ExecuteWithParametersAsDatareader(
                "select 
                                            ID, 
                                            FremdID, 
                                            Referenz, 
                                            Reeder, 
                                            Kunde,
                                            ContainerID, 
                                            ContainerTyp, 
                                            PlatzVon, 
                                            PlatzNach, 
                                            case when Wiegen = 'True' then 'JA' else 'Nein' end as Wiegen, 
                                            GewichtSoll,                                     
                                            Kennzeichen,
                                            Gefahrgut
                                        from 
                                            Container 
                                        WHERE 
                                            Erledigt = 'False' 
                                        ORDER BY 
                                            ID DESC", Nothing)
            Do While sqlDB.DataReader.Read
                Dim sDO = New clsDisplayData
                ' Each column is checked for DBNull before CStr, because CStr on a DBNull value
                ' throws.
                If Not IsDBNull(sqlDB.DataReader("ID")) Then sDO.ID = CStr(sqlDB.DataReader("ID"))
                If Not IsDBNull(sqlDB.DataReader("FremdID")) Then sDO.FremdID = CStr(sqlDB.DataReader("FremdID"))
                If Not IsDBNull(sqlDB.DataReader("Referenz")) Then sDO.Referenz = CStr(sqlDB.DataReader("Referenz"))
                If Not IsDBNull(sqlDB.DataReader("Reeder")) Then sDO.Reeder = CStr(sqlDB.DataReader("Reeder"))
                If Not IsDBNull(sqlDB.DataReader("ContainerID")) Then sDO.ContainerID = CStr(sqlDB.DataReader("ContainerID"))
                If Not IsDBNull(sqlDB.DataReader("ContainerTyp")) Then sDO.ContainerTyp = CStr(sqlDB.DataReader("ContainerTyp"))
                If Not IsDBNull(sqlDB.DataReader("PlatzVon")) Then sDO.PlatzVon = CStr(sqlDB.DataReader("PlatzVon"))
                If Not IsDBNull(sqlDB.DataReader("PlatzNach")) Then sDO.PlatzNach = CStr(sqlDB.DataReader("PlatzNach"))
                If Not IsDBNull(sqlDB.DataReader("Wiegen")) Then sDO.Wiegen = CStr(sqlDB.DataReader("Wiegen"))
                If Not IsDBNull(sqlDB.DataReader("GewichtSoll")) Then sDO.GewichtSoll = CStr(sqlDB.DataReader("GewichtSoll"))
                If Not IsDBNull(sqlDB.DataReader("Kennzeichen")) Then sDO.Kennzeichen = CStr(sqlDB.DataReader("Kennzeichen"))
                If Not IsDBNull(sqlDB.DataReader("Kunde")) Then sDO.Kunde = CStr(sqlDB.DataReader("Kunde"))
                If Not IsDBNull(sqlDB.DataReader("Gefahrgut")) Then sDO.Gefahrgut = CStr(sqlDB.DataReader("Gefahrgut"))
                ' Rows are added in reader order, so Data keeps the query's descending ID order.
                Data.Add(sDO)
            Loop
        End Using
    End Sub

    ''' <summary>
    ''' Always reloads the data before serializing, so the XML reflects the database at call time.
    ''' Me.GetType serializes the object as its runtime type.
    ''' </summary>
    Private Function SerializeXML() As String
        Fuelle_Daten()

        Dim xmlSerializer As XmlSerializer = New XmlSerializer(Me.GetType)
        Dim xns As XmlSerializerNamespaces = New XmlSerializerNamespaces
        ' Mapping the empty prefix to the empty namespace stops the serializer from adding its
        ' default xsi and xsd declarations to the root element.
        xns.Add("", "")
        Using sww As Utf8StringWriter = New Utf8StringWriter
            xmlSerializer.Serialize(sww, Me, xns)
            Return sww.ToString
        End Using
    End Function

    Public Sub save()

        Dim XML As String = SerializeXML()

        ' Nothing is written to the database when serialization produced only whitespace.
        If XML.Trim.Length > 0 Then
            Using mySQL = New SQLite.clsSqLite
                Dim dParam = New Dictionary(Of String, Object)
                ' In LIKE each underscore matches any single character, so this matches any name
                ' with DISP and at least one character on each side. Rows already marked
                ' Uebertragen = 'True' are kept.
                mySQL.ExecuteWithParametersWithoutDatareader("DELETE FROM Uebertragungen WHERE Dateiname like '%_DISP_%' AND Uebertragen = 'False'", dParam)
                dParam.Add("@ParentID", -1)
                ' The yyMMddHHmmssfff timestamp has 15 digits down to the millisecond, so saves in
                ' different milliseconds get different file names.
                dParam.Add("@Dateiname", My.Settings.StackerID & "_DISP_" & Format(getDate, "yyMMddHHmmssfff") & ".xml")
                dParam.Add("@Dateiinhalt", XML)
                mySQL.ExecuteInsertWithParameter("INSERT INTO Uebertragungen (ParentID, Dateiname, Dateiinhalt) VALUES (@ParentID, @Dateiname, @Dateiinhalt)", dParam)
            End Using
        End If

    End Sub

End Class
