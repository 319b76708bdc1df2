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
    ''' A copy of the program (with schema and libraries) in a new folder of its own.
    ''' </summary>
    Function Programmkopie(sName As String) As String
        Dim Ordner = Path.Combine(Path.GetTempPath(), sName & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Ordner)
        For Each Datei In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            If {".exe", ".dll", ".config", ".sql"}.Contains(Path.GetExtension(Datei)) Then File.Copy(Datei, Path.Combine(Ordner, Path.GetFileName(Datei)))
        Next
        Return Ordner
    End Function

    ''' <summary>
    ''' Empties the inbox and the outbox beside the program.
    ''' </summary>
    Sub Ein_und_Ausgang_leeren()
        For Each Ordner In {clsHelpers.GetLocalIn, clsHelpers.GetLocalOut}
            For Each Datei In Directory.GetFiles(Ordner)
                File.Delete(Datei)
            Next
        Next
    End Sub

    ''' <summary>
    ''' A click on a grid cell, as the grid raises it.
    ''' </summary>
    Sub Klick(Grid As DataGridView, Spalte As String, Zeile As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(Grid.Columns(Spalte).Index, Zeile)})
    End Sub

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
