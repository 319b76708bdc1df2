''' <summary>
''' Checks the container picker's warnings for a container the sync server knows about: a remark and
''' an inspection result served as a JSON file from the fixture's data folder, and a recent
''' assignment recorded through ContainerUsed. The constructor rebuilds the database, points the
''' settings at the shared fixture's URL and stocks one container, so each test starts from the same
''' state. Each confirmation dialog is answered by a Beim_Dialog handler that is set up before the
''' button click that raises it.
''' </summary>
<Collection("SyncServer")>
Public Class ContainerwarnungTests

    Private ReadOnly _Sync As SyncServerFixture

    Public Sub New(Sync As SyncServerFixture)
        _Sync = Sync
        Datenbank_Neu()
        ' MySettings.Default is one object for the whole test run, so Reload drops values left by
        ' earlier tests before StackerID and the sync URL are set.
        Global.StackerPro.My.MySettings.Default.Reload()
        Global.StackerPro.My.MySettings.Default.StackerID = "S1"
        Global.StackerPro.My.MySettings.Default.AbgleichRestUrl = _Sync.Url
        Ausfuehren("INSERT INTO Bestand (Reeder, ContainerID) VALUES ('MSK', 'MSKU4444444')")
    End Sub

    ''' <summary>
    ''' The sync server's remark, inspection state and recent assignment each ask before the
    ''' container is taken; No keeps the picker open with nothing taken.
    ''' </summary>
    <Fact>
    Public Sub Bemerkung_Innencheck_und_Zuweisung_fragen_nach()
        Directory.CreateDirectory(Path.Combine(_Sync.Daten, "containers"))
        ' The file is named after the container ID, and its remark and inspection result are the
        ' texts the later questions must contain.
        File.WriteAllText(Path.Combine(_Sync.Daten, "containers", "MSKU4444444.json"), "{""InnencheckErgebnis"": ""Unserviceable"", ""Bemerkung"": ""Delle links""}")
        ContainerUsed.SetContainerUsed("MSKU4444444")
        Dim Ziel As New TextBox
        Using Picker As New frmTextEingaben(frmTextEingaben.eTyp.Container, "MSK") With {.PlatzTextbox = Ziel}
            Picker.Show()
            Picker.txtStellplatzZiel.Text = "MSKU4444444"
            Assert.Equal(Color.Red, Picker.txtStellplatzZiel.BackColor)

            Dim Fragen As New List(Of String)
            ' Answering No to the first question ends the check there, so the refused round adds
            ' exactly one entry to Fragen.
            Beim_Dialog(Of frmMeldungenEntscheidung)(Sub(f)
                                                         Fragen.Add(f.Label1.Text)
                                                         f.btnAbbruch.PerformClick()
                                                     End Sub)
            Picker.btnBestaetigt.PerformClick()
            Assert.True(Picker.Visible)
            Assert.Equal("", Ziel.Text)

            Dim Ja As Action = Nothing
            ' Ja is declared before it is assigned so the lambda can call itself; each handler
            ' registers the next one before clicking Yes, so a handler is in place for the
            ' following question.
            Ja = Sub() Beim_Dialog(Of frmMeldungenEntscheidung)(Sub(f)
                                                                    Fragen.Add(f.Label1.Text)
                                                                    ' Fragen already holds one entry from the refused
                                                                    ' round, so the counts 2 and 3 re-register and 4
                                                                    ' stops: the accepted round answers three questions.
                                                                    If Fragen.Count < 4 Then Ja()
                                                                    f.btnBestaetigt.PerformClick()
                                                                End Sub)
            Ja()
            Picker.btnBestaetigt.PerformClick()
            Assert.Equal("MSKU4444444", Ziel.Text)
            ' Index 0 is the refused round's question; indexes 1 to 3 are the accepted round in
            ' order: remark, inspection state, assignment.
            Assert.Contains("Delle links", Fragen(0))
            Assert.Contains("Delle links", Fragen(1))
            Assert.Contains("Unserviceable", Fragen(2))
            Assert.Contains("gerade einem anderen Vorgang zugewiesen", Fragen(3))
        End Using
    End Sub
End Class
