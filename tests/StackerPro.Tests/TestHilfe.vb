Imports System.Reflection
Imports Microsoft.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a new, migrated database beside the program, direct SQL on it, and
''' answering a dialog that the code under test opens modally.
''' </summary>
Friend Module TestHilfe

    ''' <summary>
    ''' Deletes the database and lets the start's own migration build it again from schema.sql.
    ''' </summary>
    Sub Datenbank_Neu()
        SqliteConnection.ClearAllPools()
        File.Delete(SQLite.clsSqLite.DatenbankDatei)
        Dim Splash = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(splashScreen))
        GetType(splashScreen).GetMethod("Passe_Datenbank_an", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Splash, Nothing)
    End Sub

    Sub Ausfuehren(sSQL As String, Optional Parameter As Dictionary(Of String, Object) = Nothing)
        Using Datenbank As New SQLite.clsSqLite
            Datenbank.ExecuteWithParametersWithoutDatareader(sSQL, Parameter)
        End Using
    End Sub

    Function Wert(sSQL As String) As Object
        Using Datenbank As New SQLite.clsSqLite
            Datenbank.ExecuteWithParametersAsDatareader(sSQL, Nothing)
            If Not Datenbank.DataReader.Read Then Return Nothing
            Return Datenbank.DataReader(0)
        End Using
    End Function

    ''' <summary>
    ''' Runs Aktion on the first visible form of type T, from a timer of the calling thread, so a
    ''' dialog that the next call shows modally can be answered.
    ''' </summary>
    Sub Beim_Dialog(Of T As Form)(Aktion As Action(Of T))
        Dim Zeitgeber As New Timer With {.Interval = 200}
        AddHandler Zeitgeber.Tick, Sub()
                                       Dim Dialog = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                                       If Dialog IsNot Nothing Then
                                           Zeitgeber.Stop()
                                           Aktion(Dialog)
                                       End If
                                   End Sub
        Zeitgeber.Start()
    End Sub
End Module
