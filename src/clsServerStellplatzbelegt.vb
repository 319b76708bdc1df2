''' <summary>
''' Holds a single string property, Belegt, which starts as "N".
''' </summary>
Public Class clsServerStellplatzbelegt

    Public Property Belegt As String = "N"


End Class
