' Starts seven components in a fixed order, beginning with GetIN and NTP, and passes the transfer
' status events of GetIN on to its own listeners. Each Start call has its own Try block, so an
' exception from one is written to the console and the other components still start.
Imports System.Net.FtpWebRequest

Public Class Transfer
    Dim FTP As New clsFTP
    Dim sFTP As New clssFTP
    Dim Samba As New clsSamba
    Dim Rest As New clsREST
    ''' <summary>
    ''' WithEvents is needed for the Handles clauses below. The four handlers pass each GetIN event
    ''' on unchanged, values included.
    ''' </summary>
    WithEvents GetIN As New clsGetIN
    Dim NTP As New clsNTP
    Dim DatenExport As New clsDatenExport

    Public Sub Start()
        Try
            GetIN.Start()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        Try
            NTP.Start()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        Try
            FTP.Start()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        Try
            sFTP.Start()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        Try
            Samba.Start()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        Try
            Rest.Start()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        Try
            DatenExport.Start()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub


    'Statusanzeige Transfers
    Public Event GotData()
    ''' <summary>
    ''' Listeners subscribe to these events instead of to GetIN, which stays private to this class.
    ''' </summary>
    Public Event FileProgressbarMax(ByVal value As Integer)
    Public Event FileProgressbarStep()
    Public Event FileProgressbarVisible(ByVal value As Boolean)

    '----------Intermediate Event-Raisers
    Private Sub GotData_Intermediate() Handles GetIN.GotData
        RaiseEvent GotData()
    End Sub

    Private Sub FileProgressbarMax_Intermediate(ByVal value As Integer) Handles GetIN.FileProgressbarMax
        RaiseEvent FileProgressbarMax(value)
    End Sub

    Private Sub FileProgressbarStep_Intermediate() Handles GetIN.FileProgressbarStep
        RaiseEvent FileProgressbarStep()
    End Sub

    Private Sub FileProgressbarVisible_Intermediate(ByVal value As Boolean) Handles GetIN.FileProgressbarVisible
        RaiseEvent FileProgressbarVisible(value)
    End Sub
End Class
