''' <summary>
''' Plain data holder for a drive's model, type and serial number.
''' </summary>
Public Class clsDriveInfo
    Property Model As String
    Property Type As String
    Property SerialNumber As String
End Class
