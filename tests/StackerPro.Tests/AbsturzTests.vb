Public Class AbsturzTests

    ''' <summary>
    ''' An unhandled error of the UI thread reaches mdlErrorHandling: after the message (answered
    ''' here) and the failed mail the report is written to StackerPro-Error.txt beside the running
    ''' program, and the program ends. It runs in a process of its own (Mono's C# script host beside
    ''' a copy of the program), since the handler ends the process.
    ''' </summary>
    <Fact>
    Public Sub Unbehandelter_Fehler_schreibt_den_Bericht_und_beendet_das_Programm()
        Dim Ordner = Programmkopie("StackerProAbsturz")
        File.Copy("/usr/lib/mono/4.5/csharp.exe", Path.Combine(Ordner, "csharp.exe"))
        File.WriteAllText(Path.Combine(Ordner, "absturz.cs"),
            "var t = new System.Windows.Forms.Timer { Interval = 500 };" & vbLf &
            "t.Tick += (s, e) => { foreach (System.Windows.Forms.Form f in System.Windows.Forms.Application.OpenForms) { f.Close(); break; } };" & vbLf &
            "t.Start();" & vbLf &
            "StackerPro.mdlErrorHandling.Application_ThreadException(null, new System.Threading.ThreadExceptionEventArgs(new System.Exception(""Testfehler"")));" & vbLf &
            "System.Console.WriteLine(""nicht beendet"");" & vbLf)
        Dim Skript = Process.Start(New ProcessStartInfo("mono", "csharp.exe -r:System.Windows.Forms -r:StackerPro.exe absturz.cs") With {
                                   .WorkingDirectory = Ordner, .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Ausgabe = Skript.StandardOutput.ReadToEnd()
        Assert.True(Skript.WaitForExit(60000))
        Assert.DoesNotContain("nicht beendet", Ausgabe)
        Assert.Contains("Message: Testfehler", File.ReadAllText(Path.Combine(Ordner, "StackerPro-Error.txt")))
    End Sub
End Class
