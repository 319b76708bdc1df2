<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProtokoll
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtgProtokoll = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContainer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUebertragenAm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colErneutUebertragen = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colReaktivieren = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colContID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFremdID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dtgProtokoll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtgProtokoll
        '
        Me.dtgProtokoll.AllowUserToAddRows = False
        Me.dtgProtokoll.AllowUserToDeleteRows = False
        Me.dtgProtokoll.AllowUserToOrderColumns = True
        Me.dtgProtokoll.AllowUserToResizeColumns = False
        Me.dtgProtokoll.AllowUserToResizeRows = False
        Me.dtgProtokoll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgProtokoll.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dtgProtokoll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgProtokoll.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colContainer, Me.colUebertragenAm, Me.colErneutUebertragen, Me.colReaktivieren, Me.colContID, Me.colFremdID})
        Me.dtgProtokoll.Location = New System.Drawing.Point(12, 12)
        Me.dtgProtokoll.MultiSelect = False
        Me.dtgProtokoll.Name = "dtgProtokoll"
        Me.dtgProtokoll.RowHeadersVisible = False
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.dtgProtokoll.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dtgProtokoll.RowTemplate.Height = 60
        Me.dtgProtokoll.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgProtokoll.Size = New System.Drawing.Size(879, 550)
        Me.dtgProtokoll.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(622, 568)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(269, 66)
        Me.btnClose.TabIndex = 41
        Me.btnClose.Text = "Schließen (ESC)"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        '
        'colContainer
        '
        Me.colContainer.DataPropertyName = "ContainerID"
        Me.colContainer.HeaderText = "ContainerID"
        Me.colContainer.Name = "colContainer"
        Me.colContainer.ReadOnly = True
        Me.colContainer.Width = 150
        '
        'colUebertragenAm
        '
        Me.colUebertragenAm.DataPropertyName = "Uebertragen_Am"
        Me.colUebertragenAm.HeaderText = "Übertragen Am"
        Me.colUebertragenAm.Name = "colUebertragenAm"
        Me.colUebertragenAm.Width = 200
        '
        'colErneutUebertragen
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = "Erneut Übertragen"
        Me.colErneutUebertragen.DefaultCellStyle = DataGridViewCellStyle7
        Me.colErneutUebertragen.HeaderText = ""
        Me.colErneutUebertragen.Name = "colErneutUebertragen"
        Me.colErneutUebertragen.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colErneutUebertragen.Text = ""
        Me.colErneutUebertragen.Width = 250
        '
        'colReaktivieren
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = "Reaktivieren"
        Me.colReaktivieren.DefaultCellStyle = DataGridViewCellStyle8
        Me.colReaktivieren.HeaderText = ""
        Me.colReaktivieren.Name = "colReaktivieren"
        Me.colReaktivieren.Width = 250
        '
        'colContID
        '
        Me.colContID.DataPropertyName = "ContID"
        Me.colContID.HeaderText = "colContID"
        Me.colContID.Name = "colContID"
        Me.colContID.Visible = False
        '
        'colFremdID
        '
        Me.colFremdID.DataPropertyName = "FremdID"
        Me.colFremdID.HeaderText = "colFremdID"
        Me.colFremdID.Name = "colFremdID"
        Me.colFremdID.Visible = False
        '
        'frmProtokoll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 645)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dtgProtokoll)
        Me.KeyPreview = True
        Me.Name = "frmProtokoll"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ContainerID Übersicht"
        CType(Me.dtgProtokoll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dtgProtokoll As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContainer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUebertragenAm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErneutUebertragen As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colReaktivieren As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colContID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFremdID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
