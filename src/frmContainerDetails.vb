' A WinForms dialog that shows one container record, lets the operator take over a scale weight,
' set tare, pick a target spot and container ID, and then checks and saves the record. The
' constructor loads the record into the fields, and Load connects a REST or serial scale, or a
' random-weight timer in demo mode, which fills txtGewicht and txtTara. Confirming runs eingabeOK,
' saves the container with retries and then saves a StackerOut row. Closing releases the port, the
' REST link and the on-screen keyboard. Shared state includes _Container, the last rejected weight
' and the on-screen keyboard process, which also blocks the keyboard shortcuts.
Imports SQLite
Public Class frmContainerDetails

    ''' <summary>
    ''' Closed calls ClosePort on this object whether or not OpenComPort ever ran.
    ''' </summary>
    Private _comm As New CommManager
    Private _rest As New RestManager
    Private _Container As New Container
    ''' <summary>
    ''' Set while this form has started the on-screen keyboard; while it is not Nothing, the form's
    ''' KeyDown shortcuts are ignored.
    ''' </summary>
    Private _oskProcess As Process
    ''' <summary>
    ''' Weight of the last confirm attempt rejected for deviation; 0 means none has been rejected
    ''' yet, and it is kept for the life of the form.
    ''' </summary>
    Private _LetztesGewicht As Double = 0
    ''' <summary>
    ''' True only after the container selection dialog returned OK; it is never reset, and
    ''' confirming then records the assignment.
    ''' </summary>
    Private bContainerSet As Boolean = False
    ' The ID box's text at the last completion check; only a longer text is completed.
    Private _LetzteEingabe As String = ""

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Loads the record before the form is shown; the parameterless constructor leaves _Container
    ''' as a new, unloaded Container.
    ''' </summary>
    Public Sub New(ID As Integer)
        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Lade_Container(ID)
    End Sub

    ''' <summary>
    ''' Copies the record into the fields and sets which controls are usable based on the record's
    ''' data.
    ''' </summary>
    Private Sub Lade_Container(id As Integer)
        _Container.Load(id)
        txtReferenz.Text = _Container.Referenz
        txtKennzeichen.Text = _Container.Kennzeichen
        ' A blank plate such as "  " trims to length 0, so the reference field is shown instead.
        If txtKennzeichen.Text.Trim.Length > 0 Then
            lblKennzeichen_Referenz.Text = "Kennz.:"
            txtReferenz.Visible = False
            txtKennzeichen.Visible = True
        Else
            lblKennzeichen_Referenz.Text = "Referenz:"
            txtReferenz.Visible = True
            txtKennzeichen.Visible = False
        End If

        txtReeder.Text = _Container.Reeder
        txtStellplatzVon.Text = _Container.PlatzVon
        txtStellplatzZiel.Text = _Container.PlatzNach
        txtGewichtErwartet.Text = _Container.GewichtSoll
        txtCheckergebnis.Text = _Container.Checkergebnis
        txtBemerkung.Text = _Container.Memo
        txtContainerID.Text = _Container.ContainerID
        ' With an existing ID the field keeps its designer ReadOnly state and the set button is
        ' off; without one, both typing and selection are allowed.
        If _Container.ContainerID.Trim.Length > 0 Then
            btnContainerSet.Enabled = False
        Else
            btnContainerSet.Enabled = True
            txtContainerID.ReadOnly = False
        End If
        ' The watermark shows the container type while the ID box is empty.
        txtContainerID.Watermark = _Container.ContainerTyp ' ggf. im Falle einer Neuanlage den Container Typen anzeigen
        'Gewichtsübernahme deaktivieren falls option gesetzt aber Container einfach anzunehmen
        If _Container.Wiegen Then
            btnGewichtUebernehmen.Enabled = True
        Else
            btnGewichtUebernehmen.Enabled = False
        End If
        ' Any exception from reading ISO_Code is only written to the console, and loading goes on.
        Try
            txtISO_Code.Text = _Container.ISO_Code
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

    End Sub


    Private Sub frmContainerDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' "REST" must match exactly, while "Seriell" is compared trimmed and case-insensitive; any
        ' other value opens no scale.
        If My.Settings.WaagenSchnittstelle = "REST" Then
            OpenREST()
        Else
            If My.Settings.WaagenSchnittstelle.Trim.ToUpper = "Seriell".Trim.ToUpper Then
                OpenComPort()
            End If

        End If
    End Sub

    Private Sub OpenREST()
        With _rest
            .URL = My.Settings.REST_URL
            .Username = My.Settings.REST_Username
            .Password = My.Settings.REST_PASSWORD
            .GewichtTextbox = txtGewicht
            .TaraTextbox = txtTara
            .OpenRest()
        End With
    End Sub

    Private Sub OpenComPort()

        ' In demo or simulation mode no port is opened; the demo timer supplies random weights
        ' instead.
        If (clsHelpers.Demo OrElse clsHelpers.SimulateWeight) Then
            DEMO_Starte_Demo_Modus()
            Exit Sub
        End If
        With _comm

            .PortName = My.Settings.SerialPort
            .Parity = My.Settings.Parity
            .StopBits = My.Settings.StopBits
            .DataBits = My.Settings.DataBits
            .BaudRate = My.Settings.BaudRate
            Select Case My.Settings.CurrentTransmissionType
                Case "Text"
                    .CurrentTransmissionType = CommManager.TransmissionType.Text
                Case Else
                    .CurrentTransmissionType = CommManager.TransmissionType.Hex
            End Select

            .OpenPort()

            .GewichtTextbox = txtGewicht
            .TaraTextbox = txtTara
        End With

    End Sub

    Private Sub CloseComPort()
        _comm.ClosePort()
    End Sub

    ''' <summary>
    ''' All three resources are released regardless of which scale interface was opened.
    ''' </summary>
    Private Sub frmContainerDetails_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        CloseComPort()
        CloseOnScreenKeyboard()
        _rest.CloseRest()
    End Sub

    ''' <summary>
    ''' Starts the keyboard only in tablet mode and only if none is running; a handle to an exited
    ''' process is closed before it is replaced.
    ''' </summary>
    Private Sub ShowOnScreenKeyboard()
        If My.Settings.TabletMode Then
            If (_oskProcess Is Nothing OrElse _oskProcess.HasExited) Then
                If (Not _oskProcess Is Nothing AndAlso _oskProcess.HasExited) Then
                    _oskProcess.Close()
                End If
                _oskProcess = Process.Start("C:\Windows\System32\OSK.EXE")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Kills a running keyboard, frees the handle and clears the field, which makes the form's
    ''' shortcuts work again.
    ''' </summary>
    Private Sub CloseOnScreenKeyboard()
        If (Not _oskProcess Is Nothing) Then
            If (Not _oskProcess.HasExited) Then
                _oskProcess.Kill()
            End If
            _oskProcess.Close()
            _oskProcess = Nothing
        End If
    End Sub

    Private Sub txtContainerID_GotFocus(sender As Object, e As EventArgs) Handles txtContainerID.GotFocus
        If Not txtContainerID.ReadOnly Then
            ShowOnScreenKeyboard()
        End If
    End Sub

    Private Sub txtContainerID_LostFocus(sender As Object, e As EventArgs) Handles txtContainerID.LostFocus
        CloseOnScreenKeyboard()
    End Sub

    Private Sub btnGewichtUebernehmen_Click(sender As Object, e As EventArgs) Handles btnGewichtUebernehmen.Click
        ' The displayed weight is copied only inside MinWeight..MaxWeight, bounds included; e.g.
        ' with 1000..40000, 1500 is taken and 500 is silently ignored.
        If Val(txtGewicht.Text) >= My.Settings.MinWeight AndAlso Val(txtGewicht.Text) <= My.Settings.MaxWeight Then
            txtGewichtTatsaechlich.Text = Val(txtGewicht.Text)
        End If
    End Sub

    ''' <summary>
    ''' Saves only when eingabeOK passes; on a failed check the form stays open with the bad field
    ''' marked.
    ''' </summary>
    Private Sub btnBestaetigt_Click(sender As Object, e As EventArgs) Handles btnBestaetigt.Click

        'Eingaben plausibilisieren
        If eingabeOK() Then

            Dim i As Integer = 0
            'Container Speichern

            If Not Val(txtGewichtTatsaechlich.Text) = 0 Then
                _Container.GewichtIst = Val(txtGewichtTatsaechlich.Text)
            End If
            ' The ID is written only when the record had none, so an existing ID is never
            ' overwritten.
            If _Container.ContainerID.Trim.Length = 0 Then
                _Container.ContainerID = txtContainerID.Text
                ' The assignment row and the used marking are written only for IDs picked in the
                ' selection dialog, not for typed ones.
                If bContainerSet = True Then
                    Dim str As String = "INSERT INTO CONTAINER_Zugewiesen (ContainerID, Datum) VALUES (@ContainerID, @Datum)"
                    Dim p As New Dictionary(Of String, Object)
                    p.Add("@ContainerID", txtContainerID.Text)
                    p.Add("@Datum", clsSqLite.SqlDatum(Now))
                    Using Sql As New clsSqLite
                        Sql.ExecuteWithParametersWithoutDatareader(str, p)
                    End Using
                    ' A failure here is only logged; the assignment row above is already inserted
                    ' by then.
                    Try
                        ContainerUsed.SetContainerUsed(txtContainerID.Text)
                    Catch ex As Exception
                        Console.WriteLine(ex.ToString)
                    End Try
                End If
            End If
            _Container.PlatzNach = txtStellplatzZiel.Text.Trim
            _Container.Tara = Val(txtTara.Text)
            ' With demo data the record is saved but not marked as done.
            If Not frmContainerUebersicht.demodaten Then

                _Container.Erledigt = True

            End If
            ' Save is tried up to 11 times while i counts to 11; DoEvents keeps the screen
            ' responsive between tries. If every try fails, i ends at 11, no StackerOut row is
            ' written and the form stays open.
            While i <= 10 AndAlso Not _Container.Save(False)
                i = i + 1
                System.Windows.Forms.Application.DoEvents() 'die GUI weiterlaufen lassen
            End While
            If i <= 10 Then
                ' The StackerOut row is loaded by the container's MyID and saved only after the
                ' container save succeeded.
                Using StOut As New StackerOut
                    StOut.Load(_Container.MyID)
                    StOut.Save(False)
                End Using

                Me.Close()
                Me.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks the ID, then the weight, then the target spot; the first failure colours its field
    ''' red and returns False, so later fields are not checked.
    ''' </summary>
    Private Function eingabeOK() As Boolean
        With txtContainerID
            .BackColor = SystemColors.Window
            .ForeColor = SystemColors.WindowText
            If txtContainerID.Text.Trim.Length = 0 Then
                .BackColor = Color.Red
                .ForeColor = Color.White
                eingabeOK = False
                Exit Function
            End If
        End With
        'Gewicht
        With txtGewichtTatsaechlich
            If _Container.Wiegen Then

                If _Container.GewichtSoll > 0 Then
                    ' Example: GewichtSoll 20000 gives a tolerance of 2000, so a first entry must
                    ' lie in 18000..22000.
                    Dim Toleranz As Double = _Container.GewichtSoll * 0.1      '10% Toleranz
                    'Abweichung Soll<>Ist größer 10 Prozent
                    If ((Val(.Text) > _Container.GewichtSoll + Toleranz OrElse Val(.Text) < _Container.GewichtSoll - Toleranz) AndAlso _LetztesGewicht = 0) _
                        OrElse clsHelpers.Abweichung(Val(.Text), _LetztesGewicht) > 0.1 Then
                        ' The rejected weight is remembered and the entry cleared, forcing a new
                        ' weighing before the next confirm.
                        _LetztesGewicht = Val(.Text)
                        .BackColor = Color.Red
                        .ForeColor = Color.White
                        Dim f As New frmMeldung("NEU VERWIEGEN!" & vbCrLf & "GEWICHTSABWEICHUNG!")
                        f.ShowDialog()
                        txtGewichtTatsaechlich.Text = "" ' Eingabe löschen 
                        eingabeOK = False
                        Exit Function
                    End If
                End If
                'Absolutes Minmum - Maximum Prüfung
                If Val(.Text) < My.Settings.MinWeight OrElse Val(.Text) > My.Settings.MaxWeight Then
                    .BackColor = Color.Red
                    .ForeColor = Color.White
                    eingabeOK = False
                    Exit Function
                End If

            End If
        End With


        'Platz
        With txtStellplatzZiel
            ' With this setting on, an empty target or one matching any ZielAendernRegEx pattern
            ' is rejected.
            If My.Settings.GueltigerLagerplatzNoetig Then
                .BackColor = SystemColors.Window
                .ForeColor = SystemColors.WindowText
                If .Text.Trim = "" OrElse MussZielGeändertWerden(.Text.Trim) Then
                    .BackColor = Color.Red
                    .ForeColor = Color.White
                    eingabeOK = False
                    Exit Function
                End If
                '1/2017 Es wäre aber in absprache mit den Suchern möglich ANLIEFERUNG als zielstellplatz zu nehmen. Damit würde es etwas übersichtlicher und zuversichtlicher.
                If Not (IsNothing(_Container)) AndAlso _Container.AnAusliefeurng.Trim.Length > 0 Then
                    If _Container.AnAusliefeurng.ToUpper = "Anlieferung".ToUpper Then
                        Dim rgx As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("^[0-9]*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                        If rgx.IsMatch(txtStellplatzZiel.Text) Then
                            .BackColor = Color.Red
                            .ForeColor = Color.White
                            eingabeOK = False
                            Exit Function

                        End If
                    End If
                End If

            End If
            ' The forbidden-spot lookup runs whether or not the setting above is on.
            If StellplatzNichtErlaubt(.Text) Then
                .BackColor = Color.Red
                .ForeColor = Color.White
                eingabeOK = False
                Exit Function
            End If
        End With
        eingabeOK = True
    End Function

    ''' <summary>
    ''' Uses SQL LIKE, so % and _ in the input or in the table rows act as wildcards; blank input is
    ''' never forbidden, and any matching row gives True.
    ''' </summary>
    Private Function StellplatzNichtErlaubt(Stellplatz As String) As Boolean
        If Stellplatz.Trim.Length > 0 Then
            Using Sql As New clsSqLite
                Dim p As New Dictionary(Of String, Object)
                p.Add("@Stellplatz", Stellplatz)
                Sql.ExecuteWithParametersAsDatareader("Select Stellplatz from Stellplaetze_Nicht_Erlaubt " & _
                                                      "WHERE Stellplatz like @Stellplatz", p)
                If Sql.DataReader.Read Then
                    StellplatzNichtErlaubt = True
                    Exit Function
                End If
            End Using
        End If

        StellplatzNichtErlaubt = False
    End Function
    ''' <summary>
    ''' Each stored pattern is compiled and tested in turn, and the first match returns True; an
    ''' unanchored pattern matches anywhere in the text, and an empty table gives False.
    ''' </summary>
    Private Function MussZielGeändertWerden(Stellplatz As String) As Boolean
        Using Sql As New clsSqLite
            Sql.ExecuteWithParametersAsDatareader("Select RegEx from ZielAendernRegEx", Nothing)

            While Sql.DataReader.Read
                Dim r As New System.Text.RegularExpressions.Regex(Sql.DataReader("RegEx"))

                If r.IsMatch(Stellplatz) Then
                    MussZielGeändertWerden = True

                    Exit Function
                End If
            End While
        End Using
        MussZielGeändertWerden = False
    End Function


    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub btnAbbruch_Click(sender As Object, e As EventArgs) Handles btnAbbruch.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub tmrDemoModus_Tick(sender As Object, e As EventArgs) Handles tmrDemoModus.Tick
        Demo_Gewicht_Simulation()
    End Sub

    Private Sub DEMO_Starte_Demo_Modus()
        Demo_Gewicht_Simulation()
        tmrDemoModus.Enabled = True
    End Sub

    ''' <summary>
    ''' Simulates a net weight for demo mode, called once at start and then on every timer tick.
    ''' </summary>
    Private Sub Demo_Gewicht_Simulation()
        Static Rnd As New Random
        Dim Bruttogewicht As Double

        If Val(txtGewichtErwartet.Text) > 0 Then
            ' Random.Next has an exclusive upper bound; e.g. expected 20000 gives gross
            ' 18000..21999, and with tare 2000 the display shows 16000..19999.
            Bruttogewicht = Rnd.Next(Val(txtGewichtErwartet.Text) * 0.9, Val(txtGewichtErwartet.Text) * 1.1)
        Else
            Bruttogewicht = Rnd.Next(My.Settings.MinWeight, My.Settings.MaxWeight)
        End If
        txtGewicht.Text = Bruttogewicht - Val(txtTara.Text)
    End Sub

    ''' <summary>
    ''' Completion runs only while the ID box is editable.
    ''' </summary>
    Private Sub txtContainerID_TextChanged(sender As Object, e As EventArgs) Handles txtContainerID.TextChanged
        If Not txtContainerID.ReadOnly Then
            update_textbox()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the distinct stock IDs of the same shipping line that start with the input, cut to
    ''' one character longer than the input, and completes the input when exactly one exists.
    ''' </summary>
    Private Sub update_textbox()

        Dim Liste As New List(Of String)
        Using Sql As New clsSqLite

            ' Example: input "MSKU1" with stock "MSKU1234567" and "MSKU1299999" gives only
            ' "MSKU12"; the next round gives "MSKU123" and "MSKU129", so completion stops there.
            Dim str As String = "select distinct substr(ContainerID,1,length(@Eingabe)+1) as Cont from Bestand " & _
                                "WHERE Reeder like @Reeder AND ContainerID like @EingabeProzent"
            Dim p As New Dictionary(Of String, Object)
            p.Add("@Reeder", _Container.Reeder)
            p.Add("@Eingabe", txtContainerID.Text)
            p.Add("@EingabeProzent", txtContainerID.Text & "%")
            Sql.ExecuteWithParametersAsDatareader(str, p)
            While Sql.DataReader.Read
                Liste.Add(Sql.DataReader("Cont").ToString)
            End While
            Sql.DataReader.Close()
        End Using
        Dim bLaenger As Boolean = txtContainerID.Text.Length > _LetzteEingabe.Length
        _LetzteEingabe = txtContainerID.Text
        Select Case Liste.Count
            Case 1
                ' Setting Text raises TextChanged again, so the prefix keeps growing one character
                ' per round while only one continuation exists. A deleted character is not added
                ' again.
                If bLaenger Then txtContainerID.Text = Liste(0)
        End Select
        ' Moves the caret to the end so typing goes on after any completed part.
        txtContainerID.Select(txtContainerID.Text.Length, 0)

    End Sub

    ''' <summary>
    ''' Shortcuts work only while no on-screen keyboard is open; each action has an F-key and a
    ''' digit key, and Back confirms.
    ''' </summary>
    Private Sub frmContainerDetails_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If _oskProcess Is Nothing Then
            Select Case e.KeyCode
                Case Keys.Escape
                    btnAbbruch.PerformClick()
                Case Keys.F9, Keys.D8
                    btnTara.PerformClick()
                Case Keys.F4, Keys.D3
                    btnStellplatz.PerformClick()
                Case Keys.F5, Keys.D4
                    btnGewichtUebernehmen.PerformClick()
                Case Keys.F6, Keys.D5
                    btnContainerSet.PerformClick()
                Case Keys.F12, Keys.Back
                    btnBestaetigt.PerformClick()
                Case Keys.F1, Keys.D0
                    ManuelleGewichtseingabe()
            End Select
        End If
    End Sub

    Private Sub txtStellplatzZiel_Leave(sender As Object, e As EventArgs) Handles txtStellplatzZiel.Leave
        CloseOnScreenKeyboard()
    End Sub
    ''' <summary>
    ''' Manual entry is offered only while the weight display shows the placeholder "- - - - -".
    ''' </summary>
    Private Sub ManuelleGewichtseingabe()
        If txtGewicht.Text = "- - - - -" Then
            Dim f As New frmGewichtManuell(Val(txtGewichtErwartet.Text))
            ' Reset first, so a cancelled dialog or a zero value leaves the weight marked as not
            ' manual.
            _Container.GewichtManuell = False
            If f.ShowDialog = DialogResult.OK Then
                If f.DialogValue > 0 Then
                    txtGewichtTatsaechlich.Text = f.DialogValue
                    _Container.GewichtManuell = True
                End If
            End If
        End If
    End Sub

    Private Sub btnTara_Click(sender As Object, e As EventArgs) Handles btnTara.Click
        ' Toggles the tare: with no tare the current weight (if not negative) becomes the tare;
        ' otherwise it is reset to 0, and the button text and colour show the state.
        If Val(txtTara.Text) = 0 Then
            If Val(txtGewicht.Text) >= 0 Then
                txtTara.Text = Val(txtGewicht.Text)
                btnTara.Text = "Tara entfernen (F9)"
                btnTara.BackColor = Color.Yellow
            End If
        Else
            txtTara.Text = 0
            btnTara.Text = "Tara (F9)"
            btnTara.BackColor = SystemColors.Control
        End If

    End Sub


    Private Sub txtStellplatzZiel_KeyDown(sender As Object, e As KeyEventArgs) Handles txtStellplatzZiel.KeyDown
        If (e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape) Then
            CloseOnScreenKeyboard()
        End If
    End Sub

    ''' <summary>
    ''' Cancel and confirm are disabled and greyed while the spot dialog is open, then their earlier
    ''' colours are restored; the dialog is given txtStellplatzZiel as PlatzTextbox.
    ''' </summary>
    Private Sub btnStellplatz_Click(sender As Object, e As EventArgs) Handles btnStellplatz.Click
        Dim ButtonColor1 As System.Drawing.Color = btnAbbruch.BackColor

        Dim ButtonColor2 As System.Drawing.Color = btnBestaetigt.BackColor
        btnAbbruch.Enabled = False
        btnBestaetigt.Enabled = False
        btnAbbruch.BackColor = Drawing.Color.Gray
        btnBestaetigt.BackColor = Drawing.Color.Gray

        Dim f As New frmTextEingaben(frmTextEingaben.eTyp.Stellplatz, "", "", False)
        f.PlatzTextbox = txtStellplatzZiel
        f.ShowDialog()
        btnAbbruch.Enabled = True
        btnBestaetigt.Enabled = True
        btnAbbruch.BackColor = ButtonColor1
        btnBestaetigt.BackColor = ButtonColor2
    End Sub

    Private Sub btnContainerSet_Click(sender As Object, e As EventArgs) Handles btnContainerSet.Click
        ' The dialog gets the shipping line, ISO code, delivery setting and dangerous-goods flag,
        ' and is given the ID box as PlatzTextbox.
        Dim f As New frmTextEingaben(frmTextEingaben.eTyp.Container, _Container.Reeder, _Container.ISO_Code, My.Settings.NichtHeuteAngeliefert, _Container.Gefahrgut)
        f.PlatzTextbox = txtContainerID
        If f.ShowDialog() = DialogResult.OK Then
            bContainerSet = True
        End If
    End Sub

    Private Sub txtCheckergebnis_TextChanged(sender As Object, e As EventArgs) Handles txtCheckergebnis.TextChanged
        ' Colours by the first letter in any case: U red, S green, N yellow; other or empty text
        ' gets the default colours.
        Select Case Mid(txtCheckergebnis.Text.ToUpper, 1, 1)
            Case "U"
                txtCheckergebnis.BackColor = Color.Red
                txtCheckergebnis.ForeColor = Color.White
            Case "S"
                txtCheckergebnis.BackColor = Color.LightGreen
                txtCheckergebnis.ForeColor = Color.Black
            Case "N"
                txtCheckergebnis.BackColor = Color.Yellow
                txtCheckergebnis.ForeColor = Color.Black
            Case Else
                txtCheckergebnis.BackColor = SystemColors.Window
                txtCheckergebnis.ForeColor = SystemColors.WindowText
        End Select

    End Sub

    ''' <summary>
    ''' Retries weight parsing only for a serial scale whose port is open; any exception is only
    ''' logged, so the timer keeps running.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If My.Settings.WaagenSchnittstelle.Trim.ToUpper = "Seriell".Trim.ToUpper Then
                If _comm.IsOpen Then
                    ' -- Den Text im GewichtTextbox(Internes Attribut das durch GewichtTextbox gesetzt wurde ) parsen = Retry
                    Console.WriteLine("timer")
                    _comm.Reparse_Weight(True)
                End If
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

    End Sub
End Class
