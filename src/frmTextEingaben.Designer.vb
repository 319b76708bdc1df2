<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTextEingaben
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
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
    'Kann mit dem Windows Form-Designer geändert werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.flpButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.txtStellplatzZiel = New System.Windows.Forms.TextBox()
        Me.btnBestaetigt = New System.Windows.Forms.Button()
        Me.btnAbbruch = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'flpButtons
        '
        Me.flpButtons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpButtons.Location = New System.Drawing.Point(12, 59)
        Me.flpButtons.Name = "flpButtons"
        Me.flpButtons.Size = New System.Drawing.Size(547, 350)
        Me.flpButtons.TabIndex = 0
        '
        'txtStellplatzZiel
        '
        Me.txtStellplatzZiel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStellplatzZiel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStellplatzZiel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtStellplatzZiel.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtStellplatzZiel.Location = New System.Drawing.Point(12, 12)
        Me.txtStellplatzZiel.Name = "txtStellplatzZiel"
        Me.txtStellplatzZiel.ReadOnly = True
        Me.txtStellplatzZiel.Size = New System.Drawing.Size(547, 41)
        Me.txtStellplatzZiel.TabIndex = 34
        '
        'btnBestaetigt
        '
        Me.btnBestaetigt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBestaetigt.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBestaetigt.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBestaetigt.Location = New System.Drawing.Point(288, 419)
        Me.btnBestaetigt.Name = "btnBestaetigt"
        Me.btnBestaetigt.Size = New System.Drawing.Size(269, 66)
        Me.btnBestaetigt.TabIndex = 41
        Me.btnBestaetigt.Text = "OK (F12)"
        Me.btnBestaetigt.UseVisualStyleBackColor = False
        '
        'btnAbbruch
        '
        Me.btnAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbruch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAbbruch.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbruch.Location = New System.Drawing.Point(13, 419)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(269, 66)
        Me.btnAbbruch.TabIndex = 40
        Me.btnAbbruch.Text = "Abbruch (ESC)"
        Me.btnAbbruch.UseVisualStyleBackColor = False
        '
        'frmTextEingaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 497)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBestaetigt)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.txtStellplatzZiel)
        Me.Controls.Add(Me.flpButtons)
        Me.DoubleBuffered = True
        Me.KeyPreview = True
        Me.Name = "frmTextEingaben"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stellplatz"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flpButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents txtStellplatzZiel As System.Windows.Forms.TextBox
    Friend WithEvents btnBestaetigt As System.Windows.Forms.Button
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
End Class
