''' <summary>
''' Form that displays message text passed in by its creator.
''' </summary>
Public Class frmMeldungenEntscheidung
    Public Sub New(ByVal sText As String)
        InitializeComponent()
        ' Must follow InitializeComponent, which creates Label1.
        Label1.Text = sText
    End Sub
End Class
