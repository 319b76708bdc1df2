''' <summary>
''' Login dialog: only a user code found in Userliste closes it with OK. Abbruch ends the program,
''' like the licence dialog's.
''' </summary>
Public Class frmLogin

    Private Sub btnBestaetigt_Click(sender As Object, e As EventArgs) Handles btnBestaetigt.Click
        With txtCode
            .BackColor = SystemColors.Window
            .ForeColor = SystemColors.WindowText
            Dim Login As New LogInData
            If .Text.Trim.Length > 0 Then Login.LoadByCode(.Text.Trim)
            If String.IsNullOrEmpty(Login.Code) Then
                .BackColor = Color.Red
                .ForeColor = Color.White
                Exit Sub
            End If
        End With
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnAbbruch_Click(sender As Object, e As EventArgs) Handles btnAbbruch.Click
        End
    End Sub
End Class
