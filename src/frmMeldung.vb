''' <summary>
''' A message with one OK button; Enter, F12 and Escape close it.
''' </summary>
Public Class frmMeldung
    Public Sub New(ByVal sText As String)
        InitializeComponent()
        Label1.Text = sText
    End Sub

    Private Sub frmMeldung_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.F12, Keys.Escape
                btnBestaetigt.PerformClick()
        End Select
    End Sub
End Class
