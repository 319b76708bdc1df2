''' <summary>
''' Replaces the stored list of container IDs for one Reeder in the Bestand table: Save deletes that
''' Reeder's rows and then inserts one row per entry of ContainerID, all between StartTransaction
''' and StopTransaction.
''' </summary>
Public Class ContainerBestand

    Private _Reeder As String
    Private _ContainerID As New List(Of String)

    Public Property Reeder As String
        Get
            Return _Reeder
        End Get
        Set(value As String)
            _Reeder = value
        End Set
    End Property

    Public Property ContainerID As List(Of String)
        Get
            Return _ContainerID
        End Get
        Set(value As List(Of String))
            _ContainerID = value
        End Set
    End Property

    Public Sub Save()
        Using Datenbank As New SQLite.clsSqLite

            Dim CMDValues As New Dictionary(Of String, Object)

            CMDValues.Add("@Reeder", _Reeder)
            Datenbank.StartTransaction()
            ' Only this line's rows, matched exactly.
            Datenbank.ExecuteWithParametersWithoutDatareader("DELETE FROM Bestand WHERE Reeder = @Reeder", CMDValues)
            CMDValues.Clear()

            ' Entries go in in list order with no check for duplicates or empty strings; an empty
            ' list leaves the Reeder with no rows at all.
            For Each strValues In _ContainerID
                CMDValues = New Dictionary(Of String, Object)
                CMDValues.Add("@Reeder", _Reeder)
                CMDValues.Add("@ContainerID", strValues)
                Datenbank.ExecuteWithParametersWithoutDatareader("INSERT INTO Bestand (Reeder, ContainerID) VALUES (@Reeder, @ContainerID)", CMDValues)

            Next
            Datenbank.StopTransaction()

        End Using
    End Sub

End Class
