' Runs an endless background loop that, when the license flag and the Transferweg setting both
' select sFTP, downloads matching files from a server folder into a local inbox, uploads local
' outbox XML files, and then strips the leading dot from downloaded files so they become visible.
' Download and upload each open their own connection, so a failure in one does not stop the other.
' Between passes the loop sleeps one second in test mode, otherwise the configured interval in
' minutes, or one minute. Start must be called to launch the loop.
Imports System.Threading
Imports System.IO
Imports FTP_DLL


Public Class clssFTP

  Sub Start()
    ' As a background thread, the endless loop does not keep the process alive at exit.
    Dim oth As New Thread(AddressOf sFTP_Transfer)
    oth.IsBackground = True
    oth.Start()
  End Sub

  Private Sub sFTP_Transfer()
    Dim TestMode As Boolean

    For Each item In My.Application.CommandLineArgs
      ' With no wildcard characters, Like matches only the exact trimmed text -NetzwerkTest.
      If item.Trim Like "-NetzwerkTest" Then TestMode = True
    Next

    Do
      protokoll("hier sftp")
      protokoll("My.Settings.Transferweg: " & My.Settings.Transferweg)

      If clsHelpers.MyLizenz.Parameter.sFTP Then
        protokoll("clsHelpers.MyLizenz.Parameter.sFTP: J")
      Else
        protokoll("clsHelpers.MyLizenz.Parameter.sFTP: N")
      End If

      ' If either condition fails, the pass does nothing but sleep.
      If clsHelpers.MyLizenz.Parameter.sFTP And My.Settings.Transferweg = "sFTP" Then

        protokoll("in sftp")
        Try
          Using oFTP As New FTP_DLL.ClsSFTP(My.Settings.sFTPServer, My.Settings.sFTPUser, My.Settings.sFTPPass, My.Settings.sFTPHostKeyFingerprint, "", My.Settings.sFTPPort)
            oFTP.isDebug = clsHelpers.TransferLog
            Download_Files(oFTP)
          End Using
        Catch ex As Exception
          Debug.WriteLine(ex)
          protokoll(ex.ToString)
        End Try

        Try
          Using oFTP As New FTP_DLL.ClsSFTP(My.Settings.sFTPServer, My.Settings.sFTPUser, My.Settings.sFTPPass, My.Settings.sFTPHostKeyFingerprint, "", My.Settings.sFTPPort)
            oFTP.isDebug = clsHelpers.TransferLog
            Upload_Files(oFTP)
          End Using
        Catch ex As Exception
          Debug.WriteLine(ex)
          protokoll(ex.ToString)
        End Try


        'Dateien umbenennen (hinzufügen)
        Try
          Dim files As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
          ' These patterns select the dot-prefixed files left by Download_Files, including those
          ' in subfolders.
          files = My.Computer.FileSystem.GetFiles(clsHelpers.GetLocalIn, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, ".*.xml", ".*.zip")
          For Each file As String In files
            ' Mid from position 2 drops the first character, so ".A_1.xml" becomes "A_1.xml" in
            ' the inbox root. One Try wraps the whole loop, so a failed rename skips the remaining
            ' files until the next pass.
            Rename(file, Path.Combine(clsHelpers.GetLocalIn, Mid(Path.GetFileName(file), 2)))
          Next
        Catch ex As Exception
          Debug.WriteLine(ex)
          protokoll(ex.ToString)
        End Try

      End If

      If TestMode Then
        Thread.Sleep(1000)
      Else

        ' A setting of "5" gives 5 * 60 * 1000 = 300000 ms. Zero or non-numeric text falls back to
        ' one minute.
        If Val(My.Settings.sFTPIntervall) > 0 Then
          Thread.Sleep(CInt(Val(My.Settings.sFTPIntervall) * 60 * 1000))
        Else
          Thread.Sleep(60000)
        End If

      End If
    Loop


  End Sub

  Private Sub protokoll(ByVal stext As String)
  End Sub


  Private Sub Download_Files(ByVal oFtp As FTP_DLL.ClsSFTP)
    Dim files = oFtp.Dir(My.Settings.sFTPVerzOut)

    For Each strFile As String In files
      ' Each file has its own Try, so one failing file does not stop the rest.
      Try
        If strFile.StartsWith(My.Settings.StackerID & "_") And (strFile.ToLower.EndsWith(".xml") Or strFile.ToLower.EndsWith(".zip")) Then
          ' Saved with a leading dot so the file is only picked up once the rename step in
          ' sFTP_Transfer strips it. The server copy is deleted only when Download reports
          ' success. A name that resolves outside the inbox, such as one containing "..\", is
          ' skipped and stays on the server.
          If Not clsREST.IsInFolder(clsHelpers.GetLocalIn, IO.Path.Combine(clsHelpers.GetLocalIn, "." & strFile)) Then Continue For
          If oFtp.Download(My.Settings.sFTPVerzOut & "/" & strFile, IO.Path.Combine(clsHelpers.GetLocalIn, "." & strFile)) Then
            oFtp.Del(My.Settings.sFTPVerzOut & "/" & strFile)
          End If
        End If
      Catch ex As Exception
        Debug.WriteLine(ex)
        protokoll(ex.ToString)
      End Try
    Next
  End Sub

  Private Sub Upload_Files(ByVal oFTP As FTP_DLL.ClsSFTP)
    Dim files As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
    files = My.Computer.FileSystem.GetFiles(clsHelpers.GetLocalOut, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.xml")

    For Each strFile As String In files
      Try
        ' The file goes up under a dot-prefixed name and is renamed only after a successful
        ' upload. The local copy is deleted after the rename, so if the rename throws, the file is
        ' sent again on the next pass.
        If oFTP.Upload(strFile, My.Settings.sFTPVerzIn & "/." & Path.GetFileName(strFile)) Then
          oFTP.Rename(My.Settings.sFTPVerzIn & "/." & Path.GetFileName(strFile), My.Settings.sFTPVerzIn & "/" & Path.GetFileName(strFile))
          File.Delete(strFile)
        End If
      Catch ex As Exception
        Debug.WriteLine(ex)
        protokoll(ex.ToString)
      End Try
    Next
  End Sub

End Class
