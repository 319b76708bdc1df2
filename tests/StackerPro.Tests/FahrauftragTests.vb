Imports System.Reflection
Imports System.Net

''' <summary>
''' Tests in the SyncServer collection share one running sync server and are not run in parallel
''' with each other.
''' </summary>
<Collection("SyncServer")>
Public Class FahrauftragTests

    Private ReadOnly _Sync As SyncServerFixture
    ''' <summary>
    ''' This is the same shared settings object as MySettings.Default, so values set in one test
    ''' stay until the next constructor calls Reload.
    ''' </summary>
    Private ReadOnly Einstellungen As Global.StackerPro.My.MySettings = Global.StackerPro.My.MySettings.Default

    Public Sub New(Sync As SyncServerFixture)
        _Sync = Sync
        Datenbank_Neu()
        Einstellungen.Reload()
        Einstellungen.StackerID = "S1"
        ' Four stock rows: two MSK containers delivered long ago, one of them dangerous goods, one
        ' MSK delivered now, and an HLC container with a NULL delivery date; the picker tests
        ' depend on this mix.
        Ausfuehren("INSERT INTO Bestand (Reeder, ContainerID, Gefahrgut, Eingang) VALUES ('MSK', 'MSKU1234565', 'False', '2020-01-01 08:00:00'), " &
                   "('MSK', 'MSKU1299990', 'True', '2020-01-01 08:00:00'), ('MSK', 'MSKU7654321', 'False', '" & SQLite.clsSqLite.SqlDatum(Now) & "'), ('HLC', 'HLCU0000001', 'False', NULL)")
        ' A01, B01 and B02 give the spot picker one single spot and two spots sharing the prefix
        ' B0.
        Ausfuehren("INSERT INTO Stellplaetze (Stellplatz) VALUES ('A01'), ('B01'), ('B02')")
        ' Code 1000 is the login whose name, Administrator, the feedback XML must carry.
        clsHelpers.MyLogin.LoadByCode("1000")
    End Sub

    ''' <summary>
    ''' Inserts an open job from A01 to B01 with weighing on and a target of 20000 and returns the
    ''' highest ID as its ID; ContainerID is concatenated into the SQL, so it must not contain a
    ''' quote.
    ''' </summary>
    Private Shared Function Neuer_Auftrag(ContainerID As String) As Integer
        Ausfuehren("INSERT INTO Container (FremdID, Referenz, Reeder, ContainerID, ContainerTyp, PlatzVon, PlatzNach, Wiegen, GewichtSoll, Erledigt, ISO_Code, AnAusliefeurng, Gefahrgut) " &
                   "VALUES (21, 'R21', 'MSK', '" & ContainerID & "', '40HC', 'A01', 'B01', 'True', 20000, 'False', '', '', 'False')")
        Return CInt(Wert("SELECT max(ID) FROM Container"))
    End Function

    ''' <summary>
    ''' The driver opens a job without container from the overview, picks a container and a spot,
    ''' takes the simulated weight and confirms: the job is done, its result queued, the container
    ''' recorded and reported as assigned, and the overview no longer lists it.
    ''' </summary>
    <Fact>
    Public Sub Fahrauftrag_von_der_Uebersicht_bis_zur_Rueckmeldung()
        ' An empty container ID makes this a job without container, which the driver fills through
        ' the picker.
        Dim ID = Neuer_Auftrag("")
        Einstellungen.AbgleichRestUrl = _Sync.Url
        ' SimulateWeight is shared state, so the Finally resets it even when an assertion inside
        ' fails.
        clsHelpers.SimulateWeight = True
        Dim Gewicht As Double
        Try
            Using Uebersicht As New frmContainerUebersicht
                Uebersicht.Show()
                ' The handlers nest in the order the dialogs appear: the details form opens from
                ' the overview click, and inside it each picker handler is registered just before
                ' the button that opens that picker.
                Beim_Dialog(Of frmContainerDetails)(Sub(Details)
                                                        Beim_Dialog(Of frmTextEingaben)(Sub(Auswahl)
                                                                                            Auswahl.txtStellplatzZiel.Text = "MSKU1234565"
                                                                                            Auswahl.btnBestaetigt.PerformClick()
                                                                                        End Sub)
                                                        Details.btnContainerSet.PerformClick()
                                                        Beim_Dialog(Of frmTextEingaben)(Sub(Auswahl)
                                                                                            ' Typed in lower case; the saved PlatzNach is B02.
                                                                                            Auswahl.txtStellplatzZiel.Text = "b02"
                                                                                            Auswahl.btnBestaetigt.PerformClick()
                                                                                        End Sub)
                                                        Details.btnStellplatz.PerformClick()
                                                        Details.btnGewichtUebernehmen.PerformClick()
                                                        Gewicht = Val(Details.txtGewichtTatsaechlich.Text)
                                                        Details.btnBestaetigt.PerformClick()
                                                    End Sub)
                ' This click on the first row opens the details form the handler above drives;
                ' after it is confirmed the overview lists no rows.
                Klick(Uebersicht.dtgStacker, "colContainer", 0)
                Assert.Equal(0, Uebersicht.dtgStacker.Rows.Count)
            End Using
        Finally
            clsHelpers.SimulateWeight = False
        End Try

        ' The simulated weight has to lie within 10 % of the 20000 target, 18000 to 22000, or the
        ' new-weighing prompt would appear.
        Assert.InRange(Gewicht, 18000, 22000)
        Using Datenbank As New SQLite.clsSqLite
            Datenbank.ExecuteWithParametersAsDatareader("SELECT * FROM Container WHERE ID = " & ID, Nothing)
            Datenbank.DataReader.Read()
            Assert.Equal("True", Datenbank.DataReader("Erledigt"))
            Assert.Equal("MSKU1234565", Datenbank.DataReader("ContainerID"))
            Assert.Equal("B02", Datenbank.DataReader("PlatzNach"))
            Assert.Equal(Gewicht, CDbl(Datenbank.DataReader("GewichtIst")))
            Assert.Equal("False", Datenbank.DataReader("GewichtManuell"))
        End Using
        Assert.Equal(1L, Wert("SELECT count(*) FROM CONTAINER_Zugewiesen WHERE ContainerID = 'MSKU1234565'"))
        ' Name and content of the queued row are joined so one string covers the S1_TRM_ prefix
        ' and the XML fields.
        Dim Rueckmeldung = CStr(Wert("SELECT Dateiname || Dateiinhalt FROM Uebertragungen WHERE ParentID = " & ID))
        Assert.StartsWith("S1_TRM_", Rueckmeldung)
        Assert.Contains("<StackerID>S1</StackerID>", Rueckmeldung)
        Assert.Contains("<Mitarbeiter>Administrator</Mitarbeiter>", Rueckmeldung)
        Assert.DoesNotContain("<GewichtManuell>", Rueckmeldung)
        Assert.DoesNotContain("<Tara>", Rueckmeldung)
        Using Client As New WebClient
            ' The sync server answers 1 for a container reported as used by stacker S1.
            Assert.Equal("1", Client.DownloadString(_Sync.Url & "ContainerUsed/S1/MSKU1234565"))
        End Using
    End Sub

    ''' <summary>
    ''' A weight more than 10 % off the target asks for a new weighing, and one within 10 % of that
    ''' is then taken; weights past the limits, an empty spot, a spot that must be changed and a spot
    ''' that is not allowed are refused and marked red.
    ''' </summary>
    <Fact>
    Public Sub Bestaetigen_prueft_Gewicht_Grenzen_und_Zielplatz()
        Dim ID = Neuer_Auftrag("MSKU1234565")
        Ausfuehren("INSERT INTO ZielAendernRegEx (RegEx) VALUES ('^X')")
        Ausfuehren("INSERT INTO Stellplaetze_Nicht_Erlaubt (Stellplatz) VALUES ('SPERR1')")
        Einstellungen.GueltigerLagerplatzNoetig = True
        ' No scale interface, so weights are typed; together with the regex ^X and the forbidden
        ' SPERR1 these set up every refusal below.
        Einstellungen.WaagenSchnittstelle = "keine"
        Dim Details As New frmContainerDetails(ID)
        Details.Show()
        Dim Meldung As String = ""
        ' Every message box is answered with OK and its text kept for the assertion after the
        ' click.
        Beim_Dialog(Of frmMeldung)(Sub(f)
                                       Meldung = f.Label1.Text
                                       f.btnBestaetigt.PerformClick()
                                   End Sub)
        ' 25000 is 25 % above the 20000 target, past the 10 % limit, so the box is cleared for a
        ' new weighing.
        Details.txtGewichtTatsaechlich.Text = "25000"
        Details.btnBestaetigt.PerformClick()
        Assert.StartsWith("NEU VERWIEGEN!", Meldung)
        Assert.Equal("", Details.txtGewichtTatsaechlich.Text)

        ' 25500 is within 10 % of the new weight 25000 but above MaxWeight 25200, so it is
        ' refused; MaxWeight is then raised to 45000 so the spot checks are reached.
        Einstellungen.MaxWeight = 25200
        Details.txtGewichtTatsaechlich.Text = "25500"
        Details.btnBestaetigt.PerformClick()
        Assert.Equal(Color.Red, Details.txtGewichtTatsaechlich.BackColor)
        Einstellungen.MaxWeight = 45000

        ' Empty, X99 matching ^X, and the forbidden SPERR1 are each refused with the form left
        ' open and the job not done.
        For Each Platz In {"", "X99", "SPERR1"}
            Details.txtStellplatzZiel.Text = Platz
            Details.btnBestaetigt.PerformClick()
            Assert.Equal(Color.Red, Details.txtStellplatzZiel.BackColor)
            Assert.False(Details.IsDisposed)
        Next
        Assert.Equal("False", Wert("SELECT Erledigt FROM Container WHERE ID = " & ID))

        ' B02 is allowed, so the job is saved with 25500 and the form closes.
        Details.txtStellplatzZiel.Text = "B02"
        Details.btnBestaetigt.PerformClick()
        Assert.True(Details.IsDisposed)
        Assert.Equal(25500.0, CDbl(Wert("SELECT GewichtIst FROM Container WHERE ID = " & ID)))
        ' Saving the done job again keeps its completion date.
        Ausfuehren("UPDATE Container SET DatumErledigt = '2026-01-02 03:04:05' WHERE ID = " & ID)
        ' Loading the finished job and saving it again must not overwrite the DatumErledigt set
        ' just above.
        Dim Erneut As New Container
        Erneut.Load(ID)
        Assert.True(Erneut.Save())
        Assert.Equal("2026-01-02 03:04:05", Wert("SELECT DatumErledigt FROM Container WHERE ID = " & ID))
    End Sub

    ''' <summary>
    ''' Opens a picker with the given line, delivery and dangerous-goods filters and reads its
    ''' private _Daten by reflection; a null list becomes empty, and sorting keeps the asserts
    ''' independent of query order.
    ''' </summary>
    Private Shared Function Auswahl(Reeder As String, NichtHeuteAngeliefert As Boolean, Gefahrgut As Boolean?) As List(Of String)
        Using Picker As New frmTextEingaben(frmTextEingaben.eTyp.Container, Reeder, "", NichtHeuteAngeliefert, Gefahrgut)
            Picker.Show()
            Dim Daten = CType(GetType(frmTextEingaben).GetField("_Daten", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Picker), List(Of String))
            Return If(Daten, New List(Of String)).OrderBy(Function(c) c).ToList
        End Using
    End Function

    ''' <summary>
    ''' The container picker offers that line's stock, only dangerous-goods containers for a
    ''' dangerous-goods job, and without containers delivered today when asked; with or without a
    ''' line.
    ''' </summary>
    <Fact>
    Public Sub Containerauswahl_nach_Reeder_Gefahrgut_und_Anlieferung()
        ' Gefahrgut False still offers the dangerous-goods MSKU1299990; True narrows to it alone;
        ' NichtHeuteAngeliefert drops MSKU7654321, delivered today.
        Assert.Equal({"MSKU1234565", "MSKU1299990", "MSKU7654321"}, Auswahl("MSK", False, False))
        Assert.Equal({"MSKU1299990"}, Auswahl("MSK", False, True))
        Assert.Equal({"MSKU1234565", "MSKU1299990"}, Auswahl("MSK", True, False))
        Assert.Equal({"HLCU0000001", "MSKU1234565", "MSKU1299990", "MSKU7654321"}, Auswahl("", False, False))
        ' HLCU0000001, with a NULL delivery date, stays when today's deliveries are excluded.
        Assert.Equal({"HLCU0000001", "MSKU1234565", "MSKU1299990"}, Auswahl("", True, False))
    End Sub

    ''' <summary>
    ''' Typing in the ID box of a job without container completes a prefix that only one stock
    ''' container continues, and a container picker closed with Abbruch records no assignment; the
    ''' spot picker narrows as buttons are pressed, and with no spots at all "<=" loads again.
    ''' </summary>
    <Fact>
    Public Sub Eingabe_ergaenzt_Container_und_Stellplatzauswahl_verengt_sich()
        Einstellungen.WaagenSchnittstelle = "keine"
        Using Details As New frmContainerDetails(Neuer_Auftrag(""))
            Details.Show()
            ' Only MSKU7654321 in stock continues MSKU7, so the box completes to it; MSKU1 would
            ' match two containers.
            Details.txtContainerID.Text = "MSKU7"
            Assert.Equal("MSKU7654321", Details.txtContainerID.Text)
            ' Cancelling the picker keeps the completed ID; the CONTAINER_Zugewiesen count of 0
            ' below shows no assignment was recorded.
            Beim_Dialog(Of frmTextEingaben)(Sub(Auswahl) Auswahl.btnAbbruch.PerformClick())
            Details.btnContainerSet.PerformClick()
            Details.txtGewichtTatsaechlich.Text = "20000"
            Details.txtStellplatzZiel.Text = "B02"
            Details.btnBestaetigt.PerformClick()
            Assert.True(Details.IsDisposed)
        End Using
        Assert.Equal("MSKU7654321", Wert("SELECT ContainerID FROM Container"))
        Assert.Equal(0L, Wert("SELECT count(*) FROM CONTAINER_Zugewiesen"))
        Using Picker As New frmTextEingaben(frmTextEingaben.eTyp.Stellplatz)
            Picker.Show()
            Dim Beschriftungen = Function() Picker.flpButtons.Controls.Cast(Of Control).Select(Function(b) b.Text).ToArray
            ' A01 gets its own button while B01 and B02 share the prefix button B0, followed by
            ' the back button.
            Assert.Equal({"A01", "B0", "<="}, Beschriftungen())
            Picker.flpButtons.Controls.Cast(Of Button).First(Function(b) b.Text = "B0").PerformClick()
            Assert.Equal("B0", Picker.txtStellplatzZiel.Text)
            ' After B0 only the remaining characters 1 and 2 are offered.
            Assert.Equal({"1", "2", "<="}, Beschriftungen())
        End Using
        ' With no spots the picker shows only the back button, and clicking it loads again to the
        ' same single button instead of failing.
        Ausfuehren("DELETE FROM Stellplaetze")
        Using Picker As New frmTextEingaben(frmTextEingaben.eTyp.Stellplatz)
            Picker.Show()
            Picker.flpButtons.Controls.Cast(Of Button).Single().PerformClick()
            Assert.Equal("<=", Picker.flpButtons.Controls.Cast(Of Button).Single().Text)
        End Using
    End Sub
End Class
