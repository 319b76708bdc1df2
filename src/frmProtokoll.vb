''' <summary>
''' Shows a log of container transfers and lets the user resend one or reactivate its order.
''' Lade_Protokoll fills the grid when the form loads and again after each resend. Clicks on the
''' grid's button columns are routed by column index. Reactivation asks for confirmation, restores
''' the container from its newest backup row, opens the relocation dialog and then closes this form.
''' </summary>
Public Class frmProtokoll

    ''' <summary>
    ''' Skips the reload while a cell is being edited, so a pending edit is not lost. Otherwise it
    ''' joins each transfer to its container by ParentID and lists the newest first.
    ''' </summary>
    Private Sub Lade_Protokoll()
        If (dtgProtokoll.IsCurrentCellInEditMode = False) Then
            Using d As New SQLite.clsSqLite
                Dim SQLStatement As String = "select Uebertragungen.ID, ContainerID, Uebertragen_Am, Container.ID as ContID, Container.FremdID from Uebertragungen INNER JOIN Container ON Uebertragungen.ParentID = Container.ID ORDER BY Uebertragen_Am DESC"
                ' Nothing is passed because the query has no parameters.
                Dim ds As DataSet = d.FillDatasetWithQueryWithParameters(SQLStatement, Nothing)

                ' If the query returns no table, Item(0) throws; the error is only written to the
                ' console and the grid keeps its previous data source.
                Try
                    dtgProtokoll.DataSource = ds.Tables.Item(0)
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                End Try
                dtgProtokoll.Refresh()
            End Using
        End If

    End Sub

    Private Sub dtgProtokoll_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgProtokoll.CellContentClick
        ' Header clicks arrive with RowIndex -1 and would fail on the Rows lookup below.
        If e.RowIndex < 0 Then Exit Sub
        Select Case e.ColumnIndex

            Case dtgProtokoll.Columns("colErneutUebertragen").Index
                Using USF As New StackerOut
                    ' colContID holds Container.ID, which Load takes to rebuild the transfer; it
                    ' is saved again, and the grid is then reloaded so the new transfer shows.
                    USF.Load(CInt(dtgProtokoll.Rows(e.RowIndex).Cells("colContID").Value))
                    USF.Save(False)
                End Using
                Lade_Protokoll()

            Case dtgProtokoll.Columns("colReaktivieren").Index
                Using FEntscheidung As New frmMeldungenEntscheidung(String.Format("Soll der Auftrag, mit dem Container {0}, reaktiviert werden?", dtgProtokoll.Rows(e.RowIndex).Cells("colContainer").Value))
                    Select Case FEntscheidung.ShowDialog()
                        Case DialogResult.OK
                            ' The order is found by FremdID, not by the container ID in the grid.
                            Reaktiviere_Auftrag(CInt(dtgProtokoll.Rows(e.RowIndex).Cells("colFremdID").Value))

                            ' After the restore, the relocation dialog opens for the container
                            ' number. The log closes once that dialog returns, so its rows are not
                            ' reloaded.
                            Using fContUmfuhr As New frmContainerUmfuhr(CStr(dtgProtokoll.Rows(e.RowIndex).Cells("colContainer").Value), True)
                                fContUmfuhr.ShowDialog()
                            End Using

                            Me.Close()
                        Case Else
                            Exit Select
                    End Select
                End Using


        End Select
    End Sub

    Private Sub frmProtokoll_Load(sender As Object, e As EventArgs) Handles Me.Load
        Lade_Protokoll()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmProtokoll_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Replaces every Container row with this FremdID by one copy of the newest Container_Backup
    ''' row, the one with the highest ID. It then records the reactivation.
    ''' </summary>
    Private Sub Reaktiviere_Auftrag(ID As Integer)
        Using sql As New SQLite.clsSqLite
            Dim prms As New Dictionary(Of String, Object) From {
                {"@FremdID", ID}
            }

            ' The delete runs first so the restored row does not sit beside the old ones. If no
            ' backup row exists, the container is removed and nothing is inserted.
            sql.ExecuteWithParametersWithoutDatareader("DELETE FROM Container WHERE FremdID = @FremdID;", prms)

            ' Both column lists must name the same columns in the same order. ID is left out, so
            ' the restored row gets a new ID.
            sql.ExecuteWithParametersWithoutDatareader("insert into Container(
	                                `FremdID`,
	                                `Referenz`,
	                                `Reeder`,
	                                `ContainerID`,
	                                `ContainerTyp`,
	                                `PlatzVon`,
	                                `PlatzNach`,
	                                `Wiegen`,
	                                `GewichtSoll`,
	                                `GewichtIst`,
	                                `Erledigt`,
	                                `DatumErledigt`,
	                                `Kunde`,
	                                `GewichtManuell`,
	                                `Memo`,
	                                `Tara`,
	                                `Kennzeichen`,
	                                `Checkergebnis`,
	                                `ISO_Code`,
	                                `ContainerID_Original`
                                )

                                select 
	                                `FremdID`,
	                                `Referenz`,
	                                `Reeder`,
	                                `ContainerID`,
	                                `ContainerTyp`,
	                                `PlatzVon`,
	                                `PlatzNach`,
	                                `Wiegen`,
	                                `GewichtSoll`,
	                                `GewichtIst`,
	                                `Erledigt`,
	                                `DatumErledigt`,
	                                `Kunde`,
	                                `GewichtManuell`,
	                                `Memo`,
	                                `Tara`,
	                                `Kennzeichen`,
	                                `Checkergebnis`,
	                                `ISO_Code`,
	                                `ContainerID_Original`
                                            
                                from 
	                                Container_Backup
                                WHERE FremdID = @FremdID ORDER BY ID DESC limit 1", prms)
            Using Reaktiviert As New Reaktiviert
                ' Only the FremdID is stored in the Reaktiviert record.
                Reaktiviert.ID = ID
                Reaktiviert.save()
            End Using
        End Using
    End Sub
End Class
