' Runs an endless background loop that moves XML files between local folders and Samba share
' folders. A pass runs only if the license enables Samba and the transfer setting is "Samba". It
' pulls this stacker's files into the local in-folder, pushes local outbound files to the share,
' then renames any leftover dot-prefixed files. Files arrive under a name starting with "." and
' are renamed to their final name afterwards. Passes pause one second in network-test mode,
' otherwise for the configured minutes or one minute.
Imports System.IO
Public Class clsSamba

    Public Sub Start()
        ' IsBackground lets the process exit while this thread is still looping, because
        ' Samba_Transfer never returns.
        Dim tr As New System.Threading.Thread(AddressOf Samba_Transfer)
        tr.IsBackground = True
        tr.Start()
    End Sub


    Private Sub Samba_Transfer()

        Dim NetzwerkTestmodus As Boolean

        For Each arg As String In My.Application.CommandLineArgs
            If arg.Trim Like "-NetzwerkTest" Then
                NetzwerkTestmodus = True
            End If
        Next

        Do
            If clsHelpers.MyLizenz.Parameter.Samba = True Then
                If My.Settings.Transferweg = "Samba" Then
                    Try
                        Download_Files()
                        Upload_Files()

                        Dim FilesXML As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
                        ' This gives a second chance to dot-prefixed files whose rename failed.
                        ' Mid(...,2) drops the first character, so ".S1_a.xml" becomes "S1_a.xml".
                        FilesXML = My.Computer.FileSystem.GetFiles(clsHelpers.GetLocalIn, FileIO.SearchOption.SearchAllSubDirectories, ".*.xml")

                        For Each F As String In FilesXML
                            Rename(F, Path.Combine(clsHelpers.GetLocalIn, Mid(IO.Path.GetFileName(F), 2)))
                        Next

                    Catch ex As Exception
                        ' Upload_Files has no outer handler, so its errors land here and end the
                        ' pass without stopping the loop.
                        Console.WriteLine(ex.ToString)
                    End Try


                End If
            End If

            If NetzwerkTestmodus = True Then
                System.Threading.Thread.Sleep(1000)
            Else
                If Val(My.Settings.SambaIntervall) > 0 Then
                    ' Val reads the setting as minutes: "2.5" gives 2.5 * 60 * 1000 = 150000 ms.
                    ' Non-numeric or non-positive values fall back to 60000.
                    System.Threading.Thread.Sleep(CInt(Val(My.Settings.SambaIntervall) * 60 * 1000))
                Else
                    System.Threading.Thread.Sleep(60000)
                End If
            End If
        Loop

    End Sub

    Private Sub Download_Files()

        Try

            Dim FilesXML As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            ' Only files named with this stacker's ID followed by an underscore are pulled, and
            ' each gets a leading "." in the local in-folder.
            FilesXML = My.Computer.FileSystem.GetFiles(My.Settings.SambaVerzOut, FileIO.SearchOption.SearchAllSubDirectories, My.Settings.StackerID & "_*.xml")

            For Each sFileXML As String In FilesXML
                Try
                    IO.File.Move(sFileXML, Path.Combine(clsHelpers.GetLocalIn, "." & IO.Path.GetFileName(sFileXML)))
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                End Try
            Next
        Catch ex As Exception
            'alle Fehler ignoriern
            Debug.WriteLine(ex)
        End Try


        Try

            Dim FilesXML As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            FilesXML = My.Computer.FileSystem.GetFiles(clsHelpers.GetLocalIn, FileIO.SearchOption.SearchAllSubDirectories, ".*.xml")

            For Each F As String In FilesXML
                Try
                    IO.File.Move(F, Path.Combine(clsHelpers.GetLocalIn, Mid(IO.Path.GetFileName(F), 2)))
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                End Try
            Next
        Catch ex As Exception
            'alle Fehler ignoriern
            Debug.WriteLine(ex)
        End Try


    End Sub

    Private Sub Upload_Files()

        Dim FilesXML As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        FilesXML = My.Computer.FileSystem.GetFiles(clsHelpers.GetLocalOut, FileIO.SearchOption.SearchAllSubDirectories, "*.xml")

        For Each EachFile As String In FilesXML
            Try
                ' An outbound file goes to the share dot-prefixed first and is renamed there
                ' afterwards. Each of the two steps fails and is logged on its own.
                Dim NewName As String = IO.Path.Combine(My.Settings.SambaVerzIn, "." & IO.Path.GetFileName(EachFile))
                IO.File.Move(EachFile, NewName)

            Catch ex As Exception
                Debug.WriteLine(ex)
            End Try
            Try
                Dim OldName As String = IO.Path.Combine(My.Settings.SambaVerzIn, "." & IO.Path.GetFileName(EachFile))
                Dim NewName As String = IO.Path.Combine(My.Settings.SambaVerzIn, IO.Path.GetFileName(EachFile))
                IO.File.Move(OldName, NewName)
            Catch ex As Exception
                Debug.WriteLine(ex)
            End Try


        Next

    End Sub


End Class
