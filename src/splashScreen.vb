' Startup splash form that gets the app ready before the login. The constructor first kills other
' copies in the same session. The Load handler then migrates user settings, moves the old license
' file to its new name, fills in title and version, and updates the SQLite schema. It also logs
' the start time and checks the license; a failed check can end the process through End. Timer1 is
' started at the end of Load, and its first tick hands control to clsHelpers.ShowLogin, closing
' the splash only if that returns True.
Imports System.IO
Imports SQLite

Public NotInheritable Class splashScreen

    Sub New()
        ' Runs before InitializeComponent, so any other running copy is ended before this window
        ' is built. Every process with the same name in this session except this one is killed.
        check_prev_instance()


        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Scans every process that shares this executable's process name. Any failure while reading
    ''' SessionId or calling Kill, such as access being denied, is only written to the console, and
    ''' the loop goes on to the next copy.
    ''' </summary>
    Private Sub check_prev_instance()
        Dim me_p As Process = Process.GetCurrentProcess()
        Dim all_p() As Process = Process.GetProcessesByName(me_p.ProcessName)
        For Each p As Process In all_p
            ' GetProcessesByName also returns the current process, so it is skipped by Id. Copies
            ' of other sessions (users) are left running; one that has ended meanwhile is skipped.
            If me_p.Id <> p.Id Then
                Try
                    If p.SessionId = me_p.SessionId Then p.Kill()
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' The order of these steps matters. The schema update must come before Trage_Startup_Zeit_ein,
    ''' because Passe_Datenbank_an creates Startup_Protokoll. Checke_Lizenz may swap in a new
    ''' license file before MyLizenz loads it.
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Werte aus Versionswechsel übernehmen
        If My.Settings.SettingsVersion <> String.Format("{0}.{1}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor) Then
            My.Settings.Upgrade()
            ' Storing and saving the new version string means Upgrade runs only once per
            ' major/minor change, not on every start.
            My.Settings.SettingsVersion = String.Format("{0}.{1}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
            My.Settings.Save()
        End If


        'Neue Lizenzdatei aus alter Datei erstellen
        If My.Computer.FileSystem.FileExists(clsHelpers.OldLizenzDateiName) Then
            ' The old file is moved only when no file exists under the new name, so a license
            ' already in place is never replaced. A failed move is logged, and startup goes on.
            If Not My.Computer.FileSystem.FileExists(clsHelpers.LizenzDateiName) Then
                Try
                    File.Move(clsHelpers.OldLizenzDateiName, clsHelpers.LizenzDateiName)
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                End Try

            End If

        End If


        'Application title
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'If the application title is missing, use the application name, without the extension
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        Version.Text = VERSIONSTRING

        ' Each statement inside Passe_Datenbank_an has its own Try, so this outer Try only catches
        ' errors from opening or closing the connection.
        Try

            'https://www.sqlite.org/lang_altertable.html
            Passe_Datenbank_an()

        Catch ex As Exception
            Console.WriteLine(ex.ToString)

        End Try


        Try
            Trage_Startup_Zeit_ein()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)

        End Try

        Copyright.Text = My.Application.Info.Copyright

        Checke_Lizenz()

        'StackerPro Lizenzserver
        clsHelpers.MyLizenz.Laden(clsHelpers.LizenzDateiName)

        ' Timer1 is started before the expiry check. Each branch below that shows a message box
        ' turns it off first, because a Windows Forms timer keeps ticking during a modal dialog
        ' and would open the login behind it.
        Timer1.Enabled = True


        If clsHelpers.Demo Then
            ' The constructed value is midnight at the start of that day. Any moment on that day
            ' therefore already fails the "<" test and counts as expired.
            Dim enddate As DateTime = New DateTime(2020, 12, 31)
            If Not (clsHelpers.getDate() < enddate) Then
                Timer1.Enabled = False
                MsgBox("Demozeitraum abgelaufen!")
                End
            End If
        Else
            ' Only an ExpireDate strictly earlier than getDate counts as expired; an equal value
            ' still passes.
            If clsHelpers.MyLizenz.Parameter.ExpireDate < clsHelpers.getDate() Then
                Timer1.Enabled = False
                If MsgBox("Ihre Lizenz ist abgelaufen" + vbNewLine + "Neue Lizenz einfügen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim frm As New frmLizenz
                    ' Any result other than OK, including closing the dialog, ends the process.
                    If frm.ShowDialog() <> DialogResult.OK Then
                        End
                    Else
                        ' The license is read again from the file the dialog was meant to replace,
                        ' and the timer is started again so the login still follows.
                        clsHelpers.MyLizenz.Laden(clsHelpers.LizenzDateiName)
                        Timer1.Enabled = True
                    End If
                Else
                    End
                End If
            End If
        End If

        ' The setting is normalized by case and surrounding spaces. " asc " is left as it is,
        ' because it passes the test, while "" or "xyz" is replaced with "DESC".
        If My.Settings.Sortierung.Trim.ToUpper <> "ASC" AndAlso My.Settings.Sortierung.Trim.ToUpper <> "DESC" Then
            My.Settings.Sortierung = "DESC"
        End If

    End Sub

    ''' <summary>
    ''' DB Table Startup_Protokoll
    ''' </summary>
    Private Sub Trage_Startup_Zeit_ein()

        ' Using disposes the connection wrapper even if the insert throws. The timestamp is
        ' formatted by clsSqLite.SqlDatumUhrzeit and placed into the SQL text.
        Using SQLite As New clsSqLite
            Try

                SQLite.ExecuteWithParametersWithoutDatareader("INSERT INTO `Startup_Protokoll` (`Zeitpunkt`) VALUES ('" & clsSqLite.SqlDatumUhrzeit(Now) & "');", Nothing)

            Catch ex As Exception
                Console.WriteLine(ex.ToString)

            End Try

        End Using

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Turning the timer off first makes the tick one-shot, so it cannot fire again while the
        ' login dialog is open. If ShowLogin returns False, the splash stays open and nothing
        ' restarts the timer.
        Timer1.Enabled = False

        If clsHelpers.ShowLogin() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Demo mode skips every check. Otherwise a missing license file, or one for which checkLizenz
    ''' returns False, opens frmLizenz. Leaving that dialog without OK ends the process.
    ''' </summary>
    Private Sub Checke_Lizenz()

        Dim Lizenz_fehlt As Boolean = False

        If Not clsHelpers.Demo Then
            If Not File.Exists(clsHelpers.LizenzDateiName) Then
                Lizenz_fehlt = True
            Else
                Dim gespeicherteLizenz As New Lizenz
                gespeicherteLizenz.Laden(clsHelpers.LizenzDateiName)
                If Not gespeicherteLizenz.checkLizenz Then
                    If Not clsHelpers.Demo Then
                        Lizenz_fehlt = True
                    End If
                End If
            End If
        End If
        If Lizenz_fehlt Then
            Dim frm As New frmLizenz
            If frm.ShowDialog() <> DialogResult.OK Then
                End
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on every start. The statements are not guarded by version checks; SQLite rejects an
    ''' ALTER TABLE ADD COLUMN for an existing column and a CREATE TABLE for an existing table. Each
    ''' of those errors is caught and logged on its own, so steps already applied are skipped
    ''' without stopping the ones after them.
    ''' </summary>
    Private Sub Passe_Datenbank_an()

        'Datenabnk anpassen
        Using SQLite As New clsSqLite

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN GewichtManuell BOOLEAN;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN Memo TEXT;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try


            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN Tara DOUBLE(10,1);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try


            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN Kennzeichen VARCHAR(50);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN Checkergebnis VARCHAR(50);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN ISO_Code VARCHAR(10);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Bestand ADD COLUMN ISO_Code VARCHAR(10);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try


            Try
                ' Adds a table with a single Stellplatz column; once it exists, this statement
                ' fails and is only logged.
                SQLite.ExecuteWithParametersWithoutDatareader("CREATE TABLE `Stellplaetze` (`Stellplatz`	TEXT)", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN Kunde VARCHAR(50);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN ContainerID_Original VARCHAR(50);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try


            Try
                ' On a fresh database, the backup table gets the full column set of Container. The
                ' later ALTERs on Container_Backup then only add columns introduced after this
                ' statement. They must come after it, or they fail until the next start.
                SQLite.ExecuteWithParametersWithoutDatareader("CREATE TABLE `Container_Backup` (
	                                                            `ID`	INTEGER PRIMARY KEY AUTOINCREMENT,
	                                                            `FremdID`	INTEGER ( 11 ),
	                                                            `Referenz`	VARCHAR ( 50 ),
	                                                            `Reeder`	VARCHAR ( 10 ),
	                                                            `ContainerID`	VARCHAR ( 11 ),
	                                                            `ContainerTyp`	VARCHAR ( 10 ),
	                                                            `PlatzVon`	VARCHAR ( 50 ),
	                                                            `PlatzNach`	VARCHAR ( 50 ),
	                                                            `Wiegen`	BOOLEAN,
	                                                            `GewichtSoll`	DOUBLE ( 10 , 1 ),
	                                                            `GewichtIst`	DOUBLE ( 10 , 1 ),
	                                                            `Erledigt`	BOOLEAN DEFAULT False,
	                                                            `DatumErledigt`	DATETIME,
	                                                            `Kunde`	VARCHAR ( 50 ),
	                                                            `GewichtManuell`	BOOLEAN,
	                                                            `Memo`	TEXT,
	                                                            `Tara`	DOUBLE ( 10 , 1 ),
	                                                            `Kennzeichen`	VARCHAR ( 50 ),
	                                                            `Checkergebnis`	VARCHAR ( 50 ),
	                                                            `ISO_Code`	VARCHAR ( 10 ),
                                                                `ContainerID_Original` VARCHAR(50)
                                                            );", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)

            End Try


            Try
                SQLite.ExecuteWithParametersWithoutDatareader("CREATE TABLE `ZielAendernRegEx` (`RegEx`	TEXT)", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)

            End Try

            Try
                ' The Container and Container_Backup statements come in pairs so that both tables
                ' end up with the same added columns.
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN AnAusliefeurng VARCHAR(50);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container_Backup ADD COLUMN AnAusliefeurng VARCHAR(50);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                ' Creates the table that Trage_Startup_Zeit_ein inserts into. On a new database,
                ' that insert can only succeed because this runs first.
                SQLite.ExecuteWithParametersWithoutDatareader("CREATE TABLE `Startup_Protokoll` (
	                                                            `ID`	INTEGER PRIMARY KEY AUTOINCREMENT,
	                                                            `Zeitpunkt`	DATETIME
                                                            );", Nothing)

            Catch ex As Exception
                Console.WriteLine(ex.ToString)

            End Try


            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN ErledigtBis DateTime;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)

            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container_Backup ADD COLUMN ErledigtBis DateTime;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)

            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("CREATE TABLE `Stellplaetze_Nicht_Erlaubt` (`Stellplatz`	TEXT)", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                'https://dba.stackexchange.com/questions/217414/i-want-to-remove-all-records-with-a-date-of-more-than-a-month
                SQLite.ExecuteWithParametersWithoutDatareader("delete from Uebertragungen WHERE Uebertragungen.Uebertragen_Am  <= '" & clsSqLite.SqlDatum(Now.AddMonths(-1)) & "'", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                'Mehrfachanmeldung, Container der anderen App soll nicht mehr berücksichtigt werden
                SQLite.ExecuteWithParametersWithoutDatareader("CREATE TABLE `CONTAINER_Zugewiesen` (`ID`	INTEGER PRIMARY KEY AUTOINCREMENT,`ContainerID`	TEXT,`Datum`	DATETIME);", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                'Altlast aus einem Zeitraum vor 24 Std weg schaufen
                SQLite.ExecuteWithParametersWithoutDatareader("Delete from Container_Zugewiesen WHERE Datum <= '" & clsSqLite.SqlDatum(Now.AddDays(-1)) & "'", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                'Eingungsdatum für Bestand
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Bestand ADD COLUMN Eingang DateTime;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                'Eigenschaft ImoGeeignet
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Bestand ADD COLUMN FuerImoGeeignet TEXT;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                ' VACUUM rebuilds the database file and reclaims the space freed by the two
                ' deletes above. SQLite refuses it inside an open transaction, in which case the
                ' failure is only logged.
                SQLite.ExecuteWithParametersWithoutDatareader("VACUUM;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                ' Gefahrgut is added to both tables after VACUUM; the order has no effect on the
                ' result, since each step stands alone.
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container ADD COLUMN Gefahrgut BOOLEAN;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            Try
                SQLite.ExecuteWithParametersWithoutDatareader("ALTER TABLE Container_Backup ADD COLUMN Gefahrgut BOOLEAN;", Nothing)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

        End Using

    End Sub

End Class
