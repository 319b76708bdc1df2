''' <summary>
''' Lets the user build a storage-place or container identifier by tapping generated buttons, each
''' appending the next run of characters the loaded candidates share, and hands the confirmed value
''' to PlatzTextbox. Candidates are loaded once into _Daten, either from local SQLite tables or, for
''' the online type, from a REST list that is cached for ten minutes. Each tap edits
''' txtStellplatzZiel and calls Lade_ShowButtons, which loads while _Daten is Nothing and otherwise
''' rebuilds the buttons from Suche_Daten. Online loading finishes on a worker thread, so
''' Show_Buttons, AddButton and Hide_Warten marshal themselves onto the UI thread. Confirming needs
''' an exact, case-insensitive match, plus prompts for the Container type.
''' </summary>
Public Class frmTextEingaben
#Region "Enums"
    Public Enum eTyp
        Stellplatz
        Container
        ContainerOnline
    End Enum

#Region "Klasse zur Übertragung der Vorbelegung von ContainerNr"
    ''' <summary>
    ''' Shape of one element of the JSON array returned by GetContainerList; its C value becomes one
    ''' cached container number.
    ''' </summary>
    Public Class tempRestDatenAnzeige
        Public Property C As String
    End Class
#End Region

#End Region

#Region "Properties"
    ''' <summary>
    ''' All candidate strings for the current type. It stays Nothing until a load adds its first
    ''' row, and Lade_ShowButtons treats Nothing as "not loaded yet", so a SQLite load that yields
    ''' no rows is repeated on every tap.
    ''' </summary>
    Private _Daten As List(Of String) = Nothing
    ''' <summary>
    ''' Buttons of the current rebuild, kept so Show_Buttons can dispose them before creating the
    ''' next set.
    ''' </summary>
    Private _Buttons As New List(Of Button)
    Private _Typ As eTyp
    Private Const ButtonFontSize As Single = 20.25
    Private Const MinButtonFontSize As Single = 14

    ''' <summary>
    ''' Receives the confirmed text in btnBestaetigt_Click, so the caller must assign it before the
    ''' user can confirm.
    ''' </summary>
    Public PlatzTextbox As TextBox

    ''' <summary>
    ''' Optional filters for the Container query; _ISO_Code is only applied together with a
    ''' non-empty _Reeder.
    ''' </summary>
    Public _Reeder As String = ""
    Public _ISO_Code As String = ""

    ''' <summary>
    ''' Wait window shown during loads; Hide_Warten closes it, after which Show_Warten creates a
    ''' fresh one.
    ''' </summary>
    Private formWarten As New frmWarten
    ''' <summary>
    ''' Inspection result and remark of the typed container, refreshed in
    ''' txtStellplatzZiel_TextChanged and read when confirming.
    ''' </summary>
    Private _Innencheckergebnis As String
    Private _Bemerkung As String
    ''' <summary>
    ''' When True, the Container query leaves out rows whose Eingang date is today or later.
    ''' _Gefahrgut True restricts the query to rows whose Gefahrgut column is 'True'; False and
    ''' Nothing apply no filter.
    ''' </summary>
    Private _NichtHeuteAngeliefert As Boolean = False
    Private _Gefahrgut As Nullable(Of Boolean) = Nothing

    ''' <summary>
    ''' Lets Hide_Warten re-invoke itself on the form's thread.
    ''' </summary>
    Private Delegate Sub Hide_WartenDelegate()

    ''' <summary>
    ''' Evaluated anew on each read, by asking ContainerUsed about the current text.
    ''' </summary>
    Private ReadOnly Property _Container_kuerzlich_Zugewiesen As Boolean
        Get
            Return ContainerUsed.GetContainerUsed(txtStellplatzZiel.Text)
        End Get
    End Property
