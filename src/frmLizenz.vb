' Lets the user choose a licence file, checks it and installs it by copying it to the program's
' licence path. On load the form shows the hardware ID. The browse button loads and checks the
' chosen file, and fills the filename box only if the licence is valid. The confirm button checks
' again before copying, and the copy overwrites any existing licence file.
Imports System.IO

Public Class frmLizenz

    Private Const FileFilter = "StackerPro Lizenz Datei (*.StackerProLic)|*.StackerProLic"

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtHardwareID.Text = Lizenz.get_HDD_HardwareID()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnBestaetigt.Click
        If EingabeOK() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK

            File.Copy(txtDateiname.Text, clsHelpers.LizenzDateiName, True)

            Me.Close()
        End If
    End Sub

    Private Function EingabeOK() As Boolean
        With txtDateiname
            ' Reset the colours first, so a field flagged red by an earlier failed attempt looks
            ' normal again once it passes.
            .BackColor = SystemColors.Control
            .ForeColor = SystemColors.ControlText

            If .Text.Trim.Length = 0 Or Path.GetExtension(txtDateiname.Text) <> ".StackerProLic" Then
                .BackColor = Color.Red
                .ForeColor = Color.White
                Return False
            Else
                Dim Licence As New Lizenz
                Licence.Laden(txtDateiname.Text)

                ' And evaluates both sides, so the licence is always checked; in demo mode an
                ' invalid licence is still accepted.
                If Not Licence.checkLizenz And Not clsHelpers.Demo Then
                    MsgBox("Ungültige Lizenz ausgewählt!")
                    .BackColor = Color.Red
                    .ForeColor = Color.White
                    Return False
                End If
            End If
        End With

        Return True
    End Function

    ''' <summary>
    ''' End stops the whole application, not just this dialog.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnAbbruch.Click
        End
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim tmpLicence As New Lizenz
        Dim FileName As String

        With OpenFileDialog1
            .Filter = FileFilter
            .Multiselect = False
            .RestoreDirectory = True

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileName = .FileName
                tmpLicence.Laden(FileName)

                ' Unlike EingabeOK, this ignores demo mode, so an invalid file clears the box even
                ' in demo mode.
                If Not tmpLicence.checkLizenz Then
                    MsgBox("Ungültige Lizenz ausgewählt!")
                    txtDateiname.Text = "" 'False
                Else
                    txtDateiname.Text = FileName 'True
                End If
            End If
        End With
    End Sub
End Class
