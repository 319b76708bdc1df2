''' <summary>
''' A StringWriter that reports UTF-8, so the XML declaration written through it says utf-8.
''' </summary>
Public Class Utf8StringWriter : Inherits IO.StringWriter
    Public Overrides ReadOnly Property Encoding As Text.Encoding
        Get
            Return Text.Encoding.UTF8
        End Get
    End Property
End Class
