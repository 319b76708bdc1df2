' Reports unhandled exceptions and then ends the application. The public handlers pass the
' exception to DisplayCustomErrorLogic. It saves a screenshot of the whole desktop with the cursor
' drawn in to a temp PNG and tells the user in a message box. It then builds a text report and
' tries to write the exception to a temp XML file. The report and any files that exist are
' emailed; if sending fails, the report is appended to a text file beside the executable instead.
' Screen capture uses user32 cursor functions whose structures must match the native memory
' layout.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Net.Mail
Imports System.Xml.Serialization
Imports System.IO


Public Module mdlErrorHandling

    ''' <summary>
    ''' Fills CURSORINFO only if its cbSize field has been set to the structure's size beforehand.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Function GetCursorInfo(ByRef pci As CURSORINFO) As Boolean
    End Function

    <DllImport("user32.dll")>
    Public Function CopyIcon(hIcon As IntPtr) As IntPtr
    End Function

    <DllImport("user32.dll")>
    Public Function GetIconInfo(hIcon As IntPtr, ByRef piconinfo As ICONINFO) As Boolean
    End Function


    ''' <summary>
    ''' Captures every monitor at once. The virtual screen's origin can be negative when a monitor
    ''' sits left of or above the primary one. For example, with left = -1920, a screen x of -100
    ''' lands at bitmap x 1820.
    ''' </summary>
    Public Sub CaptureScreen(location As String, imgFormat As System.Drawing.Imaging.ImageFormat)

        Dim left = System.Windows.Forms.SystemInformation.VirtualScreen.Left
        Dim top = System.Windows.Forms.SystemInformation.VirtualScreen.Top
        Dim width = System.Windows.Forms.SystemInformation.VirtualScreen.Width
        Dim height = System.Windows.Forms.SystemInformation.VirtualScreen.Height
        Dim x As Integer, y As Integer

        Using screenImage = New Bitmap(width, height)
            Using g = Graphics.FromImage(screenImage)
                g.CopyFromScreen(left, top, 0, 0, screenImage.Size)
                ' x and y start at 0 and keep that value if no cursor image is returned.
                Dim cursorImage = CaptureCursor(x, y)
                If cursorImage IsNot Nothing Then
                    g.DrawImage(cursorImage, x - left, y - top)
                    cursorImage.Dispose()
                End If

            End Using
            ' Saving happens after the Graphics object is disposed, so all drawing has been
            ' applied to the bitmap first.
            screenImage.Save(location, imgFormat)
        End Using


    End Sub

    ''' <summary>
    ''' Returns Nothing when either native call fails. Otherwise x and y give the image's top-left
    ''' corner: a cursor at (500,300) with hotspot (10,10) gives (490,290).
    ''' </summary>
    Private Function CaptureCursor(ByRef x As Integer, ByRef y As Integer) As Bitmap
        Dim pci As New CURSORINFO()
        ' Without this size the native call rejects the structure.
        pci.cbSize = Marshal.SizeOf(pci)

        If GetCursorInfo(pci) Then
            Dim ptrIcon = CopyIcon(pci.hCursor)

            Dim pici As ICONINFO
            If GetIconInfo(ptrIcon, pici) Then

                x = pci.ptScreenPos.X - pici.xHotspot
                y = pci.ptScreenPos.Y - pici.yHotspot
                Dim resultBitmap As Bitmap
                Dim cursorIcon = System.Drawing.Icon.FromHandle(ptrIcon)
                resultBitmap = cursorIcon.ToBitmap()
                cursorIcon.Dispose()
                Return resultBitmap

            End If
        End If
        Return Nothing

    End Function

    ''' <summary>
    ''' Field order and types follow the native layout, and the Point holds two integers.
    ''' </summary>
    Public Structure CURSORINFO
        Public cbSize As Integer
        Public flags As Integer
        Public hCursor As IntPtr
        Public ptScreenPos As Point
    End Structure

    Public Structure ICONINFO
        Public fIcon As Boolean
        Public xHotspot As Integer
        Public yHotspot As Integer
        Public hbmMask As IntPtr
        Public hbmColor As IntPtr
    End Structure

    ''' <summary>
    ''' The attribute keeps this method as its own unoptimized stack frame. It never returns,
    ''' because it ends the process.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining Or MethodImplOptions.NoOptimization)>
    Private Sub DisplayCustomErrorLogic(sourceException As Exception)

        Dim errormessage As String = ""
        Dim msg As MailMessage
        Dim sc As SmtpClient
        Dim nwc As System.Net.NetworkCredential = New System.Net.NetworkCredential("<SMTP_USER>", "<SMTP_PASSWORD>")
        Dim xmlFilePath As String
        Dim p As Process = Process.GetCurrentProcess()
        Dim tempFile As String = Path.GetTempPath() & String.Format("CrashReport_{0:yyyyMMddHHmmss}.png", clsHelpers.getDate)
        ' A failed screenshot is ignored, so the report is still built and sent.
        Try
            CaptureScreen(tempFile, System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try

        ' The message box is modal, so the rest of the report only runs after the user closes it.
        MsgBox("Es ist ein Fehler aufgetreten: " & sourceException.Message & vbCrLf & _
               "Es wird versucht CyteNo darüber zu informieren", MsgBoxStyle.Critical)

        errormessage &= "User: " & Environment.UserName & vbNewLine
        errormessage &= "Version: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision & vbNewLine
        Try
            errormessage &= "Interne Version: " & VERSIONSTRING & vbNewLine
        Catch ex As Exception
        End Try
        errormessage &= "Message: " & sourceException.Message & vbNewLine
        errormessage &= "Source: " & sourceException.Source & vbNewLine
        ' Dividing by 1024 gives kilobytes as a Double, so 1536 bytes appears as 1.5 K.
        errormessage &= "Memory: Mem Usage (Working Set): " & p.WorkingSet64 / 1024 & " K" & vbNewLine
        errormessage &= "        VM Size (Private Bytes): " & p.PagedMemorySize64 / 1024 & " K" & vbNewLine
        ' Passing True forces a garbage collection before the total is read.
        errormessage &= "        GC TotalMemory: " & System.GC.GetTotalMemory(True) & " bytes" & vbNewLine
        errormessage &= "StackTrace: " & sourceException.StackTrace & vbNewLine

        ' Adds each entry of the exception's Data dictionary as a key/value line.
        For Each Eintrag As Collections.DictionaryEntry In sourceException.Data
            errormessage &= "Data " & CStr(Eintrag.Key) & ": " & CStr(Eintrag.Value) & vbNewLine
        Next

        errormessage &= "HelpLink: " & sourceException.HelpLink & vbNewLine


        Try
            xmlFilePath = Path.GetTempPath & "Error_" & Format(clsHelpers.getDate, "yyyyMMddHHmmss") & ".xml"
            Dim itemSerializer As XmlSerializer = New XmlSerializer(GetType(Exception))
            Dim myWriter As Stream = File.Open(xmlFilePath, FileMode.Create)
            itemSerializer.Serialize(myWriter, sourceException)
            myWriter.Close()
        Catch ex As Exception
            ' An empty path makes the attachment check below skip the XML file.
            xmlFilePath = ""
        End Try

        Try
            sc = New SmtpClient()
            msg = New MailMessage()
            msg.From = New MailAddress("support@crashreports.example")
            msg.To.Add("support@crashreports.example")
            msg.Subject = "StackerPro-FEHLER"
            msg.Body = errormessage

            If xmlFilePath.Trim.Length > 0 AndAlso My.Computer.FileSystem.FileExists(xmlFilePath) Then
                Dim attachment As System.Net.Mail.Attachment = New System.Net.Mail.Attachment(xmlFilePath)
                msg.Attachments.Add(attachment)
            End If
            ' This is a nested Try so that a failed screenshot attachment does not stop the mail
            ' from being sent.
            Try
                If My.Computer.FileSystem.FileExists(tempFile) = True Then
                    Dim Attachment1 As System.Net.Mail.Attachment = New System.Net.Mail.Attachment(tempFile)
                    msg.Attachments.Add(Attachment1)
                End If
            Catch ex As Exception
            End Try

            sc.Host = "smtp.1und1.de"
            sc.EnableSsl = True
            sc.UseDefaultCredentials = False
            sc.Credentials = nwc
            ' Any failure while building or sending jumps to the outer Catch, which writes the
            ' report to a log file instead.
            sc.Send(msg)
            msg.Dispose()


            Try
                ' The relative path resolves against the current working directory. The file is
                ' only deleted after a successful send.
                If My.Computer.FileSystem.FileExists("SendungsDatei.xml") Then
                    My.Computer.FileSystem.DeleteFile("SendungsDatei.xml")
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ' Uses legacy VB file number 1 in append mode, so reports from earlier failures are
            ' kept.
            FileOpen(1, Path.GetDirectoryName(Application.ExecutablePath) & "\StackerPro-Error.txt", OpenMode.Append)
            Print(1, "#####################" & vbCrLf)
            Print(1, "#" & Format(clsHelpers.getDate, "dd.MM.yyyy HH:mm:ss") & "#" & vbCrLf)
            Print(1, "###" & vbCrLf)
            Print(1, errormessage)
            Print(1, "###" & vbCrLf)
            Print(1, ex.ToString)
            Print(1, "#####################" & vbCrLf & vbCrLf)
            FileClose(1)
        End Try

        ' Exit asks the forms to close, and End then stops the process immediately.
        Call Application.[Exit]()
        End
    End Sub
    ''' <summary>
    ''' Error Handler for All Unhandled Thread Exceptions
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">ThreadException Event Argument</param>
    Public Sub Application_ThreadException(sender As Object, e As ThreadExceptionEventArgs)
        ' Passes the event straight to the wrapper that swallows reporting errors.
        SafeApplication_ThreadException(sender, e)
    End Sub


    ''' <summary>
    ''' Every error raised while reporting is caught here, so nothing is thrown back into the
    ''' message loop.
    ''' </summary>
    Public Sub SafeApplication_ThreadException(sender As Object, e As ThreadExceptionEventArgs)
        Try
            Try
                DisplayCustomErrorLogic(e.Exception)
            Catch

            End Try
        Catch
            Try
                DisplayCustomErrorLogic(e.Exception)
            Catch exc As Exception
            End Try
        End Try
    End Sub

    Public Sub AppDomain_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs)
        ' DirectCast throws if the unhandled object is not an Exception.
        DisplayCustomErrorLogic(DirectCast(e.ExceptionObject, Exception))
    End Sub

End Module
