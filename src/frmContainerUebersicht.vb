''' <summary>
''' The job overview: lists the open moves of table Container in the column layout of
''' My.Settings.SpaltenDaten.
''' </summary>
Public Class frmContainerUebersicht

    ''' <summary>
    ''' True while the overview shows demo data; a move saved then is not marked done.
    ''' </summary>
    Public Shared demodaten As Boolean = False

    ''' <summary>
    ''' The background services, started once with the first overview.
    ''' </summary>
    Private Shared _Transfer As Transfer

    Private Sub frmContainerUebersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IsNothing(_Transfer) Then
            _Transfer = New Transfer
            _Transfer.Start()
        End If
        AddHandler _Transfer.GotData, AddressOf Transfer_GotData
        AddHandler _Transfer.FileProgressbarVisible, AddressOf Transfer_FileProgressbarVisible
        AddHandler _Transfer.FileProgressbarMax, AddressOf Transfer_FileProgressbarMax
        AddHandler _Transfer.FileProgressbarStep, AddressOf Transfer_FileProgressbarStep
        btnEinstellungen.Enabled = Ist_Admin()
        Lade_Liste()
    End Sub

    ''' <summary>
    ''' Only a user whose Userliste row has Admin may open the settings.
    ''' </summary>
    Private Function Ist_Admin() As Boolean
        Using Datenbank As New SQLite.clsSqLite
            Dim CMDValues As New Dictionary(Of String, Object)
            CMDValues.Add("@Code", clsHelpers.MyLogin.Code)
            Datenbank.ExecuteWithParametersAsDatareader("SELECT Admin FROM Userliste WHERE Code = @Code", CMDValues)
            Return Datenbank.DataReader.Read AndAlso Datenbank.DataReader("Admin").ToString = "True"
        End Using
    End Function

    Private Sub btnEinstellungen_Click(sender As Object, e As EventArgs) Handles btnEinstellungen.Click
        Dim Einstellungen As New frmSettings
        Einstellungen.MyParent = Me
        Einstellungen.ShowDialog()
        Lade_Liste()
    End Sub

    Private Sub btnProtokoll_Click(sender As Object, e As EventArgs) Handles btnProtokoll.Click
        Dim Protokoll As New frmProtokoll
        Protokoll.ShowDialog()
        Lade_Liste()
    End Sub

    Private Sub btnUmfuhr_Click(sender As Object, e As EventArgs) Handles btnUmfuhr.Click
        Dim Umfuhr As New frmContainerUmfuhr()
        Umfuhr.ShowDialog()
    End Sub

    ''' <summary>
    ''' The sync server's data of the highlighted job's container (Mono keeps the highlight when the
    ''' list is read again, the current row not); nothing for a job without container.
    ''' </summary>
    Private Sub btnContainerDaten_Click(sender As Object, e As EventArgs) Handles btnContainerDaten.Click
        If dtgStacker.SelectedRows.Count = 0 Then Exit Sub
        Dim ContainerID As String = CType(dtgStacker.SelectedRows(0).DataBoundItem, DataRowView)("ContainerID").ToString
        If ContainerID = "" Then Exit Sub
        Dim Daten As New ContainerDaten(ContainerID)
        Daten.ShowDialog()
    End Sub

    Private Sub frmContainerUebersicht_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F7
                btnProtokoll.PerformClick()
            Case Keys.F8
                btnUmfuhr.PerformClick()
            Case Keys.F9
                btnContainerDaten.PerformClick()
            Case Keys.F10
                btnEinstellungen.PerformClick()
        End Select
    End Sub

    Private Sub frmContainerUebersicht_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler _Transfer.GotData, AddressOf Transfer_GotData
        RemoveHandler _Transfer.FileProgressbarVisible, AddressOf Transfer_FileProgressbarVisible
        RemoveHandler _Transfer.FileProgressbarMax, AddressOf Transfer_FileProgressbarMax
        RemoveHandler _Transfer.FileProgressbarStep, AddressOf Transfer_FileProgressbarStep
    End Sub

    ''' <summary>
    ''' A click on a job opens it; the list is read again when it closes.
    ''' </summary>
    Private Sub dtgStacker_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgStacker.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Details As New frmContainerDetails(CInt(CType(dtgStacker.Rows(e.RowIndex).DataBoundItem, DataRowView)("ID")))
        Details.ShowDialog()
        Lade_Liste()
    End Sub