#End Region

    Public Sub New(Typ As eTyp, Optional Reeder As String = "", Optional ISO_Code As String = "", Optional NichtHeuteAngeliefert As Boolean = False, Optional Gefahrgut As Boolean? = Nothing)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _Typ = Typ
        _Reeder = Reeder
        _ISO_Code = ISO_Code
        _NichtHeuteAngeliefert = NichtHeuteAngeliefert
        _Gefahrgut = Gefahrgut

        ' Optional parameters can still be passed Nothing explicitly; normalising to "" keeps the
        ' .Trim calls in Lade_Container from failing.
        If IsNothing(_Reeder) Then _Reeder = ""
        If IsNothing(_ISO_Code) Then _ISO_Code = ""


    End Sub


    ''' <summary>
    ''' Sets the caption by type, then performs the first load, which also builds the first buttons.
    ''' </summary>
    Private Sub frmTextEingaben_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case _Typ
            Case eTyp.Stellplatz
                Me.Text = "Stellplatz"
            Case eTyp.Container, eTyp.ContainerOnline
                Me.Text = "Container"
        End Select

        Lade_ShowButtons()


    End Sub

    ''' <summary>
    ''' Reads all places in sorted order; DoEvents inside the loop keeps the wait window painting
    ''' during long reads.
    ''' </summary>
    Private Sub Lade_Stellplaetze()
        Show_Warten()

        Using oClsSqLite As New SQLite.clsSqLite
            oClsSqLite.ExecuteWithParametersAsDatareader("select Stellplatz from Stellplaetze ORDER BY Stellplatz", Nothing)

            Do While oClsSqLite.DataReader.Read

                ' Created only when a row arrives (see _Daten).
                If IsNothing(_Daten) Then
                    _Daten = New List(Of String)
                End If

                _Daten.Add(CStr(oClsSqLite.DataReader("Stellplatz")))

                Application.DoEvents()
            Loop
        End Using

        Show_Buttons()
        Hide_Warten()
    End Sub

    Private Sub Lade_Container()
        Show_Warten()

        Using oClsSqLite As New SQLite.clsSqLite
            Dim sSQL As String = ""
            Dim dSqlParameter As New Dictionary(Of String, Object)

            ' SQLite's LIKE without a wildcard in the value matches the whole value while ignoring
            ' ASCII case. An _ISO_Code given without _Reeder is ignored.
            If _Reeder.Trim.Length > 0 Then
                dSqlParameter.Add("@Reeder", _Reeder)

                If _ISO_Code.Trim.Length > 0 Then
                    dSqlParameter.Add("@ISO_Code", _ISO_Code)
                    sSQL = "select ContainerID FROM Bestand WHERE Reeder like @Reeder AND ISO_Code like @ISO_Code"
                Else
                    sSQL = "select ContainerID FROM Bestand WHERE Reeder like @Reeder"
                End If
            Else
                ' "1 = 1" gives the optional clauses below something to append " AND ..." to.
                sSQL = "select ContainerID FROM Bestand WHERE 1 = 1"
            End If

            If _NichtHeuteAngeliefert Then 'Bei einer AnmeldungLeerVerladung sollen ohne Container verwendet werden die heute angeliefert wurden und keine leeren im Auto sind
                ' Keeps rows received before today plus rows with no Eingang at all; the date is
                ' written into the SQL text rather than passed as a parameter.
                sSQL = String.Format("{0} AND (Date(Eingang) < Date('{1}') OR Eingang is null)", sSQL, SQLite.clsSqLite.SqlDatum(Now))
            End If

            ' Only an explicit True adds a filter; False and Nothing both return rows regardless
            ' of Gefahrgut.
            If _Gefahrgut.GetValueOrDefault Then
                sSQL = String.Format("{0} AND Gefahrgut = 'True'", sSQL)
            End If


            oClsSqLite.ExecuteWithParametersAsDatareader(sSQL, dSqlParameter)

            Do While oClsSqLite.DataReader.Read

                If IsNothing(_Daten) Then
                    _Daten = New List(Of String)
                End If

                _Daten.Add(CStr(oClsSqLite.DataReader("ContainerID")))
            Loop
        End Using

        Show_Buttons()
        Hide_Warten()
    End Sub

    Private Sub Lade_ContainerAnzeige()
        ' With no AbgleichRestUrl configured nothing happens, not even the wait window, and _Daten
        ' stays Nothing.
        If My.Settings.AbgleichRestUrl.Trim.Length > 0 Then
            Show_Warten()

            ' Set before the request, so a tap during the request only rebuilds from the still
            ' growing list instead of starting a second load.
            If IsNothing(_Daten) Then
                _Daten = New List(Of String)
            End If

            ' Refetches when the cache is ten or more minutes old or empty. For example, a cache
            ' filled eleven minutes ago triggers a request, while a non-empty cache filled nine
            ' minutes ago is reused.
            If clsContainerStackerAnzeigeCache.Zeitpunkt <= Now.AddMinutes(-10) OrElse clsContainerStackerAnzeigeCache.CacheListe.Count = 0 Then

                Dim client As New RestSharp.RestClient(My.Settings.AbgleichRestUrl)

                Dim request As New RestSharp.RestRequest("GetContainerList/{Stacker}", RestSharp.Method.GET)
                request.AddUrlSegment("Stacker", My.Settings.StackerID)

                ' The callback runs off the UI thread; Lade_ContainerDatenAsync relies on
                ' Show_Buttons and Hide_Warten marshalling back through Invoke.
                client.ExecuteAsync(request, Sub(response)
                                                 ' On any status other than OK, the old cache and its
                                                 ' time stay, and the buttons are still built from
                                                 ' whatever the cache holds.
                                                 If response.StatusCode = Net.HttpStatusCode.OK Then
                                                     clsContainerStackerAnzeigeCache.Zeitpunkt = Now
                                                     ' The list is replaced before parsing, so a parse
                                                     ' error leaves an empty or partly filled list with a
                                                     ' fresh time. An empty list is refetched next time
                                                     ' because of the Count check.
                                                     clsContainerStackerAnzeigeCache.CacheListe = New List(Of String)
                                                     Try
                                                         Dim StrucDaten As List(Of tempRestDatenAnzeige) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of tempRestDatenAnzeige))(response.Content)
                                                         For Each Eintrag In StrucDaten
                                                             clsContainerStackerAnzeigeCache.CacheListe.Add(Eintrag.C)
                                                         Next
                                                     Catch ex As Exception
                                                         Console.WriteLine(ex.ToString)
                                                     End Try
                                                 End If


                                                 ' Runs whether or not the request succeeded, so the
                                                 ' wait window is always closed.
                                                 Lade_ContainerDatenAsync()


                                             End Sub)
            Else
                ' Served from cache, the work still runs on a task, so both paths build buttons the
                ' same way, through Invoke.
                Dim oTask As New System.Threading.Tasks.Task(Sub()
                                                                 Lade_ContainerDatenAsync()
                                                             End Sub)
                oTask.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs off the UI thread and appends the cached numbers to _Daten, then relies on Show_Buttons
    ''' and Hide_Warten to marshal themselves.
    ''' </summary>
    Private Sub Lade_ContainerDatenAsync()
        For Each Eintrag In clsContainerStackerAnzeigeCache.CacheListe
            _Daten.Add(Eintrag)
        Next
        Show_Buttons()
        Hide_Warten()
    End Sub

    ''' <summary>
    ''' Central entry after loading and after every tap: if _Daten is Nothing it loads, and each
    ''' loader ends by building buttons; otherwise it only rebuilds.
    ''' </summary>
    Private Sub Lade_ShowButtons()
        If IsNothing(_Daten) Then
            Select Case _Typ
                Case eTyp.Stellplatz
                    Lade_Stellplaetze()
                Case eTyp.Container
                    Lade_Container()
                Case eTyp.ContainerOnline
                    Lade_ContainerAnzeige()
                    ' The online form size is set after the load starts; the Resize handler
                    ' recentres the form.
                    Me.Width = 979
                    Me.Height = 684
            End Select
        Else
            Show_Buttons()
        End If
    End Sub

    Private Sub Show_Warten()
        If IsNothing(formWarten) Then Exit Sub
        ' Hide_Warten has closed (and so disposed) the wait form of an earlier load.
        If formWarten.IsDisposed Then formWarten = New frmWarten
        formWarten.Show()
        ' DoEvents lets the wait window paint before the blocking load begins.
        Application.DoEvents()


    End Sub

    Private Sub Show_Buttons()
        ' After an online load this runs on a worker thread, so the whole rebuild is sent to the
        ' UI thread.
        If flpButtons.InvokeRequired Then
            flpButtons.Invoke(New MethodInvoker(AddressOf Show_Buttons))
            Exit Sub
        End If
        'Buttons entfernen
        For Each oButton In _Buttons
            ' Disposing a control also removes it from flpButtons.
            oButton.Dispose()
        Next
        _Buttons.Clear()

        ' Only continuations of the current text are offered, each a complete segment up to the
        ' next point where candidates branch.
        Dim dSuchButtons As List(Of String) = Suche_Daten(txtStellplatzZiel.Text)

        For Each Such In dSuchButtons
            AddButton(Such)
        Next

        ' The backspace button is added last, even when no continuations remain.
        AddButton("<=")


        'ButtonGröße anpassen
        Dim OverlapGefunden As Boolean = False
        ' Shrinks all buttons as squares in steps of 5 from 100 until none reaches past the
        ' panel's right or bottom edge. For example, an overflow at 100 tries 95, then 90. This
        ' relies on the flow layout moving the buttons after each resize.
        Dim Buttonhoehe As Integer = 100

        Do
            OverlapGefunden = False

            For Each oButton In _Buttons
                If oButton.Left + oButton.Width > flpButtons.Width OrElse oButton.Top + oButton.Height > flpButtons.Height Then
                    OverlapGefunden = True
                    Buttonhoehe -= 5
                    Exit For
                End If
            Next

            If OverlapGefunden Then
                ' Each size change fires MyButton_SizeChanged, so the font is refitted as well.
                For Each oButton In _Buttons
                    oButton.Height = Buttonhoehe
                    oButton.Width = Buttonhoehe
                Next
            End If
        Loop While OverlapGefunden
    End Sub

    Private Sub Hide_Warten()
        ' Called from the worker thread after an online load and from Closed. InvokeRequired sends
        ' the close to the form's thread, and an exception there is only logged.
        If IsNothing(formWarten) Then Exit Sub
        If formWarten.InvokeRequired Then
            Dim d As New Hide_WartenDelegate(AddressOf Hide_Warten)
            Try
                Me.Invoke(d)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

        Else
            formWarten.Close()
        End If
    End Sub


    ''' <summary>
    ''' True when every candidate starting with sSuchText continues with Suchzeichen, meaning the
    ''' prefix has no branch. An empty Suchzeichen, at the end of a candidate, makes the test always
    ''' True.
    ''' </summary>
    Private Function ChildEindeutig(sSuchText As String, Suchzeichen As String) As Boolean
        For Each sDaten As String In _Daten
            If sDaten.StartsWith(sSuchText) AndAlso sDaten.StartsWith(sSuchText & Suchzeichen) = False Then
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' For each candidate starting with the typed text, finds the shortest prefix at which
    ''' candidates branch and returns the part after the typed text. For example, with
    ''' {"A10","A11","B20"} and empty text, "A10" branches at "A1" (A11 starts with A1 but not A10),
    ''' while "B20" never branches and is used whole; the result is "A1" and "B20". After tapping
    ''' "A1" the result is "0" and "1".
    ''' </summary>
    Private Function Suche_Daten(sSuchText As String) As List(Of String)
        Dim oListe As New List(Of String)

        If IsNothing(_Daten) = False Then

            Parallel.ForEach(Of String)(_Daten, Sub(Stellplatz As String)
                                                    If Stellplatz.StartsWith(txtStellplatzZiel.Text) Then
                                                        Dim sSuche As String = ""
                                                        ' Starting one past the typed length guarantees each
                                                        ' offered segment adds at least one character.
                                                        For i As Integer = (sSuchText.Trim.Length + 1) To Stellplatz.Length
                                                            If ChildEindeutig(Mid(Stellplatz, 1, i), Mid(Stellplatz, i + 1, 1)) = False Then
                                                                sSuche = Mid(Stellplatz, 1, i)
                                                                Exit For
                                                            End If
                                                        Next

                                                        ' No branch found means the candidate is unique from
                                                        ' here on, so its full remainder is offered.
                                                        If sSuche.Trim.Length = 0 Then sSuche = Stellplatz

                                                        sSuche = Mid(sSuche, sSuchText.Trim.Length + 1)

                                                        ' The parallel workers share oListe, so the
                                                        ' duplicate check and the add happen under the lock.
                                                        SyncLock oListe
                                                            If sSuche.Trim.Length > 0 AndAlso oListe.Contains(sSuche) = False Then
                                                                oListe.Add(sSuche)
                                                            End If
                                                        End SyncLock
                                                    End If
                                                End Sub)

            ' Sorting after the parallel loop gives a button order independent of thread timing.
            oListe.Sort()
        End If

        Return oListe.Distinct.ToList
    End Function

    Private Delegate Sub StringArgReturningVoidDelegate(sString As String)

    Private Sub AddButton(sString As String)
        ' A call from a worker thread is sent to the UI thread (Show_Buttons already sends itself
        ' there).
        If flpButtons.InvokeRequired Then
            Dim d As New StringArgReturningVoidDelegate(AddressOf AddButton)
            flpButtons.Invoke(d, New Object() {sString})
        Else
            ' Builds a 100 by 100 button whose Tag is the text to append on click; it starts with
            ' the bold font and is then fitted by AdjustText.
            Dim oButton As New Button

            oButton.Width = 100
            oButton.Height = 100
            oButton.Tag = sString
            oButton.Text = sString
            oButton.Font = New Drawing.Font("Microsoft Sans Serif", ButtonFontSize, FontStyle.Bold)
            AdjustText(oButton)

            AddHandler oButton.Click, AddressOf MyButton_Click
            AddHandler oButton.SizeChanged, AddressOf MyButton_SizeChanged


            flpButtons.Controls.Add(oButton)
            _Buttons.Add(oButton)
        End If
    End Sub

#Region "Button Texte anpassen"
    'Texte in Buttons anpassen
    Private Sub AdjustText(tempButton As Button)
        ' Tries sizes upward from MinButtonFontSize+1 in steps of 1 until the text no longer fits,
        ' the button has zero size, or the size passes ButtonFontSize. It then steps back once per
        ' overflowing dimension and caps at ButtonFontSize. For example, short text that always
        ' fits stops at 21 and is capped to 20.25. The new font keeps only the name.
        Dim bEnd As Boolean = False
        Dim newFontSize As Single = MinButtonFontSize
        Dim FontSteps As Single = 1.0F

        'Calculate font size
        Do Until bEnd
            newFontSize = newFontSize + FontSteps

            Dim textSize As Size
            Using NewFont As New Font(tempButton.Font.Name, newFontSize)
                textSize = TextRenderer.MeasureText(tempButton.Text, NewFont)
            End Using

            If textSize.Height >= tempButton.Height OrElse textSize.Width >= tempButton.Width OrElse tempButton.Height = 0 OrElse tempButton.Width = 0 OrElse newFontSize > ButtonFontSize Then
                bEnd = True

                If textSize.Width > tempButton.Width Then newFontSize = newFontSize - FontSteps
                If textSize.Height > tempButton.Height Then newFontSize = newFontSize - FontSteps
            End If
        Loop

        If newFontSize >= 0 Then
            If newFontSize > ButtonFontSize Then newFontSize = ButtonFontSize
            ' The previous font is disposed only after the replacement is assigned, since the
            ' button uses it until then.
            Dim AlteFont As Font = tempButton.Font
            tempButton.Font = New Font(tempButton.Font.Name, newFontSize)
            AlteFont.Dispose()
        End If
    End Sub

    Private Sub MyButton_SizeChanged(sender As Object, e As EventArgs)
        AdjustText(sender)
    End Sub
#End Region
    Private Sub MyButton_Click(sender As Object, e As EventArgs)
        ' "<=" drops the last character of the trimmed text, for example "A10" becomes "A1"; any
        ' other button appends its Tag. Both paths then rebuild the buttons, and the text change
        ' also runs the inspection lookup in TextChanged.
        If sender.tag = "<=" Then
            If txtStellplatzZiel.Text.Trim.Length > 0 Then
                txtStellplatzZiel.Text = Mid(txtStellplatzZiel.Text, 1, txtStellplatzZiel.Text.Trim.Length - 1)
            End If
        Else
            txtStellplatzZiel.Text &= sender.Tag
        End If

        Lade_ShowButtons()

    End Sub

    Private Sub frmTextEingaben_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Backspace and F12 both confirm rather than delete; Escape cancels.
            Case Keys.Back, Keys.F12

                btnBestaetigt.PerformClick()
            Case Keys.Escape
                btnAbbruch.PerformClick()
        End Select
    End Sub

    Private Sub btnAbbruch_Click(sender As Object, e As EventArgs) Handles btnAbbruch.Click
        Me.Close()
    End Sub

    Private Function Container_kuerzlich_Zugewiesen(ContainerNr As String) As Boolean
        ' Writes the number to the console and returns False for any input.
        Console.WriteLine(ContainerNr)
        Return False
    End Function

    Private Sub btnBestaetigt_Click(sender As Object, e As EventArgs) Handles btnBestaetigt.Click
        If EingabeOK() Then

            ' Prompts only for eTyp.Container, not ContainerOnline, in the order remark,
            ' inspection, recent assignment. Declining any prompt leaves this form open with its
            ' text unchanged.
            If _Typ = eTyp.Container Then 'Bei Containern wenn es Innencheck Ergebnisse gibt fragen ob verwendung erwünscht
                If _Bemerkung <> "" Then
                    Dim oForm As New frmMeldungenEntscheidung(String.Format("Container Bemerkung: " & Environment.NewLine & "{0}" & Environment.NewLine & "Soll er trotzdem verwendet werden?", _Bemerkung))
                    If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        'brav
                    Else
                        oForm.DialogResult = System.Windows.Forms.DialogResult.None
                        Exit Sub
                    End If
                End If


                If _Innencheckergebnis <> "" Then
                    Dim sText As String = ""
                    ' Only these two values lead to a prompt; any other result passes without one.
                    Select Case _Innencheckergebnis
                        Case "NichtGeprueft"
                            sText = "Nicht Geprüft"
                        Case "Unserviceable"
                            sText = "Unserviceable"
                    End Select

                    If sText.Trim.Length > 0 Then
                        Dim oForm As New frmMeldungenEntscheidung(String.Format("Der Container steht auf {0}, soll er trotzdem verwendet werden?", sText))
                        If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            'brav
                        Else
                            oForm.DialogResult = System.Windows.Forms.DialogResult.None
                            Exit Sub
                        End If

                    End If
                End If

                If _Container_kuerzlich_Zugewiesen Then 'Wurde der Container kürzlich einem anderen Vorgang zugewiesen?
                    Dim oForm As New frmMeldungenEntscheidung("Der Container wurde gerade einem anderen Vorgang zugewiesen. Soll er trotzdem verwendet werden?")
                    If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        'brav
                    Else
                        oForm.DialogResult = System.Windows.Forms.DialogResult.None
                        Exit Sub
                    End If
                End If


            End If


            ' Reached only after every shown prompt was accepted.
            PlatzTextbox.Text = txtStellplatzZiel.Text
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Compares the whole text case-insensitively with each candidate, so "a10" accepts "A10". With
    ''' no loaded data it never succeeds, and a miss turns the box red.
    ''' </summary>
    Private Function EingabeOK() As Boolean
        txtStellplatzZiel.ForeColor = Color.Black
        txtStellplatzZiel.BackColor = Color.White

        If IsNothing(_Daten) = False Then
            For Each sInhalt In _Daten
                If sInhalt.ToUpper = txtStellplatzZiel.Text.ToUpper Then
                    Return True
                End If
            Next
        End If

        txtStellplatzZiel.ForeColor = Color.White
        txtStellplatzZiel.BackColor = Color.Red

        Return False
    End Function


    Private Sub frmTextEingaben_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Recentres the form on the primary screen's working area. For example, a working area
        ' 1920 wide and a form 979 wide give 960 - 489.5 = 470.5, which CInt rounds to the even
        ' value 470.
        Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width / 2) - (Width / 2)), CInt((Screen.PrimaryScreen.WorkingArea.Height / 2) - (Height / 2)))
    End Sub


    Private Sub txtStellplatzZiel_TextChanged(sender As Object, e As EventArgs) Handles txtStellplatzZiel.TextChanged
        ' Runs on every tap as well as on typing: it resets the colours and clears the inspection
        ' result.
        txtStellplatzZiel.BackColor = System.Drawing.SystemColors.Window
        txtStellplatzZiel.ForeColor = System.Drawing.SystemColors.WindowText
        _Innencheckergebnis = ""

        If txtStellplatzZiel.Text.Trim.Length > 0 Then
            ' For both container types, reloads the result and remark, then colours the box yellow
            ' for NichtGeprueft or red for Unserviceable.
            If (_Typ = eTyp.Container OrElse _Typ = eTyp.ContainerOnline) Then
                Using oCls As New clsContainerInnencheckergebnis(txtStellplatzZiel.Text)
                    _Innencheckergebnis = oCls.InnencheckErgebnis
                    _Bemerkung = oCls.Bemerkung
                    Select Case oCls.InnencheckErgebnis
                        Case "NichtGeprueft"
                            txtStellplatzZiel.BackColor = System.Drawing.Color.Yellow
                            txtStellplatzZiel.ForeColor = System.Drawing.Color.Black
                        Case "Unserviceable"
                            txtStellplatzZiel.BackColor = System.Drawing.Color.Red
                            txtStellplatzZiel.ForeColor = System.Drawing.Color.White
                    End Select

                End Using
            End If

        End If
    End Sub

    Private Sub frmTextEingaben_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Closes the wait window too, so it does not outlive this form while a load is still
        ' running.
        Hide_Warten()
    End Sub
End Class
