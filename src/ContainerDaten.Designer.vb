<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContainerDaten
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtContainerNR = New System.Windows.Forms.TextBox()
        Me.cboTyp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboBauart = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBuchungsNr = New System.Windows.Forms.TextBox()
        Me.cboZustand = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblBem_Buchst = New System.Windows.Forms.Label()
        Me.txtBem_Buchst = New System.Windows.Forms.TextBox()
        Me.lblGefahrenKlasse = New System.Windows.Forms.Label()
        Me.txtGefahrenKlasse1 = New System.Windows.Forms.TextBox()
        Me.txtGefahrenKlasse2 = New System.Windows.Forms.TextBox()
        Me.txtGefahrenKlasse3 = New System.Windows.Forms.TextBox()
        Me.txtGefahrenKlasse4 = New System.Windows.Forms.TextBox()
        Me.txtGefahrenKlasse5 = New System.Windows.Forms.TextBox()
        Me.txtGefahrenKlasse6 = New System.Windows.Forms.TextBox()
        Me.lblUNNr = New System.Windows.Forms.Label()
        Me.txtUNNr1 = New System.Windows.Forms.TextBox()
        Me.txtUNNr2 = New System.Windows.Forms.TextBox()
        Me.txtUNNr3 = New System.Windows.Forms.TextBox()
        Me.txtUNNr4 = New System.Windows.Forms.TextBox()
        Me.txtUNNr5 = New System.Windows.Forms.TextBox()
        Me.txtUNNr6 = New System.Windows.Forms.TextBox()
        Me.lblSchiff = New System.Windows.Forms.Label()
        Me.txtSchiff = New System.Windows.Forms.TextBox()
        Me.lblBruttogewichtAvisiert = New System.Windows.Forms.Label()
        Me.txtBruttogewichtAvisiert = New System.Windows.Forms.TextBox()
        Me.lblLoeschhafen = New System.Windows.Forms.Label()
        Me.txtLoeschhafen = New System.Windows.Forms.TextBox()
        Me.cboZollgut = New System.Windows.Forms.TextBox()
        Me.lblZollgut = New System.Windows.Forms.Label()
        Me.lblThermo = New System.Windows.Forms.Label()
        Me.cboThermoEinheit = New System.Windows.Forms.TextBox()
        Me.txtThermoVon = New System.Windows.Forms.TextBox()
        Me.lblUebermasse = New System.Windows.Forms.Label()
        Me.txtUeberhoehe = New System.Windows.Forms.TextBox()
        Me.btnAbbruch = New System.Windows.Forms.Button()
        Me.lblExImport = New System.Windows.Forms.Label()
        Me.cboExImport = New System.Windows.Forms.TextBox()
        Me.txtReeder = New System.Windows.Forms.TextBox()
        Me.cboThermoPlusMinus = New System.Windows.Forms.TextBox()
        Me.lblThermoVon = New System.Windows.Forms.Label()
        Me.lblThermoBis = New System.Windows.Forms.Label()
        Me.txtThermoBis = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtUeberbreite_Links = New System.Windows.Forms.TextBox()
        Me.txtUeberbreite_Rechts = New System.Windows.Forms.TextBox()
        Me.txtUeberlaenge_Vorne = New System.Windows.Forms.TextBox()
        Me.txtUeberlaenge_Hinten = New System.Windows.Forms.TextBox()
        Me.lblUeberhoehe = New System.Windows.Forms.Label()
        Me.lblUeberbreite_Links = New System.Windows.Forms.Label()
        Me.lblUeberbreite_Rechts = New System.Windows.Forms.Label()
        Me.lblUeberlaenge_Hinten = New System.Windows.Forms.Label()
        Me.lblUeberlaenge_Vorne = New System.Windows.Forms.Label()
        Me.lblUeber_in_cm = New System.Windows.Forms.Label()
        Me.pnlVoll1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtContainerTara = New System.Windows.Forms.TextBox()
        Me.lblBruttogewichtTatsaechlich = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBruttogewichtGewogen = New System.Windows.Forms.TextBox()
        Me.pnlContainerKopfdaten2 = New System.Windows.Forms.Panel()
        Me.txtUmfuhr = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboCSC_ACEP = New System.Windows.Forms.TextBox()
        Me.txtCSC_Gueltig_Bis = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAnlieferreferenz = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlContainerKopfdaten1 = New System.Windows.Forms.Panel()
        Me.txtAusgang = New System.Windows.Forms.TextBox()
        Me.lblDatumAusgang = New System.Windows.Forms.Label()
        Me.txtEingang = New System.Windows.Forms.TextBox()
        Me.lblDatumEingang = New System.Windows.Forms.Label()
        Me.txtFreigestellt = New System.Windows.Forms.TextBox()
        Me.lblFreigestellt = New System.Windows.Forms.Label()
        Me.pnlIsoCode = New System.Windows.Forms.Panel()
        Me.txtSperre = New System.Windows.Forms.TextBox()
        Me.lblSperre = New System.Windows.Forms.Label()
        Me.cboISOCode = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlTara = New System.Windows.Forms.Panel()
        Me.txtContainerPro_Sachbearbeiter = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlVoll3 = New System.Windows.Forms.Panel()
        Me.txtMussVerwogenWerden = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.pnlBemerkungBuchungsstelle = New System.Windows.Forms.Panel()
        Me.pnlVoll2 = New System.Windows.Forms.Panel()
        Me.cboMP = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboLQ = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pnlWeitereDaten = New System.Windows.Forms.Panel()
        Me.cboInnencheckergebnis = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtStellplatz = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSiegelNr = New System.Windows.Forms.TextBox()
        Me.lblChassisNr = New System.Windows.Forms.Label()
        Me.txtChassisNr = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblStand = New System.Windows.Forms.Label()
        Me.pnlVoll1.SuspendLayout()
        Me.pnlContainerKopfdaten2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.pnlContainerKopfdaten1.SuspendLayout()
        Me.pnlIsoCode.SuspendLayout()
        Me.pnlTara.SuspendLayout()
        Me.pnlVoll3.SuspendLayout()
        Me.pnlBemerkungBuchungsstelle.SuspendLayout()
        Me.pnlVoll2.SuspendLayout()
        Me.pnlWeitereDaten.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 35)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Container-Nr:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContainerNR
        '
        Me.txtContainerNR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainerNR.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContainerNR.Location = New System.Drawing.Point(193, 3)
        Me.txtContainerNR.MaxLength = 11
        Me.txtContainerNR.Name = "txtContainerNR"
        Me.txtContainerNR.Size = New System.Drawing.Size(172, 35)
        Me.txtContainerNR.TabIndex = 0
        '
        'cboTyp
        '
        Me.cboTyp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTyp.Location = New System.Drawing.Point(193, 44)
        Me.cboTyp.Name = "cboTyp"
        Me.cboTyp.Size = New System.Drawing.Size(62, 25)
        Me.cboTyp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(45, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 24)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Größe / Art:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBauart
        '
        Me.cboBauart.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBauart.Location = New System.Drawing.Point(257, 44)
        Me.cboBauart.Name = "cboBauart"
        Me.cboBauart.Size = New System.Drawing.Size(59, 25)
        Me.cboBauart.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(49, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 24)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Reeder:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(49, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 24)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Buchungs Nr.:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuchungsNr
        '
        Me.txtBuchungsNr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBuchungsNr.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuchungsNr.Location = New System.Drawing.Point(193, 65)
        Me.txtBuchungsNr.Name = "txtBuchungsNr"
        Me.txtBuchungsNr.Size = New System.Drawing.Size(264, 25)
        Me.txtBuchungsNr.TabIndex = 2
        '
        'cboZustand
        '
        Me.cboZustand.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboZustand.Location = New System.Drawing.Point(193, 72)
        Me.cboZustand.Name = "cboZustand"
        Me.cboZustand.Size = New System.Drawing.Size(123, 25)
        Me.cboZustand.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(57, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 24)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Zustand:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBem_Buchst
        '
        Me.lblBem_Buchst.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBem_Buchst.ForeColor = System.Drawing.Color.White
        Me.lblBem_Buchst.Location = New System.Drawing.Point(5, 4)
        Me.lblBem_Buchst.Name = "lblBem_Buchst"
        Me.lblBem_Buchst.Size = New System.Drawing.Size(184, 24)
        Me.lblBem_Buchst.TabIndex = 19
        Me.lblBem_Buchst.Text = "Bemerk. Buchungsstelle:"
        Me.lblBem_Buchst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBem_Buchst
        '
        Me.txtBem_Buchst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBem_Buchst.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBem_Buchst.Location = New System.Drawing.Point(193, 4)
        Me.txtBem_Buchst.Name = "txtBem_Buchst"
        Me.txtBem_Buchst.Size = New System.Drawing.Size(524, 25)
        Me.txtBem_Buchst.TabIndex = 0
        '
        'lblGefahrenKlasse
        '
        Me.lblGefahrenKlasse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGefahrenKlasse.ForeColor = System.Drawing.Color.White
        Me.lblGefahrenKlasse.Location = New System.Drawing.Point(45, 33)
        Me.lblGefahrenKlasse.Name = "lblGefahrenKlasse"
        Me.lblGefahrenKlasse.Size = New System.Drawing.Size(141, 24)
        Me.lblGefahrenKlasse.TabIndex = 21
        Me.lblGefahrenKlasse.Text = "Gefahrenklasse:"
        Me.lblGefahrenKlasse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGefahrenKlasse1
        '
        Me.txtGefahrenKlasse1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGefahrenKlasse1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGefahrenKlasse1.Location = New System.Drawing.Point(193, 33)
        Me.txtGefahrenKlasse1.Name = "txtGefahrenKlasse1"
        Me.txtGefahrenKlasse1.Size = New System.Drawing.Size(84, 25)
        Me.txtGefahrenKlasse1.TabIndex = 5
        '
        'txtGefahrenKlasse2
        '
        Me.txtGefahrenKlasse2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGefahrenKlasse2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGefahrenKlasse2.Location = New System.Drawing.Point(281, 33)
        Me.txtGefahrenKlasse2.Name = "txtGefahrenKlasse2"
        Me.txtGefahrenKlasse2.Size = New System.Drawing.Size(84, 25)
        Me.txtGefahrenKlasse2.TabIndex = 6
        '
        'txtGefahrenKlasse3
        '
        Me.txtGefahrenKlasse3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGefahrenKlasse3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGefahrenKlasse3.Location = New System.Drawing.Point(369, 33)
        Me.txtGefahrenKlasse3.Name = "txtGefahrenKlasse3"
        Me.txtGefahrenKlasse3.Size = New System.Drawing.Size(84, 25)
        Me.txtGefahrenKlasse3.TabIndex = 7
        '
        'txtGefahrenKlasse4
        '
        Me.txtGefahrenKlasse4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGefahrenKlasse4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGefahrenKlasse4.Location = New System.Drawing.Point(457, 33)
        Me.txtGefahrenKlasse4.Name = "txtGefahrenKlasse4"
        Me.txtGefahrenKlasse4.Size = New System.Drawing.Size(84, 25)
        Me.txtGefahrenKlasse4.TabIndex = 8
        '
        'txtGefahrenKlasse5
        '
        Me.txtGefahrenKlasse5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGefahrenKlasse5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGefahrenKlasse5.Location = New System.Drawing.Point(545, 33)
        Me.txtGefahrenKlasse5.Name = "txtGefahrenKlasse5"
        Me.txtGefahrenKlasse5.Size = New System.Drawing.Size(84, 25)
        Me.txtGefahrenKlasse5.TabIndex = 9
        '
        'txtGefahrenKlasse6
        '
        Me.txtGefahrenKlasse6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGefahrenKlasse6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGefahrenKlasse6.Location = New System.Drawing.Point(633, 33)
        Me.txtGefahrenKlasse6.Name = "txtGefahrenKlasse6"
        Me.txtGefahrenKlasse6.Size = New System.Drawing.Size(84, 25)
        Me.txtGefahrenKlasse6.TabIndex = 10
        '
        'lblUNNr
        '
        Me.lblUNNr.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUNNr.ForeColor = System.Drawing.Color.White
        Me.lblUNNr.Location = New System.Drawing.Point(45, 62)
        Me.lblUNNr.Name = "lblUNNr"
        Me.lblUNNr.Size = New System.Drawing.Size(141, 20)
        Me.lblUNNr.TabIndex = 28
        Me.lblUNNr.Text = "UN-Nummer:"
        Me.lblUNNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUNNr1
        '
        Me.txtUNNr1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUNNr1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUNNr1.Location = New System.Drawing.Point(193, 61)
        Me.txtUNNr1.Name = "txtUNNr1"
        Me.txtUNNr1.Size = New System.Drawing.Size(84, 25)
        Me.txtUNNr1.TabIndex = 11
        '
        'txtUNNr2
        '
        Me.txtUNNr2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUNNr2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUNNr2.Location = New System.Drawing.Point(281, 61)
        Me.txtUNNr2.Name = "txtUNNr2"
        Me.txtUNNr2.Size = New System.Drawing.Size(84, 25)
        Me.txtUNNr2.TabIndex = 12
        '
        'txtUNNr3
        '
        Me.txtUNNr3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUNNr3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUNNr3.Location = New System.Drawing.Point(369, 61)
        Me.txtUNNr3.Name = "txtUNNr3"
        Me.txtUNNr3.Size = New System.Drawing.Size(84, 25)
        Me.txtUNNr3.TabIndex = 13
        '
        'txtUNNr4
        '
        Me.txtUNNr4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUNNr4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUNNr4.Location = New System.Drawing.Point(457, 61)
        Me.txtUNNr4.Name = "txtUNNr4"
        Me.txtUNNr4.Size = New System.Drawing.Size(84, 25)
        Me.txtUNNr4.TabIndex = 14
        '
        'txtUNNr5
        '
        Me.txtUNNr5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUNNr5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUNNr5.Location = New System.Drawing.Point(545, 61)
        Me.txtUNNr5.Name = "txtUNNr5"
        Me.txtUNNr5.Size = New System.Drawing.Size(84, 25)
        Me.txtUNNr5.TabIndex = 15
        '
        'txtUNNr6
        '
        Me.txtUNNr6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUNNr6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUNNr6.Location = New System.Drawing.Point(633, 61)
        Me.txtUNNr6.Name = "txtUNNr6"
        Me.txtUNNr6.Size = New System.Drawing.Size(84, 25)
        Me.txtUNNr6.TabIndex = 16
        '
        'lblSchiff
        '
        Me.lblSchiff.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSchiff.ForeColor = System.Drawing.Color.White
        Me.lblSchiff.Location = New System.Drawing.Point(443, 30)
        Me.lblSchiff.Name = "lblSchiff"
        Me.lblSchiff.Size = New System.Drawing.Size(64, 26)
        Me.lblSchiff.TabIndex = 35
        Me.lblSchiff.Text = "Schiff:"
        Me.lblSchiff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchiff
        '
        Me.txtSchiff.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSchiff.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchiff.Location = New System.Drawing.Point(513, 32)
        Me.txtSchiff.Name = "txtSchiff"
        Me.txtSchiff.Size = New System.Drawing.Size(172, 25)
        Me.txtSchiff.TabIndex = 3
        '
        'lblBruttogewichtAvisiert
        '
        Me.lblBruttogewichtAvisiert.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBruttogewichtAvisiert.ForeColor = System.Drawing.Color.White
        Me.lblBruttogewichtAvisiert.Location = New System.Drawing.Point(8, 6)
        Me.lblBruttogewichtAvisiert.Name = "lblBruttogewichtAvisiert"
        Me.lblBruttogewichtAvisiert.Size = New System.Drawing.Size(181, 22)
        Me.lblBruttogewichtAvisiert.TabIndex = 37
        Me.lblBruttogewichtAvisiert.Text = "Gewicht Avisiert:"
        Me.lblBruttogewichtAvisiert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBruttogewichtAvisiert
        '
        Me.txtBruttogewichtAvisiert.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBruttogewichtAvisiert.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBruttogewichtAvisiert.Location = New System.Drawing.Point(193, 2)
        Me.txtBruttogewichtAvisiert.Name = "txtBruttogewichtAvisiert"
        Me.txtBruttogewichtAvisiert.Size = New System.Drawing.Size(72, 25)
        Me.txtBruttogewichtAvisiert.TabIndex = 9
        '
        'lblLoeschhafen
        '
        Me.lblLoeschhafen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoeschhafen.ForeColor = System.Drawing.Color.White
        Me.lblLoeschhafen.Location = New System.Drawing.Point(413, 4)
        Me.lblLoeschhafen.Name = "lblLoeschhafen"
        Me.lblLoeschhafen.Size = New System.Drawing.Size(95, 24)
        Me.lblLoeschhafen.TabIndex = 39
        Me.lblLoeschhafen.Text = "Löschhafen:"
        Me.lblLoeschhafen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLoeschhafen
        '
        Me.txtLoeschhafen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoeschhafen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoeschhafen.Location = New System.Drawing.Point(513, 4)
        Me.txtLoeschhafen.Name = "txtLoeschhafen"
        Me.txtLoeschhafen.Size = New System.Drawing.Size(172, 25)
        Me.txtLoeschhafen.TabIndex = 2
        '
        'cboZollgut
        '
        Me.cboZollgut.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboZollgut.Location = New System.Drawing.Point(193, 32)
        Me.cboZollgut.Name = "cboZollgut"
        Me.cboZollgut.Size = New System.Drawing.Size(132, 25)
        Me.cboZollgut.TabIndex = 1
        '
        'lblZollgut
        '
        Me.lblZollgut.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZollgut.ForeColor = System.Drawing.Color.White
        Me.lblZollgut.Location = New System.Drawing.Point(113, 36)
        Me.lblZollgut.Name = "lblZollgut"
        Me.lblZollgut.Size = New System.Drawing.Size(76, 20)
        Me.lblZollgut.TabIndex = 42
        Me.lblZollgut.Text = "Zollgut:"
        Me.lblZollgut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThermo
        '
        Me.lblThermo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThermo.ForeColor = System.Drawing.Color.White
        Me.lblThermo.Location = New System.Drawing.Point(101, 60)
        Me.lblThermo.Name = "lblThermo"
        Me.lblThermo.Size = New System.Drawing.Size(88, 24)
        Me.lblThermo.TabIndex = 43
        Me.lblThermo.Text = "Thermo:"
        Me.lblThermo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboThermoEinheit
        '
        Me.cboThermoEinheit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboThermoEinheit.Location = New System.Drawing.Point(365, 60)
        Me.cboThermoEinheit.Name = "cboThermoEinheit"
        Me.cboThermoEinheit.Size = New System.Drawing.Size(38, 25)
        Me.cboThermoEinheit.TabIndex = 7
        '
        'txtThermoVon
        '
        Me.txtThermoVon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtThermoVon.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThermoVon.Location = New System.Drawing.Point(261, 60)
        Me.txtThermoVon.Name = "txtThermoVon"
        Me.txtThermoVon.Size = New System.Drawing.Size(36, 25)
        Me.txtThermoVon.TabIndex = 5
        '
        'lblUebermasse
        '
        Me.lblUebermasse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUebermasse.ForeColor = System.Drawing.Color.White
        Me.lblUebermasse.Location = New System.Drawing.Point(54, 6)
        Me.lblUebermasse.Name = "lblUebermasse"
        Me.lblUebermasse.Size = New System.Drawing.Size(132, 24)
        Me.lblUebermasse.TabIndex = 46
        Me.lblUebermasse.Text = "Übermaße:"
        Me.lblUebermasse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUeberhoehe
        '
        Me.txtUeberhoehe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUeberhoehe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUeberhoehe.Location = New System.Drawing.Point(226, 6)
        Me.txtUeberhoehe.Name = "txtUeberhoehe"
        Me.txtUeberhoehe.Size = New System.Drawing.Size(36, 25)
        Me.txtUeberhoehe.TabIndex = 0
        '
        'btnAbbruch
        '
        Me.btnAbbruch.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAbbruch.BackColor = System.Drawing.Color.Beige
        Me.btnAbbruch.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbruch.Location = New System.Drawing.Point(12, 692)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(150, 41)
        Me.btnAbbruch.TabIndex = 1
        Me.btnAbbruch.Text = "Abbruch (ESC)"
        Me.btnAbbruch.UseVisualStyleBackColor = False
        '
        'lblExImport
        '
        Me.lblExImport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExImport.ForeColor = System.Drawing.Color.White
        Me.lblExImport.Location = New System.Drawing.Point(33, 4)
        Me.lblExImport.Name = "lblExImport"
        Me.lblExImport.Size = New System.Drawing.Size(156, 24)
        Me.lblExImport.TabIndex = 57
        Me.lblExImport.Text = "Ex- / Import / Leer:"
        Me.lblExImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboExImport
        '
        Me.cboExImport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExImport.Location = New System.Drawing.Point(193, 4)
        Me.cboExImport.Name = "cboExImport"
        Me.cboExImport.Size = New System.Drawing.Size(132, 25)
        Me.cboExImport.TabIndex = 0
        '
        'txtReeder
        '
        Me.txtReeder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReeder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReeder.Location = New System.Drawing.Point(193, 3)
        Me.txtReeder.Name = "txtReeder"
        Me.txtReeder.Size = New System.Drawing.Size(264, 25)
        Me.txtReeder.TabIndex = 0
        '
        'cboThermoPlusMinus
        '
        Me.cboThermoPlusMinus.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboThermoPlusMinus.Location = New System.Drawing.Point(193, 60)
        Me.cboThermoPlusMinus.Name = "cboThermoPlusMinus"
        Me.cboThermoPlusMinus.Size = New System.Drawing.Size(35, 25)
        Me.cboThermoPlusMinus.TabIndex = 4
        '
        'lblThermoVon
        '
        Me.lblThermoVon.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThermoVon.ForeColor = System.Drawing.Color.White
        Me.lblThermoVon.Location = New System.Drawing.Point(229, 60)
        Me.lblThermoVon.Name = "lblThermoVon"
        Me.lblThermoVon.Size = New System.Drawing.Size(32, 24)
        Me.lblThermoVon.TabIndex = 3
        Me.lblThermoVon.Text = "von"
        Me.lblThermoVon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThermoBis
        '
        Me.lblThermoBis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThermoBis.ForeColor = System.Drawing.Color.White
        Me.lblThermoBis.Location = New System.Drawing.Point(297, 60)
        Me.lblThermoBis.Name = "lblThermoBis"
        Me.lblThermoBis.Size = New System.Drawing.Size(28, 24)
        Me.lblThermoBis.TabIndex = 65
        Me.lblThermoBis.Text = "bis"
        Me.lblThermoBis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThermoBis
        '
        Me.txtThermoBis.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtThermoBis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThermoBis.Location = New System.Drawing.Point(325, 60)
        Me.txtThermoBis.Name = "txtThermoBis"
        Me.txtThermoBis.Size = New System.Drawing.Size(36, 25)
        Me.txtThermoBis.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(269, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 24)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "kg"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUeberbreite_Links
        '
        Me.txtUeberbreite_Links.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUeberbreite_Links.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUeberbreite_Links.Location = New System.Drawing.Point(326, 6)
        Me.txtUeberbreite_Links.Name = "txtUeberbreite_Links"
        Me.txtUeberbreite_Links.Size = New System.Drawing.Size(36, 25)
        Me.txtUeberbreite_Links.TabIndex = 1
        '
        'txtUeberbreite_Rechts
        '
        Me.txtUeberbreite_Rechts.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUeberbreite_Rechts.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUeberbreite_Rechts.Location = New System.Drawing.Point(438, 6)
        Me.txtUeberbreite_Rechts.Name = "txtUeberbreite_Rechts"
        Me.txtUeberbreite_Rechts.Size = New System.Drawing.Size(36, 25)
        Me.txtUeberbreite_Rechts.TabIndex = 2
        '
        'txtUeberlaenge_Vorne
        '
        Me.txtUeberlaenge_Vorne.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUeberlaenge_Vorne.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUeberlaenge_Vorne.Location = New System.Drawing.Point(538, 6)
        Me.txtUeberlaenge_Vorne.Name = "txtUeberlaenge_Vorne"
        Me.txtUeberlaenge_Vorne.Size = New System.Drawing.Size(36, 25)
        Me.txtUeberlaenge_Vorne.TabIndex = 3
        '
        'txtUeberlaenge_Hinten
        '
        Me.txtUeberlaenge_Hinten.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUeberlaenge_Hinten.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUeberlaenge_Hinten.Location = New System.Drawing.Point(646, 6)
        Me.txtUeberlaenge_Hinten.Name = "txtUeberlaenge_Hinten"
        Me.txtUeberlaenge_Hinten.Size = New System.Drawing.Size(36, 25)
        Me.txtUeberlaenge_Hinten.TabIndex = 4
        '
        'lblUeberhoehe
        '
        Me.lblUeberhoehe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUeberhoehe.ForeColor = System.Drawing.Color.White
        Me.lblUeberhoehe.Location = New System.Drawing.Point(194, 6)
        Me.lblUeberhoehe.Name = "lblUeberhoehe"
        Me.lblUeberhoehe.Size = New System.Drawing.Size(32, 24)
        Me.lblUeberhoehe.TabIndex = 10
        Me.lblUeberhoehe.Text = "ÜH:"
        Me.lblUeberhoehe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUeberbreite_Links
        '
        Me.lblUeberbreite_Links.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUeberbreite_Links.ForeColor = System.Drawing.Color.White
        Me.lblUeberbreite_Links.Location = New System.Drawing.Point(262, 6)
        Me.lblUeberbreite_Links.Name = "lblUeberbreite_Links"
        Me.lblUeberbreite_Links.Size = New System.Drawing.Size(60, 24)
        Me.lblUeberbreite_Links.TabIndex = 74
        Me.lblUeberbreite_Links.Text = "ÜB-links"
        Me.lblUeberbreite_Links.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUeberbreite_Rechts
        '
        Me.lblUeberbreite_Rechts.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUeberbreite_Rechts.ForeColor = System.Drawing.Color.White
        Me.lblUeberbreite_Rechts.Location = New System.Drawing.Point(362, 6)
        Me.lblUeberbreite_Rechts.Name = "lblUeberbreite_Rechts"
        Me.lblUeberbreite_Rechts.Size = New System.Drawing.Size(72, 24)
        Me.lblUeberbreite_Rechts.TabIndex = 75
        Me.lblUeberbreite_Rechts.Text = "ÜB-rechts"
        Me.lblUeberbreite_Rechts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUeberlaenge_Hinten
        '
        Me.lblUeberlaenge_Hinten.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUeberlaenge_Hinten.ForeColor = System.Drawing.Color.White
        Me.lblUeberlaenge_Hinten.Location = New System.Drawing.Point(574, 6)
        Me.lblUeberlaenge_Hinten.Name = "lblUeberlaenge_Hinten"
        Me.lblUeberlaenge_Hinten.Size = New System.Drawing.Size(72, 24)
        Me.lblUeberlaenge_Hinten.TabIndex = 76
        Me.lblUeberlaenge_Hinten.Text = "ÜL-hinten"
        Me.lblUeberlaenge_Hinten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUeberlaenge_Vorne
        '
        Me.lblUeberlaenge_Vorne.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUeberlaenge_Vorne.ForeColor = System.Drawing.Color.White
        Me.lblUeberlaenge_Vorne.Location = New System.Drawing.Point(474, 6)
        Me.lblUeberlaenge_Vorne.Name = "lblUeberlaenge_Vorne"
        Me.lblUeberlaenge_Vorne.Size = New System.Drawing.Size(68, 24)
        Me.lblUeberlaenge_Vorne.TabIndex = 77
        Me.lblUeberlaenge_Vorne.Text = "ÜL-vorne"
        Me.lblUeberlaenge_Vorne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUeber_in_cm
        '
        Me.lblUeber_in_cm.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUeber_in_cm.ForeColor = System.Drawing.Color.White
        Me.lblUeber_in_cm.Location = New System.Drawing.Point(686, 6)
        Me.lblUeber_in_cm.Name = "lblUeber_in_cm"
        Me.lblUeber_in_cm.Size = New System.Drawing.Size(52, 24)
        Me.lblUeber_in_cm.TabIndex = 0
        Me.lblUeber_in_cm.Text = "in cm"
        Me.lblUeber_in_cm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlVoll1
        '
        Me.pnlVoll1.Controls.Add(Me.cboExImport)
        Me.pnlVoll1.Controls.Add(Me.txtThermoBis)
        Me.pnlVoll1.Controls.Add(Me.lblThermoBis)
        Me.pnlVoll1.Controls.Add(Me.lblThermoVon)
        Me.pnlVoll1.Controls.Add(Me.cboThermoPlusMinus)
        Me.pnlVoll1.Controls.Add(Me.lblSchiff)
        Me.pnlVoll1.Controls.Add(Me.lblExImport)
        Me.pnlVoll1.Controls.Add(Me.txtSchiff)
        Me.pnlVoll1.Controls.Add(Me.lblLoeschhafen)
        Me.pnlVoll1.Controls.Add(Me.txtLoeschhafen)
        Me.pnlVoll1.Controls.Add(Me.cboZollgut)
        Me.pnlVoll1.Controls.Add(Me.txtThermoVon)
        Me.pnlVoll1.Controls.Add(Me.lblZollgut)
        Me.pnlVoll1.Controls.Add(Me.cboThermoEinheit)
        Me.pnlVoll1.Controls.Add(Me.lblThermo)
        Me.pnlVoll1.Location = New System.Drawing.Point(0, 219)
        Me.pnlVoll1.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlVoll1.Name = "pnlVoll1"
        Me.pnlVoll1.Size = New System.Drawing.Size(752, 86)
        Me.pnlVoll1.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(269, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 24)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "kg"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(8, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(181, 22)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "Gewicht Tara:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContainerTara
        '
        Me.txtContainerTara.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainerTara.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContainerTara.Location = New System.Drawing.Point(193, 3)
        Me.txtContainerTara.MaxLength = 4
        Me.txtContainerTara.Name = "txtContainerTara"
        Me.txtContainerTara.Size = New System.Drawing.Size(72, 25)
        Me.txtContainerTara.TabIndex = 8
        '
        'lblBruttogewichtTatsaechlich
        '
        Me.lblBruttogewichtTatsaechlich.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBruttogewichtTatsaechlich.ForeColor = System.Drawing.Color.White
        Me.lblBruttogewichtTatsaechlich.Location = New System.Drawing.Point(8, 34)
        Me.lblBruttogewichtTatsaechlich.Name = "lblBruttogewichtTatsaechlich"
        Me.lblBruttogewichtTatsaechlich.Size = New System.Drawing.Size(181, 22)
        Me.lblBruttogewichtTatsaechlich.TabIndex = 81
        Me.lblBruttogewichtTatsaechlich.Text = "Gewicht Gewogen:"
        Me.lblBruttogewichtTatsaechlich.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(269, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 24)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "kg"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBruttogewichtGewogen
        '
        Me.txtBruttogewichtGewogen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBruttogewichtGewogen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBruttogewichtGewogen.Location = New System.Drawing.Point(193, 33)
        Me.txtBruttogewichtGewogen.Name = "txtBruttogewichtGewogen"
        Me.txtBruttogewichtGewogen.Size = New System.Drawing.Size(72, 25)
        Me.txtBruttogewichtGewogen.TabIndex = 10
        '
        'pnlContainerKopfdaten2
        '
        Me.pnlContainerKopfdaten2.Controls.Add(Me.txtUmfuhr)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.Label19)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.cboCSC_ACEP)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.txtCSC_Gueltig_Bis)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.Label8)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.txtAnlieferreferenz)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.txtReeder)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.Label4)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.Label5)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.txtBuchungsNr)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.Label13)
        Me.pnlContainerKopfdaten2.Controls.Add(Me.Label17)
        Me.pnlContainerKopfdaten2.Location = New System.Drawing.Point(0, 95)
        Me.pnlContainerKopfdaten2.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlContainerKopfdaten2.Name = "pnlContainerKopfdaten2"
        Me.pnlContainerKopfdaten2.Size = New System.Drawing.Size(752, 96)
        Me.pnlContainerKopfdaten2.TabIndex = 2
        '
        'txtUmfuhr
        '
        Me.txtUmfuhr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUmfuhr.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUmfuhr.Location = New System.Drawing.Point(558, 3)
        Me.txtUmfuhr.Name = "txtUmfuhr"
        Me.txtUmfuhr.ReadOnly = True
        Me.txtUmfuhr.Size = New System.Drawing.Size(180, 25)
        Me.txtUmfuhr.TabIndex = 96
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(457, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 24)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Umfuhr:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCSC_ACEP
        '
        Me.cboCSC_ACEP.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cboCSC_ACEP.Location = New System.Drawing.Point(558, 29)
        Me.cboCSC_ACEP.Name = "cboCSC_ACEP"
        Me.cboCSC_ACEP.Size = New System.Drawing.Size(73, 27)
        Me.cboCSC_ACEP.TabIndex = 3
        '
        'txtCSC_Gueltig_Bis
        '
        Me.txtCSC_Gueltig_Bis.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtCSC_Gueltig_Bis.Location = New System.Drawing.Point(678, 29)
        Me.txtCSC_Gueltig_Bis.Mask = "00-0000"
        Me.txtCSC_Gueltig_Bis.Name = "txtCSC_Gueltig_Bis"
        Me.txtCSC_Gueltig_Bis.Size = New System.Drawing.Size(60, 27)
        Me.txtCSC_Gueltig_Bis.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(49, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 24)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Anlieferreferenz:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAnlieferreferenz
        '
        Me.txtAnlieferreferenz.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAnlieferreferenz.Enabled = False
        Me.txtAnlieferreferenz.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnlieferreferenz.Location = New System.Drawing.Point(193, 34)
        Me.txtAnlieferreferenz.Name = "txtAnlieferreferenz"
        Me.txtAnlieferreferenz.Size = New System.Drawing.Size(264, 25)
        Me.txtAnlieferreferenz.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(474, 31)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 24)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "CSC/ACEP :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(635, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 24)
        Me.Label17.TabIndex = 95
        Me.Label17.Text = "bis:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlContainerKopfdaten1)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlContainerKopfdaten2)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlIsoCode)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlVoll1)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlTara)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlVoll3)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlBemerkungBuchungsstelle)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlVoll2)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlWeitereDaten)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(12, 4)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(756, 667)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.TabStop = True
        '
        'pnlContainerKopfdaten1
        '
        Me.pnlContainerKopfdaten1.Controls.Add(Me.txtAusgang)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.lblDatumAusgang)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.txtEingang)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.lblDatumEingang)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.txtFreigestellt)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.Label1)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.cboZustand)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.txtContainerNR)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.Label6)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.cboTyp)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.cboBauart)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.Label2)
        Me.pnlContainerKopfdaten1.Controls.Add(Me.lblFreigestellt)
        Me.pnlContainerKopfdaten1.Location = New System.Drawing.Point(0, 0)
        Me.pnlContainerKopfdaten1.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlContainerKopfdaten1.Name = "pnlContainerKopfdaten1"
        Me.pnlContainerKopfdaten1.Size = New System.Drawing.Size(749, 95)
        Me.pnlContainerKopfdaten1.TabIndex = 0
        Me.pnlContainerKopfdaten1.TabStop = True
        '
        'txtAusgang
        '
        Me.txtAusgang.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAusgang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAusgang.Location = New System.Drawing.Point(455, 72)
        Me.txtAusgang.Name = "txtAusgang"
        Me.txtAusgang.ReadOnly = True
        Me.txtAusgang.Size = New System.Drawing.Size(283, 25)
        Me.txtAusgang.TabIndex = 6
        '
        'lblDatumAusgang
        '
        Me.lblDatumAusgang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatumAusgang.ForeColor = System.Drawing.Color.White
        Me.lblDatumAusgang.Location = New System.Drawing.Point(358, 72)
        Me.lblDatumAusgang.Name = "lblDatumAusgang"
        Me.lblDatumAusgang.Size = New System.Drawing.Size(95, 24)
        Me.lblDatumAusgang.TabIndex = 91
        Me.lblDatumAusgang.Text = "Ausgang:"
        Me.lblDatumAusgang.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEingang
        '
        Me.txtEingang.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEingang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEingang.Location = New System.Drawing.Point(455, 43)
        Me.txtEingang.Name = "txtEingang"
        Me.txtEingang.ReadOnly = True
        Me.txtEingang.Size = New System.Drawing.Size(283, 25)
        Me.txtEingang.TabIndex = 5
        '
        'lblDatumEingang
        '
        Me.lblDatumEingang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatumEingang.ForeColor = System.Drawing.Color.White
        Me.lblDatumEingang.Location = New System.Drawing.Point(358, 43)
        Me.lblDatumEingang.Name = "lblDatumEingang"
        Me.lblDatumEingang.Size = New System.Drawing.Size(95, 24)
        Me.lblDatumEingang.TabIndex = 89
        Me.lblDatumEingang.Text = "Eingang:"
        Me.lblDatumEingang.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFreigestellt
        '
        Me.txtFreigestellt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFreigestellt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreigestellt.Location = New System.Drawing.Point(455, 4)
        Me.txtFreigestellt.Name = "txtFreigestellt"
        Me.txtFreigestellt.ReadOnly = True
        Me.txtFreigestellt.Size = New System.Drawing.Size(283, 25)
        Me.txtFreigestellt.TabIndex = 4
        '
        'lblFreigestellt
        '
        Me.lblFreigestellt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreigestellt.ForeColor = System.Drawing.Color.White
        Me.lblFreigestellt.Location = New System.Drawing.Point(272, 4)
        Me.lblFreigestellt.Name = "lblFreigestellt"
        Me.lblFreigestellt.Size = New System.Drawing.Size(181, 22)
        Me.lblFreigestellt.TabIndex = 87
        Me.lblFreigestellt.Text = "Freigestellt:"
        Me.lblFreigestellt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlIsoCode
        '
        Me.pnlIsoCode.Controls.Add(Me.txtSperre)
        Me.pnlIsoCode.Controls.Add(Me.lblSperre)
        Me.pnlIsoCode.Controls.Add(Me.cboISOCode)
        Me.pnlIsoCode.Controls.Add(Me.Label16)
        Me.pnlIsoCode.Location = New System.Drawing.Point(0, 191)
        Me.pnlIsoCode.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlIsoCode.Name = "pnlIsoCode"
        Me.pnlIsoCode.Size = New System.Drawing.Size(749, 28)
        Me.pnlIsoCode.TabIndex = 4
        '
        'txtSperre
        '
        Me.txtSperre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSperre.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtSperre.Location = New System.Drawing.Point(513, 3)
        Me.txtSperre.Name = "txtSperre"
        Me.txtSperre.ReadOnly = True
        Me.txtSperre.Size = New System.Drawing.Size(172, 25)
        Me.txtSperre.TabIndex = 1
        '
        'lblSperre
        '
        Me.lblSperre.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSperre.ForeColor = System.Drawing.Color.White
        Me.lblSperre.Location = New System.Drawing.Point(408, 0)
        Me.lblSperre.Name = "lblSperre"
        Me.lblSperre.Size = New System.Drawing.Size(107, 28)
        Me.lblSperre.TabIndex = 118
        Me.lblSperre.Text = "Sperre:"
        Me.lblSperre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboISOCode
        '
        Me.cboISOCode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboISOCode.Location = New System.Drawing.Point(193, 3)
        Me.cboISOCode.Name = "cboISOCode"
        Me.cboISOCode.Size = New System.Drawing.Size(132, 25)
        Me.cboISOCode.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(80, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 28)
        Me.Label16.TabIndex = 118
        Me.Label16.Text = "ISO-Code:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlTara
        '
        Me.pnlTara.Controls.Add(Me.txtContainerPro_Sachbearbeiter)
        Me.pnlTara.Controls.Add(Me.Label21)
        Me.pnlTara.Controls.Add(Me.txtContainerTara)
        Me.pnlTara.Controls.Add(Me.Label10)
        Me.pnlTara.Controls.Add(Me.Label11)
        Me.pnlTara.Location = New System.Drawing.Point(0, 305)
        Me.pnlTara.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTara.Name = "pnlTara"
        Me.pnlTara.Size = New System.Drawing.Size(746, 32)
        Me.pnlTara.TabIndex = 6
        '
        'txtContainerPro_Sachbearbeiter
        '
        Me.txtContainerPro_Sachbearbeiter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainerPro_Sachbearbeiter.Enabled = False
        Me.txtContainerPro_Sachbearbeiter.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContainerPro_Sachbearbeiter.Location = New System.Drawing.Point(513, 3)
        Me.txtContainerPro_Sachbearbeiter.Name = "txtContainerPro_Sachbearbeiter"
        Me.txtContainerPro_Sachbearbeiter.ReadOnly = True
        Me.txtContainerPro_Sachbearbeiter.Size = New System.Drawing.Size(225, 25)
        Me.txtContainerPro_Sachbearbeiter.TabIndex = 92
        Me.txtContainerPro_Sachbearbeiter.TabStop = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(348, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(161, 24)
        Me.Label21.TabIndex = 93
        Me.Label21.Text = "Sachbearbeiter CP:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlVoll3
        '
        Me.pnlVoll3.Controls.Add(Me.txtMussVerwogenWerden)
        Me.pnlVoll3.Controls.Add(Me.Label20)
        Me.pnlVoll3.Controls.Add(Me.txtBruttogewichtAvisiert)
        Me.pnlVoll3.Controls.Add(Me.lblBruttogewichtTatsaechlich)
        Me.pnlVoll3.Controls.Add(Me.lblBruttogewichtAvisiert)
        Me.pnlVoll3.Controls.Add(Me.Label3)
        Me.pnlVoll3.Controls.Add(Me.Label9)
        Me.pnlVoll3.Controls.Add(Me.txtBruttogewichtGewogen)
        Me.pnlVoll3.Location = New System.Drawing.Point(0, 337)
        Me.pnlVoll3.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlVoll3.Name = "pnlVoll3"
        Me.pnlVoll3.Size = New System.Drawing.Size(743, 60)
        Me.pnlVoll3.TabIndex = 7
        '
        'txtMussVerwogenWerden
        '
        Me.txtMussVerwogenWerden.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMussVerwogenWerden.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMussVerwogenWerden.Location = New System.Drawing.Point(477, 39)
        Me.txtMussVerwogenWerden.Name = "txtMussVerwogenWerden"
        Me.txtMussVerwogenWerden.ReadOnly = True
        Me.txtMussVerwogenWerden.Size = New System.Drawing.Size(72, 25)
        Me.txtMussVerwogenWerden.TabIndex = 98
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(297, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(181, 22)
        Me.Label20.TabIndex = 97
        Me.Label20.Text = "Muss Verwogen werden:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlBemerkungBuchungsstelle
        '
        Me.pnlBemerkungBuchungsstelle.Controls.Add(Me.txtBem_Buchst)
        Me.pnlBemerkungBuchungsstelle.Controls.Add(Me.lblBem_Buchst)
        Me.pnlBemerkungBuchungsstelle.Location = New System.Drawing.Point(0, 397)
        Me.pnlBemerkungBuchungsstelle.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBemerkungBuchungsstelle.Name = "pnlBemerkungBuchungsstelle"
        Me.pnlBemerkungBuchungsstelle.Size = New System.Drawing.Size(749, 31)
        Me.pnlBemerkungBuchungsstelle.TabIndex = 8
        '
        'pnlVoll2
        '
        Me.pnlVoll2.Controls.Add(Me.cboMP)
        Me.pnlVoll2.Controls.Add(Me.Label23)
        Me.pnlVoll2.Controls.Add(Me.cboLQ)
        Me.pnlVoll2.Controls.Add(Me.Label22)
        Me.pnlVoll2.Controls.Add(Me.txtGefahrenKlasse1)
        Me.pnlVoll2.Controls.Add(Me.lblUebermasse)
        Me.pnlVoll2.Controls.Add(Me.txtUeberhoehe)
        Me.pnlVoll2.Controls.Add(Me.txtUNNr6)
        Me.pnlVoll2.Controls.Add(Me.txtUNNr5)
        Me.pnlVoll2.Controls.Add(Me.txtUNNr4)
        Me.pnlVoll2.Controls.Add(Me.txtUeberlaenge_Hinten)
        Me.pnlVoll2.Controls.Add(Me.txtUNNr3)
        Me.pnlVoll2.Controls.Add(Me.txtUeberlaenge_Vorne)
        Me.pnlVoll2.Controls.Add(Me.txtUNNr2)
        Me.pnlVoll2.Controls.Add(Me.txtUNNr1)
        Me.pnlVoll2.Controls.Add(Me.txtUeberbreite_Links)
        Me.pnlVoll2.Controls.Add(Me.lblUeber_in_cm)
        Me.pnlVoll2.Controls.Add(Me.lblUNNr)
        Me.pnlVoll2.Controls.Add(Me.txtUeberbreite_Rechts)
        Me.pnlVoll2.Controls.Add(Me.lblUeberlaenge_Vorne)
        Me.pnlVoll2.Controls.Add(Me.txtGefahrenKlasse6)
        Me.pnlVoll2.Controls.Add(Me.lblGefahrenKlasse)
        Me.pnlVoll2.Controls.Add(Me.txtGefahrenKlasse5)
        Me.pnlVoll2.Controls.Add(Me.lblUeberlaenge_Hinten)
        Me.pnlVoll2.Controls.Add(Me.txtGefahrenKlasse4)
        Me.pnlVoll2.Controls.Add(Me.lblUeberhoehe)
        Me.pnlVoll2.Controls.Add(Me.lblUeberbreite_Rechts)
        Me.pnlVoll2.Controls.Add(Me.txtGefahrenKlasse3)
        Me.pnlVoll2.Controls.Add(Me.txtGefahrenKlasse2)
        Me.pnlVoll2.Controls.Add(Me.lblUeberbreite_Links)
        Me.pnlVoll2.Location = New System.Drawing.Point(0, 428)
        Me.pnlVoll2.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlVoll2.Name = "pnlVoll2"
        Me.pnlVoll2.Size = New System.Drawing.Size(753, 123)
        Me.pnlVoll2.TabIndex = 9
        '
        'cboMP
        '
        Me.cboMP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMP.Location = New System.Drawing.Point(281, 89)
        Me.cboMP.Name = "cboMP"
        Me.cboMP.Size = New System.Drawing.Size(35, 25)
        Me.cboMP.TabIndex = 82
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(242, 88)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 24)
        Me.Label23.TabIndex = 81
        Me.Label23.Text = "MP:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLQ
        '
        Me.cboLQ.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLQ.Location = New System.Drawing.Point(193, 89)
        Me.cboLQ.Name = "cboLQ"
        Me.cboLQ.Size = New System.Drawing.Size(35, 25)
        Me.cboLQ.TabIndex = 80
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(154, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 24)
        Me.Label22.TabIndex = 79
        Me.Label22.Text = "LQ:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlWeitereDaten
        '
        Me.pnlWeitereDaten.Controls.Add(Me.cboInnencheckergebnis)
        Me.pnlWeitereDaten.Controls.Add(Me.Label15)
        Me.pnlWeitereDaten.Controls.Add(Me.txtStellplatz)
        Me.pnlWeitereDaten.Controls.Add(Me.Label14)
        Me.pnlWeitereDaten.Controls.Add(Me.txtSiegelNr)
        Me.pnlWeitereDaten.Controls.Add(Me.lblChassisNr)
        Me.pnlWeitereDaten.Controls.Add(Me.txtChassisNr)
        Me.pnlWeitereDaten.Controls.Add(Me.Label12)
        Me.pnlWeitereDaten.Location = New System.Drawing.Point(0, 551)
        Me.pnlWeitereDaten.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlWeitereDaten.Name = "pnlWeitereDaten"
        Me.pnlWeitereDaten.Size = New System.Drawing.Size(749, 62)
        Me.pnlWeitereDaten.TabIndex = 10
        '
        'cboInnencheckergebnis
        '
        Me.cboInnencheckergebnis.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cboInnencheckergebnis.Location = New System.Drawing.Point(193, 31)
        Me.cboInnencheckergebnis.Name = "cboInnencheckergebnis"
        Me.cboInnencheckergebnis.Size = New System.Drawing.Size(172, 27)
        Me.cboInnencheckergebnis.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(32, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(155, 28)
        Me.Label15.TabIndex = 89
        Me.Label15.Text = "Innencheckergebnis:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStellplatz
        '
        Me.txtStellplatz.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStellplatz.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStellplatz.Location = New System.Drawing.Point(513, 33)
        Me.txtStellplatz.Name = "txtStellplatz"
        Me.txtStellplatz.Size = New System.Drawing.Size(172, 25)
        Me.txtStellplatz.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(328, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(181, 22)
        Me.Label14.TabIndex = 87
        Me.Label14.Text = "Stellplatz:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSiegelNr
        '
        Me.txtSiegelNr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSiegelNr.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiegelNr.Location = New System.Drawing.Point(193, 4)
        Me.txtSiegelNr.Name = "txtSiegelNr"
        Me.txtSiegelNr.Size = New System.Drawing.Size(172, 25)
        Me.txtSiegelNr.TabIndex = 0
        '
        'lblChassisNr
        '
        Me.lblChassisNr.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChassisNr.ForeColor = System.Drawing.Color.White
        Me.lblChassisNr.Location = New System.Drawing.Point(328, 4)
        Me.lblChassisNr.Name = "lblChassisNr"
        Me.lblChassisNr.Size = New System.Drawing.Size(181, 22)
        Me.lblChassisNr.TabIndex = 85
        Me.lblChassisNr.Text = "Chassis-Nr.:"
        Me.lblChassisNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChassisNr
        '
        Me.txtChassisNr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChassisNr.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChassisNr.Location = New System.Drawing.Point(513, 4)
        Me.txtChassisNr.Name = "txtChassisNr"
        Me.txtChassisNr.Size = New System.Drawing.Size(172, 25)
        Me.txtChassisNr.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(8, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(181, 22)
        Me.Label12.TabIndex = 83
        Me.Label12.Text = "Siegel-Nr.:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStand
        '
        Me.lblStand.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStand.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStand.ForeColor = System.Drawing.Color.White
        Me.lblStand.Location = New System.Drawing.Point(168, 711)
        Me.lblStand.Name = "lblStand"
        Me.lblStand.Size = New System.Drawing.Size(600, 22)
        Me.lblStand.TabIndex = 100
        Me.lblStand.Text = "Stand:"
        Me.lblStand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContainerDaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(772, 740)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblStand)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "ContainerDaten"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Container"
        Me.pnlVoll1.ResumeLayout(False)
        Me.pnlVoll1.PerformLayout()
        Me.pnlContainerKopfdaten2.ResumeLayout(False)
        Me.pnlContainerKopfdaten2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.pnlContainerKopfdaten1.ResumeLayout(False)
        Me.pnlContainerKopfdaten1.PerformLayout()
        Me.pnlIsoCode.ResumeLayout(False)
        Me.pnlIsoCode.PerformLayout()
        Me.pnlTara.ResumeLayout(False)
        Me.pnlTara.PerformLayout()
        Me.pnlVoll3.ResumeLayout(False)
        Me.pnlVoll3.PerformLayout()
        Me.pnlBemerkungBuchungsstelle.ResumeLayout(False)
        Me.pnlBemerkungBuchungsstelle.PerformLayout()
        Me.pnlVoll2.ResumeLayout(False)
        Me.pnlVoll2.PerformLayout()
        Me.pnlWeitereDaten.ResumeLayout(False)
        Me.pnlWeitereDaten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtContainerNR As System.Windows.Forms.TextBox
    Friend WithEvents cboTyp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboBauart As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBuchungsNr As System.Windows.Forms.TextBox
    Friend WithEvents cboZustand As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblBem_Buchst As System.Windows.Forms.Label
    Friend WithEvents txtBem_Buchst As System.Windows.Forms.TextBox
    Friend WithEvents lblGefahrenKlasse As System.Windows.Forms.Label
    Friend WithEvents txtGefahrenKlasse1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGefahrenKlasse2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGefahrenKlasse3 As System.Windows.Forms.TextBox
    Friend WithEvents txtGefahrenKlasse4 As System.Windows.Forms.TextBox
    Friend WithEvents txtGefahrenKlasse5 As System.Windows.Forms.TextBox
    Friend WithEvents txtGefahrenKlasse6 As System.Windows.Forms.TextBox
    Friend WithEvents lblUNNr As System.Windows.Forms.Label
    Friend WithEvents txtUNNr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUNNr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtUNNr3 As System.Windows.Forms.TextBox
    Friend WithEvents txtUNNr4 As System.Windows.Forms.TextBox
    Friend WithEvents txtUNNr5 As System.Windows.Forms.TextBox
    Friend WithEvents txtUNNr6 As System.Windows.Forms.TextBox
    Friend WithEvents lblSchiff As System.Windows.Forms.Label
    Friend WithEvents txtSchiff As System.Windows.Forms.TextBox
    Friend WithEvents lblBruttogewichtAvisiert As System.Windows.Forms.Label
    Friend WithEvents txtBruttogewichtAvisiert As System.Windows.Forms.TextBox
    Friend WithEvents lblLoeschhafen As System.Windows.Forms.Label
    Friend WithEvents txtLoeschhafen As System.Windows.Forms.TextBox
    Friend WithEvents cboZollgut As System.Windows.Forms.TextBox
    Friend WithEvents lblZollgut As System.Windows.Forms.Label
    Friend WithEvents lblThermo As System.Windows.Forms.Label
    Friend WithEvents cboThermoEinheit As System.Windows.Forms.TextBox
    Friend WithEvents txtThermoVon As System.Windows.Forms.TextBox
    Friend WithEvents lblUebermasse As System.Windows.Forms.Label
    Friend WithEvents txtUeberhoehe As System.Windows.Forms.TextBox
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents lblExImport As System.Windows.Forms.Label
    Friend WithEvents cboExImport As System.Windows.Forms.TextBox
    Friend WithEvents txtReeder As System.Windows.Forms.TextBox
    Friend WithEvents cboThermoPlusMinus As System.Windows.Forms.TextBox
    Friend WithEvents lblThermoVon As System.Windows.Forms.Label
    Friend WithEvents lblThermoBis As System.Windows.Forms.Label
    Friend WithEvents txtThermoBis As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtUeberbreite_Links As System.Windows.Forms.TextBox
    Friend WithEvents txtUeberbreite_Rechts As System.Windows.Forms.TextBox
    Friend WithEvents txtUeberlaenge_Vorne As System.Windows.Forms.TextBox
    Friend WithEvents txtUeberlaenge_Hinten As System.Windows.Forms.TextBox
    Friend WithEvents lblUeberhoehe As System.Windows.Forms.Label
    Friend WithEvents lblUeberbreite_Links As System.Windows.Forms.Label
    Friend WithEvents lblUeberbreite_Rechts As System.Windows.Forms.Label
    Friend WithEvents lblUeberlaenge_Hinten As System.Windows.Forms.Label
    Friend WithEvents lblUeberlaenge_Vorne As System.Windows.Forms.Label
    Friend WithEvents lblUeber_in_cm As System.Windows.Forms.Label
    Friend WithEvents pnlVoll1 As System.Windows.Forms.Panel
    Friend WithEvents pnlContainerKopfdaten2 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlContainerKopfdaten1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBruttogewichtGewogen As System.Windows.Forms.TextBox
    Friend WithEvents lblBruttogewichtTatsaechlich As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtContainerTara As System.Windows.Forms.TextBox
    Friend WithEvents pnlWeitereDaten As System.Windows.Forms.Panel
    Friend WithEvents txtSiegelNr As System.Windows.Forms.TextBox
    Friend WithEvents lblChassisNr As System.Windows.Forms.Label
    Friend WithEvents txtChassisNr As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtStellplatz As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboInnencheckergebnis As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFreigestellt As System.Windows.Forms.TextBox
    Friend WithEvents lblFreigestellt As System.Windows.Forms.Label
    Friend WithEvents pnlIsoCode As System.Windows.Forms.Panel
    Friend WithEvents cboISOCode As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAusgang As System.Windows.Forms.TextBox
    Friend WithEvents lblDatumAusgang As System.Windows.Forms.Label
    Friend WithEvents txtEingang As System.Windows.Forms.TextBox
    Friend WithEvents lblDatumEingang As System.Windows.Forms.Label
    Friend WithEvents txtSperre As System.Windows.Forms.TextBox
    Friend WithEvents lblSperre As System.Windows.Forms.Label
    Friend WithEvents pnlBemerkungBuchungsstelle As System.Windows.Forms.Panel
    Friend WithEvents pnlVoll2 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboCSC_ACEP As System.Windows.Forms.TextBox
    Friend WithEvents txtCSC_Gueltig_Bis As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAnlieferreferenz As System.Windows.Forms.TextBox
    Friend WithEvents pnlTara As System.Windows.Forms.Panel
    Friend WithEvents pnlVoll3 As System.Windows.Forms.Panel
    Friend WithEvents txtUmfuhr As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtMussVerwogenWerden As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtContainerPro_Sachbearbeiter As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboMP As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboLQ As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblStand As System.Windows.Forms.Label
End Class
