' Shows the application settings in a tabbed dialog and writes them back, including connection
' data, scale and serial-port values, the user list and the column layout. On load, the licence
' parameters or demo mode decide which transfer choices are offered and which tabs are removed,
' then Lade_Daten fills every control. On confirm, EingabeOK must pass before Speichere_Daten
' writes My.Settings, hands the user list to clsHelpers.Speichere_Userliste and saves. The column
' layout moves between methods as a serialized string in _SpaltenDaten, and a readable spalten.xml
' in the startup folder wins over the stored setting when loading.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Xml

Public Class frmSettings

    ''' <summary>
    ''' Read by btnSpaltenbreite_Click for the widths of dtgStacker, so it must be set before that
    ''' button is used or a NullReferenceException follows.
    ''' </summary>
    Public MyParent As frmContainerUebersicht


    ''' <summary>
    ''' The transfer items are added before Lade_Daten runs, because Lade_Daten selects the stored
    ''' Transferweg by matching it against these items; a stored value with no matching item leaves
    ''' the box unselected.
    ''' </summary>
    Private Sub frmSettings_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim p As clsParameter = clsHelpers.MyLizenz.Parameter

        ' FTP and REST share one licence flag, so both items and both tabs come or go together.
        If p.FTP Or clsHelpers.Demo Then
            cboTransportweg.Items.Add("FTP")
            cboTransportweg.Items.Add("REST")
        Else
            TabControl1.TabPages.Remove(tabFTP)
            TabControl1.TabPages.Remove(tabREST)
        End If

        If p.sFTP Or clsHelpers.Demo Then
            cboTransportweg.Items.Add("sFTP")
        Else
            TabControl1.TabPages.Remove(tabsFTP)
        End If



        If p.Samba Or clsHelpers.Demo Then
            cboTransportweg.Items.Add("Samba")
        Else
            TabControl1.TabPages.Remove(tabSamba)
        End If


        Lade_Daten()

    End Sub

    ''' <summary>
    ''' The buttons are disabled before saving so that a second click cannot start another save
    ''' while this one runs.
    ''' </summary>
    Private Sub btnBestaetigt_Click(sender As System.Object, e As System.EventArgs) Handles btnBestaetigt.Click
        If EingabeOK() Then
            btnAbbruch.Enabled = False
            btnBestaetigt.Enabled = False
            btnSpaltenbreite.Enabled = False
            Speichere_Daten()
            Me.Close()
        End If
    End Sub

    Private Sub Speichere_Daten()
        My.Settings.StackerID = txtStackerID.Text
        My.Settings.WiegeZertifikatNr = txtWiegeZertifikatNr.Text
        My.Settings.Transferweg = CStr(cboTransportweg.SelectedItem)
        My.Settings.WaagenSchnittstelle = CStr(cboWaagenSchnittstelle.SelectedItem)
        My.Settings.NichtHeuteAngeliefert = chkNichtHeuteAngeliefert.Checked
        My.Settings.Sortierung = cboSortierung.Text
        ' Tablet mode is on only when the chosen item reads JA in any letter case; every other
        ' choice turns it off.
        If Me.cboTabletMode.SelectedItem.ToString.ToUpper = "JA" Then
            My.Settings.TabletMode = True
        Else
            My.Settings.TabletMode = False
        End If
        My.Settings.GueltigerLagerplatzNoetig = chkGueltigerLagerplatzNoetig.Checked
        ' Val reads only the leading number, so "15 min" gives 15 and "abc" gives 0; CInt then
        ' rounds, e.g. 12.7 becomes 13.
        My.Settings.ErledigtBisMinuten = CInt(Val(Me.txtErledigtBis.Text))
        My.Settings.GefahrgutSpalteAnzeigen = Me.chkGefahrgut.Checked

        My.Settings.SerialPort = Me.txtSerialPort.Text
        ' BaudRate, DataBits, FTPIntervall and sFTPPort hold numbers, as EingabeOK has checked;
        ' CInt rounds a fraction.
        My.Settings.BaudRate = CInt(Me.txtBaudRate.Text)
        My.Settings.Parity = Me.txtParity.Text
        My.Settings.StopBits = Me.txtStopBits.Text
        My.Settings.DataBits = CInt(Me.txtDataBits.Text)
        My.Settings.CurrentTransmissionType = Me.txtCurrentTransmissionMode.Text

        My.Settings.REST_URL = Me.txtREST_URL.Text
        My.Settings.REST_Username = Me.txtREST_Username.Text
        My.Settings.REST_PASSWORD = Me.txtREST_Password.Text

        My.Settings.FTPServer = Me.txtFTPServer.Text
        My.Settings.FTPUser = Me.txtFTPUser.Text
        My.Settings.FTPPass = Me.txtFTPPass.Text
        My.Settings.FTPVerzIn = Me.txtFTPVerzIn.Text
        My.Settings.FTPVerzOut = Me.txtFTPVerzOut.Text
        My.Settings.FTPIntervall = CInt(Me.txtFTPIntervall.Text)

        My.Settings.sFTPServer = Me.txtsFTPServer.Text
        My.Settings.sFTPUser = Me.txtsFTPUser.Text
        My.Settings.sFTPPass = Me.txtsFTPPass.Text
        My.Settings.sFTPHostKeyFingerprint = Me.txtsFTPHostFingerprint.Text

        My.Settings.sFTPVerzIn = Me.txtsFTPVerzIn.Text
        My.Settings.sFTPVerzOut = Me.txtsFTPVerzOut.Text
        My.Settings.sFTPIntervall = Me.txtsFTPIntervall.Text
        My.Settings.sFTPPort = CInt(Me.txtsFTPPort.Text)

        My.Settings.SambaVerzIn = txtSMBVerzIn.Text
        My.Settings.SambaVerzOut = txtSMBVerzOut.Text
        My.Settings.SambaIntervall = txtSMBIntervall.Text

        My.Settings.AbgleichRestUrl = Me.txtAbgleichRest_URL.Text
        ' Only a value above zero is stored; for "0" or "abc" the stored interval stays as it was
        ' and the box is only reset to show 1.
        If Val(Me.txtAbgleichRest_Intervall.Text) > 0 Then My.Settings.AbgleichRestIntervall = Me.txtAbgleichRest_Intervall.Text Else Me.txtAbgleichRest_Intervall.Text = "1"

        My.Settings.SendDisplay = Me.chkDisplayData.Checked

        ' Besides returning the layout, this call also refreshes _SpaltenDaten from the current
        ' column grid.
        My.Settings.SpaltenDaten = Me.get_DatagridSpalten()

        Dim Liste As New List(Of UserListe)
        ' A row whose cells cannot be converted, e.g. holding DBNull, throws in CStr or CBool and
        ' is dropped by the empty Catch, so it never reaches the saved list.
        For Each row As DataGridViewRow In Me.dtgUser.Rows
            Try
                Dim ui As New UserListe
                ui.Name = CStr(row.Cells("colName").Value)
                ui.Code = CStr(row.Cells("colCode").Value)
                ui.Admin = CBool(row.Cells("colAdmin").Value)
                Liste.Add(ui)
            Catch : End Try
        Next
        clsHelpers.Speichere_Userliste(Liste)

        ' Until Save runs, the values above live only in memory and are lost when the program
        ' ends.
        My.Settings.Save()

    End Sub

    Private Sub Lade_Daten()
        Me.txtStackerID.Text = My.Settings.StackerID
        Me.txtWiegeZertifikatNr.Text = My.Settings.WiegeZertifikatNr

        ' Each loop selects the last item whose text matches; if no item matches, the selection is
        ' left untouched.
        If My.Settings.TabletMode = True Then
            For i As Integer = 0 To Me.cboTabletMode.Items.Count - 1
                If Me.cboTabletMode.Items(i).ToString.ToUpper = "JA" Then Me.cboTabletMode.SelectedIndex = i
            Next
        Else
            For i As Integer = 0 To Me.cboTabletMode.Items.Count - 1
                If Me.cboTabletMode.Items(i).ToString.ToUpper = "NEIN" Then Me.cboTabletMode.SelectedIndex = i
            Next
        End If

        chkGueltigerLagerplatzNoetig.Checked = My.Settings.GueltigerLagerplatzNoetig
        Me.txtErledigtBis.Text = CStr(My.Settings.ErledigtBisMinuten)
        Me.chkNichtHeuteAngeliefert.Checked = My.Settings.NichtHeuteAngeliefert
        Me.cboSortierung.Text = My.Settings.Sortierung
        Me.chkGefahrgut.Checked = My.Settings.GefahrgutSpalteAnzeigen


        Me.txtSerialPort.Text = My.Settings.SerialPort
        Me.txtBaudRate.Text = CStr(My.Settings.BaudRate)
        Me.txtParity.Text = My.Settings.Parity
        Me.txtStopBits.Text = My.Settings.StopBits
        Me.txtDataBits.Text = CStr(My.Settings.DataBits)
        Me.txtCurrentTransmissionMode.Text = My.Settings.CurrentTransmissionType

        Me.txtREST_URL.Text = My.Settings.REST_URL
        Me.txtREST_Username.Text = My.Settings.REST_Username
        Me.txtREST_Password.Text = My.Settings.REST_PASSWORD

        Me.txtFTPServer.Text = My.Settings.FTPServer
        Me.txtFTPUser.Text = My.Settings.FTPUser
        Me.txtFTPPass.Text = My.Settings.FTPPass
        Me.txtFTPVerzIn.Text = My.Settings.FTPVerzIn
        Me.txtFTPVerzOut.Text = My.Settings.FTPVerzOut
        Me.txtFTPIntervall.Text = CStr(My.Settings.FTPIntervall)

        Me.txtsFTPServer.Text = My.Settings.sFTPServer
        Me.txtsFTPUser.Text = My.Settings.sFTPUser
        Me.txtsFTPPass.Text = My.Settings.sFTPPass
        Me.txtsFTPHostFingerprint.Text = My.Settings.sFTPHostKeyFingerprint
        Me.txtsFTPVerzIn.Text = My.Settings.sFTPVerzIn
        Me.txtsFTPVerzOut.Text = My.Settings.sFTPVerzOut
        Me.txtsFTPIntervall.Text = My.Settings.sFTPIntervall
        Me.txtsFTPPort.Text = CStr(My.Settings.sFTPPort)

        txtSMBVerzIn.Text = My.Settings.SambaVerzIn
        txtSMBVerzOut.Text = My.Settings.SambaVerzOut
        txtSMBIntervall.Text = My.Settings.SambaIntervall

        Me.cboTransportweg.SelectedItem = My.Settings.Transferweg
        Me.cboWaagenSchnittstelle.SelectedItem = My.Settings.WaagenSchnittstelle
        Me.txtAbgleichRest_URL.Text = My.Settings.AbgleichRestUrl
        Me.txtAbgleichRest_Intervall.Text = My.Settings.AbgleichRestIntervall
        Me.chkDisplayData.Checked = My.Settings.SendDisplay

        ' Deserialize is called only as a test: if reading the file or parsing its text throws,
        ' the stored setting is used instead.
        If File.Exists(IO.Path.Combine(Application.StartupPath, "spalten.xml")) Then
            Try
                Me._SpaltenDaten = File.ReadAllText(IO.Path.Combine(Application.StartupPath, "spalten.xml"))
                Dim s As New clsSpalten
                s.Deserialize(Me._SpaltenDaten)
            Catch ex As Exception
                Me._SpaltenDaten = My.Settings.SpaltenDaten
            End Try
        Else
            Me._SpaltenDaten = My.Settings.SpaltenDaten
        End If


        With Me.dtgUser
            Using db As New SQLite.clsSqLite
                ' The whole Userliste table is loaded and then bound, so later edits in the grid
                ' change this DataTable directly.
                Dim ds As DataSet = db.FillDatasetWithQueryWithParameters("select * from Userliste", Nothing)
                Try
                    ' Mono's placeholder new row ends the program when a bound grid's edit ends;
                    ' an empty row of the table takes the new user instead (see CellEndEdit).
                    .AllowUserToAddRows = False
                    ds.Tables(0).Rows.Add()
                    .DataSource = ds.Tables(0)
                Catch ex2 As Exception

                End Try
                .Refresh()
            End Using
        End With

        ' Must run after _SpaltenDaten has been set above, since the column grid is built from
        ' that string.
        Me.fuelle_DatagridSpalten()
    End Sub

    ''' <summary>
    ''' Returns False at the first number field that IsNumeric rejects and paints it red; fields
    ''' checked before it get their normal colours back, later ones keep their old colours.
    ''' </summary>
    Private Function EingabeOK() As Boolean
        ' The fields that Speichere_Daten converts with CInt.
        For Each Feld As TextBox In {txtFTPIntervall, txtBaudRate, txtDataBits, txtsFTPPort}
            With Feld
                .BackColor = SystemColors.Window
                .ForeColor = SystemColors.WindowText
                If Not IsNumeric(.Text) Then
                    .BackColor = Color.Red
                    .ForeColor = Color.White
                    Return False
                End If
            End With
        Next

        Dim IsAdmin As Boolean = False
        With dtgUser
            For Each row As DataGridViewRow In .Rows
                ' The search stops at the first row marked as admin; without any, the user must
                ' confirm with Yes or the save is cancelled.
                If CBool(row.Cells("colAdmin").Value) Then IsAdmin = True : Exit For
            Next
        End With

        If Not IsAdmin Then
            If MsgBox("Es wurde kein Admin angegeben. Wenn Sie fortfahren, haben Sie keine möglichkeit mehr, änderungen an den Einstellungen vorzunehmen!" & vbNewLine & vbNewLine & "Fohrtfahren?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If

        Return True
    End Function

    Private Sub btnAbbruch_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbruch.Click
        Me.Close()
    End Sub

#Region "Datagrid spalten"

    ''' <summary>
    ''' Starts from the layout in the column grid, then copies into it the current width of each
    ''' parent column with the same name; e.g. a colKunde entry of 200 becomes 250 if the parent's
    ''' colKunde is 250 wide. Entries without a matching parent column keep their width.
    ''' </summary>
    Private Sub btnSpaltenbreite_Click(sender As System.Object, e As System.EventArgs) Handles btnSpaltenbreite.Click
        get_DatagridSpalten()
        Dim s As New clsSpalten
        s.Deserialize(Me._SpaltenDaten)

        With MyParent.dtgStacker
            For Each Column As DataGridViewColumn In MyParent.dtgStacker.Columns
                For i As Integer = 0 To s.Spalten.Count - 1
                    If s.Spalten(i).SpaltenName = Column.Name Then
                        s.Spalten(i).Width = Column.Width
                    End If
                Next
            Next

        End With

        Me._SpaltenDaten = s.Serialize

        Try
            ' A failed write is ignored, but _SpaltenDaten already holds the new widths, so they
            ' still reach My.Settings on confirm. Because Lade_Daten prefers spalten.xml, a
            ' written file takes precedence over the setting on later loads.
            File.WriteAllText(IO.Path.Combine(Application.StartupPath, "spalten.xml"), Me._SpaltenDaten)
        Catch

        End Try

        ' Rebuilding the grid shows the new widths and makes get_DatagridSpalten in
        ' Speichere_Daten pick them up.
        fuelle_DatagridSpalten()
    End Sub

    ''' <summary>
    ''' Once every row has got a code, a further empty row takes the next new user.
    ''' </summary>
    Private Sub dtgUser_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dtgUser.CellEndEdit
        Dim Tabelle As DataTable = TryCast(dtgUser.DataSource, DataTable)
        ' The filter counts rows with a null or empty Code; after a code is typed into the only
        ' blank row the count is 0 and a fresh blank row is appended to the bound table.
        If Tabelle IsNot Nothing AndAlso Tabelle.Select("Code IS NULL OR Code = ''").Length = 0 Then Tabelle.Rows.Add()
    End Sub

    Private Sub dtgSpalten_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgSpalten.CellClick
        ' Clicks on the header row arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub

        Select Case e.ColumnIndex
            Case dtgSpalten.Columns("colSpalteHoch").Index
                ' A row is moved by removing it and inserting it one place higher; the first row
                ' cannot move up and, below, the last row cannot move down. E.g. clicking up on
                ' row 3 puts it at index 2.
                If e.RowIndex > 0 Then
                    Dim r As DataGridViewRow = dtgSpalten.Rows(e.RowIndex)
                    dtgSpalten.Rows.Remove(r)
                    dtgSpalten.Rows.Insert(e.RowIndex - 1, r)
                End If

            Case dtgSpalten.Columns("colSpalteRunter").Index
                If e.RowIndex < dtgSpalten.Rows.Count - 1 Then
                    Dim r As DataGridViewRow = dtgSpalten.Rows(e.RowIndex)
                    dtgSpalten.Rows.Remove(r)
                    dtgSpalten.Rows.Insert(e.RowIndex + 1, r)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the column grid from _SpaltenDaten and falls back to init() when the string yields
    ''' no columns.
    ''' </summary>
    Private Sub fuelle_DatagridSpalten()
        Dim hasKunde As Boolean = False
        Dim hasKennzeichen As Boolean = False
        Dim hasBemerkung As Boolean = False
        Me.dtgSpalten.Rows.Clear()

        With Me.dtgSpalten
            Dim _spalten As New clsSpalten
            _spalten.Deserialize(Me._SpaltenDaten)
            If _spalten.Spalten.Count = 0 Then _spalten.init()
            For Each spalte As clsSpalte In _spalten.Spalten
                .Rows.Add(spalte.Visible, spalte.SpaltenName, spalte.Titel, spalte.Width)
                If spalte.SpaltenName = "colKennzeichen" Then hasKennzeichen = True
                If spalte.SpaltenName = "colKunde" Then hasKunde = True
                If spalte.SpaltenName = "colBemerkung" Then hasBemerkung = True
            Next


            '1.5.2 - Prüfen ob Kennzeichen und Kunde vorhanden sind!
            If Not hasKennzeichen Then .Rows.Add(True, "colKennzeichen", "Kennzeichen", "100")
            If Not hasKunde Then .Rows.Add(True, "colKunde", "Kunde", "200")
            If Not hasBemerkung Then .Rows.Add(False, "colBemerkung", "Bemerkung", "200")
        End With

    End Sub

    ''' <summary>
    ''' Columns are written in grid row order, so moving rows with the up and down buttons changes
    ''' the stored column order.
    ''' </summary>
    Private Function get_DatagridSpalten() As String
        Dim _Spalten As New clsSpalten
        _Spalten.Spalten.Clear()
        With Me.dtgSpalten
            For Each row As DataGridViewRow In .Rows
                Dim s As New clsSpalte(CStr(row.Cells("colSpaltenName").Value))
                s.SpaltenName = CStr(row.Cells("colSpaltenName").Value)
                s.Visible = CBool(row.Cells("colSpalteSichtbar").Value)
                s.Titel = CStr(row.Cells("colSpaltenTitel").Value)
                ' CInt throws if a width cell is empty or not a number; nothing here catches that.
                s.Width = CInt(row.Cells("colWidth").Value)
                _Spalten.Spalten.Add(s)
            Next

        End With

        Me._SpaltenDaten = _Spalten.Serialize


        Return Me._SpaltenDaten
    End Function

#End Region

#Region "FTP Fingerprint ermitteln"

    ''' <summary>
    ''' The port goes through Val, so a non-numeric port is sent as 0; on an exception the message
    ''' is shown and the fingerprint box keeps its old text.
    ''' </summary>
    Private Sub btnGetFingerprint_Click(sender As System.Object, e As System.EventArgs) Handles btnGetFingerprint.Click
        If eingabe_for_Fingerprint_OK() Then
            Try
                Me.txtsFTPHostFingerprint.Text = FTP_DLL.ClsSFTP.GetFingerprint(Me.txtsFTPServer.Text, Me.txtsFTPUser.Text, Me.txtsFTPPass.Text, CInt(Val(Me.txtsFTPPort.Text)))
            Catch ex As Exception
                MsgBox("Fehler beim abrufen des Fingerprints: " & vbNewLine & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks all three fields without stopping early, so every empty field is marked red at once;
    ''' text made only of spaces counts as empty.
    ''' </summary>
    Private Function eingabe_for_Fingerprint_OK() As Boolean
        Dim OK As Boolean = True
        With Me.txtsFTPServer
            If .Text.Trim.Length = 0 Then
                .BackColor = Color.Red
                .ForeColor = Color.White
                OK = False
            Else
                .BackColor = Color.White
                .ForeColor = Color.Black
            End If
        End With

        With Me.txtsFTPUser
            If .Text.Trim.Length = 0 Then
                .BackColor = Color.Red
                .ForeColor = Color.White
                OK = False
            Else
                .BackColor = Color.White
                .ForeColor = Color.Black
            End If
        End With

        With Me.txtsFTPPass
            If .Text.Trim.Length = 0 Then
                .BackColor = Color.Red
                .ForeColor = Color.White
                OK = False
            Else
                .BackColor = Color.White
                .ForeColor = Color.Black
            End If
        End With


        Return OK
    End Function

    Private Sub cboWaagenSchnittstelle_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboWaagenSchnittstelle.SelectedIndexChanged

    End Sub

#End Region

#Region "properties"

    Private Sub btnSpaltenbreite_Click_1(sender As Object, e As EventArgs) Handles btnSpaltenbreite.Click

    End Sub

    ''' <summary>
    ''' Serialized column layout shared by the column-grid methods: set by Lade_Daten,
    ''' get_DatagridSpalten and btnSpaltenbreite_Click, and read by fuelle_DatagridSpalten and
    ''' btnSpaltenbreite_Click.
    ''' </summary>
    Private _SpaltenDaten As String


#End Region
End Class
