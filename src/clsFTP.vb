' Start launches a background thread that exchanges files with an FTP server in an endless loop. A
' pass only works when the license FTP flag is set and Transferweg is "FTP". It then downloads
' into the local in folder, uploads from the local out folder and renames the downloads, each step
' in its own Try. Downloads keep a leading dot until the rename step, and uploads use a temporary
' name until they are renamed on the server.
Imports FTP_DLL
Imports System.IO
Imports System.Threading
Imports System.Collections.ObjectModel

Public Class clsFTP

    Sub Start()
        ' A background thread does not keep the process alive, and Start returns at once.
        Dim FTPThread As New Thread(AddressOf FTP_Transfer)
        FTPThread.IsBackground = True
        FTPThread.Start()
    End Sub

    Private Sub FTP_Transfer()
        Dim bNetzwerkTest As Boolean
        For Each arg In My.Application.CommandLineArgs
            ' Like without wildcards compares the whole argument, so only an exact "-NetzwerkTest"
            ' selects the one-second pause.
            If arg.Trim Like "-NetzwerkTest" Then
                bNetzwerkTest = True
            End If
        Next

        Do
            ' The flags and settings are read again on every pass, so changes take effect from the
            ' next pass.
            If clsHelpers.MyLizenz.Parameter.FTP Then
                If My.MySettings.Default.Transferweg = "FTP" Then
                    Try
                        Using oFTP As New FTP_DLL.ClsFTP(My.MySettings.Default.FTPServer, My.MySettings.Default.FTPUser, My.MySettings.Default.FTPPass, 21)
                            oFTP.isDebug = clsHelpers.TransferLog
                            Download_Files(oFTP)
                        End Using
                    Catch ex As Exception
                        Debug.WriteLine(ex)
                    End Try

                    Try
                        Using oFTP As New FTP_DLL.ClsFTP(My.MySettings.Default.FTPServer, My.MySettings.Default.FTPUser, My.MySettings.Default.FTPPass, 21)
                            oFTP.isDebug = clsHelpers.TransferLog
                            Upload_Files(oFTP)
                        End Using
                    Catch ex As Exception
                        Debug.WriteLine(ex)
                    End Try

                    'von Host eingelesene Dateien umbenennen, damit sie beim lokalen, manuellen Einlesen erkannt werden
                    Try
                        Dim foundFiles As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(clsHelpers.GetLocalIn,
                        Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, ".*.xml", ".*.zip")
                        For Each foundFile As String In foundFiles
                            Try
                                ' Mid from position 2 drops the leading dot, so ".7_a.xml" becomes
                                ' "7_a.xml" directly in the in folder. A failed rename skips only
                                ' that file.
                                Rename(foundFile, Path.Combine(clsHelpers.GetLocalIn, Mid(Path.GetFileName(foundFile), 2)))
                            Catch ex As Exception
                                Console.WriteLine(ex.ToString)
                            End Try
                        Next
                    Catch ex As Exception
                        Debug.WriteLine(ex)
                    End Try

                End If
            End If

            If bNetzwerkTest Then
                Threading.Thread.Sleep(1000)
            ElseIf Val(My.MySettings.Default.FTPIntervall) > 0 Then
                Thread.Sleep(My.MySettings.Default.FTPIntervall * 60 * 1000)
            Else
                Thread.Sleep(60 * 1000)
            End If
        Loop
    End Sub

    Private Sub Download_Files(ByVal oFtp As FTP_DLL.ClsFTP)
        Dim DateiListe As List(Of String)

        With oFtp
            DateiListe = .Dir(My.MySettings.Default.FTPVerzOut)
            For Each Datei As String In DateiListe
                ' With StackerID "7", "7_a.xml" matches but "71_a.xml" does not. The extension
                ' check ignores case.
                If Datei.StartsWith(My.MySettings.Default.StackerID & "_") Then
                    If Datei.ToLower.EndsWith(".xml") OrElse _
                        Datei.ToLower.EndsWith(".zip") Then
                        ' The remote file is deleted only when Download returns True, so a failed
                        ' download stays on the server for the next pass.
                        If Not clsREST.IsInFolder(clsHelpers.GetLocalIn, Path.Combine(clsHelpers.GetLocalIn, "." & Datei)) Then Continue For
                        'Daten abholen
                        If .Download(My.MySettings.Default.FTPVerzOut & "/" & Datei, Path.Combine(clsHelpers.GetLocalIn, "." & Datei)) Then
                            'löschen
                            .Del(My.MySettings.Default.FTPVerzOut & "/" & Datei)
                        End If
                    End If
                End If
            Next
        End With
    End Sub

    Private Sub Upload_Files(ByVal oFTP As FTP_DLL.ClsFTP)
        Dim DateiListe As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(clsHelpers.GetLocalOut,
        Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.xml")

        With oFTP
            For Each Datei As String In DateiListe
                ' "C:\out\a.xml" is sent as ".a.tmp" and then renamed to "a.xml" on the server.
                ' The local file is deleted only after Upload returns True.
                Dim tmp As String = "." & IO.Path.GetFileNameWithoutExtension(Datei) & ".tmp"
                'Datei noch mit temporärem Namen hochladen
                If .Upload(Datei, My.MySettings.Default.FTPVerzIn & "/" & tmp) Then
                    'umbenennen
                    .Rename(My.MySettings.Default.FTPVerzIn & "/" & tmp, My.MySettings.Default.FTPVerzIn & "/" & IO.Path.GetFileName(Datei))
                    'Datei löschen
                    File.Delete(Datei)
                End If
            Next
        End With
    End Sub

End Class
