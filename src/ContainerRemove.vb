' Deletes every Container row whose FremdID matches this object's, inside one transaction; it
' returns True when the delete completes and False when any exception is raised along the way.
Imports SQLite

Public Class ContainerRemove : Inherits Container
    Public Overrides Function Save(Optional bAktualisieren As Boolean = False) As Boolean
        Using SQL As New clsSqLite
            Dim myParam As New Dictionary(Of String, Object)
            myParam.Add("@FremdID", Me.FremdID)

            Try
                SQL.StartTransaction()
                SQL.ExecuteWithParametersWithoutDatareader("DELETE FROM Container WHERE FremdID = @FremdID", myParam)
                SQL.StopTransaction()
            Catch
                Return False
            End Try
        End Using
        Return True
    End Function
End Class
