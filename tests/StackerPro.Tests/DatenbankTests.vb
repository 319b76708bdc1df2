''' <summary>
''' Exercises the SQLite wrapper and one helper directly, without the sync server: binding a value
''' with a quote and a null, commit and rollback of transactions, and the relative deviation used
''' when comparing weights.
''' </summary>
Public Class DatenbankTests

    ''' <summary>
    ''' Values are bound as parameters, Nothing is stored as NULL, and a transaction that is not
    ''' stopped is rolled back.
    ''' </summary>
    <Fact>
    Public Sub Parameter_NULL_und_Transaktionen()
        Datenbank_Neu()
        Using Datenbank As New SQLite.clsSqLite
            ' The apostrophe in O'Neil would break a literal SQL string, so reading it back
            ' unchanged shows the value went in as a parameter.
            Datenbank.ExecuteInsertWithParameter("INSERT INTO Bestand (Reeder, ContainerID) VALUES (@Reeder, @ContainerID)",
                                                 New Dictionary(Of String, Object) From {{"@Reeder", "O'Neil"}, {"@ContainerID", Nothing}})
            Datenbank.ExecuteWithParametersAsDatareader("SELECT Reeder, ContainerID FROM Bestand", Nothing)
            Assert.True(Datenbank.DataReader.Read)
            Assert.Equal("O'Neil", Datenbank.DataReader("Reeder"))
            Assert.True(IsDBNull(Datenbank.DataReader("ContainerID")))

            Datenbank.StartTransaction()
            Datenbank.ExecuteWithParametersWithoutDatareader("INSERT INTO Bestand (Reeder) VALUES ('ZWEI')", Nothing)
            Datenbank.StopTransaction()
        End Using
        Using Datenbank As New SQLite.clsSqLite
            ' This connection starts a transaction and is disposed without StopTransaction; the
            ' count of 2 below, O'Neil plus ZWEI, shows the VERWORFEN insert was rolled back.
            Datenbank.StartTransaction()
            Datenbank.ExecuteWithParametersWithoutDatareader("INSERT INTO Bestand (Reeder) VALUES ('VERWORFEN')", Nothing)
        End Using
        Assert.Equal(2L, Wert("SELECT count(*) FROM Bestand"))
        Assert.Equal(0L, Wert("SELECT count(*) FROM Bestand WHERE Reeder = 'VERWORFEN'"))
    End Sub

    <Fact>
    Public Sub Abweichung_ist_relativ_und_null_ohne_Vergleichswert()
        ' The result is the difference over the second value: 2000/20000 gives 0.1 both above and
        ' below the target, so the direction does not matter.
        Assert.Equal(0.1, clsHelpers.Abweichung(22000, 20000), 6)
        Assert.Equal(0.1, clsHelpers.Abweichung(18000, 20000), 6)
        ' A comparison value of 0 gives 0 rather than a division by zero.
        Assert.Equal(0, clsHelpers.Abweichung(25400, 0))
    End Sub
End Class
