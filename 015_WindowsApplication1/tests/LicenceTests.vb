Imports Xunit
Imports WindowsApplication1

Public Class LicenceTests

    <Fact>
    Public Sub ActivateLicenseIsRefusedAndNothingIsRegistered()
        TestDatabase.Open()
        TestDatabase.Scalar("DELETE FROM RegistrationDetails")
        BriteRexMain.dsApplicationSetting = New DataSet
        BriteRexMain.dsApplicationSetting.ReadXml(New StringReader("<NewDataSet><ApplicationSetting><KeyName>DbType</KeyName><KeyValue>MySQL</KeyValue></ApplicationSetting></NewDataSet>"))
        BriteRexMain.dtOption = Connect.GetTable("Select * from ITOptions")
        BriteRexMain.LicenseType = BriteRexMain.License_Type.DEMO_EXPIRED
        ' The hub's year list as its Load leaves it (the registration form reads its first year).
        Dim hub As frmAssesseeIndex = WindowsApplication1.My.MyProject.Forms.frmAssesseeIndex
        If hub.cboAY.Items.Count = 0 Then hub.cboAY.Items.Add("2026-27")

        Dim frm As New frmRegistrationNew
        frm.Show()
        frm.txtRegisteredUserID.Text = "user@mail.example"
        frm.txtPassword.Text = "secret"
        TestDatabase.Click(frm.btnActivateLicense)
        frm.Close()

        Assert.Equal(BriteRexMain.License_Type.DEMO_EXPIRED, BriteRexMain.LicenseType)
        Assert.Equal(0L, CLng(TestDatabase.Scalar("SELECT COUNT(*) FROM RegistrationDetails")))
    End Sub
End Class
