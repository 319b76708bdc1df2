<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.txtStackerID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBestaetigt = New System.Windows.Forms.Button()
        Me.btnAbbruch = New System.Windows.Forms.Button()
        Me.txtWiegeZertifikatNr = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabDefault = New System.Windows.Forms.TabPage()
        Me.cboSortierung = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.chkNichtHeuteAngeliefert = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtErledigtBis = New System.Windows.Forms.TextBox()
        Me.chkGueltigerLagerplatzNoetig = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.chkDisplayData = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cboTabletMode = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboWaagenSchnittstelle = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboTransportweg = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tabSerial = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtSerialPort = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCurrentTransmissionMode = New System.Windows.Forms.TextBox()
        Me.txtBaudRate = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDataBits = New System.Windows.Forms.TextBox()
        Me.txtParity = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtStopBits = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtREST_URL = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtREST_Username = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtREST_Password = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tabFTP = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFTPServer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFTPUser = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFTPIntervall = New System.Windows.Forms.TextBox()
        Me.txtFTPPass = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFTPVerzOut = New System.Windows.Forms.TextBox()
        Me.txtFTPVerzIn = New System.Windows.Forms.TextBox()
        Me.tabsFTP = New System.Windows.Forms.TabPage()
        Me.txtsFTPPort = New System.Windows.Forms.TextBox()
        Me.btnGetFingerprint = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtsFTPHostFingerprint = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtsFTPServer = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtsFTPUser = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtsFTPIntervall = New System.Windows.Forms.TextBox()
        Me.txtsFTPPass = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtsFTPVerzOut = New System.Windows.Forms.TextBox()
        Me.txtsFTPVerzIn = New System.Windows.Forms.TextBox()
        Me.tabSamba = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSMBIntervall = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSMBVerzOut = New System.Windows.Forms.TextBox()
        Me.txtSMBVerzIn = New System.Windows.Forms.TextBox()
        Me.tabREST = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtAbgleichRest_Intervall = New System.Windows.Forms.TextBox()
        Me.txtAbgleichRest_URL = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tabUser = New System.Windows.Forms.TabPage()
        Me.dtgUser = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAdmin = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tabSpalten = New System.Windows.Forms.TabPage()
        Me.btnSpaltenbreite = New System.Windows.Forms.Button()
        Me.dtgSpalten = New System.Windows.Forms.DataGridView()
        Me.colSpalteSichtbar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSpaltenName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpaltenTitel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpalteHoch = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colSpalteRunter = New System.Windows.Forms.DataGridViewImageColumn()
        Me.chkGefahrgut = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.tabDefault.SuspendLayout()
        Me.tabSerial.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabFTP.SuspendLayout()
        Me.tabsFTP.SuspendLayout()
        Me.tabSamba.SuspendLayout()
        Me.tabREST.SuspendLayout()
        Me.tabUser.SuspendLayout()
        CType(Me.dtgUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSpalten.SuspendLayout()
        CType(Me.dtgSpalten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtStackerID
        '
        Me.txtStackerID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStackerID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtStackerID.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtStackerID.Location = New System.Drawing.Point(350, 6)
        Me.txtStackerID.Name = "txtStackerID"
        Me.txtStackerID.Size = New System.Drawing.Size(253, 32)
        Me.txtStackerID.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(223, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 24)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Stacker-ID:"
        '
        'btnBestaetigt
        '
        Me.btnBestaetigt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBestaetigt.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBestaetigt.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBestaetigt.Location = New System.Drawing.Point(366, 396)
        Me.btnBestaetigt.Name = "btnBestaetigt"
        Me.btnBestaetigt.Size = New System.Drawing.Size(253, 66)
        Me.btnBestaetigt.TabIndex = 44
        Me.btnBestaetigt.Text = "Bestätigt"
        Me.btnBestaetigt.UseVisualStyleBackColor = False
        '
        'btnAbbruch
        '
        Me.btnAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbruch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAbbruch.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbruch.Location = New System.Drawing.Point(34, 396)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(236, 66)
        Me.btnAbbruch.TabIndex = 43
        Me.btnAbbruch.Text = "Abbruch"
        Me.btnAbbruch.UseVisualStyleBackColor = False
        '
        'txtWiegeZertifikatNr
        '
        Me.txtWiegeZertifikatNr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtWiegeZertifikatNr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtWiegeZertifikatNr.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtWiegeZertifikatNr.Location = New System.Drawing.Point(350, 44)
        Me.txtWiegeZertifikatNr.Name = "txtWiegeZertifikatNr"
        Me.txtWiegeZertifikatNr.Size = New System.Drawing.Size(253, 32)
        Me.txtWiegeZertifikatNr.TabIndex = 47
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(138, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(206, 24)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Wiege Zertifikat Nr.:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabDefault)
        Me.TabControl1.Controls.Add(Me.tabSerial)
        Me.TabControl1.Controls.Add(Me.tabFTP)
        Me.TabControl1.Controls.Add(Me.tabsFTP)
        Me.TabControl1.Controls.Add(Me.tabSamba)
        Me.TabControl1.Controls.Add(Me.tabREST)
        Me.TabControl1.Controls.Add(Me.tabUser)
        Me.TabControl1.Controls.Add(Me.tabSpalten)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(626, 379)
        Me.TabControl1.TabIndex = 48
        '
        'tabDefault
        '
        Me.tabDefault.Controls.Add(Me.chkGefahrgut)
        Me.tabDefault.Controls.Add(Me.Label42)
        Me.tabDefault.Controls.Add(Me.cboSortierung)
        Me.tabDefault.Controls.Add(Me.Label41)
        Me.tabDefault.Controls.Add(Me.chkNichtHeuteAngeliefert)
        Me.tabDefault.Controls.Add(Me.Label40)
        Me.tabDefault.Controls.Add(Me.Label39)
        Me.tabDefault.Controls.Add(Me.txtErledigtBis)
        Me.tabDefault.Controls.Add(Me.chkGueltigerLagerplatzNoetig)
        Me.tabDefault.Controls.Add(Me.Label35)
        Me.tabDefault.Controls.Add(Me.chkDisplayData)
        Me.tabDefault.Controls.Add(Me.Label34)
        Me.tabDefault.Controls.Add(Me.cboTabletMode)
        Me.tabDefault.Controls.Add(Me.Label38)
        Me.tabDefault.Controls.Add(Me.cboWaagenSchnittstelle)
        Me.tabDefault.Controls.Add(Me.Label31)
        Me.tabDefault.Controls.Add(Me.cboTransportweg)
        Me.tabDefault.Controls.Add(Me.Label28)
        Me.tabDefault.Controls.Add(Me.Label2)
        Me.tabDefault.Controls.Add(Me.txtWiegeZertifikatNr)
        Me.tabDefault.Controls.Add(Me.txtStackerID)
        Me.tabDefault.Controls.Add(Me.Label9)
        Me.tabDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold)
        Me.tabDefault.Location = New System.Drawing.Point(4, 33)
        Me.tabDefault.Name = "tabDefault"
        Me.tabDefault.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDefault.Size = New System.Drawing.Size(618, 342)
        Me.tabDefault.TabIndex = 0
        Me.tabDefault.Text = "Default"
        Me.tabDefault.UseVisualStyleBackColor = True
        '
        'cboSortierung
        '
        Me.cboSortierung.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.cboSortierung.FormattingEnabled = True
        Me.cboSortierung.Items.AddRange(New Object() {"ASC", "DESC"})
        Me.cboSortierung.Location = New System.Drawing.Point(500, 256)
        Me.cboSortierung.Name = "cboSortierung"
        Me.cboSortierung.Size = New System.Drawing.Size(103, 32)
        Me.cboSortierung.TabIndex = 64
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(371, 259)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(123, 24)
        Me.Label41.TabIndex = 63
        Me.Label41.Text = "Sortierung:"
        '
        'chkNichtHeuteAngeliefert
        '
        Me.chkNichtHeuteAngeliefert.AutoSize = True
        Me.chkNichtHeuteAngeliefert.Location = New System.Drawing.Point(350, 259)
        Me.chkNichtHeuteAngeliefert.Name = "chkNichtHeuteAngeliefert"
        Me.chkNichtHeuteAngeliefert.Size = New System.Drawing.Size(15, 14)
        Me.chkNichtHeuteAngeliefert.TabIndex = 62
        Me.chkNichtHeuteAngeliefert.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(55, 257)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(289, 24)
        Me.Label40.TabIndex = 61
        Me.Label40.Text = "Zuweisen nur ältere erlaubt:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(371, 225)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(179, 24)
        Me.Label39.TabIndex = 59
        Me.Label39.Text = "Erledigt Bis Min.:"
        '
        'txtErledigtBis
        '
        Me.txtErledigtBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtErledigtBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtErledigtBis.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtErledigtBis.Location = New System.Drawing.Point(556, 220)
        Me.txtErledigtBis.Name = "txtErledigtBis"
        Me.txtErledigtBis.Size = New System.Drawing.Size(47, 32)
        Me.txtErledigtBis.TabIndex = 60
        '
        'chkGueltigerLagerplatzNoetig
        '
        Me.chkGueltigerLagerplatzNoetig.AutoSize = True
        Me.chkGueltigerLagerplatzNoetig.Location = New System.Drawing.Point(350, 231)
        Me.chkGueltigerLagerplatzNoetig.Name = "chkGueltigerLagerplatzNoetig"
        Me.chkGueltigerLagerplatzNoetig.Size = New System.Drawing.Size(15, 14)
        Me.chkGueltigerLagerplatzNoetig.TabIndex = 58
        Me.chkGueltigerLagerplatzNoetig.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(79, 225)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(265, 24)
        Me.Label35.TabIndex = 57
        Me.Label35.Text = "Gültiger Lagerplatz nötig:"
        '
        'chkDisplayData
        '
        Me.chkDisplayData.AutoSize = True
        Me.chkDisplayData.Location = New System.Drawing.Point(350, 202)
        Me.chkDisplayData.Name = "chkDisplayData"
        Me.chkDisplayData.Size = New System.Drawing.Size(15, 14)
        Me.chkDisplayData.TabIndex = 56
        Me.chkDisplayData.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(132, 197)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(212, 24)
        Me.Label34.TabIndex = 55
        Me.Label34.Text = "Sende Display Data:"
        '
        'cboTabletMode
        '
        Me.cboTabletMode.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.cboTabletMode.FormattingEnabled = True
        Me.cboTabletMode.Items.AddRange(New Object() {"Nein", "Ja"})
        Me.cboTabletMode.Location = New System.Drawing.Point(350, 158)
        Me.cboTabletMode.Name = "cboTabletMode"
        Me.cboTabletMode.Size = New System.Drawing.Size(253, 32)
        Me.cboTabletMode.TabIndex = 54
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(200, 161)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(144, 24)
        Me.Label38.TabIndex = 53
        Me.Label38.Text = "Tablet Mode :"
        '
        'cboWaagenSchnittstelle
        '
        Me.cboWaagenSchnittstelle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.cboWaagenSchnittstelle.FormattingEnabled = True
        Me.cboWaagenSchnittstelle.Items.AddRange(New Object() {"Seriell", "REST"})
        Me.cboWaagenSchnittstelle.Location = New System.Drawing.Point(350, 120)
        Me.cboWaagenSchnittstelle.Name = "cboWaagenSchnittstelle"
        Me.cboWaagenSchnittstelle.Size = New System.Drawing.Size(253, 32)
        Me.cboWaagenSchnittstelle.TabIndex = 52
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(109, 128)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(235, 24)
        Me.Label31.TabIndex = 51
        Me.Label31.Text = "Waagen Schnittstelle :"
        '
        'cboTransportweg
        '
        Me.cboTransportweg.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.cboTransportweg.FormattingEnabled = True
        Me.cboTransportweg.Location = New System.Drawing.Point(350, 82)
        Me.cboTransportweg.Name = "cboTransportweg"
        Me.cboTransportweg.Size = New System.Drawing.Size(253, 32)
        Me.cboTransportweg.TabIndex = 49
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(118, 90)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(226, 24)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Daten Transportweg :"
        '
        'tabSerial
        '
        Me.tabSerial.Controls.Add(Me.TabControl2)
        Me.tabSerial.Location = New System.Drawing.Point(4, 33)
        Me.tabSerial.Name = "tabSerial"
        Me.tabSerial.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSerial.Size = New System.Drawing.Size(618, 342)
        Me.tabSerial.TabIndex = 1
        Me.tabSerial.Text = "Wiegen"
        Me.tabSerial.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Location = New System.Drawing.Point(6, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(591, 272)
        Me.TabControl2.TabIndex = 42
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtSerialPort)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtCurrentTransmissionMode)
        Me.TabPage1.Controls.Add(Me.txtBaudRate)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txtDataBits)
        Me.TabPage1.Controls.Add(Me.txtParity)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txtStopBits)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(583, 235)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Seriell"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtSerialPort
        '
        Me.txtSerialPort.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSerialPort.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSerialPort.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtSerialPort.Location = New System.Drawing.Point(319, 6)
        Me.txtSerialPort.Name = "txtSerialPort"
        Me.txtSerialPort.Size = New System.Drawing.Size(253, 32)
        Me.txtSerialPort.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(17, 204)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(296, 24)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Current Transmission Mode:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(192, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 24)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Serial Port:"
        '
        'txtCurrentTransmissionMode
        '
        Me.txtCurrentTransmissionMode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCurrentTransmissionMode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCurrentTransmissionMode.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtCurrentTransmissionMode.Location = New System.Drawing.Point(319, 196)
        Me.txtCurrentTransmissionMode.Name = "txtCurrentTransmissionMode"
        Me.txtCurrentTransmissionMode.Size = New System.Drawing.Size(253, 32)
        Me.txtCurrentTransmissionMode.TabIndex = 5
        '
        'txtBaudRate
        '
        Me.txtBaudRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtBaudRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtBaudRate.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtBaudRate.Location = New System.Drawing.Point(319, 44)
        Me.txtBaudRate.Name = "txtBaudRate"
        Me.txtBaudRate.Size = New System.Drawing.Size(253, 32)
        Me.txtBaudRate.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(205, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 24)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Data Bits:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(191, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 24)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Baud Rate:"
        '
        'txtDataBits
        '
        Me.txtDataBits.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtDataBits.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtDataBits.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtDataBits.Location = New System.Drawing.Point(319, 158)
        Me.txtDataBits.Name = "txtDataBits"
        Me.txtDataBits.Size = New System.Drawing.Size(253, 32)
        Me.txtDataBits.TabIndex = 4
        '
        'txtParity
        '
        Me.txtParity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtParity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtParity.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtParity.Location = New System.Drawing.Point(319, 82)
        Me.txtParity.Name = "txtParity"
        Me.txtParity.Size = New System.Drawing.Size(253, 32)
        Me.txtParity.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(204, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(109, 24)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Stop Bits:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(239, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 24)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Parity:"
        '
        'txtStopBits
        '
        Me.txtStopBits.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStopBits.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtStopBits.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtStopBits.Location = New System.Drawing.Point(319, 120)
        Me.txtStopBits.Name = "txtStopBits"
        Me.txtStopBits.Size = New System.Drawing.Size(253, 32)
        Me.txtStopBits.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtREST_URL)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.txtREST_Username)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.txtREST_Password)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(583, 235)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "REST"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtREST_URL
        '
        Me.txtREST_URL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtREST_URL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtREST_URL.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtREST_URL.Location = New System.Drawing.Point(319, 6)
        Me.txtREST_URL.Name = "txtREST_URL"
        Me.txtREST_URL.Size = New System.Drawing.Size(253, 32)
        Me.txtREST_URL.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(255, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 24)
        Me.Label29.TabIndex = 38
        Me.Label29.Text = "URL:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtREST_Username
        '
        Me.txtREST_Username.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtREST_Username.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtREST_Username.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtREST_Username.Location = New System.Drawing.Point(319, 44)
        Me.txtREST_Username.Name = "txtREST_Username"
        Me.txtREST_Username.Size = New System.Drawing.Size(253, 32)
        Me.txtREST_Username.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(206, 47)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(108, 24)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "Benutzer:"
        '
        'txtREST_Password
        '
        Me.txtREST_Password.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtREST_Password.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtREST_Password.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtREST_Password.Location = New System.Drawing.Point(319, 82)
        Me.txtREST_Password.Name = "txtREST_Password"
        Me.txtREST_Password.Size = New System.Drawing.Size(253, 32)
        Me.txtREST_Password.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(204, 85)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 24)
        Me.Label32.TabIndex = 42
        Me.Label32.Text = "Passwort:"
        '
        'tabFTP
        '
        Me.tabFTP.Controls.Add(Me.Label1)
        Me.tabFTP.Controls.Add(Me.Label8)
        Me.tabFTP.Controls.Add(Me.txtFTPServer)
        Me.tabFTP.Controls.Add(Me.Label3)
        Me.tabFTP.Controls.Add(Me.txtFTPUser)
        Me.tabFTP.Controls.Add(Me.Label7)
        Me.tabFTP.Controls.Add(Me.Label4)
        Me.tabFTP.Controls.Add(Me.txtFTPIntervall)
        Me.tabFTP.Controls.Add(Me.txtFTPPass)
        Me.tabFTP.Controls.Add(Me.Label6)
        Me.tabFTP.Controls.Add(Me.Label5)
        Me.tabFTP.Controls.Add(Me.txtFTPVerzOut)
        Me.tabFTP.Controls.Add(Me.txtFTPVerzIn)
        Me.tabFTP.Location = New System.Drawing.Point(4, 33)
        Me.tabFTP.Name = "tabFTP"
        Me.tabFTP.Size = New System.Drawing.Size(618, 342)
        Me.tabFTP.TabIndex = 2
        Me.tabFTP.Text = "FTP"
        Me.tabFTP.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(213, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 24)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "FTP-Server:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(455, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 24)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Minuten"
        '
        'txtFTPServer
        '
        Me.txtFTPServer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFTPServer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFTPServer.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtFTPServer.Location = New System.Drawing.Point(350, 6)
        Me.txtFTPServer.Name = "txtFTPServer"
        Me.txtFTPServer.Size = New System.Drawing.Size(253, 32)
        Me.txtFTPServer.TabIndex = 47
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(234, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 24)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "FTP-User:"
        '
        'txtFTPUser
        '
        Me.txtFTPUser.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFTPUser.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFTPUser.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtFTPUser.Location = New System.Drawing.Point(350, 44)
        Me.txtFTPUser.Name = "txtFTPUser"
        Me.txtFTPUser.Size = New System.Drawing.Size(253, 32)
        Me.txtFTPUser.TabIndex = 49
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(201, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 24)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "FTP Intervall:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(230, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 24)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "FTP-Pass:"
        '
        'txtFTPIntervall
        '
        Me.txtFTPIntervall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFTPIntervall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFTPIntervall.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtFTPIntervall.Location = New System.Drawing.Point(350, 196)
        Me.txtFTPIntervall.Name = "txtFTPIntervall"
        Me.txtFTPIntervall.Size = New System.Drawing.Size(99, 32)
        Me.txtFTPIntervall.TabIndex = 56
        '
        'txtFTPPass
        '
        Me.txtFTPPass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFTPPass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFTPPass.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtFTPPass.Location = New System.Drawing.Point(350, 82)
        Me.txtFTPPass.Name = "txtFTPPass"
        Me.txtFTPPass.Size = New System.Drawing.Size(253, 32)
        Me.txtFTPPass.TabIndex = 51
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(318, 24)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Out auf FTP-Server (Aufträge):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(322, 24)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "In auf FTP-Server (Erledigung):"
        '
        'txtFTPVerzOut
        '
        Me.txtFTPVerzOut.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFTPVerzOut.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFTPVerzOut.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtFTPVerzOut.Location = New System.Drawing.Point(350, 158)
        Me.txtFTPVerzOut.Name = "txtFTPVerzOut"
        Me.txtFTPVerzOut.Size = New System.Drawing.Size(253, 32)
        Me.txtFTPVerzOut.TabIndex = 54
        '
        'txtFTPVerzIn
        '
        Me.txtFTPVerzIn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFTPVerzIn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFTPVerzIn.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtFTPVerzIn.Location = New System.Drawing.Point(350, 120)
        Me.txtFTPVerzIn.Name = "txtFTPVerzIn"
        Me.txtFTPVerzIn.Size = New System.Drawing.Size(253, 32)
        Me.txtFTPVerzIn.TabIndex = 53
        '
        'tabsFTP
        '
        Me.tabsFTP.Controls.Add(Me.txtsFTPPort)
        Me.tabsFTP.Controls.Add(Me.btnGetFingerprint)
        Me.tabsFTP.Controls.Add(Me.Label27)
        Me.tabsFTP.Controls.Add(Me.txtsFTPHostFingerprint)
        Me.tabsFTP.Controls.Add(Me.Label16)
        Me.tabsFTP.Controls.Add(Me.Label17)
        Me.tabsFTP.Controls.Add(Me.txtsFTPServer)
        Me.tabsFTP.Controls.Add(Me.Label18)
        Me.tabsFTP.Controls.Add(Me.txtsFTPUser)
        Me.tabsFTP.Controls.Add(Me.Label19)
        Me.tabsFTP.Controls.Add(Me.Label20)
        Me.tabsFTP.Controls.Add(Me.txtsFTPIntervall)
        Me.tabsFTP.Controls.Add(Me.txtsFTPPass)
        Me.tabsFTP.Controls.Add(Me.Label21)
        Me.tabsFTP.Controls.Add(Me.Label22)
        Me.tabsFTP.Controls.Add(Me.txtsFTPVerzOut)
        Me.tabsFTP.Controls.Add(Me.txtsFTPVerzIn)
        Me.tabsFTP.Location = New System.Drawing.Point(4, 33)
        Me.tabsFTP.Name = "tabsFTP"
        Me.tabsFTP.Size = New System.Drawing.Size(618, 342)
        Me.tabsFTP.TabIndex = 3
        Me.tabsFTP.Text = "sFTP"
        Me.tabsFTP.UseVisualStyleBackColor = True
        '
        'txtsFTPPort
        '
        Me.txtsFTPPort.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtsFTPPort.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsFTPPort.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtsFTPPort.Location = New System.Drawing.Point(551, 6)
        Me.txtsFTPPort.Name = "txtsFTPPort"
        Me.txtsFTPPort.Size = New System.Drawing.Size(52, 32)
        Me.txtsFTPPort.TabIndex = 1
        '
        'btnGetFingerprint
        '
        Me.btnGetFingerprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetFingerprint.BackColor = System.Drawing.SystemColors.Control
        Me.btnGetFingerprint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetFingerprint.Location = New System.Drawing.Point(535, 120)
        Me.btnGetFingerprint.Name = "btnGetFingerprint"
        Me.btnGetFingerprint.Size = New System.Drawing.Size(68, 32)
        Me.btnGetFingerprint.TabIndex = 49
        Me.btnGetFingerprint.Text = "Get Key"
        Me.btnGetFingerprint.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(121, 123)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(223, 24)
        Me.Label27.TabIndex = 72
        Me.Label27.Text = "Host Key Fingerprint:"
        '
        'txtsFTPHostFingerprint
        '
        Me.txtsFTPHostFingerprint.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtsFTPHostFingerprint.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsFTPHostFingerprint.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtsFTPHostFingerprint.Location = New System.Drawing.Point(350, 120)
        Me.txtsFTPHostFingerprint.Name = "txtsFTPHostFingerprint"
        Me.txtsFTPHostFingerprint.Size = New System.Drawing.Size(179, 32)
        Me.txtsFTPHostFingerprint.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(201, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(143, 24)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "sFTP-Server:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(455, 237)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 24)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "Minuten"
        '
        'txtsFTPServer
        '
        Me.txtsFTPServer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtsFTPServer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsFTPServer.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtsFTPServer.Location = New System.Drawing.Point(350, 6)
        Me.txtsFTPServer.Name = "txtsFTPServer"
        Me.txtsFTPServer.Size = New System.Drawing.Size(195, 32)
        Me.txtsFTPServer.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(222, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(122, 24)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "sFTP-User:"
        '
        'txtsFTPUser
        '
        Me.txtsFTPUser.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtsFTPUser.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsFTPUser.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtsFTPUser.Location = New System.Drawing.Point(350, 44)
        Me.txtsFTPUser.Name = "txtsFTPUser"
        Me.txtsFTPUser.Size = New System.Drawing.Size(253, 32)
        Me.txtsFTPUser.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(189, 242)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(155, 24)
        Me.Label19.TabIndex = 70
        Me.Label19.Text = "sFTP Intervall:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(218, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(126, 24)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "sFTP-Pass:"
        '
        'txtsFTPIntervall
        '
        Me.txtsFTPIntervall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtsFTPIntervall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsFTPIntervall.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtsFTPIntervall.Location = New System.Drawing.Point(350, 234)
        Me.txtsFTPIntervall.Name = "txtsFTPIntervall"
        Me.txtsFTPIntervall.Size = New System.Drawing.Size(99, 32)
        Me.txtsFTPIntervall.TabIndex = 7
        '
        'txtsFTPPass
        '
        Me.txtsFTPPass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtsFTPPass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsFTPPass.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtsFTPPass.Location = New System.Drawing.Point(350, 82)
        Me.txtsFTPPass.Name = "txtsFTPPass"
        Me.txtsFTPPass.Size = New System.Drawing.Size(253, 32)
        Me.txtsFTPPass.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(14, 204)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(330, 24)
        Me.Label21.TabIndex = 68
        Me.Label21.Text = "Out auf sFTP-Server (Aufträge):"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 166)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(334, 24)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "In auf sFTP-Server (Erledigung):"
        '
        'txtsFTPVerzOut
        '
        Me.txtsFTPVerzOut.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtsFTPVerzOut.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsFTPVerzOut.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtsFTPVerzOut.Location = New System.Drawing.Point(350, 196)
        Me.txtsFTPVerzOut.Name = "txtsFTPVerzOut"
        Me.txtsFTPVerzOut.Size = New System.Drawing.Size(253, 32)
        Me.txtsFTPVerzOut.TabIndex = 6
        '
        'txtsFTPVerzIn
        '
        Me.txtsFTPVerzIn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtsFTPVerzIn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsFTPVerzIn.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtsFTPVerzIn.Location = New System.Drawing.Point(350, 158)
        Me.txtsFTPVerzIn.Name = "txtsFTPVerzIn"
        Me.txtsFTPVerzIn.Size = New System.Drawing.Size(253, 32)
        Me.txtsFTPVerzIn.TabIndex = 5
        '
        'tabSamba
        '
        Me.tabSamba.Controls.Add(Me.Label23)
        Me.tabSamba.Controls.Add(Me.Label24)
        Me.tabSamba.Controls.Add(Me.txtSMBIntervall)
        Me.tabSamba.Controls.Add(Me.Label25)
        Me.tabSamba.Controls.Add(Me.Label26)
        Me.tabSamba.Controls.Add(Me.txtSMBVerzOut)
        Me.tabSamba.Controls.Add(Me.txtSMBVerzIn)
        Me.tabSamba.Location = New System.Drawing.Point(4, 33)
        Me.tabSamba.Name = "tabSamba"
        Me.tabSamba.Size = New System.Drawing.Size(618, 342)
        Me.tabSamba.TabIndex = 4
        Me.tabSamba.Text = "Samba"
        Me.tabSamba.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(455, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 24)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "Minuten"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(189, 90)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(149, 24)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = "SMB Intervall:"
        '
        'txtSMBIntervall
        '
        Me.txtSMBIntervall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSMBIntervall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSMBIntervall.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtSMBIntervall.Location = New System.Drawing.Point(350, 82)
        Me.txtSMBIntervall.Name = "txtSMBIntervall"
        Me.txtSMBIntervall.Size = New System.Drawing.Size(99, 32)
        Me.txtSMBIntervall.TabIndex = 76
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(14, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(324, 24)
        Me.Label25.TabIndex = 75
        Me.Label25.Text = "Out auf SMB-Server (Aufträge):"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(10, 14)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(328, 24)
        Me.Label26.TabIndex = 72
        Me.Label26.Text = "In auf SMB-Server (Erledigung):"
        '
        'txtSMBVerzOut
        '
        Me.txtSMBVerzOut.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSMBVerzOut.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSMBVerzOut.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtSMBVerzOut.Location = New System.Drawing.Point(350, 44)
        Me.txtSMBVerzOut.Name = "txtSMBVerzOut"
        Me.txtSMBVerzOut.Size = New System.Drawing.Size(253, 32)
        Me.txtSMBVerzOut.TabIndex = 74
        '
        'txtSMBVerzIn
        '
        Me.txtSMBVerzIn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSMBVerzIn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSMBVerzIn.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtSMBVerzIn.Location = New System.Drawing.Point(350, 6)
        Me.txtSMBVerzIn.Name = "txtSMBVerzIn"
        Me.txtSMBVerzIn.Size = New System.Drawing.Size(253, 32)
        Me.txtSMBVerzIn.TabIndex = 73
        '
        'tabREST
        '
        Me.tabREST.Controls.Add(Me.Label36)
        Me.tabREST.Controls.Add(Me.Label37)
        Me.tabREST.Controls.Add(Me.txtAbgleichRest_Intervall)
        Me.tabREST.Controls.Add(Me.txtAbgleichRest_URL)
        Me.tabREST.Controls.Add(Me.Label33)
        Me.tabREST.Location = New System.Drawing.Point(4, 33)
        Me.tabREST.Name = "tabREST"
        Me.tabREST.Padding = New System.Windows.Forms.Padding(3)
        Me.tabREST.Size = New System.Drawing.Size(618, 342)
        Me.tabREST.TabIndex = 7
        Me.tabREST.Text = "Rest"
        Me.tabREST.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label36.Location = New System.Drawing.Point(455, 47)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(90, 24)
        Me.Label36.TabIndex = 61
        Me.Label36.Text = "Minuten"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(185, 52)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(159, 24)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "REST Intervall:"
        '
        'txtAbgleichRest_Intervall
        '
        Me.txtAbgleichRest_Intervall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAbgleichRest_Intervall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtAbgleichRest_Intervall.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtAbgleichRest_Intervall.Location = New System.Drawing.Point(350, 44)
        Me.txtAbgleichRest_Intervall.Name = "txtAbgleichRest_Intervall"
        Me.txtAbgleichRest_Intervall.Size = New System.Drawing.Size(99, 32)
        Me.txtAbgleichRest_Intervall.TabIndex = 59
        '
        'txtAbgleichRest_URL
        '
        Me.txtAbgleichRest_URL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAbgleichRest_URL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtAbgleichRest_URL.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtAbgleichRest_URL.Location = New System.Drawing.Point(350, 6)
        Me.txtAbgleichRest_URL.Name = "txtAbgleichRest_URL"
        Me.txtAbgleichRest_URL.Size = New System.Drawing.Size(253, 32)
        Me.txtAbgleichRest_URL.TabIndex = 43
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(285, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 24)
        Me.Label33.TabIndex = 46
        Me.Label33.Text = "URL:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabUser
        '
        Me.tabUser.Controls.Add(Me.dtgUser)
        Me.tabUser.Location = New System.Drawing.Point(4, 33)
        Me.tabUser.Name = "tabUser"
        Me.tabUser.Size = New System.Drawing.Size(618, 342)
        Me.tabUser.TabIndex = 5
        Me.tabUser.Text = "User"
        Me.tabUser.UseVisualStyleBackColor = True
        '
        'dtgUser
        '
        Me.dtgUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgUser.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colCode, Me.colName, Me.colAdmin})
        Me.dtgUser.Location = New System.Drawing.Point(18, 15)
        Me.dtgUser.Name = "dtgUser"
        Me.dtgUser.Size = New System.Drawing.Size(585, 250)
        Me.dtgUser.TabIndex = 0
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'colCode
        '
        Me.colCode.DataPropertyName = "Code"
        Me.colCode.HeaderText = "Code"
        Me.colCode.Name = "colCode"
        '
        'colName
        '
        Me.colName.DataPropertyName = "Name"
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.Width = 300
        '
        'colAdmin
        '
        Me.colAdmin.DataPropertyName = "Admin"
        Me.colAdmin.HeaderText = "Admin"
        Me.colAdmin.Name = "colAdmin"
        '
        'tabSpalten
        '
        Me.tabSpalten.Controls.Add(Me.btnSpaltenbreite)
        Me.tabSpalten.Controls.Add(Me.dtgSpalten)
        Me.tabSpalten.Location = New System.Drawing.Point(4, 33)
        Me.tabSpalten.Name = "tabSpalten"
        Me.tabSpalten.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpalten.Size = New System.Drawing.Size(618, 342)
        Me.tabSpalten.TabIndex = 6
        Me.tabSpalten.Text = "Spalten"
        Me.tabSpalten.UseVisualStyleBackColor = True
        '
        'btnSpaltenbreite
        '
        Me.btnSpaltenbreite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpaltenbreite.BackColor = System.Drawing.SystemColors.Control
        Me.btnSpaltenbreite.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpaltenbreite.Location = New System.Drawing.Point(18, 298)
        Me.btnSpaltenbreite.Name = "btnSpaltenbreite"
        Me.btnSpaltenbreite.Size = New System.Drawing.Size(585, 38)
        Me.btnSpaltenbreite.TabIndex = 66
        Me.btnSpaltenbreite.Text = "Spaltenbreite speichern"
        Me.btnSpaltenbreite.UseVisualStyleBackColor = False
        '
        'dtgSpalten
        '
        Me.dtgSpalten.AllowUserToAddRows = False
        Me.dtgSpalten.AllowUserToDeleteRows = False
        Me.dtgSpalten.AllowUserToOrderColumns = True
        Me.dtgSpalten.AllowUserToResizeColumns = False
        Me.dtgSpalten.AllowUserToResizeRows = False
        Me.dtgSpalten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgSpalten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSpalteSichtbar, Me.colSpaltenName, Me.colSpaltenTitel, Me.colWidth, Me.colSpalteHoch, Me.colSpalteRunter})
        Me.dtgSpalten.Location = New System.Drawing.Point(17, 15)
        Me.dtgSpalten.Name = "dtgSpalten"
        Me.dtgSpalten.RowHeadersVisible = False
        Me.dtgSpalten.Size = New System.Drawing.Size(585, 277)
        Me.dtgSpalten.TabIndex = 1
        '
        'colSpalteSichtbar
        '
        Me.colSpalteSichtbar.HeaderText = "Sichtbar"
        Me.colSpalteSichtbar.Name = "colSpalteSichtbar"
        '
        'colSpaltenName
        '
        Me.colSpaltenName.HeaderText = "Spalte"
        Me.colSpaltenName.Name = "colSpaltenName"
        Me.colSpaltenName.ReadOnly = True
        Me.colSpaltenName.Width = 180
        '
        'colSpaltenTitel
        '
        Me.colSpaltenTitel.HeaderText = "Titel"
        Me.colSpaltenTitel.Name = "colSpaltenTitel"
        Me.colSpaltenTitel.Width = 180
        '
        'colWidth
        '
        Me.colWidth.HeaderText = "Width"
        Me.colWidth.Name = "colWidth"
        Me.colWidth.Visible = False
        '
        'colSpalteHoch
        '
        Me.colSpalteHoch.HeaderText = ""
        Me.colSpalteHoch.Image = CType(resources.GetObject("colSpalteHoch.Image"), System.Drawing.Image)
        Me.colSpalteHoch.Name = "colSpalteHoch"
        Me.colSpalteHoch.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpalteHoch.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSpalteHoch.Width = 50
        '
        'colSpalteRunter
        '
        Me.colSpalteRunter.HeaderText = ""
        Me.colSpalteRunter.Image = CType(resources.GetObject("colSpalteRunter.Image"), System.Drawing.Image)
        Me.colSpalteRunter.Name = "colSpalteRunter"
        Me.colSpalteRunter.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpalteRunter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSpalteRunter.Width = 50
        '
        'chkGefahrgut
        '
        Me.chkGefahrgut.AutoSize = True
        Me.chkGefahrgut.Location = New System.Drawing.Point(350, 292)
        Me.chkGefahrgut.Name = "chkGefahrgut"
        Me.chkGefahrgut.Size = New System.Drawing.Size(15, 14)
        Me.chkGefahrgut.TabIndex = 66
        Me.chkGefahrgut.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(127, 290)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(217, 24)
        Me.Label42.TabIndex = 65
        Me.Label42.Text = "Gefahrgut Anzeigen:"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 468)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnBestaetigt)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einstellungen"
        Me.TabControl1.ResumeLayout(False)
        Me.tabDefault.ResumeLayout(False)
        Me.tabDefault.PerformLayout()
        Me.tabSerial.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabFTP.ResumeLayout(False)
        Me.tabFTP.PerformLayout()
        Me.tabsFTP.ResumeLayout(False)
        Me.tabsFTP.PerformLayout()
        Me.tabSamba.ResumeLayout(False)
        Me.tabSamba.PerformLayout()
        Me.tabREST.ResumeLayout(False)
        Me.tabREST.PerformLayout()
        Me.tabUser.ResumeLayout(False)
        CType(Me.dtgUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSpalten.ResumeLayout(False)
        CType(Me.dtgSpalten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtStackerID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBestaetigt As System.Windows.Forms.Button
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents txtWiegeZertifikatNr As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDefault As System.Windows.Forms.TabPage
    Friend WithEvents tabSerial As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSerialPort As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentTransmissionMode As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDataBits As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtStopBits As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtParity As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtBaudRate As System.Windows.Forms.TextBox
    Friend WithEvents tabFTP As System.Windows.Forms.TabPage
    Friend WithEvents tabsFTP As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFTPUser As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFTPIntervall As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPPass As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFTPVerzOut As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPVerzIn As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtsFTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtsFTPUser As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtsFTPIntervall As System.Windows.Forms.TextBox
    Friend WithEvents txtsFTPPass As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtsFTPVerzOut As System.Windows.Forms.TextBox
    Friend WithEvents txtsFTPVerzIn As System.Windows.Forms.TextBox
    Friend WithEvents tabSamba As System.Windows.Forms.TabPage
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtSMBIntervall As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSMBVerzOut As System.Windows.Forms.TextBox
    Friend WithEvents txtSMBVerzIn As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtsFTPHostFingerprint As System.Windows.Forms.TextBox
    Friend WithEvents cboTransportweg As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents tabUser As System.Windows.Forms.TabPage
    Friend WithEvents dtgUser As System.Windows.Forms.DataGridView
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdmin As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tabSpalten As System.Windows.Forms.TabPage
    Friend WithEvents dtgSpalten As System.Windows.Forms.DataGridView
    Friend WithEvents colSpalteSichtbar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSpaltenName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpaltenTitel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpalteHoch As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colSpalteRunter As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents btnGetFingerprint As System.Windows.Forms.Button
    Friend WithEvents cboWaagenSchnittstelle As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtREST_URL As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtREST_Username As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtREST_Password As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtsFTPPort As System.Windows.Forms.TextBox
    Friend WithEvents tabREST As System.Windows.Forms.TabPage
    Friend WithEvents txtAbgleichRest_URL As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtAbgleichRest_Intervall As System.Windows.Forms.TextBox
    Friend WithEvents cboTabletMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents chkDisplayData As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents chkGueltigerLagerplatzNoetig As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtErledigtBis As System.Windows.Forms.TextBox
    Friend WithEvents chkNichtHeuteAngeliefert As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cboSortierung As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnSpaltenbreite As System.Windows.Forms.Button
    Friend WithEvents chkGefahrgut As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
End Class
