<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContainerDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtGewicht = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblGewicht = New System.Windows.Forms.Label()
        Me.txtReeder = New System.Windows.Forms.TextBox()
        Me.txtStellplatzVon = New System.Windows.Forms.TextBox()
        Me.txtGewichtTatsaechlich = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnGewichtUebernehmen = New System.Windows.Forms.Button()
        Me.txtStellplatzZiel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtGewichtErwartet = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnAbbruch = New System.Windows.Forms.Button()
        Me.btnBestaetigt = New System.Windows.Forms.Button()
        Me.tmrDemoModus = New System.Windows.Forms.Timer(Me.components)
        Me.txtReferenz = New System.Windows.Forms.TextBox()
        Me.lblKennzeichen_Referenz = New System.Windows.Forms.Label()
        Me.txtTara = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnTara = New System.Windows.Forms.Button()
        Me.btnStellplatz = New System.Windows.Forms.Button()
        Me.txtBemerkung = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCheckergebnis = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnContainerSet = New System.Windows.Forms.Button()
        Me.txtISO_Code = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtKennzeichen = New System.Windows.Forms.TextBox()
        Me.txtContainerID = New StackerPro.PlaceholderTextBox()
        Me.SuspendLayout()
        '
        'txtGewicht
        '
        Me.txtGewicht.BackColor = System.Drawing.SystemColors.Control
        Me.txtGewicht.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGewicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGewicht.Location = New System.Drawing.Point(187, 303)
        Me.txtGewicht.Name = "txtGewicht"
        Me.txtGewicht.ReadOnly = True
        Me.txtGewicht.Size = New System.Drawing.Size(143, 33)
        Me.txtGewicht.TabIndex = 20
        Me.txtGewicht.Text = "- - - - -"
        Me.txtGewicht.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(336, 303)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 34)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "kg"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(81, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 29)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Reeder:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(49, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 29)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Container:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(55, 234)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 29)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Platz Von:"
        '
        'lblGewicht
        '
        Me.lblGewicht.AutoSize = True
        Me.lblGewicht.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGewicht.Location = New System.Drawing.Point(7, 419)
        Me.lblGewicht.Name = "lblGewicht"
        Me.lblGewicht.Size = New System.Drawing.Size(174, 29)
        Me.lblGewicht.TabIndex = 25
        Me.lblGewicht.Text = "Übernommen:"
        '
        'txtReeder
        '
        Me.txtReeder.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReeder.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtReeder.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReeder.Location = New System.Drawing.Point(187, 41)
        Me.txtReeder.Name = "txtReeder"
        Me.txtReeder.ReadOnly = True
        Me.txtReeder.Size = New System.Drawing.Size(473, 35)
        Me.txtReeder.TabIndex = 27
        '
        'txtStellplatzVon
        '
        Me.txtStellplatzVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStellplatzVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtStellplatzVon.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStellplatzVon.Location = New System.Drawing.Point(187, 231)
        Me.txtStellplatzVon.Name = "txtStellplatzVon"
        Me.txtStellplatzVon.ReadOnly = True
        Me.txtStellplatzVon.Size = New System.Drawing.Size(198, 35)
        Me.txtStellplatzVon.TabIndex = 28
        '
        'txtGewichtTatsaechlich
        '
        Me.txtGewichtTatsaechlich.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtGewichtTatsaechlich.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtGewichtTatsaechlich.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGewichtTatsaechlich.Location = New System.Drawing.Point(187, 413)
        Me.txtGewichtTatsaechlich.Name = "txtGewichtTatsaechlich"
        Me.txtGewichtTatsaechlich.ReadOnly = True
        Me.txtGewichtTatsaechlich.Size = New System.Drawing.Size(143, 35)
        Me.txtGewichtTatsaechlich.TabIndex = 29
        Me.txtGewichtTatsaechlich.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(336, 420)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 34)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "kg"
        '
        'btnGewichtUebernehmen
        '
        Me.btnGewichtUebernehmen.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGewichtUebernehmen.Location = New System.Drawing.Point(391, 375)
        Me.btnGewichtUebernehmen.Name = "btnGewichtUebernehmen"
        Me.btnGewichtUebernehmen.Size = New System.Drawing.Size(269, 73)
        Me.btnGewichtUebernehmen.TabIndex = 31
        Me.btnGewichtUebernehmen.Text = "Gewicht Übernehmen (F5)"
        Me.btnGewichtUebernehmen.UseVisualStyleBackColor = True
        '
        'txtStellplatzZiel
        '
        Me.txtStellplatzZiel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStellplatzZiel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtStellplatzZiel.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStellplatzZiel.Location = New System.Drawing.Point(187, 269)
        Me.txtStellplatzZiel.Name = "txtStellplatzZiel"
        Me.txtStellplatzZiel.ReadOnly = True
        Me.txtStellplatzZiel.Size = New System.Drawing.Size(198, 35)
        Me.txtStellplatzZiel.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(40, 269)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(141, 29)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Platz Nach:"
        '
        'txtGewichtErwartet
        '
        Me.txtGewichtErwartet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtGewichtErwartet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtGewichtErwartet.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGewichtErwartet.Location = New System.Drawing.Point(187, 375)
        Me.txtGewichtErwartet.Name = "txtGewichtErwartet"
        Me.txtGewichtErwartet.ReadOnly = True
        Me.txtGewichtErwartet.Size = New System.Drawing.Size(143, 35)
        Me.txtGewichtErwartet.TabIndex = 35
        Me.txtGewichtErwartet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(67, 307)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 29)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Gewicht:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(336, 382)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 34)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "kg"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(66, 378)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 29)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Erwartet:"
        '
        'btnAbbruch
        '
        Me.btnAbbruch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAbbruch.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbruch.Location = New System.Drawing.Point(12, 454)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(269, 66)
        Me.btnAbbruch.TabIndex = 38
        Me.btnAbbruch.Text = "Abbruch (ESC)"
        Me.btnAbbruch.UseVisualStyleBackColor = False
        '
        'btnBestaetigt
        '
        Me.btnBestaetigt.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBestaetigt.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBestaetigt.Location = New System.Drawing.Point(391, 454)
        Me.btnBestaetigt.Name = "btnBestaetigt"
        Me.btnBestaetigt.Size = New System.Drawing.Size(269, 66)
        Me.btnBestaetigt.TabIndex = 39
        Me.btnBestaetigt.Text = "Erledigt (F12)"
        Me.btnBestaetigt.UseVisualStyleBackColor = False
        '
        'tmrDemoModus
        '
        Me.tmrDemoModus.Interval = 3000
        '
        'txtReferenz
        '
        Me.txtReferenz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReferenz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtReferenz.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferenz.Location = New System.Drawing.Point(187, 4)
        Me.txtReferenz.Name = "txtReferenz"
        Me.txtReferenz.ReadOnly = True
        Me.txtReferenz.Size = New System.Drawing.Size(473, 35)
        Me.txtReferenz.TabIndex = 41
        '
        'lblKennzeichen_Referenz
        '
        Me.lblKennzeichen_Referenz.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKennzeichen_Referenz.Location = New System.Drawing.Point(12, 7)
        Me.lblKennzeichen_Referenz.Name = "lblKennzeichen_Referenz"
        Me.lblKennzeichen_Referenz.Size = New System.Drawing.Size(169, 29)
        Me.lblKennzeichen_Referenz.TabIndex = 40
        Me.lblKennzeichen_Referenz.Text = "Referenz:"
        Me.lblKennzeichen_Referenz.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTara
        '
        Me.txtTara.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTara.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTara.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTara.Location = New System.Drawing.Point(187, 337)
        Me.txtTara.Name = "txtTara"
        Me.txtTara.ReadOnly = True
        Me.txtTara.Size = New System.Drawing.Size(143, 35)
        Me.txtTara.TabIndex = 42
        Me.txtTara.Text = "0"
        Me.txtTara.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(113, 340)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 29)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Tara:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(336, 340)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 34)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "kg"
        '
        'btnTara
        '
        Me.btnTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTara.Location = New System.Drawing.Point(391, 303)
        Me.btnTara.Name = "btnTara"
        Me.btnTara.Size = New System.Drawing.Size(269, 69)
        Me.btnTara.TabIndex = 45
        Me.btnTara.Text = "Tara (F9)"
        Me.btnTara.UseVisualStyleBackColor = True
        '
        'btnStellplatz
        '
        Me.btnStellplatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStellplatz.Location = New System.Drawing.Point(391, 231)
        Me.btnStellplatz.Name = "btnStellplatz"
        Me.btnStellplatz.Size = New System.Drawing.Size(269, 70)
        Me.btnStellplatz.TabIndex = 48
        Me.btnStellplatz.Text = "Stellplatz (F4)"
        Me.btnStellplatz.UseVisualStyleBackColor = True
        '
        'txtBemerkung
        '
        Me.txtBemerkung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtBemerkung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtBemerkung.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBemerkung.Location = New System.Drawing.Point(187, 193)
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.ReadOnly = True
        Me.txtBemerkung.Size = New System.Drawing.Size(473, 35)
        Me.txtBemerkung.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(30, 196)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(151, 29)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Bemerkung:"
        '
        'txtCheckergebnis
        '
        Me.txtCheckergebnis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCheckergebnis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCheckergebnis.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckergebnis.Location = New System.Drawing.Point(187, 155)
        Me.txtCheckergebnis.Name = "txtCheckergebnis"
        Me.txtCheckergebnis.ReadOnly = True
        Me.txtCheckergebnis.Size = New System.Drawing.Size(473, 35)
        Me.txtCheckergebnis.TabIndex = 52
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(47, 158)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 29)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Checkerg.:"
        '
        'btnContainerSet
        '
        Me.btnContainerSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContainerSet.Location = New System.Drawing.Point(497, 79)
        Me.btnContainerSet.Name = "btnContainerSet"
        Me.btnContainerSet.Size = New System.Drawing.Size(163, 35)
        Me.btnContainerSet.TabIndex = 53
        Me.btnContainerSet.Text = "Set (F6)"
        Me.btnContainerSet.UseVisualStyleBackColor = True
        '
        'txtISO_Code
        '
        Me.txtISO_Code.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtISO_Code.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtISO_Code.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtISO_Code.Location = New System.Drawing.Point(187, 117)
        Me.txtISO_Code.Name = "txtISO_Code"
        Me.txtISO_Code.ReadOnly = True
        Me.txtISO_Code.Size = New System.Drawing.Size(198, 35)
        Me.txtISO_Code.TabIndex = 55
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(120, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 29)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "ISO:"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'txtKennzeichen
        '
        Me.txtKennzeichen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtKennzeichen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtKennzeichen.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKennzeichen.Location = New System.Drawing.Point(187, 4)
        Me.txtKennzeichen.Name = "txtKennzeichen"
        Me.txtKennzeichen.ReadOnly = True
        Me.txtKennzeichen.Size = New System.Drawing.Size(473, 35)
        Me.txtKennzeichen.TabIndex = 56
        '
        'txtContainerID
        '
        Me.txtContainerID.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContainerID.Location = New System.Drawing.Point(187, 79)
        Me.txtContainerID.Name = "txtContainerID"
        Me.txtContainerID.ReadOnly = True
        Me.txtContainerID.Size = New System.Drawing.Size(304, 35)
        Me.txtContainerID.TabIndex = 26
        Me.txtContainerID.Watermark = Nothing
        '
        'frmContainerDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtISO_Code)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnContainerSet)
        Me.Controls.Add(Me.txtCheckergebnis)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtBemerkung)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnStellplatz)
        Me.Controls.Add(Me.btnTara)
        Me.Controls.Add(Me.txtTara)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtReferenz)
        Me.Controls.Add(Me.lblKennzeichen_Referenz)
        Me.Controls.Add(Me.btnBestaetigt)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.txtGewichtErwartet)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtStellplatzZiel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnGewichtUebernehmen)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtGewichtTatsaechlich)
        Me.Controls.Add(Me.txtStellplatzVon)
        Me.Controls.Add(Me.txtReeder)
        Me.Controls.Add(Me.txtContainerID)
        Me.Controls.Add(Me.lblGewicht)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtGewicht)
        Me.Controls.Add(Me.txtKennzeichen)
        Me.KeyPreview = True
        Me.Name = "frmContainerDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtGewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblGewicht As System.Windows.Forms.Label
    Friend WithEvents txtContainerID As StackerPro.PlaceholderTextBox
    Friend WithEvents txtReeder As System.Windows.Forms.TextBox
    Friend WithEvents txtStellplatzVon As System.Windows.Forms.TextBox
    Friend WithEvents txtGewichtTatsaechlich As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnGewichtUebernehmen As System.Windows.Forms.Button
    Friend WithEvents txtStellplatzZiel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtGewichtErwartet As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents btnBestaetigt As System.Windows.Forms.Button
    Friend WithEvents tmrDemoModus As System.Windows.Forms.Timer
    Friend WithEvents txtReferenz As System.Windows.Forms.TextBox
    Friend WithEvents lblKennzeichen_Referenz As System.Windows.Forms.Label
    Friend WithEvents txtTara As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnTara As System.Windows.Forms.Button
    Friend WithEvents btnStellplatz As System.Windows.Forms.Button
    Friend WithEvents txtBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCheckergebnis As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnContainerSet As System.Windows.Forms.Button
    Friend WithEvents txtISO_Code As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtKennzeichen As System.Windows.Forms.TextBox
End Class
