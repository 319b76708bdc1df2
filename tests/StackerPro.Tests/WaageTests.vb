Imports System.Reflection
Imports System.Threading

<Collection("SyncServer")>
Public Class WaageTests

    ''' <summary>
    ''' Shared fixture of the "SyncServer" collection; its Daten folder and Url feed the REST scale
    ''' test.
    ''' </summary>
    Private ReadOnly _Sync As SyncServerFixture
    ''' <summary>
    ''' The tests change this shared settings instance, so the constructor reloads it before each
    ''' test sets its own values.
    ''' </summary>
    Private ReadOnly Einstellungen As Global.StackerPro.My.MySettings = Global.StackerPro.My.MySettings.Default

    Public Sub New(Sync As SyncServerFixture)
        _Sync = Sync
        ' A new database per test is why the container inserted below is expected to get ID 1,
        ' which every test opens and queries.
        Datenbank_Neu()
        Einstellungen.Reload()
        Einstellungen.StackerID = "S1"
        clsHelpers.MyLogin.LoadByCode("1000")
        ' Wiegen is set and GewichtSoll is 20000, the net weight the REST test arrives at.
        Ausfuehren("INSERT INTO Container (FremdID, Referenz, Reeder, ContainerID, ContainerTyp, PlatzVon, PlatzNach, Wiegen, GewichtSoll, Erledigt) " &
                   "VALUES (31, 'R31', 'MSK', 'MSKU1234565', '40HC', 'A01', 'B01', 'True', 20000, 'False')")
    End Sub

    ''' <summary>
    ''' Polls for up to 15 seconds while pumping the message loop, so form timers and events can
    ''' run. On timeout it returns quietly and the following Assert reports the failure.
    ''' </summary>
    Private Shared Sub Warte_auf(Bedingung As Func(Of Boolean))
        Dim Bis = Now.AddSeconds(15)
        Do Until Bedingung() OrElse Now > Bis
            Application.DoEvents()
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' The REST scale's reading shows net of the tara, follows a changed weight, and Bestaetigt
    ''' sends the tara with the result.
    ''' </summary>
    <Fact>
    Public Sub REST_Waage_mit_Tara()
        ' The test expects the REST scale to report the number in this file, here 25400.
        File.WriteAllText(Path.Combine(_Sync.Daten, "weight.txt"), "25400")
        Einstellungen.WaagenSchnittstelle = "REST"
        Einstellungen.REST_URL = _Sync.Url
        Einstellungen.REST_Username = "waage"
        Einstellungen.REST_PASSWORD = "geheim"
        Dim Details As New frmContainerDetails(1)
        Details.Show()
        Warte_auf(Function() Details.txtGewicht.Text = "25400")
        Assert.Equal("25400", Details.txtGewicht.Text)
        ' Tara takes the current 25400, so the later reading of 45400 should show 45400 − 25400 =
        ' 20000.
        Details.btnTara.PerformClick()
        File.WriteAllText(Path.Combine(_Sync.Daten, "weight.txt"), "45400")
        Warte_auf(Function() Details.txtGewicht.Text = "20000")
        Assert.Equal("20000", Details.txtGewicht.Text)
        Details.btnGewichtUebernehmen.PerformClick()
        Details.btnBestaetigt.PerformClick()
        ' Bestaetigt is expected to save and close the form.
        Assert.True(Details.IsDisposed)
        Assert.Equal(20000.0, CDbl(Wert("SELECT GewichtIst FROM Container WHERE ID = 1")))
        Dim Rueckmeldung = CStr(Wert("SELECT Dateiinhalt FROM Uebertragungen WHERE ParentID = 1"))
        Assert.Contains("<Tara>25400</Tara>", Rueckmeldung)
        Assert.DoesNotContain("<GewichtManuell>", Rueckmeldung)
    End Sub

    ''' <summary>
    ''' With no reading, F1 asks for the weight by hand; the result says so.
    ''' </summary>
    <Fact>
    Public Sub Gewicht_von_Hand()
        Einstellungen.WaagenSchnittstelle = "keine"
        Dim Details As New frmContainerDetails(1)
        Details.Show()
        ' The handler is registered before F1 is sent, because the manual-weight dialog opens
        ' modally and would otherwise block the test.
        Beim_Dialog(Of frmGewichtManuell)(Sub(f)
                                              f.txtGewicht.Text = "19999"
                                              f.btnBestaetigt.PerformClick()
                                          End Sub)
        ' OnKeyDown is protected, so reflection raises F1 on the form without real keyboard input.
        GetType(Form).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Details, {New KeyEventArgs(Keys.F1)})
        Assert.Equal("19999", Details.txtGewichtTatsaechlich.Text)
        Details.btnBestaetigt.PerformClick()
        Assert.Equal("True", Wert("SELECT GewichtManuell FROM Container WHERE ID = 1"))
        Dim Rueckmeldung = CStr(Wert("SELECT Dateiinhalt FROM Uebertragungen WHERE ParentID = 1"))
        Assert.Contains("<GewichtManuell>true</GewichtManuell>", Rueckmeldung)
        Assert.DoesNotContain("<Tara>", Rueckmeldung)
    End Sub

    ''' <summary>
    ''' The serial scale on a pseudo-terminal: the number of the last complete line, less the tara;
    ''' in Hex mode the same after decoding the hex pairs.
    ''' </summary>
    <Fact>
    Public Sub Serielle_Waage_liest_die_letzte_vollstaendige_Zeile()
        ' The same readings are checked in plain text and in Hex transmission.
        For Each Art In {CommManager.TransmissionType.Text, CommManager.TransmissionType.Hex}
            ' A random suffix keeps the pseudo-terminal links of the two passes apart.
            Dim Ende = "/tmp/stackerpro_waage_" & Guid.NewGuid.ToString("N").Substring(0, 8)
            ' socat links two pseudo-terminals, so bytes written to end b arrive at end a, where
            ' the scale listens.
            Dim Paar = Process.Start(New ProcessStartInfo("socat", String.Format("pty,raw,echo=0,link={0}a pty,raw,echo=0,link={0}b", Ende)) With {.UseShellExecute = False})
            Try
                ' socat creates the links asynchronously, so the test waits until both exist.
                Warte_auf(Function() File.Exists(Ende & "a") AndAlso File.Exists(Ende & "b"))
                Using Waage As New CommManager With {.PortName = Ende & "a", .CurrentTransmissionType = Art, .GewichtTextbox = New TextBox, .TaraTextbox = New TextBox With {.Text = "0"}}
                    Waage.OpenPort()
                    Assert.True(Waage.IsOpen)
                    Dim Senden = Sub(sText As String)
                                     ' In Hex mode each character becomes two uppercase hex
                                     ' digits, for example "2" becomes "32".
                                     If Art = CommManager.TransmissionType.Hex Then sText = String.Concat(sText.Select(Function(c) AscW(c).ToString("X2")))
                                     Using Gegenstelle As New FileStream(Ende & "b", FileMode.Open, FileAccess.Write)
                                         Dim Bytes = Text.Encoding.ASCII.GetBytes(sText)
                                         Gegenstelle.Write(Bytes, 0, Bytes.Length)
                                     End Using
                                     ' The pause gives the bytes time to reach the port before the
                                     ' reading is parsed again.
                                     Thread.Sleep(300)
                                     Waage.Reparse_Weight(True)
                                 End Sub
                    ' Only the complete line "25400 kg" counts. The trailing "   25" stays
                    ' unfinished, and with tara 0 the result is 25400.
                    Senden("   25400 kg" & vbCrLf & "   25")
                    Assert.Equal("25400", Waage.GewichtTextbox.Text)
                    Waage.TaraTextbox.Text = "2200"
                    ' This completes the line "   25500 kg", and 25500 − 2200 tara gives 23300.
                    Senden("500 kg" & vbCrLf)
                    Assert.Equal("23300", Waage.GewichtTextbox.Text)
                End Using
            Finally
                ' Ends socat if it is still running, so its pseudo-terminals do not outlive the
                ' pass.
                If Not Paar.HasExited Then Paar.Kill()
            End Try
        Next
    End Sub
End Class
