<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContainerUebersicht
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dtgStacker = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFremdId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReferenz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReeder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContainer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContianerTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStellplatz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZiel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWiegen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGewichtSoll = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKennzeichen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKunde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGefahrgut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.pgbDateien = New System.Windows.Forms.ProgressBar()
        Me.btnProtokoll = New System.Windows.Forms.Button()
        Me.btnUmfuhr = New System.Windows.Forms.Button()
        Me.btnContainerDaten = New System.Windows.Forms.Button()
        Me.btnEinstellungen = New System.Windows.Forms.Button()
        CType(Me.dtgStacker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtgStacker
        '
        Me.dtgStacker.AllowUserToAddRows = False
        Me.dtgStacker.AllowUserToDeleteRows = False
        Me.dtgStacker.AutoGenerateColumns = False
        Me.dtgStacker.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgStacker.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colFremdId, Me.colReferenz, Me.colReeder, Me.colContainer, Me.colContianerTyp, Me.colStellplatz, Me.colZiel, Me.colWiegen, Me.colGewichtSoll, Me.colKennzeichen, Me.colKunde, Me.colBemerkung, Me.colGefahrgut})
        Me.dtgStacker.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgStacker.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.dtgStacker.MultiSelect = False
        Me.dtgStacker.Name = "dtgStacker"
        Me.dtgStacker.ReadOnly = True
        Me.dtgStacker.RowHeadersVisible = False
        Me.dtgStacker.RowTemplate.Height = 40
        Me.dtgStacker.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgStacker.TabIndex = 0
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        '
        'colFremdId
        '
        Me.colFremdId.DataPropertyName = "FremdID"
        Me.colFremdId.HeaderText = "FremdID"
        Me.colFremdId.Name = "colFremdId"
        Me.colFremdId.ReadOnly = True
        Me.colFremdId.Visible = False
        '
        'colReferenz
        '
        Me.colReferenz.DataPropertyName = "Referenz"
        Me.colReferenz.HeaderText = "Referenz"
        Me.colReferenz.Name = "colReferenz"
        Me.colReferenz.ReadOnly = True
        Me.colReferenz.Visible = False
        '
        'colReeder
        '
        Me.colReeder.DataPropertyName = "Reeder"
        Me.colReeder.HeaderText = "Reeder"
        Me.colReeder.Name = "colReeder"
        Me.colReeder.ReadOnly = True
        Me.colReeder.Visible = False
        '
        'colContainer
        '
        Me.colContainer.DataPropertyName = "Container"
        Me.colContainer.HeaderText = "Container"
        Me.colContainer.Name = "colContainer"
        Me.colContainer.ReadOnly = True
        Me.colContainer.Visible = True
        '
        'colContianerTyp
        '
        Me.colContianerTyp.DataPropertyName = "ContainerTyp"
        Me.colContianerTyp.HeaderText = "ContainerTyp"
        Me.colContianerTyp.Name = "colContianerTyp"
        Me.colContianerTyp.ReadOnly = True
        Me.colContianerTyp.Visible = False
        '
        'colStellplatz
        '
        Me.colStellplatz.DataPropertyName = "Stellplatz"
        Me.colStellplatz.HeaderText = "Stellplatz"
        Me.colStellplatz.Name = "colStellplatz"
        Me.colStellplatz.ReadOnly = True
        Me.colStellplatz.Visible = True
        '
        'colZiel
        '
        Me.colZiel.DataPropertyName = "PlatzNach"
        Me.colZiel.HeaderText = "PlatzNach"
        Me.colZiel.Name = "colZiel"
        Me.colZiel.ReadOnly = True
        Me.colZiel.Visible = True
        '
        'colWiegen
        '
        Me.colWiegen.DataPropertyName = "Wiegen"
        Me.colWiegen.HeaderText = "Wiegen"
        Me.colWiegen.Name = "colWiegen"
        Me.colWiegen.ReadOnly = True
        Me.colWiegen.Visible = True
        '
        'colGewichtSoll
        '
        Me.colGewichtSoll.DataPropertyName = "GewichtSoll"
        Me.colGewichtSoll.HeaderText = "GewichtSoll"
        Me.colGewichtSoll.Name = "colGewichtSoll"
        Me.colGewichtSoll.ReadOnly = True
        Me.colGewichtSoll.Visible = False
        '
        'colKennzeichen
        '
        Me.colKennzeichen.DataPropertyName = "Kennzeichen"
        Me.colKennzeichen.HeaderText = "Kennzeichen"
        Me.colKennzeichen.Name = "colKennzeichen"
        Me.colKennzeichen.ReadOnly = True
        Me.colKennzeichen.Visible = False
        '
        'colKunde
        '
        Me.colKunde.DataPropertyName = "Kunde"
        Me.colKunde.HeaderText = "Kunde"
        Me.colKunde.Name = "colKunde"
        Me.colKunde.ReadOnly = True
        Me.colKunde.Visible = True
        '
        'colBemerkung
        '
        Me.colBemerkung.DataPropertyName = "Memo"
        Me.colBemerkung.HeaderText = "Memo"
        Me.colBemerkung.Name = "colBemerkung"
        Me.colBemerkung.ReadOnly = True
        Me.colBemerkung.Visible = False
        '
        'colGefahrgut
        '
        Me.colGefahrgut.DataPropertyName = "Gefahrgut"
        Me.colGefahrgut.HeaderText = "Gefahrgut"
        Me.colGefahrgut.Name = "colGefahrgut"
        Me.colGefahrgut.ReadOnly = True
        Me.colGefahrgut.Visible = False
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnProtokoll)
        Me.pnlButtons.Controls.Add(Me.btnUmfuhr)
        Me.pnlButtons.Controls.Add(Me.btnContainerDaten)
        Me.pnlButtons.Controls.Add(Me.btnEinstellungen)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(1008, 78)
        Me.pnlButtons.TabIndex = 1
        '
        'btnProtokoll
        '
        Me.btnProtokoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProtokoll.Name = "btnProtokoll"
        Me.btnProtokoll.Size = New System.Drawing.Size(240, 66)
        Me.btnProtokoll.TabIndex = 3
        Me.btnProtokoll.Text = "Protokoll (F7)"
        Me.btnProtokoll.UseVisualStyleBackColor = True
        '
        'btnUmfuhr
        '
        Me.btnUmfuhr.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUmfuhr.Name = "btnUmfuhr"
        Me.btnUmfuhr.Size = New System.Drawing.Size(240, 66)
        Me.btnUmfuhr.TabIndex = 4
        Me.btnUmfuhr.Text = "Umfuhr (F8)"
        Me.btnUmfuhr.UseVisualStyleBackColor = True
        '
        'btnContainerDaten
        '
        Me.btnContainerDaten.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContainerDaten.Name = "btnContainerDaten"
        Me.btnContainerDaten.Size = New System.Drawing.Size(240, 66)
        Me.btnContainerDaten.TabIndex = 5
        Me.btnContainerDaten.Text = "Container-Daten (F9)"
        Me.btnContainerDaten.UseVisualStyleBackColor = True
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(240, 66)
        Me.btnEinstellungen.TabIndex = 6
        Me.btnEinstellungen.Text = "Einstellungen (F10)"
        Me.btnEinstellungen.UseVisualStyleBackColor = True
        '
        'pgbDateien
        '
        Me.pgbDateien.Dock = System.Windows.Forms.DockStyle.Top
        Me.pgbDateien.Name = "pgbDateien"
        Me.pgbDateien.Size = New System.Drawing.Size(1008, 23)
        Me.pgbDateien.Step = 1
        Me.pgbDateien.TabIndex = 2
        Me.pgbDateien.Visible = False
        '
        'frmContainerUebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.dtgStacker)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.pgbDateien)
        Me.KeyPreview = True
        Me.Name = "frmContainerUebersicht"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StackerPro - Aufträge"
        CType(Me.dtgStacker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dtgStacker As System.Windows.Forms.DataGridView
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFremdId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReferenz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReeder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContainer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContianerTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStellplatz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZiel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWiegen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGewichtSoll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKennzeichen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKunde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGefahrgut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pgbDateien As System.Windows.Forms.ProgressBar
    Friend WithEvents btnProtokoll As System.Windows.Forms.Button
    Friend WithEvents btnUmfuhr As System.Windows.Forms.Button
    Friend WithEvents btnContainerDaten As System.Windows.Forms.Button
    Friend WithEvents btnEinstellungen As System.Windows.Forms.Button
End Class
