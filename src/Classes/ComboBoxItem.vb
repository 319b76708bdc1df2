' Pairs display text with an arbitrary tag object; ToString returns Content, so list controls show
' that text.
Namespace Classes
Public Class ComboBoxItem

    Public Property Content As String
    Public Property Tag As Object

    Public Sub New(sContent As String, sTag As Object)

        Me.Content = sContent
        Me.Tag = sTag

    End Sub
    Public Sub New()
    End Sub

    Public Overrides Function ToString() As String
        Return Content
    End Function

End Class
End Namespace
