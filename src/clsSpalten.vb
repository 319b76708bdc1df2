''' <summary>
''' Keeps a list of column settings and converts it to and from XML with XmlSerializer. init
''' replaces the list with twelve columns in a fixed order, each built through the clsSpalte
''' constructor. Serialize writes the object through an XmlWriter into a memory stream, records the
''' writer's encoding, rewinds, and reads the bytes back as a string in that encoding. Deserialize
''' parses such a string and takes over only the list. On any parse error it leaves the current list
''' unchanged without reporting anything. Dispose only sets a flag.
''' </summary>
<Serializable()> _
Public Class clsSpalten : Implements IDisposable

    Public Spalten As List(Of clsSpalte)

    Public Sub Deserialize(ByVal sDaten As String)

        Dim ser As New System.Xml.Serialization.XmlSerializer(Me.[GetType]())

        Using sr As New IO.StringReader(sDaten)
            Try
                Dim obj As clsSpalten = DirectCast(ser.Deserialize(sr), clsSpalten)
                sr.Close()
                With Me
                    .Spalten = obj.Spalten
                End With
            Catch ex As Exception
            End Try
        End Using

    End Sub

    Public Function Serialize() As String

        Using strm As New IO.MemoryStream()

            Dim enc As Text.Encoding

            Using serialize_writer As Xml.XmlWriter = Xml.XmlWriter.Create(strm)

                If IsNothing(serialize_writer) Then

                    Throw New InvalidOperationException(
                        "writer is null")

                End If

                enc = serialize_writer.Settings.Encoding
                Dim xmlSer As System.Xml.Serialization.XmlSerializer
                xmlSer = New System.Xml.Serialization.XmlSerializer(Me.[GetType]())
                xmlSer.Serialize(serialize_writer, Me)

            End Using

            strm.Position = 0

            Using sr As New IO.StreamReader(strm, enc, True)
                Return sr.ReadToEnd()
            End Using

        End Using

    End Function

    Public Sub New()
        Spalten = New List(Of clsSpalte)
    End Sub

    Public Sub init()

        Spalten = New List(Of clsSpalte)
        Spalten.Add(New clsSpalte("colID"))
        Spalten.Add(New clsSpalte("colFremdId"))
        Spalten.Add(New clsSpalte("colReferenz"))
        Spalten.Add(New clsSpalte("colReeder"))
        Spalten.Add(New clsSpalte("colContainer"))
        Spalten.Add(New clsSpalte("colContianerTyp"))
        Spalten.Add(New clsSpalte("colStellplatz"))
        Spalten.Add(New clsSpalte("colZiel"))
        Spalten.Add(New clsSpalte("colWiegen"))
        Spalten.Add(New clsSpalte("colGewichtSoll"))
        Spalten.Add(New clsSpalte("colKennzeichen"))
        Spalten.Add(New clsSpalte("colKunde"))

    End Sub


#Region "IDisposable Support"
    Private disposedValue As Boolean ' Dient zur Erkennung redundanter Aufrufe.

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub
#End Region

End Class
