Imports System.IO

''' <summary>
''' Program-wide state and helpers: licence, login, command-line switches, folders, time.
''' </summary>
Public Module clsHelpers

    ''' <summary>
    ''' The demo period ended on 31.12.2020; the normal build is no demo.
    ''' </summary>
    Public Const Demo As Boolean = False

    Public MyLizenz As New Lizenz
    Public MyLogin As New LogInData

    Public SimulateWeight As Boolean = Schalter("-SimulateWeight")
    Public TransferLog As Boolean = Schalter("-TransferLog")

    Private Function Schalter(sName As String) As Boolean
        For Each arg In My.Application.CommandLineArgs
            If arg.Trim Like sName Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' How far the time server is ahead of the local clock (clsNTP).
    ''' </summary>
    Public NTPAbweichung As TimeSpan = TimeSpan.Zero

    ''' <summary>
    ''' The current time, corrected by the time server.
    ''' </summary>
    Public Function getDate() As Date
        Return Now.Add(NTPAbweichung)
    End Function

    Public Function GetLocalIn() As String
        Return Ordner("In")
    End Function

    Public Function GetLocalOut() As String
        Return Ordner("Out")
    End Function

    Private Function Ordner(sName As String) As String
        Dim Pfad = Path.Combine(My.Application.Info.DirectoryPath, sName)
        Directory.CreateDirectory(Pfad)
        Return Pfad
    End Function

    Public ReadOnly Property LizenzDateiName As String
        Get
            Return Path.Combine(My.Application.Info.DirectoryPath, "StackerPro.StackerProLic")
        End Get
    End Property

    Public ReadOnly Property OldLizenzDateiName As String
        Get
            Return Path.Combine(My.Application.Info.DirectoryPath, "StackerPro.lic")
        End Get
    End Property

    ''' <summary>
    ''' Relative deviation of a from b, 0 when b is 0 (no weighing before).
    ''' </summary>
    Public Function Abweichung(a As Double, b As Double) As Double
        If b = 0 Then Return 0
        Return Math.Abs(a - b) / b
    End Function

    ''' <summary>
    ''' Replaces all rows of Userliste with the given users; a row without a code is no user.
    ''' </summary>
    Public Sub Speichere_Userliste(Liste As List(Of UserListe))
        Using Datenbank As New SQLite.clsSqLite
            Datenbank.StartTransaction()
            Datenbank.ExecuteWithParametersWithoutDatareader("DELETE FROM Userliste", Nothing)
            For Each User In Liste.Where(Function(u) Not String.IsNullOrEmpty(u.Code))
                Dim CMDValues As New Dictionary(Of String, Object)
                CMDValues.Add("@Code", User.Code)
                CMDValues.Add("@Name", User.Name)
                CMDValues.Add("@Admin", If(User.Admin, "True", "False"))
                Datenbank.ExecuteInsertWithParameter("INSERT INTO Userliste (Code, Name, Admin) VALUES (@Code, @Name, @Admin)", CMDValues)
            Next
            Datenbank.StopTransaction()
        End Using
    End Sub

    ''' <summary>
    ''' Asks for the user code; a known one loads MyLogin and opens the job overview. Abbruch in the
    ''' dialog ends the program.
    ''' </summary>
    Public Function ShowLogin() As Boolean
        Dim Anmeldung As New frmLogin
        If Anmeldung.ShowDialog() <> DialogResult.OK Then Return False
        MyLogin.LoadByCode(Anmeldung.txtCode.Text.Trim)
        Dim Uebersicht As New frmContainerUebersicht
        Uebersicht.Show()
        Return True
    End Function
End Module
