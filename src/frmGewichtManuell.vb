''' <summary>
''' A weight entered by hand; DialogValue holds it after OK.
''' </summary>
Public Class frmGewichtManuell

    Public Property DialogValue As Double

    Public Sub New(ByVal GewichtErwartet As Double)
        InitializeComponent()
        Label1.Text = String.Format("Gewicht von Hand (erwartet: {0} kg):", GewichtErwartet)
    End Sub

    Private Sub btnBestaetigt_Click(sender As Object, e As EventArgs) Handles btnBestaetigt.Click
        ' Val reads up to the first character it can't use and takes only a period as decimal
        ' point: "12.5" gives 12.5, "12,5" gives 12, empty text 0.
        DialogValue = Val(txtGewicht.Text)
    End Sub

    Private Sub frmGewichtManuell_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.F12
                ' Enter and F12 click OK, so DialogValue is set as by the mouse.
                btnBestaetigt.PerformClick()
            Case Keys.Escape
                btnAbbruch.PerformClick()
        End Select
    End Sub
End Class
