' Runs an endless background loop that exchanges files with a REST server every 10 seconds. It
' does this only while the license parameter FTP is on and the Transferweg setting is "REST". Each
' pass first downloads: it lists the server's files, fetches each one as base64 with a SHA1 hash,
' checks the hash, writes a .zip into GetLocalIn, checks that it opens as an archive, and only
' then asks the server to delete it. It then uploads each top-level .xml file in GetLocalOut and
' deletes the local copy once the server answers OK. Anything not finished is retried on a later
' pass.
Imports RestSharp
Imports System.IO
Imports System
Imports System.Linq
Imports System.Security.Cryptography
Imports System.Text
Imports Ionic.Zip
Imports Newtonsoft.Json

Public Class clsREST
    Public Sub New()

    End Sub

    ''' <summary>
    ''' The thread is a background thread, so the endless loop neither blocks the caller nor keeps
    ''' the process alive at exit. Each call to Start begins another loop.
    ''' </summary>
    Public Sub Start()
        Dim workThread As Threading.Thread
        workThread = New Threading.Thread(AddressOf REST_Transfer)
        workThread.IsBackground = True
        workThread.Start()
    End Sub

    Private Sub REST_Transfer()
        Do
            ' Both conditions are checked again on every pass, so a change to either takes effect
            ' within about 10 seconds without a restart.
            If MyLizenz.Parameter.FTP Then

                If My.Settings.Transferweg = "REST" Then
                    ' Download and upload have separate Try blocks, so a download failure does not
                    ' skip the upload. Errors only go to debug output.
                    Try
                        Download_Files()
                    Catch ex As Exception
                        Debug.WriteLine(ex)
                    End Try
                    Try
                        Upload_Files()
                    Catch ex As Exception
                        Debug.WriteLine(ex)
                    End Try
                End If

            End If
            Threading.Thread.Sleep(10000) ' 10 Sekunden
        Loop
    End Sub

    Private Sub Download_Files()

        Dim aClient = New RestClient(My.Settings.AbgleichRestUrl)

        Dim request = New RestRequest("ListFromServer/{Stacker}", Method.GET)
        request.AddUrlSegment("Stacker", My.Settings.StackerID)

        Dim response As IRestResponse = aClient.Execute(request)
        If response.StatusCode = Net.HttpStatusCode.OK Then
            ' The listing is expected as a JSON array of file names. A JSON null gives Nothing,
            ' which the next check skips.
            Dim resp = JsonConvert.DeserializeObject(Of String())(response.Content)

            If Not IsNothing(resp) Then
                For Each sFile In resp

                    request = New RestRequest("GetFileFromServerZipV2/{Stacker}/{sFile}", Method.GET)
                    request.AddUrlSegment("Stacker", My.Settings.StackerID)
                    request.AddUrlSegment("sFile", sFile)

                    response = aClient.Execute(request)
                    If response.StatusCode = Net.HttpStatusCode.OK Then

                        Dim dwn = New clsDownloadFile
                        Try
                            ' If deserialization throws, dwn stays the empty instance. Its ""
                            ' fields fail the length check below, so the file is skipped and stays
                            ' on the server.
                            dwn = SimpleJson.DeserializeObject(Of clsDownloadFile)(response.Content)
                        Catch ex As Exception
                            Console.WriteLine(ex.ToString)
                        End Try

                        If dwn.FileContent.Trim.Length > 0 AndAlso dwn.HASH.Trim.Length > 0 Then
                            ' The hash covers the UTF-8 bytes of the base64 text, not the decoded
                            ' bytes. It is compared case-insensitively because GetHash returns
                            ' uppercase hex.
                            If GetHash(dwn.FileContent).ToLower = dwn.HASH.ToLower Then
                                Dim sName = Path.Combine(GetLocalIn, sFile & ".zip")
                                Dim ERROR_WRITE_FILE As Boolean = False
                                ' On a name clash, a timestamp to the second is appended. The loop
                                ' keeps trying until a free name appears, at the latest in the
                                ' next second.
                                Do While File.Exists(sName)
                                    sName = Path.Combine(GetLocalIn, sFile & "_" & Format(Now, "yyyyMMddHHmmss") & ".zip")
                                Loop
                                ' A server name that resolves outside GetLocalIn, such as one
                                ' containing ..\, is skipped without deleting it on the server, so
                                ' it shows up again next pass.
                                If Not IsInFolder(GetLocalIn, sName) Then Continue For
                                Try
                                    File.WriteAllBytes(Path.Combine(GetLocalIn, sName), Convert.FromBase64String(dwn.FileContent))
                                Catch ex As Exception
                                    ERROR_WRITE_FILE = True
                                End Try
                                ' Opening the archive and walking its entries shows that the
                                ' written bytes form a readable zip. Any exception counts as a
                                ' write error.
                                Try
                                    Dim zip As ZipFile = New ZipFile(sName)

                                    For Each file In zip.Entries
                                        Console.WriteLine(file.FileName)
                                    Next
                                    zip.Dispose()
                                Catch ex As Exception
                                    ERROR_WRITE_FILE = True
                                End Try
                                ' The server copy is deleted only after both the write and the zip
                                ' check succeeded.
                                If Not ERROR_WRITE_FILE Then
                                    request = New RestRequest("DeleteFileFromServer/{Stacker}/{sFile}", Method.GET)
                                    request.AddUrlSegment("Stacker", My.Settings.StackerID)
                                    request.AddUrlSegment("sFile", sFile)
                                    response = aClient.Execute(request)
                                End If

                            End If
                        End If
                    End If
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Example with baseDir C:\in: C:\in\a.zip gives True. C:\input\a.zip gives False because of
    ''' the appended separator. C:\in\..\x resolves to C:\x and gives False. An empty baseDir means
    ''' the current directory.
    ''' </summary>
    Friend Shared Function IsInFolder(baseDir As String, candidate As String) As Boolean
        Dim sBase = Path.GetFullPath(If(String.IsNullOrEmpty(baseDir), ".", baseDir))
        If Not sBase.EndsWith(Path.DirectorySeparatorChar.ToString) Then sBase &= Path.DirectorySeparatorChar
        Dim sFull = Path.GetFullPath(candidate)
        Return sFull.StartsWith(sBase, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' SHA1 yields 20 bytes, and each becomes two uppercase hex digits, giving a 40-character
    ''' string.
    ''' </summary>
    Private Shared Function GetHash(theInput As String) As String
        Using hasher As SHA1 = SHA1.Create()
            Dim data As Byte() = hasher.ComputeHash(Encoding.UTF8.GetBytes(theInput))
            Dim sBuilder As StringBuilder = New StringBuilder()
            For i As Integer = 0 To data.Length - 1
                sBuilder.Append(data(i).ToString("X2"))
            Next i
            Return sBuilder.ToString()
        End Using
    End Function

    Private Sub Upload_Files()
        Dim aClient = New RestClient(My.Settings.AbgleichRestUrl)
        Dim request As RestRequest
        ' Only .xml files directly in GetLocalOut are sent, each as form parameters with its full
        ' text.
        For Each sFile In My.Computer.FileSystem.GetFiles(GetLocalOut, FileIO.SearchOption.SearchTopLevelOnly, "*.xml")
            request = New RestRequest("ToServer", Method.POST)
            request.AddParameter("Stacker", My.Settings.StackerID)
            request.AddParameter("Filename", Path.GetFileName(sFile))
            request.AddParameter("FileContent", File.ReadAllText(sFile))
            Dim response As IRestResponse = aClient.Execute(request)
            ' A file whose upload did not return OK stays in place and is sent again on the next
            ' pass.
            If response.StatusCode = Net.HttpStatusCode.OK Then
                File.Delete(sFile)
            End If
        Next
    End Sub

    Private Class clsDownloadFile
        ''' <summary>
        ''' The "" defaults keep both fields non-Nothing when the JSON lacks them, so the Trim calls
        ''' in Download_Files have a value to work on.
        ''' </summary>
        Property FileContent As String = ""
        Property HASH As String = ""
    End Class

End Class
