''' <summary>
''' Shows one container's stored record in a read-only dialog. The constructor loads the record by
''' container ID into Daten, and the Load event copies its values into the form's fields.
''' Comma-separated hazard classes and UN numbers are spread over six boxes each. Maske_Steuern then
''' disables the inputs, shows the extra panels, and sizes the form from the heights of its visible
''' panels. Escape or the cancel button closes the form, the Closed handler disposes it, and every
''' resize re-centres it on the primary screen.
''' </summary>
Public Class ContainerDaten

    ''' <summary>
    ''' Assigned only in the constructor, so every later step reads the same record; Nothing stands
    ''' for "no record found".
    ''' </summary>
    Private ReadOnly Daten As clsContainerStackerAnzeige

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

    End Sub
    Public Sub New(ByVal sTextContainer As String)

        InitializeComponent()
        ' Daten holds whatever LadeByContainerID returns; if that is Nothing, the display step
        ' shows nothing.
        Daten = clsContainerStackerAnzeige.LadeByContainerID(sTextContainer)
    End Sub

    ''' <summary>
    ''' Closing raises Closed, whose handler disposes the form, so the dialog cannot be shown again
    ''' afterwards.
    ''' </summary>
    Private Sub btnAbbruch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbruch.Click
        Close()
    End Sub
    ''' <summary>
    ''' Runs from the Load handler, after the constructor has called InitializeComponent and set
    ''' Daten, so both the controls and the record exist by this point.
    ''' </summary>
    Private Sub Zeige_ContainerDaten_an()

        If Not IsNothing(Daten) Then
            With Daten

                txtContainerNR.Text = .ContainerNR
                cboTyp.Text = .Typ
                cboBauart.Text = .Bauart
                txtBuchungsNr.Text = .BuchungsNr
                cboCSC_ACEP.Text = .CSC_ACEP
                txtCSC_Gueltig_Bis.Text = .CSC_Gueltig_Bis
                txtReeder.Text = .Reeder
                cboZustand.Text = .Zustand
                cboZollgut.Text = .Zollgut
                ' The lock fields are hidden whatever the record contains.
                txtSperre.Visible = False
                lblSperre.Visible = False

                txtBem_Buchst.Text = .BemerkungBuchungsstelle

                txtSchiff.Text = .Schiff
                txtContainerTara.Text = .ContainerTara
                txtBruttogewichtAvisiert.Text = .GewichtAvisiert
                txtBruttogewichtGewogen.Text = .GewichtGewogen

                txtLoeschhafen.Text = .Loeschhafen

                cboThermoPlusMinus.Text = .ThermoPlusMinus
                txtThermoVon.Text = .ThermoVon
                txtThermoBis.Text = .ThermoBis
                txtMussVerwogenWerden.Text = .Muss_Verwogen_Werden
                cboThermoEinheit.Text = .eThermoEinheit

                cboExImport.Text = .Status


                txtUeberhoehe.Text = .Ueberhoehe
                txtUeberbreite_Links.Text = .Ueberbreite_Links
                txtUeberbreite_Rechts.Text = .Ueberbreite_Rechts
                txtUeberlaenge_Vorne.Text = .Ueberlaenge_Vorne
                txtUeberlaenge_Hinten.Text = .Ueberlaenge_Hinten

                cboISOCode.Text = .ISO_Code
                txtContainerPro_Sachbearbeiter.Text = .ContainerPro_Sachbearbeiter

                ' Each comma-separated part fills one box in order. For example, "3,8" fills boxes
                ' 1 and 2, and boxes 3 to 6 keep their previous text. Parts after the sixth are
                ' dropped, and an empty string yields one empty part that clears box 1.
                Dim meinArray() As String = .Gefahrenklasse.Split(","c)
                If Not IsNothing(meinArray) Then
                    If meinArray.Count >= 1 Then
                        txtGefahrenKlasse1.Text = meinArray(0)
                    End If
                    If meinArray.Count >= 2 Then
                        txtGefahrenKlasse2.Text = meinArray(1)
                    End If
                    If meinArray.Count >= 3 Then
                        txtGefahrenKlasse3.Text = meinArray(2)
                    End If
                    If meinArray.Count >= 4 Then
                        txtGefahrenKlasse4.Text = meinArray(3)
                    End If
                    If meinArray.Count >= 5 Then
                        txtGefahrenKlasse5.Text = meinArray(4)
                    End If
                    If meinArray.Count >= 6 Then
                        txtGefahrenKlasse6.Text = meinArray(5)
                    End If
                End If


                ' Same scheme for UN numbers, reusing the array variable from the hazard classes.
                meinArray = .UN_Nummer.Split(","c)
                If Not IsNothing(meinArray) Then
                    If meinArray.Count >= 1 Then
                        txtUNNr1.Text = meinArray(0)
                    End If
                    If meinArray.Count >= 2 Then
                        txtUNNr2.Text = meinArray(1)
                    End If
                    If meinArray.Count >= 3 Then
                        txtUNNr3.Text = meinArray(2)
                    End If
                    If meinArray.Count >= 4 Then
                        txtUNNr4.Text = meinArray(3)
                    End If
                    If meinArray.Count >= 5 Then
                        txtUNNr5.Text = meinArray(4)
                    End If
                    If meinArray.Count >= 6 Then
                        txtUNNr6.Text = meinArray(5)
                    End If
                End If


                txtChassisNr.Text = .ChassisNr
                txtSiegelNr.Text = .SiegelNr
                txtStellplatz.Text = .Stellplatz
                cboInnencheckergebnis.Text = .InnencheckErgebnis
                ' Only a value that reads "JA" after trimming and upper-casing counts as released.
                ' For example, " ja " gives "JA - " followed by Freigestellt_Fuer and
                ' Freigestellt_BuchungsNr joined with no separator, while Nothing or any other
                ' text gives "Nein".
                If Not IsNothing(.Freigestellt) Then
                    If .Freigestellt.Trim.ToUpper = "JA" Then
                        txtFreigestellt.Text = "JA - " & .Freigestellt_Fuer & .Freigestellt_BuchungsNr
                    Else
                        txtFreigestellt.Text = "Nein"
                    End If

                Else
                    txtFreigestellt.Text = "Nein"

                End If

                cboLQ.Text = .LQ
                cboMP.Text = .MP


                ' Five values are joined with " / ". Empty values still keep their separators, so
                ' a record with no entry data shows " /  /  /  / ".
                txtEingang.Text = .VorgangsNrEingang & " / " & .VerkehrstraegerEingang & " / " & .DatumEingang & " / " & .KennzeichenEingang & " / " & .TruckerEingang
                txtAusgang.Text = .VorgangsNrAusgang & " / " & .VerkehrstraegerAusgang & " / " & .DatumAusgang & " / " & .KennzeichenAusgang & " / " & .TruckerAusgang

                txtUmfuhr.Text = .Umfuhrliste & " / " & .UmfuhrlisteDatum & " / " & .UmfuhrArt
                ' Reached only when a record exists. Without one, the fields stay enabled and the
                ' form keeps its designer size and position.
                Maske_Steuern()
                ' Aktualisiert is formatted as day.month.year hours:minutes, for example "Stand:
                ' 05.03.2021 14:07".
                lblStand.Text = String.Format("Stand: {0:dd.MM.yyyy HH:mm}", Daten.Aktualisiert)
            End With
        End If
    End Sub

    Private Sub ContainerDaten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Zeige_ContainerDaten_an()

    End Sub


    ''' <summary>
    ''' An exception raised while disposing is only written to the console, so closing never
    ''' surfaces an error to the user.
    ''' </summary>
    Private Sub ContainerDaten_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Try

            MyBase.Dispose()

        Catch ex As Exception

            Console.WriteLine(ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Locks every text box and combo box except the container number, then fixes the width at 803
    ''' and sets the height from the visible panels. The size change also fires the Resize handler.
    ''' </summary>
    Private Sub Maske_Steuern()
        txtReeder.ReadOnly = True
        cboZollgut.Enabled = False

        Textboxen_Sperren(Me)
        lblFreigestellt.Visible = True
        txtFreigestellt.Visible = True

        lblDatumEingang.Visible = True
        txtEingang.Visible = True
        lblDatumAusgang.Visible = True
        txtAusgang.Visible = True
        txtUmfuhr.Visible = True
        pnlWeitereDaten.Visible = True
        Width = 803
        pnlIsoCode.Visible = True

        lblChassisNr.Visible = False
        txtChassisNr.Visible = False
        ' The height is the sum of the visible panels, plus the button height, plus 60. For
        ' example, visible panels of 300 and 200 with a 23-pixel button give 583. The panels made
        ' visible above are set before this line so they can count toward it.
        Height = CInt(Fester_Hoehe(Me) + btnAbbruch.Height + 60)
        Me.CenterToScreen()


    End Sub

    ''' <summary>
    ''' Works recursively. A control adds its own height only if its exact type is Panel and it is
    ''' visible, so subclasses such as FlowLayoutPanel do not count. A visible panel inside a
    ''' visible panel adds both heights. The return type is undeclared, so the caller converts the
    ''' result with CInt.
    ''' </summary>
    Private Function Fester_Hoehe(ByVal objekt As Control)
        If objekt Is Nothing Then
            Return 0
        Else
            Dim i As Integer
            If objekt.GetType = GetType(Panel) AndAlso objekt.Visible = True Then
                i += objekt.Height
            End If
            Return objekt.Controls.Cast(Of Control)().Aggregate(i, Function(current, child) CInt(current + Fester_Hoehe(child)))
        End If
    End Function

    ''' <summary>
    ''' Escape is routed through the cancel button's Click handler, so both ways of closing share
    ''' one path.
    ''' </summary>
    Private Sub ContainerDaten_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnAbbruch.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Centres the form in the primary screen's working area. For example, a 1920x1040 working area
    ''' and an 803x583 form give (558, 228), because CInt rounds each .5 to the even neighbour.
    ''' </summary>
    Private Sub ContainerDaten_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Location = New Point(CInt(Screen.PrimaryScreen.WorkingArea.Width / 2 - Me.Width / 2),
                                CInt(Screen.PrimaryScreen.WorkingArea.Height / 2 - Me.Height / 2))
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so Controls is late-bound. The routine recurses into every child
    ''' that has children, which reaches text and combo boxes nested inside panels.
    ''' </summary>
    Private Sub Textboxen_Sperren(ByVal ParentControl)
        For Each childControl As Control In ParentControl.Controls
            If TypeOf childControl Is TextBox OrElse
                TypeOf childControl Is ComboBox Then
                If childControl.Name <> "txtContainerNR" Then
                    childControl.Enabled = False

                End If
            End If
            If childControl.HasChildren Then
                Textboxen_Sperren(childControl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The container number box is the only input left enabled by Textboxen_Sperren, so it is the
    ''' one that can take focus here.
    ''' </summary>
    Private Sub ContainerDaten_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        txtContainerNR.Focus()
    End Sub
End Class
