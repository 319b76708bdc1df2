<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContainerUmfuhr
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStellplatzZiel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnAbbruch = New System.Windows.Forms.Button()
        Me.btnBestaetigt = New System.Windows.Forms.Button()
        Me.btnStellplatz = New System.Windows.Forms.Button()
        Me.btnContainerSet = New System.Windows.Forms.Button()
        Me.txtContainerID = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(59, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 34)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Container:"
        '
        'txtStellplatzZiel
        '
        Me.txtStellplatzZiel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStellplatzZiel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStellplatzZiel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtStellplatzZiel.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtStellplatzZiel.Location = New System.Drawing.Point(226, 59)
        Me.txtStellplatzZiel.Name = "txtStellplatzZiel"
        Me.txtStellplatzZiel.ReadOnly = True
        Me.txtStellplatzZiel.Size = New System.Drawing.Size(198, 41)
        Me.txtStellplatzZiel.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 34)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Platz Nach:"
        '
        'btnAbbruch
        '
        Me.btnAbbruch.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAbbruch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAbbruch.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbruch.Location = New System.Drawing.Point(15, 106)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(269, 66)
        Me.btnAbbruch.TabIndex = 38
        Me.btnAbbruch.Text = "Abbruch (ESC)"
        Me.btnAbbruch.UseVisualStyleBackColor = False
        '
        'btnBestaetigt
        '
        Me.btnBestaetigt.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnBestaetigt.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBestaetigt.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBestaetigt.Location = New System.Drawing.Point(430, 106)
        Me.btnBestaetigt.Name = "btnBestaetigt"
        Me.btnBestaetigt.Size = New System.Drawing.Size(269, 66)
        Me.btnBestaetigt.TabIndex = 39
        Me.btnBestaetigt.Text = "Erledigt (F12)"
        Me.btnBestaetigt.UseVisualStyleBackColor = False
        '
        'btnStellplatz
        '
        Me.btnStellplatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStellplatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStellplatz.Location = New System.Drawing.Point(430, 59)
        Me.btnStellplatz.Name = "btnStellplatz"
        Me.btnStellplatz.Size = New System.Drawing.Size(269, 41)
        Me.btnStellplatz.TabIndex = 48
        Me.btnStellplatz.Text = "Stellplatz (F4)"
        Me.btnStellplatz.UseVisualStyleBackColor = True
        '
        'btnContainerSet
        '
        Me.btnContainerSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContainerSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContainerSet.Location = New System.Drawing.Point(536, 12)
        Me.btnContainerSet.Name = "btnContainerSet"
        Me.btnContainerSet.Size = New System.Drawing.Size(163, 41)
        Me.btnContainerSet.TabIndex = 53
        Me.btnContainerSet.Text = "Set (F6)"
        Me.btnContainerSet.UseVisualStyleBackColor = True
        '
        'txtContainerID
        '
        Me.txtContainerID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContainerID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtContainerID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtContainerID.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtContainerID.Location = New System.Drawing.Point(226, 12)
        Me.txtContainerID.Name = "txtContainerID"
        Me.txtContainerID.ReadOnly = True
        Me.txtContainerID.Size = New System.Drawing.Size(304, 41)
        Me.txtContainerID.TabIndex = 54
        '
        'frmContainerUmfuhr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 174)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtContainerID)
        Me.Controls.Add(Me.btnContainerSet)
        Me.Controls.Add(Me.btnStellplatz)
        Me.Controls.Add(Me.btnBestaetigt)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.txtStellplatzZiel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.KeyPreview = True
        Me.Name = "frmContainerUmfuhr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStellplatzZiel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents btnBestaetigt As System.Windows.Forms.Button
    Friend WithEvents btnStellplatz As System.Windows.Forms.Button
    Friend WithEvents btnContainerSet As System.Windows.Forms.Button
    Friend WithEvents txtContainerID As System.Windows.Forms.TextBox
End Class
