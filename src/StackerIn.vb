' Represents an incoming stacker job as a Container that can be written to XML and stored in the
' local SQLite database. The ShouldSerialize overrides decide which inherited properties
' XmlSerializer emits, and SerializeXML writes the object without namespace declarations. Save
' replaces the row for this FremdID in Container and the matching row in Container_Backup within
' one transaction. When Loeschen is set, Save only deletes both rows.
Imports System.Xml.Serialization

Public Class StackerIn : Inherits Container
    Public Sub New()
        Me.Gefahrgut = False
    End Sub

    ''' <summary>
    ''' XmlSerializer calls a ShouldSerializeX method to decide whether to write property X;
    ''' returning False here and in the next two overrides keeps the actual weight, actual place and
    ''' completion date out of this XML.
    ''' </summary>
    Public Overrides Function ShouldSerializeGewichtIst() As Boolean
        Return False
    End Function

    Public Overrides Function ShouldSerializePlatzIst() As Boolean
        Return False
    End Function

    Public Overrides Function ShouldSerializeDatumErledigt() As Boolean
        Return False
    End Function

    Public Overrides Function ShouldSerializeLoeschen() As Boolean
        ' A flagged deletion always writes Loeschen; otherwise the base rule decides.
        If Me.Loeschen = True Then
            Return True
        Else
            Return MyBase.ShouldSerializeLoeschen
        End If
    End Function


    Public Function SerializeXML() As String
        Dim serializer As XmlSerializer = New XmlSerializer(Me.GetType)
        ' Add an empty namespace and empty value
        Dim ns As XmlSerializerNamespaces = New XmlSerializerNamespaces

        ' Mapping the empty prefix to the empty namespace stops the serializer from adding its
        ' default xsi and xsd declarations to the root element.
        ns.Add("", "")
        Using Str As Utf8StringWriter = New Utf8StringWriter
            serializer.Serialize(Str, Me, ns)
            Return Str.ToString
        End Using

    End Function
    ''' <summary>
    ''' Not an override, but it still follows the ShouldSerialize naming, so Auftraggeber is never
    ''' written to the XML.
    ''' </summary>
    Public Function ShouldSerializeAuftraggeber() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' This value and the next two are always emitted, regardless of the base class rule.
    ''' </summary>
    Public Overrides Function ShouldSerializeCheckergebnis() As Boolean
        Return True
    End Function

    Public Overrides Function ShouldSerializeISO_Code() As Boolean
        Return True
    End Function

    Public Overrides Function ShouldSerializeAnAusliefeurng() As Boolean
        Return True

    End Function
    Private _ErledigtBis As Nullable(Of Date)
    Public Property ErledigtBis() As Nullable(Of Date)
        Get
            Return _ErledigtBis
        End Get
        Set(value As Nullable(Of Date))
            _ErledigtBis = value
        End Set
    End Property

    Private _Auftraggeber As String
    Public Property Auftraggeber() As String
        Get
            Return _Auftraggeber
        End Get
        Set(value As String)
            _Auftraggeber = value
        End Set
    End Property

    Private _Gefahrgut As Boolean
    Public Property Gefahrgut() As Boolean
        Get
            Return _Gefahrgut
        End Get
        Set(value As Boolean)
            _Gefahrgut = value
        End Set
    End Property

    Public Overrides Function Save(Optional bAktualisieren As Boolean = False) As Boolean

        Using SQL As New SQLite.clsSqLite
            Dim myParam As New Dictionary(Of String, Object)
            Dim sSQL As String

            myParam.Add("@FremdID", Me.FremdID)
            myParam.Add("@Reeder", Me.Reeder)
            myParam.Add("@PlatzVon", Me.PlatzVon)
            myParam.Add("@ContainerID", Me.ContainerID)
            myParam.Add("@ContainerTyp", Me.ContainerTyp)
            myParam.Add("@GewichtSoll", Me.GewichtSoll)
            myParam.Add("@Checkergebnis", Me.Checkergebnis)
            myParam.Add("@PlatzNach", Me.PlatzNach)
            myParam.Add("@Referenz", Me.Referenz)
            myParam.Add("@Memo", Me.Memo)
            ' A missing Kunde or AnAusliefeurng is stored as an empty string rather than NULL.
            myParam.Add("@Kunde", IIf(IsNothing(Me.Kunde), "", Me.Kunde))
            myParam.Add("@AnAusliefeurng", IIf(IsNothing(Me.AnAusliefeurng), "", Me.AnAusliefeurng))
            myParam.Add("@ISOCode", Me.ISO_Code)
            ' Wiegen and Gefahrgut are stored as the strings "True" and "False", matching the
            ' 'False' literal written to Erledigt.
            If Me.Wiegen = True Then
                myParam.Add("@Wiegen", "True")
            Else
                myParam.Add("@Wiegen", "False")
            End If
            myParam.Add("@Kennzeichen", Me.Kennzeichen)
            myParam.Add("@ErledigtBis", Me.ErledigtBis)
            myParam.Add("@Gefahrgut", If(Me.Gefahrgut, "True", "False"))

            SQL.StartTransaction()

            ' Deleting first makes Save an upsert keyed on FremdID: saving the same job twice
            ' leaves one row, and with Loeschen set the row is only removed.
            SQL.ExecuteWithParametersWithoutDatareader("DELETE FROM Container WHERE FremdID = @FremdID", myParam)
            If Me.Loeschen = False Then
                ' @ContainerID is bound to both ContainerID and ContainerID_Original, and each
                ' inserted row starts as not done, with no completion date.
                SQL.ExecuteInsertWithParameter("INSERT INTO Container (FremdID, Referenz, Reeder, PlatzVon, ContainerID, ContainerID_Original, ContainerTyp, PlatzNach, Wiegen, GewichtSoll, Erledigt, DatumErledigt, Kennzeichen, Memo, Checkergebnis, Kunde, ISO_Code, AnAusliefeurng, ErledigtBis) VALUES (@FremdID, @Referenz, @Reeder, @PlatzVon, @ContainerID, @ContainerID, @ContainerTyp, @PlatzNach, @Wiegen, @GewichtSoll, 'False', Null, @Kennzeichen, @Memo, @Checkergebnis, @Kunde, @ISOCode, @AnAusliefeurng, @ErledigtBis);", myParam)
                ' Gefahrgut is read by the overview and the container picker.
                SQL.ExecuteWithParametersWithoutDatareader("UPDATE Container SET Gefahrgut = @Gefahrgut WHERE FremdID = @FremdID", myParam)
            End If

            ' The Container_Backup row mirrors the main row, using the same parameters and
            ' columns; its statements are wrapped separately from the main Container statements.
            Try
                SQL.ExecuteWithParametersWithoutDatareader("DELETE FROM Container_Backup WHERE FremdID = @FremdID", myParam)
            Catch ex As Exception
                System.Diagnostics.Debugger.Break()
            End Try
            If Me.Loeschen = False Then
                Try
                    SQL.ExecuteInsertWithParameter("INSERT INTO Container_Backup (FremdID, Referenz, Reeder, PlatzVon, ContainerID, ContainerID_Original, ContainerTyp, PlatzNach, Wiegen, GewichtSoll, Erledigt, DatumErledigt, Kennzeichen, Memo, Checkergebnis, Kunde, ISO_Code, AnAusliefeurng, ErledigtBis) VALUES (@FremdID, @Referenz, @Reeder, @PlatzVon, @ContainerID, @ContainerID, @ContainerTyp, @PlatzNach, @Wiegen, @GewichtSoll, 'False', Null, @Kennzeichen, @Memo, @Checkergebnis, @Kunde, @ISOCode, @AnAusliefeurng, @ErledigtBis);", myParam)
                Catch ex As Exception
                    System.Diagnostics.Debugger.Break()
                End Try

            End If

            SQL.StopTransaction()
        End Using
        ' Exceptions from the main statements are not caught, so Save never returns False;
        ' reaching this line means both main statements ran.
        Return True
    End Function

End Class