#Region "Transfer events (they come from the services' threads)"
    Private Sub Transfer_GotData()
        Im_Fenster(Sub() Lade_Liste())
    End Sub

    Private Sub Transfer_FileProgressbarVisible(value As Boolean)
        Im_Fenster(Sub()
                       pgbDateien.Value = 0
                       pgbDateien.Visible = value
                   End Sub)
    End Sub

    Private Sub Transfer_FileProgressbarMax(value As Integer)
        Im_Fenster(Sub() pgbDateien.Maximum = value)
    End Sub

    Private Sub Transfer_FileProgressbarStep()
        Im_Fenster(Sub() pgbDateien.PerformStep())
    End Sub

    Private Sub Im_Fenster(Aktion As Action)
        Try
            If IsHandleCreated AndAlso Not IsDisposed Then Invoke(Aktion)
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub
#End Region

    Public Sub Lade_Liste()
        Using Datenbank As New SQLite.clsSqLite
            Dim ds As DataSet = Datenbank.FillDatasetWithQueryWithParameters(
                "SELECT ID, FremdID, Referenz, Reeder, ContainerID, ifnull(ContainerID, '') || ' / ' || ifnull(ContainerTyp, '') AS Container, ContainerTyp, " &
                "ifnull(PlatzVon, '') || ' / ' || ifnull(Reeder, '') AS Stellplatz, PlatzNach, " &
                "case when Wiegen = 'True' then 'JA' else 'Nein' end AS Wiegen, GewichtSoll, Kennzeichen, Kunde, Memo, " &
                "case when Gefahrgut = 'True' then 'JA' else '' end AS Gefahrgut, ErledigtBis " &
                "FROM Container WHERE Erledigt = 'False' ORDER BY ID " & If(My.Settings.Sortierung.Trim.ToUpper = "ASC", "ASC", "DESC"), Nothing)
            Spalten_Anpassen()
            dtgStacker.DataSource = ds.Tables(0)
        End Using
        Termine_Markieren()
        If My.Settings.SendDisplay Then
            Dim Anzeige As New clsDisplay
            Anzeige.save()
        End If
    End Sub

    ''' <summary>
    ''' Titles, visibility, widths and order from the saved layout; an empty layout is the default
    ''' one of clsSpalten.init.
    ''' </summary>
    Private Sub Spalten_Anpassen()
        Dim Layout As New clsSpalten
        Layout.Deserialize(My.Settings.SpaltenDaten)
        If Layout.Spalten.Count = 0 Then Layout.init()
        ' The grid's columns are put in again in the layout's order, the others behind them.
        Dim Reihenfolge As New List(Of DataGridViewColumn)
        For Each Spalte In Layout.Spalten
            If dtgStacker.Columns.Contains(Spalte.SpaltenName) Then
                Dim Column As DataGridViewColumn = dtgStacker.Columns(Spalte.SpaltenName)
                Column.HeaderText = Spalte.Titel
                Column.Visible = Spalte.Visible
                If Spalte.Width > 0 Then Column.Width = Spalte.Width
                Reihenfolge.Add(Column)
            End If
        Next
        Reihenfolge.AddRange(dtgStacker.Columns.Cast(Of DataGridViewColumn).Except(Reihenfolge).ToList)
        dtgStacker.Columns.Clear()
        dtgStacker.Columns.AddRange(Reihenfolge.ToArray)
        colGefahrgut.Visible = My.Settings.GefahrgutSpalteAnzeigen
    End Sub

    ''' <summary>
    ''' Jobs due within ErledigtBisMinuten minutes, or overdue, are marked.
    ''' </summary>
    Private Sub Termine_Markieren()
        For Each Zeile As DataGridViewRow In dtgStacker.Rows
            Dim Termin As Object = CType(Zeile.DataBoundItem, DataRowView)("ErledigtBis")
            If Not IsDBNull(Termin) AndAlso CDate(Termin) < clsHelpers.getDate().AddMinutes(My.Settings.ErledigtBisMinuten) Then
                Zeile.DefaultCellStyle.BackColor = Color.Orange
            End If
        Next
    End Sub
End Class
