Imports System.Xml.Serialization
Imports Ionic.Zip

<Collection("SyncServer")>
Public Class ImportExportTests

    Private ReadOnly _Sync As SyncServerFixture

    Public Sub New(Sync As SyncServerFixture)
        _Sync = Sync
        Datenbank_Neu()
        Ein_und_Ausgang_leeren()
    End Sub

    Private Shared Function Auftrag(FremdID As Integer, Reeder As String, Optional Loeschen As Boolean = False) As String
        Dim Job As New StackerIn With {.FremdID = FremdID, .Referenz = "R" & FremdID, .Reeder = Reeder, .ContainerID = "", .ContainerTyp = "20DV",
                                       .PlatzVon = "A01", .PlatzNach = "B01", .Wiegen = True, .GewichtSoll = 20000, .Kunde = "Kunde", .Loeschen = Loeschen, .Gefahrgut = True}
        Return Job.SerializeXML()
    End Function

    Private Shared Function Als_XML(Of T)(Wert As T) As String
        Using Schreiber As New Utf8StringWriter
            Call New XmlSerializer(GetType(T)).Serialize(Schreiber, Wert)
            Return Schreiber.ToString
        End Using
    End Function

    ''' <summary>
    ''' A job dropped into the inbox shows in the overview within seconds, with the progress bar
    ''' shown while it is read.
    ''' </summary>
    <Fact>
    Public Sub Import_zeigt_neuen_Auftrag_in_der_Uebersicht()
        Using Uebersicht As New frmContainerUebersicht
            Uebersicht.Show()
            Dim Fortschritt As Boolean
            AddHandler Uebersicht.pgbDateien.VisibleChanged, Sub() Fortschritt = Fortschritt OrElse Uebersicht.pgbDateien.Visible
            File.WriteAllText(Path.Combine(clsHelpers.GetLocalIn, "S1_4711.xml"), Auftrag(4711, "MSK"))
            Dim Bis = Now.AddSeconds(20)
            Do Until Uebersicht.dtgStacker.Rows.Count = 1 OrElse Now > Bis
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
            Assert.Equal(1, Uebersicht.dtgStacker.Rows.Count)
            Assert.Equal(4711L, Uebersicht.dtgStacker.Rows(0).Cells("colFremdId").Value)
            Assert.True(Fortschritt)
            Assert.Empty(Directory.GetFiles(clsHelpers.GetLocalIn))
        End Using
    End Sub

    ''' <summary>
    ''' The root element picks the class; a job with the same FremdID replaces the old one, Loeschen
    ''' and ContainerRemove remove it; a stock list replaces only its own line's stock, a spot list the spots; zip entries count like
    ''' files; a file whose name begins with a dot is left alone, a broken one stays; GotData follows
    ''' a pass that imported something.
    ''' </summary>
    <Fact>
    Public Sub Import_Regeln()
        Dim Eingang = clsHelpers.GetLocalIn
        Dim Leser As New clsGetIN
        Dim Gemeldet As Integer
        AddHandler Leser.GotData, Sub() Gemeldet += 1
        File.WriteAllText(Path.Combine(Eingang, "a1.xml"), Auftrag(1, "MSK"))
        File.WriteAllText(Path.Combine(Eingang, "a2.xml"), Auftrag(2, "MSK"))
        File.WriteAllText(Path.Combine(Eingang, "a3.xml"), Auftrag(3, "MSK"))
        File.WriteAllText(Path.Combine(Eingang, ".a9.xml"), Auftrag(9, "MSK"))
        File.WriteAllText(Path.Combine(Eingang, "kaputt.xml"), "<StackerIn><ID>5</I")
        Ausfuehren("INSERT INTO Bestand (Reeder, ContainerID) VALUES ('MSK', 'ALT0000001'), ('HLC', 'HLCU0000001'), ('CMA-CGM', 'CMAU0000001')")
        Using Archiv As New ZipFile
            Archiv.AddEntry("bestand.xml", Als_XML(New ContainerBestand With {.Reeder = "MSK", .ContainerID = New List(Of String) From {"MSKU1234565", "MSKU7654321"}}))
            Archiv.AddEntry("bestand2.xml", Als_XML(New ContainerBestand With {.Reeder = "CMA_CGM", .ContainerID = New List(Of String) From {"CMAU7777777"}}))
            Archiv.AddEntry("plaetze.xml", Als_XML(New List(Of Stellplaetze) From {New Stellplaetze With {.Stellplatz = "B01"}, New Stellplaetze With {.Stellplatz = "B02"}}))
            Archiv.Save(Path.Combine(Eingang, "listen.zip"))
        End Using
        Leser.Einlesen()

        Assert.Equal(3L, Wert("SELECT count(*) FROM Container"))
        Assert.Equal("True", Wert("SELECT Gefahrgut FROM Container WHERE FremdID = 1"))
        Assert.Equal(New Object() {"CMAU0000001", "CMAU7777777", "HLCU0000001", "MSKU1234565", "MSKU7654321"}, Werte("SELECT ContainerID FROM Bestand ORDER BY ContainerID"))
        Assert.Equal(New Object() {"B01", "B02"}, Werte("SELECT Stellplatz FROM Stellplaetze ORDER BY Stellplatz"))
        Assert.Equal({".a9.xml", "kaputt.xml"}, Directory.GetFiles(Eingang).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d).ToArray)

        File.WriteAllText(Path.Combine(Eingang, "b1.xml"), Auftrag(1, "CMA"))
        File.WriteAllText(Path.Combine(Eingang, "b2.xml"), Auftrag(2, "MSK", Loeschen:=True))
        File.WriteAllText(Path.Combine(Eingang, "b3.xml"), "<ContainerRemove><ID>3</ID></ContainerRemove>")
        Leser.Einlesen()
        Assert.Equal(New Object() {1L}, Werte("SELECT FremdID FROM Container"))
        Assert.Equal("CMA", Wert("SELECT Reeder FROM Container"))
        Assert.Equal(2, Gemeldet)
        ' A pass that finds only files it can't read reports no new data.
        Leser.Einlesen()
        Assert.Equal(2, Gemeldet)
    End Sub

    Private Shared Function Werte(sSQL As String) As Object()
        Using Datenbank As New SQLite.clsSqLite
            Return Datenbank.FillDatasetWithQueryWithParameters(sSQL, Nothing).Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray
        End Using
    End Function

    ''' <summary>
    ''' A queued row becomes a file in the outbox and is marked sent with its time, once; with
    ''' SendDisplay on, each listing queues a display file.
    ''' </summary>
    <Fact>
    Public Sub Export_schreibt_jede_Zeile_einmal_in_den_Ausgang()
        Global.StackerPro.My.MySettings.Default.StackerID = "S1"
        Global.StackerPro.My.MySettings.Default.SendDisplay = True
        Try
            Using Umfuhr As New Umfuhr With {.ContainerID = "MSKU1234565", .Stellplatz = "C01"}
                Umfuhr.Save()
            End Using
            Using Uebersicht As New frmContainerUebersicht
                Uebersicht.Show()
            End Using
            Dim Export As New clsDatenExport
            Export.Exportieren()

            Dim Dateien = Directory.GetFiles(clsHelpers.GetLocalOut).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d).ToArray
            Assert.Equal(2, Dateien.Length)
            Assert.StartsWith("S1_DISP_", Dateien(0))
            Assert.StartsWith("S1_MOV_", Dateien(1))
            Assert.Contains("<Stellplatz>C01</Stellplatz>", File.ReadAllText(Path.Combine(clsHelpers.GetLocalOut, Dateien(1))))
            Assert.Equal(0L, Wert("SELECT count(*) FROM Uebertragungen WHERE Uebertragen <> 'True' OR Uebertragen_Am IS NULL"))

            File.Delete(Path.Combine(clsHelpers.GetLocalOut, Dateien(1)))
            Export.Exportieren()
            Assert.False(File.Exists(Path.Combine(clsHelpers.GetLocalOut, Dateien(1))))
        Finally
            Global.StackerPro.My.MySettings.Default.Reload()
        End Try
    End Sub

    ''' <summary>
    ''' getDate follows a time server that is five minutes ahead; with none reachable it stays.
    ''' </summary>
    <Fact>
    Public Sub Zeitabgleich_folgt_dem_Zeitserver()
        Try
            clsHelpers.NTPAbweichung = TimeSpan.Zero
            Global.StackerPro.My.MySettings.Default.NTPServer = "127.0.0.2"
            Call New clsNTP().Abgleichen()
            Assert.InRange((clsHelpers.getDate() - Now).TotalSeconds, -1, 1)

            Global.StackerPro.My.MySettings.Default.NTPServer = "127.0.0.1"
            Call New clsNTP().Abgleichen()
            Assert.InRange((clsHelpers.getDate() - Now).TotalSeconds, 295, 305)
        Finally
            clsHelpers.NTPAbweichung = TimeSpan.Zero
            Global.StackerPro.My.MySettings.Default.Reload()
        End Try
    End Sub
End Class
