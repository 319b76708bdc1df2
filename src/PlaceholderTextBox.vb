''' <summary>
''' A TextBox that shows its Watermark text, greyed, while it is empty.
''' </summary>
Public Class PlaceholderTextBox : Inherits TextBox

    Private _Watermark As String
    Public Property Watermark As String
        Get
            Return _Watermark
        End Get
        Set(value As String)
            _Watermark = value
            ' Repaints at once so that a new or cleared watermark shows without waiting for a text
            ' change.
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        ' Repaints so that the watermark drawn in WndProc appears once the text becomes empty, and
        ' disappears once it is not.
        Invalidate()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The base control paints first. The watermark is then drawn on top after each WM_PAINT,
        ' so the native paint cannot cover it.
        MyBase.WndProc(m)
        Const WM_PAINT As Integer = &HF
        If m.Msg = WM_PAINT AndAlso Text.Length = 0 AndAlso Not String.IsNullOrEmpty(_Watermark) Then
            Using g As Graphics = CreateGraphics()
                TextRenderer.DrawText(g, _Watermark, Font, ClientRectangle, SystemColors.GrayText, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End Using
        End If
    End Sub
End Class
