Public Class LoginTests

    ''' <summary>
    ''' A wrong code is marked red and the dialog stays; the first admin's code logs in and opens
    ''' the job overview.
    ''' </summary>
    <Fact>
    Public Sub Login_verweigert_falschen_Code_und_oeffnet_mit_dem_Admin_die_Uebersicht()
        Datenbank_Neu()
        Dim FalscherCodeRot As Boolean
        Dim DialogBlieb As Boolean
        Beim_Dialog(Of frmLogin)(Sub(Dialog)
                                     Dialog.txtCode.Text = "4711"
                                     Dialog.btnBestaetigt.PerformClick()
                                     FalscherCodeRot = Dialog.txtCode.BackColor = Color.Red
                                     DialogBlieb = Dialog.Visible
                                     Dialog.txtCode.Text = "1000"
                                     Dialog.btnBestaetigt.PerformClick()
                                 End Sub)

        Assert.True(clsHelpers.ShowLogin())
        Assert.True(FalscherCodeRot)
        Assert.True(DialogBlieb)
        Assert.Equal("Administrator", clsHelpers.MyLogin.Name)
        Dim Uebersicht = Application.OpenForms.OfType(Of frmContainerUebersicht).Single()
        Uebersicht.Close()
    End Sub
End Class
