Imports System.Threading
Imports Microsoft.Data.Sqlite

Public Class StartTests

    ''' <summary>
    ''' The program started as a user starts it, from a folder of its own: the old licence file is
    ''' renamed, the database is created and migrated, the start is recorded, the settings are saved
    ''' with their defaults and the version set and, as the licence is not valid, the licence dialog
    ''' opens.
    ''' </summary>
    <Fact>
    Public Sub Start_migriert_die_Datenbank_und_oeffnet_den_Lizenzdialog()
        Dim Ordner = Programmkopie("StackerProStart")
        File.WriteAllBytes(Path.Combine(Ordner, "StackerPro.lic"), {1, 2, 3})
        Dim Vorher = Lizenzfenster()
        Dim Einstellungsordner = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "StackerPro")
        Directory.CreateDirectory(Einstellungsordner)
        Dim Bekannt = Directory.GetFiles(Einstellungsordner, "user.config", SearchOption.AllDirectories)
        Dim Programm = Process.Start(New ProcessStartInfo("mono", "StackerPro.exe") With {.WorkingDirectory = Ordner, .UseShellExecute = False})
        Try
            Dim Bis = Now.AddSeconds(60)
            Do Until Lizenzfenster() > Vorher OrElse Now > Bis
                Thread.Sleep(500)
            Loop
            Assert.Equal(Vorher + 1, Lizenzfenster())
            Assert.False(Programm.HasExited)
            Assert.True(File.Exists(Path.Combine(Ordner, "StackerPro.StackerProLic")))
            Assert.False(File.Exists(Path.Combine(Ordner, "StackerPro.lic")))
            Dim Gespeichert = XDocument.Load(Directory.GetFiles(Einstellungsordner, "user.config", SearchOption.AllDirectories).Except(Bekannt).Single).Descendants("setting").ToDictionary(Function(e) e.Attribute("name").Value, Function(e) e.Value.Trim)
            Assert.Equal({"3.2", "Seriell", "DESC", "COM1", "None", "One", "Text", "pool.ntp.org", "1"},
                         {"SettingsVersion", "WaagenSchnittstelle", "Sortierung", "SerialPort", "Parity", "StopBits", "CurrentTransmissionType", "NTPServer", "FTPIntervall"}.Select(Function(n) Gespeichert(n)).ToArray)
            Using Verbindung As New SqliteConnection("Data Source=" & Path.Combine(Ordner, "StackerPro.db"))
                Verbindung.Open()
                Dim Befehl = Verbindung.CreateCommand()
                Befehl.CommandText = "SELECT count(*) FROM Startup_Protokoll"
                Assert.Equal(1L, Befehl.ExecuteScalar())
                Befehl.CommandText = "SELECT count(*) FROM pragma_table_info('Container') WHERE name IN ('Memo', 'ErledigtBis', 'Gefahrgut')"
                Assert.Equal(3L, Befehl.ExecuteScalar())
                Befehl.CommandText = "SELECT count(*) FROM sqlite_master WHERE name IN ('Container_Backup', 'Stellplaetze', 'ZielAendernRegEx', 'Stellplaetze_Nicht_Erlaubt', 'CONTAINER_Zugewiesen')"
                Assert.Equal(5L, Befehl.ExecuteScalar())
            End Using
        Finally
            Programm.Kill()
            SqliteConnection.ClearAllPools()
        End Try
    End Sub

    ''' <summary>
    ''' How many windows titled "Lizenz" the display has.
    ''' </summary>
    Private Function Lizenzfenster() As Integer
        Dim Abfrage = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Ausgabe = Abfrage.StandardOutput.ReadToEnd()
        Abfrage.WaitForExit()
        Return Ausgabe.Split(ChrW(10)).Count(Function(z) z.Contains("""Lizenz"""))
    End Function
End Class
