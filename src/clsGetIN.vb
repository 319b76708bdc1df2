Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports Ionic.Zip

''' <summary>
''' Imports the host's files from the inbox (clsHelpers.GetLocalIn) on its own thread: every *.xml
''' whose name does not begin with a dot (those are still arriving) and every XML entry of each
''' *.zip. The XML's root element picks the class it is read into. A file that was read is deleted;
''' one that can't be read stays in the inbox.
''' </summary>
Public Class clsGetIN

    Public Event GotData()
    Public Event FileProgressbarMax(ByVal value As Integer)
    Public Event FileProgressbarStep()
    Public Event FileProgressbarVisible(ByVal value As Boolean)

    Private Shared ReadOnly Sperre As New Object

    Public Sub Start()
        Dim Leser As New Threading.Thread(AddressOf Einlesen_Schleife)
        Leser.IsBackground = True
        Leser.Start()
    End Sub

    Private Sub Einlesen_Schleife()
        Do
            Try
                Einlesen()
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try
            Threading.Thread.Sleep(3000)
        Loop
    End Sub

    ''' <summary>
    ''' One pass over the inbox. Passes of several readers run one after the other. GotData only
    ''' follows a pass that imported a file.
    ''' </summary>
    Public Sub Einlesen()
        Dim Eingelesen As Boolean = False
        SyncLock Sperre
            Dim Dateien = Directory.GetFiles(clsHelpers.GetLocalIn).Where(Function(d) Not Path.GetFileName(d).StartsWith(".") AndAlso
                                                                             (d.ToLower.EndsWith(".xml") OrElse d.ToLower.EndsWith(".zip"))).OrderBy(Function(d) d).ToList
            If Dateien.Count = 0 Then Exit Sub

            RaiseEvent FileProgressbarVisible(True)
            RaiseEvent FileProgressbarMax(Dateien.Count)
            For Each Datei In Dateien
                Try
                    If Datei.ToLower.EndsWith(".zip") Then
                        Using Archiv As ZipFile = ZipFile.Read(Datei)
                            For Each Eintrag In Archiv.Entries.Where(Function(e) e.FileName.ToLower.EndsWith(".xml"))
                                Using Inhalt = Eintrag.OpenReader()
                                    Speichere_XML(Inhalt)
                                End Using
                            Next
                        End Using
                    Else
                        Using Inhalt = File.OpenRead(Datei)
                            Speichere_XML(Inhalt)
                        End Using
                    End If
                    File.Delete(Datei)
                    Eingelesen = True
                Catch ex As Exception
                    Console.WriteLine(Datei & ": " & ex.ToString)
                End Try
                RaiseEvent FileProgressbarStep()
            Next
            RaiseEvent FileProgressbarVisible(False)
        End SyncLock
        If Eingelesen Then RaiseEvent GotData()
    End Sub

    Private Sub Speichere_XML(Inhalt As Stream)
        Dim Dokument As New XmlDocument
        Dokument.Load(Inhalt)
        Select Case Dokument.DocumentElement.Name
            Case "StackerIn"
                Lies(Of StackerIn)(Dokument).Save()
            Case "ContainerRemove"
                Lies(Of ContainerRemove)(Dokument).Save()
            Case "ContainerBestand"
                Lies(Of ContainerBestand)(Dokument).Save()
            Case "ArrayOfStellplaetze"
                Speichere_Stellplaetze(Lies(Of List(Of Stellplaetze))(Dokument))
            Case Else
                Throw New InvalidDataException("Unbekannte Datei: " & Dokument.DocumentElement.Name)
        End Select
    End Sub

    Private Shared Function Lies(Of T)(Dokument As XmlDocument) As T
        Return CType(New XmlSerializer(GetType(T)).Deserialize(New XmlNodeReader(Dokument)), T)
    End Function

    ''' <summary>
    ''' A spot list replaces table Stellplaetze.
    ''' </summary>
    Private Shared Sub Speichere_Stellplaetze(Liste As List(Of Stellplaetze))
        Using Datenbank As New SQLite.clsSqLite
            Datenbank.StartTransaction()
            Datenbank.ExecuteWithParametersWithoutDatareader("DELETE FROM Stellplaetze", Nothing)
            For Each Platz In Liste
                Datenbank.ExecuteInsertWithParameter("INSERT INTO Stellplaetze (Stellplatz) VALUES (@Stellplatz)", New Dictionary(Of String, Object) From {{"@Stellplatz", Platz.Stellplatz}})
            Next
            Datenbank.StopTransaction()
        End Using
    End Sub
End Class
