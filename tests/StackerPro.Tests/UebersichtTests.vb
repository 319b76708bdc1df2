''' <summary>
''' Fills a fresh database with three jobs, stores a column layout and ascending order in the
''' settings, opens the overview and checks its grid. Job 12 is finished, so only 11 and 13 appear,
''' in that order. The layout moves colKunde to the front under a new title and shows colReferenz.
''' Finally reloads the settings, so the changed layout and order do not reach later tests.
''' </summary>
Public Class UebersichtTests

    <Fact>
    Public Sub Uebersicht_listet_offene_Auftraege_in_Reihenfolge_und_Spalten_der_Einstellungen()
        Datenbank_Neu()
        Ausfuehren("INSERT INTO Container (FremdID, Referenz, Reeder, ContainerID, ContainerTyp, PlatzVon, PlatzNach, Wiegen, GewichtSoll, Erledigt, Kunde, ErledigtBis) VALUES " &
                   "(11, 'R1', 'MSK', 'MSKU1234565', '40HC', 'A01', 'B01', 'True', 20000, 'False', 'Kunde A', NULL), " &
                   "(12, 'R2', 'HLC', 'HLCU7654321', '20DV', 'A02', 'B02', 'False', 0, 'True', 'Kunde B', NULL), " &
                   "(13, 'R3', 'CMA', '', '20DV', 'A03', 'B03', 'False', 0, 'False', 'Kunde C', '2000-01-01 08:00:00')")
        Dim Layout As New clsSpalten
        Layout.init()
        Dim Kunde = Layout.Spalten.Single(Function(s) s.SpaltenName = "colKunde")
        Kunde.Titel = "Spediteur"
        Layout.Spalten.Remove(Kunde)
        Layout.Spalten.Insert(0, Kunde)
        Layout.Spalten.Single(Function(s) s.SpaltenName = "colReferenz").Visible = True
        Global.StackerPro.My.MySettings.Default.SpaltenDaten = Layout.Serialize()
        Global.StackerPro.My.MySettings.Default.Sortierung = "ASC"
        Try
            Using Uebersicht As New frmContainerUebersicht
                Uebersicht.Show()
                With Uebersicht.dtgStacker
                    Assert.Equal({11L, 13L}, .Rows.Cast(Of DataGridViewRow).Select(Function(r) CLng(r.Cells("colFremdId").Value)).ToArray())
                    ' The container cell joins the ContainerID and the type with " / ".
                    Assert.Equal("MSKU1234565 / 40HC", .Rows(0).Cells("colContainer").Value)
                    Assert.Equal("Spediteur", .Columns("colKunde").HeaderText)
                    Assert.Equal(0, .Columns("colKunde").DisplayIndex)
                    Assert.True(.Columns("colReferenz").Visible)
                    Assert.False(.Columns("colID").Visible)
                    Assert.False(.Columns("colGefahrgut").Visible)
                    ' Row 1 is job 13, the only job with ErledigtBis set, and it is the one drawn
                    ' orange.
                    Assert.Equal(Color.Orange, .Rows(1).DefaultCellStyle.BackColor)
                    Assert.NotEqual(Color.Orange, .Rows(0).DefaultCellStyle.BackColor)
                End With
            End Using
        Finally
            Global.StackerPro.My.MySettings.Default.Reload()
        End Try
    End Sub
End Class
