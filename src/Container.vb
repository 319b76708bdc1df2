' Holds one container job row from the SQLite Container table and controls which of its properties
' an XmlSerializer writes. Load fills the backing fields from the row with the given ID, the
' property setters change them in memory, and Save writes back only a chosen subset of columns in
' a single transaction. Load writes fields directly while the ContainerID setter records a change,
' so a new ContainerID only reaches the database after it is set through the property. XML output
' is shaped by the ShouldSerialize methods, the XmlElement name on FremdID and the XmlIgnore on
' the two done-state properties.
Imports System.Xml.Serialization

Public Class Container

    ''' <summary>
    ''' XmlSerializer calls a public Boolean ShouldSerialize method named after a property to decide
    ''' whether to write that property; False here keeps the database row ID out of the XML, and
    ''' because these methods are Overridable a subclass can reverse any of these choices.
    ''' </summary>
    Public Overridable Function ShouldSerializeMyID() As Boolean
        Return False
    End Function

    Public Overridable Function ShouldSerializeReeder() As Boolean
        Return True
    End Function

    Public Overridable Function ShouldSerializePlatzVon() As Boolean
        Return True
    End Function

    Public Overridable Function ShouldSerializePlatzNach() As Boolean
        Return True
    End Function

    Public Overridable Function ShouldSerializeWiegen() As Boolean
        Return True
    End Function

    Public Overridable Function ShouldSerializeGewichtSoll() As Boolean
        Return True
    End Function

    Public Overridable Function ShouldSerializeGewichtIst() As Boolean
        Return True
    End Function

    Public Overridable Function ShouldSerializeMemo() As Boolean
        Return True
    End Function

    Public Overridable Function ShouldSerializePlatzIst() As Boolean
        Return True
    End Function

    Public Overridable Function ShouldSerializeDatumErledigt() As Boolean
        Return True
    End Function
    Public Overridable Function ShouldSerializeContainerTyp() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' From here on the properties are left out of the XML unless a subclass overrides the method;
    ''' properties without such a method, like Referenz, Kennzeichen, Kunde and Gefahrgut, have no
    ''' switch of this kind.
    ''' </summary>
    Public Overridable Function ShouldSerializeLoeschen() As Boolean
        Return False
    End Function

    Public Overridable Function ShouldSerializeGewichtManuell() As Boolean
        Return False
    End Function

    Public Overridable Function ShouldSerializeTara() As Boolean
        Return False
    End Function

    Public Overridable Function ShouldSerializeCheckergebnis() As Boolean
        Return False
    End Function

    Public Overridable Function ShouldSerializeISO_Code() As Boolean
        Return False
    End Function

    Public Overridable Function ShouldSerializeAnAusliefeurng() As Boolean
        Return False
    End Function

    Private _containerId As String
    ''' <summary>
    ''' Only the ContainerID setter sets this flag; Save reads it to decide whether to write the
    ''' ContainerID column, and nothing here clears it after a save.
    ''' </summary>
    Private _ContainerChanged As Boolean = False
    ''' <summary>
    ''' Load fills this from the table's ID column, and Save uses it as the key in both WHERE
    ''' clauses.
    ''' </summary>
    Private _MyID As Integer
    ''' <summary>
    ''' ID des Containers aus der Importdatenbank
    ''' </summary>
    Public Property MyID As Integer
        Get
            Return _MyID
        End Get
        Set(ByVal value As Integer)
            _MyID = value
        End Set
    End Property
    Private _FremdID As Integer
    ''' <summary>
    ''' In XML the element named ID carries FremdID, not MyID, which ShouldSerializeMyID suppresses;
    ''' Load fills it from the FremdID column.
    ''' </summary>
    <XmlElement("ID")>
    Public Property FremdID As Integer
        Get
            Return _FremdID
        End Get
        Set(ByVal value As Integer)
            _FremdID = value
        End Set
    End Property


    Private _Referenz As String
    Public Property Referenz As String
        Get
            Return _Referenz
        End Get
        Set(value As String)
            _Referenz = value
        End Set
    End Property

    Private _Reeder As String
    Public Property Reeder As String
        Get
            Return _Reeder
        End Get
        Set(value As String)
            _Reeder = value
        End Set
    End Property


    Public Property ContainerID As String
        Get
            Return _containerId
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing like an empty string, so assigning "" to an
            ' unset ID does not count as a change, and neither does assigning the current value
            ' again.
            If _containerId <> value Then
                _ContainerChanged = True
            End If

            _containerId = value
        End Set
    End Property

    ''' <summary>
    ''' Strings with an empty default start as "" rather than Nothing; Load may overwrite them from
    ''' the row.
    ''' </summary>
    Private _ContainerTyp As String = ""
    Public Property ContainerTyp As String
        Get
            Return _ContainerTyp
        End Get
        Set(value As String)
            _ContainerTyp = value
        End Set
    End Property

    Private _PlatzVon As String = ""
    Public Property PlatzVon As String
        Get
            Return _PlatzVon
        End Get
        Set(value As String)
            _PlatzVon = value
        End Set
    End Property


    Private _PlatzNach As String = ""
    Public Property PlatzNach As String
        Get
            Return _PlatzNach
        End Get
        Set(value As String)
            _PlatzNach = value
        End Set
    End Property

    Private _Wiegen As Boolean
    Public Property Wiegen As Boolean
        Get
            Return _Wiegen
        End Get
        Set(value As Boolean)
            _Wiegen = value
        End Set
    End Property

    Private _GewichtSoll As Double
    Public Property GewichtSoll As Double
        Get
            Return _GewichtSoll
        End Get
        Set(value As Double)
            _GewichtSoll = value
        End Set
    End Property

    Private _GewichtIst As Double
    Public Property GewichtIst As Double
        Get
            Return _GewichtIst
        End Get
        Set(value As Double)
            _GewichtIst = value
        End Set
    End Property

    Private _Memo As String = ""
    Public Property Memo As String
        Get
            Return _Memo
        End Get
        Set(value As String)
            _Memo = value
        End Set
    End Property


    Private _Kennzeichen As String = ""
    Public Property Kennzeichen As String
        Get
            Return _Kennzeichen
        End Get
        Set(value As String)
            _Kennzeichen = value
        End Set
    End Property

    Private _Loeschen As Boolean
    Public Property Loeschen As Boolean
        Get
            Return _Loeschen
        End Get
        Set(value As Boolean)
            _Loeschen = value
        End Set
    End Property

    Private _Erledigt As Boolean
    ''' <summary>
    ''' Erledigt is never written to XML but still goes to the database through Save.
    ''' </summary>
    <XmlIgnore>
    Public Property Erledigt As Boolean
        Get
            Return _Erledigt
        End Get
        Set(value As Boolean)
            _Erledigt = value
        End Set
    End Property

    Private _ErledigtBis As Date?
    ''' <summary>
    ''' Only Load sets this, from the ErledigtBis column; Save does not write it back and it is not
    ''' serialized.
    ''' </summary>
    <XmlIgnore>
    Public Property ErledigtBis As Date?
        Get
            Return _ErledigtBis
        End Get
        Set(value As Date?)
            _ErledigtBis = value
        End Set
    End Property

    ''' <summary>
    ''' Has no field of its own: reading or writing PlatzIst goes to PlatzNach, so with both
    ''' ShouldSerialize methods returning True the same value appears twice in the XML.
    ''' </summary>
    Public Property PlatzIst As String
        Get
            Return (PlatzNach)
        End Get
        Set(value As String)
            Me.PlatzNach = value
        End Set
    End Property


    ''' <summary>
    ''' An unset value is DateTime.MinValue, which Save's comparison with Nothing treats as having
    ''' no completion date yet.
    ''' </summary>
    Private _DatumErledigt As DateTime
    Public Property DatumErledigt As DateTime
        Get
            Return _DatumErledigt
        End Get
        Set(value As DateTime)
            _DatumErledigt = value
        End Set
    End Property

    Private _GewichtManuell As Boolean
    Public Property GewichtManuell As Boolean
        Get
            Return _GewichtManuell
        End Get
        Set(value As Boolean)
            _GewichtManuell = value
        End Set
    End Property

    Private _Tara As Double
    Public Property Tara As Double
        Get
            Return _Tara
        End Get
        Set(value As Double)
            _Tara = value
        End Set
    End Property

    Private _Checkergebnis As String
    Public Property Checkergebnis As String
        Get
            Return _Checkergebnis
        End Get
        Set(value As String)
            _Checkergebnis = value
        End Set
    End Property

    Private _ISO_Code As String
    Public Property ISO_Code As String
        Get
            Return _ISO_Code
        End Get
        Set(value As String)
            _ISO_Code = value
        End Set
    End Property

    Private _Kunde As String
    Public Property Kunde As String
        Get
            Return _Kunde
        End Get
        Set(value As String)
            _Kunde = value
        End Set
    End Property

    Private _AnAusliefeurng As String
    Public Property AnAusliefeurng As String
        Get
            Return _AnAusliefeurng
        End Get
        Set(value As String)
            _AnAusliefeurng = value
        End Set
    End Property

    Private _Gefahrgut As Boolean = False
    Public Property Gefahrgut As Boolean
        Get
            Return _Gefahrgut
        End Get
        Set(value As Boolean)
            _Gefahrgut = value
        End Set
    End Property

    ''' <summary>
    ''' If no row has the given ID, every field keeps its current value. The reader is closed before
    ''' the database object is disposed.
    ''' </summary>
    Public Overridable Sub Load(ByVal ID As Integer)
        Dim CMDValues As New Dictionary(Of String, Object)
        CMDValues.Add("@ID", ID)

        Using Datenbank As New SQLite.clsSqLite
            Datenbank.ExecuteWithParametersAsDatareader("SELECT * FROM Container WHERE ID = @ID", CMDValues)

            If Datenbank.DataReader.Read Then

                ' Fields are assigned directly, bypassing the setters, so loading never marks
                ' ContainerID as changed.
                _MyID = CInt(Datenbank.DataReader("ID"))
                _FremdID = CInt(Datenbank.DataReader("FremdID"))

                ' Referenz and the other unchecked columns must not be NULL, since CStr, CInt,
                ' CBool and CDbl on DBNull throw and abort the load partway through.
                _Referenz = CStr(Datenbank.DataReader("Referenz"))

                ' For most nullable columns a NULL leaves the field as it was, such as the ""
                ' default of Memo or a value kept from an earlier Load on the same instance.
                If Not IsDBNull(Datenbank.DataReader("Reeder")) Then
                    _Reeder = CStr(Datenbank.DataReader("Reeder"))
                End If

                If Not IsDBNull(Datenbank.DataReader("ISO_Code")) Then
                    _ISO_Code = CStr(Datenbank.DataReader("ISO_Code"))
                End If

                _PlatzVon = CStr(Datenbank.DataReader("PlatzVon"))
                _containerId = CStr(Datenbank.DataReader("ContainerID"))
                _ContainerTyp = CStr(Datenbank.DataReader("ContainerTyp"))
                _PlatzNach = CStr(Datenbank.DataReader("PlatzNach"))
                _Wiegen = CBool(Datenbank.DataReader("Wiegen"))
                _GewichtSoll = CDbl(Datenbank.DataReader("GewichtSoll"))
                If Not IsDBNull(Datenbank.DataReader("Checkergebnis")) Then
                    _Checkergebnis = CStr(Datenbank.DataReader("Checkergebnis"))
                End If
                If Not IsDBNull(Datenbank.DataReader("GewichtIst")) Then
                    _GewichtIst = CDbl(Datenbank.DataReader("GewichtIst"))
                End If

                _Erledigt = CBool(Datenbank.DataReader("Erledigt"))


                ' Unlike most nullable columns, GewichtManuell, AnAusliefeurng and ErledigtBis are
                ' reset when NULL, to False, "" and Nothing respectively.
                If Not IsDBNull(Datenbank.DataReader("GewichtManuell")) Then
                    _GewichtManuell = CBool(Datenbank.DataReader("GewichtManuell"))
                Else
                    _GewichtManuell = False
                End If

                If Not IsDBNull(Datenbank.DataReader("DatumErledigt")) Then
                    _DatumErledigt = CDate(Datenbank.DataReader("DatumErledigt"))

                End If

                If Not IsDBNull(Datenbank.DataReader("Tara")) Then
                    _Tara = CDbl(Datenbank.DataReader("Tara"))
                End If

                If Not IsDBNull(Datenbank.DataReader("Kennzeichen")) Then
                    _Kennzeichen = CStr(Datenbank.DataReader("Kennzeichen"))
                End If

                If Not IsDBNull(Datenbank.DataReader("Memo")) Then
                    _Memo = CStr(Datenbank.DataReader("Memo"))
                End If

                If Not IsDBNull(Datenbank.DataReader("Kunde")) Then
                    _Kunde = CStr(Datenbank.DataReader("Kunde"))
                End If


                If Not IsDBNull(Datenbank.DataReader("AnAusliefeurng")) Then
                    _AnAusliefeurng = CStr(Datenbank.DataReader("AnAusliefeurng"))
                Else
                    _AnAusliefeurng = ""
                End If


                If Not IsDBNull(Datenbank.DataReader("ErledigtBis")) Then
                    _ErledigtBis = CDate(Datenbank.DataReader("ErledigtBis"))
                Else
                    _ErledigtBis = Nothing
                End If


                If Not IsDBNull(Datenbank.DataReader("Gefahrgut")) Then
                    _Gefahrgut = CBool(Datenbank.DataReader("Gefahrgut"))
                End If

            End If
            Datenbank.DataReader.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Returns False if the transaction calls throw and True otherwise; an exception while building
    ''' the command, before the Try, is not caught and reaches the caller.
    ''' </summary>
    Public Overridable Function Save(Optional bAktualisieren As Boolean = False) As Boolean
        '_containerId: Die Methode weiss nicht, welche Container oder was alles zu tun ist, wenn die Container zurück auf Platz muss -> siehe Methode Container_Fahren->Zurück zum Platz, Block DirectCast(sender,Control).Name = "btnZurueckPlatz"
        '  Nach meinem Dafürhalten ist nicht der Container, sondern eher der Arbeitslistenlysten-Eintrag für die Änderungen zuständig.



        Using Datenbank As New SQLite.clsSqLite
            ' Two UPDATE statements for the same row are joined into one command string and share
            ' one parameter dictionary, including @ID.
            Dim Änderung As String
            Dim CMDValues As New Dictionary(Of String, Object)

            Änderung = "UPDATE Container SET"
            Änderung = Änderung & " Erledigt = @Erledigt "


            ' Example: with ContainerID unchanged and Wiegen True, the first statement becomes
            ' "UPDATE Container SET Erledigt = @Erledigt , GewichtIst = @GewichtIst WHERE ID =
            ' @ID;".
            If _ContainerChanged = True Then
                Änderung = Änderung & ", ContainerID = @ContainerID"
                CMDValues.Add("@ContainerID", _containerId)
            End If

            ' GewichtIst is written only for containers marked for weighing; otherwise the stored
            ' weight is left as it is.
            If _Wiegen Then
                Änderung = Änderung & ", GewichtIst = @GewichtIst"
                CMDValues.Add("@GewichtIst", _GewichtIst)
            End If


            Änderung = Änderung & " WHERE ID = @ID;"
            CMDValues.Add("@ID", _MyID)

            If _Erledigt Then
                ' Booleans are passed as the strings "True" and "False" rather than as Boolean
                ' values; CBool in Load can convert either form back.
                CMDValues.Add("@Erledigt", "True")
            Else
                CMDValues.Add("@Erledigt", "False")
            End If


            Änderung = Änderung & "UPDATE Container SET"
            Änderung = Änderung & " DatumErledigt = @DatumErledigt, "
            Änderung = Änderung & " GewichtManuell = @GewichtManuell, "
            Änderung = Änderung & " PlatzNach = @PlatzNach, "
            Änderung = Änderung & " Tara = @Tara "

            Änderung = Änderung & " WHERE ID = @ID;"

            ' Set from clsHelpers.getDate when a job is first saved as done; a stored date is kept,
            ' and a job that is not done has none.
            If _Erledigt AndAlso _DatumErledigt = Nothing Then _DatumErledigt = clsHelpers.getDate()
            CMDValues.Add("@DatumErledigt", If(_Erledigt, CObj(_DatumErledigt), DBNull.Value))
            If _GewichtManuell Then
                CMDValues.Add("@GewichtManuell", "True")
            Else
                CMDValues.Add("@GewichtManuell", "False")
            End If
            CMDValues.Add("@Tara", _Tara)


            ' PlatzNach is stored in upper case, so "a12" is saved as "A12" while the in-memory
            ' value keeps its case; it must not be Nothing, because ToUpper runs before the Try.
            CMDValues.Add("@PlatzNach", PlatzNach.ToUpper)

            Try
                ' Both statements go out in one call inside one transaction; if any of these three
                ' calls throws, StopTransaction is skipped and False is returned.
                Datenbank.StartTransaction()
                Datenbank.ExecuteInsertWithParameter(Änderung, CMDValues)

                Datenbank.StopTransaction()
            Catch
                Return False
            End Try

        End Using
        Return True
    End Function

End Class
