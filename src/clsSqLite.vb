Imports System.IO
Imports Microsoft.Data.Sqlite

Namespace Global.SQLite

    ''' <summary>
    ''' The database wrapper: one connection to the database file beside the program. A missing file
    ''' is created from the shipped schema.sql. Parameter values of Nothing are stored as NULL.
    ''' </summary>
    Public Class clsSqLite : Implements IDisposable

        Public Shared ReadOnly Property DatenbankDatei As String
            Get
                ' Every instance opens this same file in the program's folder.
                Return Path.Combine(Global.StackerPro.My.Application.Info.DirectoryPath, "StackerPro.db")
            End Get
        End Property

        Private ReadOnly _Verbindung As SqliteConnection
        Private _Transaktion As SqliteTransaction
        Public Property DataReader As SqliteDataReader

        Public Sub New()
            ' The file is checked before the connection opens, because opening creates a missing
            ' file. A new, empty file then gets schema.sql run as one command.
            Dim Neu As Boolean = Not File.Exists(DatenbankDatei)
            _Verbindung = New SqliteConnection("Data Source=" & DatenbankDatei)
            _Verbindung.Open()
            If Neu Then
                ExecuteWithParametersWithoutDatareader(File.ReadAllText(Path.Combine(Global.StackerPro.My.Application.Info.DirectoryPath, "schema.sql")), Nothing)
            End If
        End Sub

        Private Function NeuerBefehl(sSQL As String, Parameter As Dictionary(Of String, Object)) As SqliteCommand
            ' Only one reader is kept per instance. Any new command, StopTransaction or Dispose
            ' closes the previous DataReader, so read it fully before issuing the next command.
            If Not IsNothing(DataReader) Then DataReader.Close()
            Dim Befehl As SqliteCommand = _Verbindung.CreateCommand()
            Befehl.CommandText = sSQL
            ' Commands run inside the open transaction when there is one; otherwise the field is
            ' Nothing and they run on their own.
            Befehl.Transaction = _Transaktion
            If Not IsNothing(Parameter) Then
                For Each Eintrag In Parameter
                    ' A Nothing value becomes DBNull.Value here, which is how it is stored as
                    ' NULL.
                    Befehl.Parameters.AddWithValue(Eintrag.Key, If(Eintrag.Value, DBNull.Value))
                Next
            End If
            Return Befehl
        End Function

        Public Sub ExecuteWithParametersAsDatareader(sSQL As String, Parameter As Dictionary(Of String, Object))
            DataReader = NeuerBefehl(sSQL, Parameter).ExecuteReader()
        End Sub

        Public Function ExecuteWithParametersWithoutDatareader(sSQL As String, Parameter As Dictionary(Of String, Object)) As Integer
            Return NeuerBefehl(sSQL, Parameter).ExecuteNonQuery()
        End Function

        Public Function ExecuteInsertWithParameter(sSQL As String, Parameter As Dictionary(Of String, Object)) As Integer
            Return ExecuteWithParametersWithoutDatareader(sSQL, Parameter)
        End Function

        Public Function FillDatasetWithQueryWithParameters(sSQL As String, Parameter As Dictionary(Of String, Object)) As DataSet
            Dim ds As New DataSet
            Dim Tabelle As New DataTable
            Using Leser = NeuerBefehl(sSQL, Parameter).ExecuteReader()
                ' A column declared BOOLEAN comes back as Boolean, in its place, False in a new row.
                Dim Boolesch = Enumerable.Range(0, Leser.FieldCount).Where(Function(i) Leser.GetDataTypeName(i).ToUpper = "BOOLEAN").ToList
                ' Boolean columns are created before Load so the table keeps them as Boolean
                ' rather than taking the reader's type. They start at ordinals 0 to n-1, ahead of
                ' the loaded columns.
                Dim Spalten = Boolesch.Select(Function(i) New DataColumn(Leser.GetName(i), GetType(Boolean)) With {.DefaultValue = False}).ToList
                Tabelle.Columns.AddRange(Spalten.ToArray)
                Tabelle.Load(Leser)
                ' This moves each Boolean column back to its reader position, last first. Example:
                ' Boolean columns at reader positions 2 and 5 start as [B2, B5, c0, c1, c3, c4].
                ' B5 to 5 gives [B2, c0, c1, c3, c4, B5]. B2 to 2 gives [c0, c1, B2, c3, c4, B5].
                For i = Boolesch.Count - 1 To 0 Step -1
                    Spalten(i).SetOrdinal(Boolesch(i))
                Next
            End Using
            ds.Tables.Add(Tabelle)
            Return ds
        End Function

        Public Sub StartTransaction()
            _Transaktion = _Verbindung.BeginTransaction()
        End Sub

        Public Sub StopTransaction()
            If Not IsNothing(DataReader) Then DataReader.Close()
            ' The open reader is closed before the commit. Clearing the field afterwards lets
            ' later commands run outside a transaction.
            _Transaktion.Commit()
            _Transaktion = Nothing
        End Sub

        ''' <summary>
        ''' Date and time as text that SQLite compares in order and Date() reads.
        ''' </summary>
        Public Shared Function SqlDatum(Datum As Date) As String
            ' The fixed-width, 24-hour format puts the largest unit first, so text order matches
            ' time order.
            Return Format(Datum, "yyyy-MM-dd HH:mm:ss")
        End Function

        Public Shared Function SqlDatumUhrzeit(Datum As Date) As String
            Return SqlDatum(Datum)
        End Function

        ''' <summary>
        ''' A transaction that was not stopped is rolled back with the connection.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If Not IsNothing(DataReader) Then DataReader.Close()
            If Not IsNothing(_Transaktion) Then _Transaktion.Dispose()
            _Verbindung.Dispose()
        End Sub
    End Class
End Namespace
