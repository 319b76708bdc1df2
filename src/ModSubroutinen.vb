''' <summary>
''' Holds shared state for the whole program: a version label, serial-port settings, a weight kept
''' as text, and two timestamps, all readable and writable from anywhere.
''' </summary>
Module ModSubroutinen

    Public VERSIONSTRING As String = String.Format("Version {0}.{1} Build {2}_{3}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)

    Public Parameter As structParameter

    Public Gewicht As String

    Public _Last_Screenshot As DateTime

    Public _Last_Display_Status As DateTime

    Public Structure structParameter
        Dim ComPort As Int32
        Dim ComBaud As Int32
        Dim ComParity As Short
        Dim ComStop As Short
        Dim ComData As Short
    End Structure

End Module
