Imports System.Reflection

''' <summary>
''' What the job overview opens besides a job: settings, protocol, relocation, container info.
''' </summary>
<Collection("SyncServer")>
Public Class VerwaltungTests : Implements IDisposable

    Private ReadOnly _Sync As SyncServerFixture
    ''' <summary>
    ''' The program's default settings instance, which the dialogs read and save.
    ''' </summary>
    Private ReadOnly Einstellungen As Global.StackerPro.My.MySettings = Global.StackerPro.My.MySettings.Default

    ''' <summary>
    ''' Before every test: a fresh database, settings reloaded, stacker S1, a new licence object,
    ''' and a login as user code 1000. That user is expected to appear as the ticked administrator
    ''' in the user list.
    ''' </summary>
    Public Sub New(Sync As SyncServerFixture)
        _Sync = Sync
        Datenbank_Neu()
        Einstellungen.Reload()
        Einstellungen.StackerID = "S1"
        clsHelpers.MyLizenz = New Lizenz
        clsHelpers.MyLogin.LoadByCode("1000")
        ' Stock for the relocation checks: MSKU1234565 is held once, and MSKU7654321 is held
        ' twice, under two carriers.
        Ausfuehren("INSERT INTO Bestand (Reeder, ContainerID) VALUES ('MSK', 'MSKU1234565'), ('MSK', 'MSKU7654321'), ('HLC', 'MSKU7654321')")
        ' C01 is the only parking spot, used as a valid target.
        Ausfuehren("INSERT INTO Stellplaetze (Stellplatz) VALUES ('C01')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        clsHelpers.MyLizenz = New Lizenz
        ' Reset, not Reload, because the settings test saves its values. Reload would bring back
        ' S7, Samba and the changed layout for the next test.
        Einstellungen.Reset()
        ' The settings test writes spalten.xml beside the program. It is removed so the next test
        ' starts without a stored layout; File.Delete does nothing if the file is missing.
        File.Delete(Path.Combine(Application.StartupPath, "spalten.xml"))
    End Sub

    ''' <summary>
    ''' An admin opens the settings from the overview: only the licensed route is offered, the
    ''' fields, a new user and the column layout (order moved, widths taken from the overview) are
    ''' saved and still there after reloading, and the overview shows the new layout. The user list
    ''' shows the administrator ticked, stores the new user and not the grid's empty new row. A baud
    ''' rate that is no number is refused. A user who is no admin can't open them.
    ''' </summary>
    <Fact>
    Public Sub Einstellungen_speichern_Felder_Benutzer_und_Spalten()
        ' Only Samba and sFTP are licensed. The dialog must therefore offer exactly those two
        ' routes and drop the FTP and REST tabs.
        clsHelpers.MyLizenz.Parameter.Samba = True
        clsHelpers.MyLizenz.Parameter.sFTP = True
        ' These values are captured inside the dialog handler and checked only after the modal
        ' dialog has closed and the click has returned.
        Dim Wege As String() = Nothing
        Dim Reiter As String() = Nothing
        Dim Rot As Boolean
        Dim Admin As Object = Nothing
        Dim Benutzerzeilen As String() = Nothing
        Using Uebersicht As New frmContainerUebersicht
            Uebersicht.Show()
            Assert.True(Uebersicht.btnEinstellungen.Enabled)
            ' Registered before the click at the end of this block, because btnEinstellungen shows
            ' the dialog modally and the click only returns once this handler has confirmed it.
            Beim_Dialog(Of frmSettings)(Sub(f)
                                            Wege = f.cboTransportweg.Items.Cast(Of String).ToArray
                                            Reiter = f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Name).ToArray
                                            f.txtStackerID.Text = "S7"
                                            f.cboTransportweg.SelectedItem = "Samba"
                                            f.txtSMBVerzIn.Text = "/tmp/freigabe/in"
                                            f.txtBaudRate.Text = "19200"
                                            f.chkGefahrgut.Checked = True
                                            ' The sFTP server, user and password fields are still
                                            ' empty here, so asking for a fingerprint must mark
                                            ' all three red.
                                            Klicken(f.btnGetFingerprint)
                                            Rot = f.txtsFTPServer.BackColor = Color.Red AndAlso f.txtsFTPUser.BackColor = Color.Red AndAlso f.txtsFTPPass.BackColor = Color.Red
                                            ' Row 0 is the logged-in user 1000; its admin cell
                                            ' must hold the Boolean True.
                                            Admin = f.dtgUser.Rows(0).Cells("colAdmin").Value
                                            ' colFremdId moves up above colID, colID down below colReferenz.
                                            Klick(f.dtgSpalten, "colSpalteHoch", 1)
                                            ' After the move up, row 1 holds colID, so the same
                                            ' row index moves it below colReferenz. The order
                                            ' becomes colFremdId, colReferenz, colID, which is
                                            ' checked after the reload.
                                            Klick(f.dtgSpalten, "colSpalteRunter", 1)
                                            f.dtgSpalten.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("colSpaltenName").Value) = "colKunde").Cells("colSpaltenTitel").Value = "Spediteur"
                                            Uebersicht.dtgStacker.Columns("colKunde").Width = 333
                                            ' The button takes the widths from the open overview,
                                            ' so the 333 set just above ends up in the stored
                                            ' layout.
                                            Klicken(f.btnSpaltenbreite)
                                            ' A new user typed into the grid's empty row, Admin box not touched; a further empty row follows it.
                                            f.TabControl1.SelectedTab = f.tabUser
                                            ' Row 1 is the grid's empty new row. Typing into it
                                            ' turns it into a real row, and a new empty row
                                            ' appears after it.
                                            Eintippen(f.dtgUser, 1, "colCode", "2000")
                                            Eintippen(f.dtgUser, 1, "colName", "Fahrer")
                                            ' Moving the current cell to another row ends the edit
                                            ' of the new row, so its values are committed before
                                            ' saving.
                                            f.dtgUser.CurrentCell = f.dtgUser.Rows(0).Cells("colCode")
                                            ' The new empty row's code turns into "" through the
                                            ' concatenation, which makes it the third entry
                                            ' checked below.
                                            Benutzerzeilen = f.dtgUser.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("colCode").Value & "")).ToArray
                                            ' Saving closes the dialog, and the click at the next
                                            ' line returns.
                                            f.btnBestaetigt.PerformClick()
                                        End Sub)
            Uebersicht.btnEinstellungen.PerformClick()
            Assert.Equal("Spediteur", Uebersicht.dtgStacker.Columns("colKunde").HeaderText)
            Assert.Equal(333, Uebersicht.dtgStacker.Columns("colKunde").Width)
            ' Visible because chkGefahrgut was ticked in the dialog, without reopening the
            ' overview.
            Assert.True(Uebersicht.dtgStacker.Columns("colGefahrgut").Visible)
        End Using
        Assert.Equal({"sFTP", "Samba"}, Wege)
        Assert.DoesNotContain("tabFTP", Reiter)
        Assert.DoesNotContain("tabREST", Reiter)
        Assert.Contains("tabsFTP", Reiter)
        Assert.Contains("tabSamba", Reiter)
        Assert.True(Rot)
        Assert.Equal(Of Object)(True, Admin)
        Assert.Equal({"1000", "2000", ""}, Benutzerzeilen)
        ' Only 1000 and 2000 are stored; the grid's empty new row is not saved as a user.
        Assert.Equal(2L, Wert("SELECT count(*) FROM Userliste"))
        ' A baud rate that is no number is marked red and the dialog stays usable.
        Using Dialog As New frmSettings
            ' Shown without a modal loop, so the test can act on the dialog directly.
            Dialog.Show()
            Dialog.txtBaudRate.Text = "schnell"
            Dialog.btnBestaetigt.PerformClick()
            Assert.Equal(Color.Red, Dialog.txtBaudRate.BackColor)
            Assert.True(Dialog.btnAbbruch.Enabled)
        End Using

        ' Reload reads what the dialog saved, which shows that the values were persisted and not
        ' just left in memory.
        Einstellungen.Reload()
        Assert.Equal("S7", Einstellungen.StackerID)
        Assert.Equal("Samba", Einstellungen.Transferweg)
        Assert.Equal("/tmp/freigabe/in", Einstellungen.SambaVerzIn)
        Assert.Equal(19200, Einstellungen.BaudRate)
        Dim Layout As New clsSpalten
        Layout.Deserialize(Einstellungen.SpaltenDaten)
        Assert.Equal({"colFremdId", "colReferenz", "colID"}, Layout.Spalten.Take(3).Select(Function(s) s.SpaltenName).ToArray)
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "spalten.xml")))

        Dim Fahrer As New LogInData
        Fahrer.LoadByCode("2000")
        Assert.Equal("Fahrer", Fahrer.Name)
        ' Logged in as the new user, who is no admin, the overview must disable the settings
        ' button.
        clsHelpers.MyLogin.LoadByCode("2000")
        Using Uebersicht As New frmContainerUebersicht
            Uebersicht.Show()
            Assert.False(Uebersicht.btnEinstellungen.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' A button on a tab page is clicked as a user does: with its page shown.
    ''' </summary>
    Private Shared Sub Klicken(Knopf As Button)
        ' Walks up the parents to the enclosing tab page. The button has to sit on one; otherwise
        ' the walk runs past the form to Nothing.
        Dim Seite As Control = Knopf.Parent
        Do Until TypeOf Seite Is TabPage
            Seite = Seite.Parent
        Loop
        CType(Seite.Parent, TabControl).SelectedTab = CType(Seite, TabPage)
        Knopf.PerformClick()
    End Sub

    ''' <summary>
    ''' Text typed into a grid cell: the cell becomes current, is edited and the edit ends.
    ''' </summary>
    Private Shared Sub Eintippen(Grid As DataGridView, Zeile As Integer, Spalte As String, Text As String)
        ' The grid gets focus and a current cell before BeginEdit, so an editing control exists
        ' whose text can be set. EndEdit then commits the text to the cell.
        Grid.Focus()
        Grid.CurrentCell = Grid.Rows(Zeile).Cells(Spalte)
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Text
        Grid.EndEdit()
    End Sub

    ''' <summary>
    ''' Raises CellContentClick, as a click on a button cell's content does. Klick raises CellClick
    ''' instead.
    ''' </summary>
    Private Shared Sub Inhaltsklick(Grid As DataGridView, Spalte As String, Zeile As Integer)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(Grid.Columns(Spalte).Index, Zeile)})
    End Sub

    ''' <summary>
    ''' The protocol lists a sent result; "erneut übertragen" queues it again; "reaktivieren"
    ''' restores the finished job from Container_Backup, queues the reactivation and forces a
    ''' relocation of its container, which can't be cancelled, also after picking the spot; a header
    ''' click does nothing.
    ''' </summary>
    <Fact>
    Public Sub Protokoll_sendet_erneut_und_reaktiviert()
        ' Builds the protocol entry: the job is saved, marked finished, its result saved and
        ' exported, which queues an S1_TRM_ transfer.
        Dim Job As New StackerIn With {.FremdID = 71, .Referenz = "R71", .Reeder = "MSK", .ContainerID = "MSKU1234565", .ContainerTyp = "20DV", .PlatzVon = "A01", .PlatzNach = "B01", .Kunde = ""}
        Assert.True(Job.Save())
        ' No WHERE clause is needed, because the fresh database holds only this one container.
        Ausfuehren("UPDATE Container SET Erledigt = 'True'")
        Using Ergebnis As New StackerOut
            Ergebnis.Load(CInt(Wert("SELECT ID FROM Container")))
            Ergebnis.Save()
        End Using
        Call New clsDatenExport().Exportieren()
        ' A click on a button column's header (row -1, as Windows raises it) does nothing.
        Using Protokoll As New frmProtokoll
            Protokoll.Show()
            ' The private handler is called directly with row -1 for the header. Any exception it
            ' raised would come back through Invoke and fail the test.
            GetType(frmProtokoll).GetMethod("dtgProtokoll_CellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Protokoll, {Protokoll.dtgProtokoll, New DataGridViewCellEventArgs(Protokoll.dtgProtokoll.Columns("colErneutUebertragen").Index, -1)})
        End Using

        Dim Zeilen As Integer
        Dim Gesendet As Object = Nothing
        ' Starts as True, so the False asserted later can only come from the value read from the
        ' dialog.
        Dim Abbruch As Boolean = True
        Using Uebersicht As New frmContainerUebersicht
            Uebersicht.Show()
            ' The only job is finished, so the overview lists nothing until it is reactivated.
            Assert.Equal(0, Uebersicht.dtgStacker.Rows.Count)
            ' Each dialog's handler is registered just before the step that opens it: protocol,
            ' then question, then relocation, then spot picker. Because they are nested, each
            ' timer starts only once its parent dialog is showing.
            Beim_Dialog(Of frmProtokoll)(Sub(f)
                                             Zeilen = f.dtgProtokoll.Rows.Count
                                             Gesendet = f.dtgProtokoll.Rows(0).Cells("colUebertragenAm").Value
                                             ' Resending queues the result again, which makes two
                                             ' S1_TRM_ transfers.
                                             Inhaltsklick(f.dtgProtokoll, "colErneutUebertragen", 0)
                                             Beim_Dialog(Of frmMeldungenEntscheidung)(Sub(Frage)
                                                                                          Beim_Dialog(Of frmContainerUmfuhr)(Sub(Umfuhr)
                                                                                                                                 Beim_Dialog(Of frmTextEingaben)(Sub(Platz)
                                                                                                                                                                     Platz.txtStellplatzZiel.Text = "C01"
                                                                                                                                                                     Platz.btnBestaetigt.PerformClick()
                                                                                                                                                                 End Sub)
                                                                                                                                 ' Abbruch is read after the spot has been picked; it
                                                                                                                                 ' must still be disabled there.
                                                                                                                                 Umfuhr.btnStellplatz.PerformClick()
                                                                                                                                 Abbruch = Umfuhr.btnAbbruch.Enabled
                                                                                                                                 Umfuhr.btnBestaetigt.PerformClick()
                                                                                                                             End Sub)
                                                                                          Frage.btnBestaetigt.PerformClick()
                                                                                      End Sub)
                                             Inhaltsklick(f.dtgProtokoll, "colReaktivieren", 0)
                                         End Sub)
            Uebersicht.btnProtokoll.PerformClick()
            ' Reactivation set the job back to unfinished, so it is listed again.
            Assert.Equal(1, Uebersicht.dtgStacker.Rows.Count)
        End Using
        Assert.Equal(1, Zeilen)
        Assert.False(IsDBNull(Gesendet))
        Assert.False(Abbruch)
        ' One transfer comes from the export and one from the resend.
        Assert.Equal(2L, Wert("SELECT count(*) FROM Uebertragungen WHERE Dateiname LIKE 'S1_TRM_%'"))
        Assert.Contains("<ID>71</ID>", CStr(Wert("SELECT Dateiinhalt FROM Uebertragungen WHERE Dateiname LIKE 'S1_REAKT_%'")))
        Assert.Contains("<ContainerID>MSKU1234565</ContainerID>", CStr(Wert("SELECT Dateiinhalt FROM Uebertragungen WHERE Dateiname LIKE 'S1_MOV_%'")))
        Assert.Equal("False", Wert("SELECT Erledigt FROM Container WHERE FremdID = 71"))
    End Sub

    ''' <summary>
    ''' Without a preset container the online picker opens at once with the sync server's list; a
    ''' container that is not in stock exactly once and an empty spot are refused; a valid move is
    ''' queued.
    ''' </summary>
    <Fact>
    Public Sub Umfuhr_prueft_Bestand_und_Stellplatz()
        Einstellungen.AbgleichRestUrl = _Sync.Url
        Directory.CreateDirectory(Path.Combine(_Sync.Daten, "containers"))
        File.WriteAllText(Path.Combine(_Sync.Daten, "containers", "MSKU1234565.json"), "{}")
        clsContainerStackerAnzeigeCache.CacheListe.Clear()
        Dim Angeboten As String() = Nothing
        Dim Markiert As New List(Of Color)
        Using Uebersicht As New frmContainerUebersicht
            Uebersicht.Show()
            Beim_Dialog(Of frmTextEingaben)(Sub(Auswahl)
                                                Dim Bis = Now.AddSeconds(10)
                                                ' Waits up to 10 s for the list, pumping messages.
                                                ' More than one button means the container list has
                                                ' arrived next to the "<=" button.
                                                Do Until Auswahl.flpButtons.Controls.Count > 1 OrElse Now > Bis
                                                    Application.DoEvents()
                                                Loop
                                                Angeboten = Auswahl.flpButtons.Controls.Cast(Of Control).Select(Function(b) b.Text).ToArray
                                                ' Registered before the picker is confirmed at the
                                                ' end of this handler, because that step opens the
                                                ' relocation dialog.
                                                Beim_Dialog(Of frmContainerUmfuhr)(Sub(Umfuhr)
                                                                                       ' Confirmed with an empty spot, which must be
                                                                                       ' refused and the spot field marked red.
                                                                                       Umfuhr.btnBestaetigt.PerformClick()
                                                                                       Markiert.Add(Umfuhr.txtStellplatzZiel.BackColor)
                                                                                       Umfuhr.txtStellplatzZiel.Text = "C01"
                                                                                       ' MSKU7654321 is in stock twice, so it is not in
                                                                                       ' stock exactly once and must be refused.
                                                                                       Umfuhr.txtContainerID.Text = "MSKU7654321"
                                                                                       Umfuhr.btnBestaetigt.PerformClick()
                                                                                       Markiert.Add(Umfuhr.txtContainerID.BackColor)
                                                                                       ' MSKU1234565 is in stock exactly once and C01
                                                                                       ' exists, so this confirmation is accepted and the
                                                                                       ' move is queued.
                                                                                       Umfuhr.txtContainerID.Text = "MSKU1234565"
                                                                                       Umfuhr.btnBestaetigt.PerformClick()
                                                                                   End Sub)
                                                ' The picker's text box is filled with the container
                                                ' number before confirming.
                                                Auswahl.txtStellplatzZiel.Text = "MSKU1234565"
                                                Auswahl.btnBestaetigt.PerformClick()
                                            End Sub)
            Uebersicht.btnUmfuhr.PerformClick()
        End Using
        Assert.Equal({"MSKU1234565", "<="}, Angeboten)
        Assert.Equal({Color.Red, Color.Red}, Markiert)
        Dim Datei = CStr(Wert("SELECT Dateiinhalt FROM Uebertragungen WHERE Dateiname LIKE 'S1_MOV_%'"))
        Assert.Contains("<ContainerID>MSKU1234565</ContainerID>", Datei)
        Assert.Contains("<Stellplatz>C01</Stellplatz>", Datei)
        ' The two refused attempts queued nothing; only the accepted move is stored.
        Assert.Equal(1L, Wert("SELECT count(*) FROM Uebertragungen"))
    End Sub

    ''' <summary>
    ''' Container info for the highlighted job: the sync server's data, hazard classes and UN numbers
    ''' split into their boxes, and the date of the data; nothing for a job without container.
    ''' </summary>
    <Fact>
    Public Sub Containerdaten_zeigen_die_Daten_des_Abgleichservers()
        Einstellungen.AbgleichRestUrl = _Sync.Url
        Directory.CreateDirectory(Path.Combine(_Sync.Daten, "containers"))
        ' The comma-separated hazard classes and UN numbers in this JSON must each be split over
        ' two boxes.
        File.WriteAllText(Path.Combine(_Sync.Daten, "containers", "MSKU1234565.json"),
                          "{""ContainerNR"": ""MSKU1234565"", ""Reeder"": ""MSK"", ""Gefahrenklasse"": ""3,8"", ""UN_Nummer"": ""1203,1993"", ""Aktualisiert"": ""2026-12-01T08:30:00""}")
        ' Job 82 has no container, so no container data can open for it.
        Ausfuehren("INSERT INTO Container (FremdID, Referenz, Reeder, ContainerID, ContainerTyp, PlatzVon, PlatzNach, Wiegen, GewichtSoll, Erledigt) VALUES (81, 'R81', 'MSK', 'MSKU1234565', '20DV', 'A01', 'B01', 'False', 0, 'False'), " &
                   "(82, 'R82', 'MSK', NULL, '20DV', 'A02', 'B02', 'False', 0, 'False')")
        Dim Felder As String() = Nothing
        Using Uebersicht As New frmContainerUebersicht
            Uebersicht.Show()
            ' This one registration stays active after the first click opens nothing, and it
            ' answers the dialog opened by the second click.
            Beim_Dialog(Of ContainerDaten)(Sub(f)
                                               Felder = {f.txtContainerNR.Text, f.txtReeder.Text, f.txtGefahrenKlasse1.Text, f.txtGefahrenKlasse2.Text, f.txtUNNr1.Text, f.txtUNNr2.Text, f.lblStand.Text}
                                               f.btnAbbruch.PerformClick()
                                           End Sub)
            ' The newest job, first in the list, has no container yet: nothing opens.
            Uebersicht.btnContainerDaten.PerformClick()
            Assert.Null(Felder)
            ' Row 1 is job 81, the job with container MSKU1234565.
            Uebersicht.dtgStacker.CurrentCell = Uebersicht.dtgStacker.Rows(1).Cells("colContainer")
            Uebersicht.btnContainerDaten.PerformClick()
        End Using
        ' The date label shows the JSON's Aktualisiert value as day.month.year hours:minutes after
        ' "Stand: ".
        Assert.Equal({"MSKU1234565", "MSK", "3", "8", "1203", "1993", "Stand: 01.12.2026 08:30"}, Felder)
    End Sub
End Class
