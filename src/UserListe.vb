''' <summary>
''' Plain data holder for a user entry, with Admin defaulting to False.
''' </summary>
Public Class UserListe
    Public Property Code As String
    Public Property Name As String
    Public Property Admin As Boolean = False
End Class
