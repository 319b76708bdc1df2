' Records a reactivated ID as XML and queues it as a row in the Uebertragungen table. The save
' method serializes the object, names the entry, inserts it and reports success as a Boolean.
Imports System.Xml.Serialization
Imports System.IO

Public Class Reaktiviert : Implements IDisposable
    Public Property ID As Integer
    Public Function SerializeXML() As String
        Dim serializer As New XmlSerializer(Me.GetType)
        Dim ns As New XmlSerializerNamespaces
        ' Mapping the empty prefix to the empty namespace keeps the xsi and xsd declarations off
        ' the root element.
        ns.Add("", "")
        Using writer As New Utf8StringWriter()
            serializer.Serialize(writer, Me, ns)
            Return writer.ToString()
        End Using
    End Function

    Public Function save() As Boolean
        Dim content As String = SerializeXML()
        If content.Trim.Length > 0 Then
            Using sql As New SQLite.clsSqLite
                Dim args As New Dictionary(Of String, Object)
                args.Add("@ParentID", 0)
                ' The name is StackerID, then "_REAKT_", then a 15-digit timestamp running from
                ' the two-digit year down to milliseconds. Two saves in the same millisecond
                ' therefore get the same name.
                args.Add("@Dateiname", My.Settings.StackerID & "_REAKT_" & Format(getDate(), "yyMMddHHmmssfff") & ".xml")
                args.Add("@Dateiinhalt", content)
                Try
                    sql.ExecuteInsertWithParameter("INSERT INTO Uebertragungen (ParentID, Dateiname, Dateiinhalt) VALUES (@ParentID, @Dateiname, @Dateiinhalt)", args)
                Catch
                    Return False
                End Try
            End Using
            Return True
        End If
        Return False
    End Function
#Region "IDisposable Support"
    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

   
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub

#End Region
End Class
