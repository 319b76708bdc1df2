Imports System.IO

''' <summary>
''' Writes the queued results on its own thread: every row of Uebertragungen that is not sent yet
''' becomes a file in the outbox (clsHelpers.GetLocalOut), and the row is marked sent with its time.
''' </summary>
Public Class clsDatenExport

    Private Shared ReadOnly Sperre As New Object

    Public Sub Start()
        Dim Schreiber As New Threading.Thread(AddressOf Export_Schleife)
        Schreiber.IsBackground = True
        Schreiber.Start()
    End Sub

    Private Sub Export_Schleife()
        Do
            Try
                Exportieren()
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try
            Threading.Thread.Sleep(3000)
        Loop
    End Sub

    Public Sub Exportieren()
        SyncLock Sperre
            Using Datenbank As New SQLite.clsSqLite
                Dim Offen = Datenbank.FillDatasetWithQueryWithParameters("SELECT ID, Dateiname, Dateiinhalt FROM Uebertragungen WHERE Uebertragen = 'False' ORDER BY ID", Nothing).Tables(0)
                For Each Zeile As DataRow In Offen.Rows
                    File.WriteAllText(Path.Combine(clsHelpers.GetLocalOut, CStr(Zeile("Dateiname"))), CStr(Zeile("Dateiinhalt")))
                    Dim CMDValues As New Dictionary(Of String, Object)
                    CMDValues.Add("@ID", Zeile("ID"))
                    CMDValues.Add("@Uebertragen_Am", SQLite.clsSqLite.SqlDatumUhrzeit(clsHelpers.getDate()))
                    Datenbank.ExecuteWithParametersWithoutDatareader("UPDATE Uebertragungen SET Uebertragen = 'True', Uebertragen_Am = @Uebertragen_Am WHERE ID = @ID", CMDValues)
                Next
            End Using
        End SyncLock
    End Sub
End Class
