Imports System.Reflection

Public Class LizenzTests

    ''' <summary>
    ''' The dialog shows the hardware ID that Lizenz computes, and a file with the .txt extension is
    ''' marked red, the dialog is not ended with OK and no licence file is written.
    ''' </summary>
    <Fact>
    Public Sub Lizenzdialog_zeigt_die_Hardware_ID_und_markiert_eine_falsche_Endung()
        Using Dialog As New frmLizenz
            Dialog.Show()
            Assert.Equal(Lizenz.get_HDD_HardwareID(), Dialog.txtHardwareID.Text)
            Assert.NotEqual("", Dialog.txtHardwareID.Text)

            Dim Datei = Path.Combine(Path.GetTempPath(), "lizenz.txt")
            File.WriteAllText(Datei, "x")
            Dialog.txtDateiname.Text = Datei
            Dialog.btnBestaetigt.PerformClick()
            Assert.Equal(Color.Red, Dialog.txtDateiname.BackColor)
            Assert.NotEqual(DialogResult.OK, Dialog.DialogResult)
            Assert.False(File.Exists(clsHelpers.LizenzDateiName))
        End Using
    End Sub

    ''' <summary>
    ''' A missing file, one that does not decrypt, and one made for another machine are all refused
    ''' and give no licence parameters.
    ''' </summary>
    <Fact>
    Public Sub Lizenz_verweigert_fehlende_unlesbare_und_fremde_Dateien()
        Dim Pruefung As New Lizenz
        ' Loading a path that does not exist must leave checkLizenz false rather than throw.
        Pruefung.Laden(Path.Combine(Path.GetTempPath(), "fehlt.StackerProLic"))
        Assert.False(Pruefung.checkLizenz())

        Dim Unlesbar = Path.Combine(Path.GetTempPath(), "unlesbar.StackerProLic")
        ' Nine bytes that are not an encrypted licence, so decryption yields no usable text.
        File.WriteAllBytes(Unlesbar, {1, 2, 3, 4, 5, 6, 7, 8, 9})
        Pruefung.Laden(Unlesbar)
        Assert.False(Pruefung.checkLizenz())

        Dim Fremd = Path.Combine(Path.GetTempPath(), "fremd.StackerProLic")
        ' Removed first so cryptTextFile writes a fresh file.
        File.Delete(Fremd)
        ' Reads the private constants Schluessel and Vektor of Lizenz by reflection, so the file
        ' is encrypted the way Lizenz reads it and is refused only for its hardware ID.
        Dim Konstante = Function(sName As String) CStr(GetType(Lizenz).GetField(sName, BindingFlags.NonPublic Or BindingFlags.Static).GetRawConstantValue())
        Call New Crypt(Konstante("Schluessel"), Konstante("Vektor")).cryptTextFile(Fremd, "HardwareID=ANDERER-RECHNER;FTP=True;sFTP=True;Samba=True;ExpireDate=2099-12-31")
        Pruefung.Laden(Fremd)
        Assert.False(Pruefung.checkLizenz())
        ' Although the file sets FTP and Samba to True, a refused licence leaves both parameters
        ' false.
        Assert.False(Pruefung.Parameter.FTP)
        Assert.False(Pruefung.Parameter.Samba)
    End Sub
End Class
