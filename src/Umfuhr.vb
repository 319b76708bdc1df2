' Records a container move, with its container ID and storage place, as XML and queues it in
' Uebertragungen for transfer. It works the same way as the reactivation record but uses a _MOV_
' file name.
Imports System.Xml.Serialization
Imports System.IO
Imports SQLite
Public Class Umfuhr : Implements IDisposable
    Public Property ContainerID As String
    Public Property Stellplatz As String
    Public Sub Save()
        Dim content As String = SerializeXML()
        ' Unlike Reaktiviert.save, there is no Try here, so an insert failure is thrown to the
        ' caller and nothing reports success.
        If content.Trim.Length > 0 Then
            Using sql As New clsSqLite
                Dim args As New Dictionary(Of String, Object)
                args.Add("@ParentID", 0)
                args.Add("@Dateiname", My.Settings.StackerID & "_MOV_" & Format(getDate(), "yyMMddHHmmssfff") & ".xml")
                args.Add("@Dateiinhalt", content)
                sql.ExecuteInsertWithParameter("INSERT INTO Uebertragungen (ParentID, Dateiname, Dateiinhalt) VALUES (@ParentID, @Dateiname, @Dateiinhalt)", args)
            End Using
        End If
    End Sub
    Public Function SerializeXML() As String
        Dim serializer As New XmlSerializer(Me.GetType)
        Dim ns As New XmlSerializerNamespaces
        ns.Add("", "")
        Using writer As New Utf8StringWriter()
            serializer.Serialize(writer, Me, ns)
            Return writer.ToString()
        End Using
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean

    ''' <summary>
    ''' Only sets the flag, since the class holds no resources to release.
    ''' </summary>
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
