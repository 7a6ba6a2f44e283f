Imports Xunit
Imports WindowsApplication1

Public Class AssesseeTests

    <Fact>
    Public Sub AddedAssesseeIsSavedAndListedOnTheHub()
        TestDatabase.Open()
        BriteRexMain.strAY = "2025-26"
        ' The hub's filters as its Load leaves them: every status, return and audit status.
        ' Forms of its own: ones that an earlier test closed are not used again.
        WindowsApplication1.My.MyProject.Forms.frmAssesseeIndex = Nothing
        WindowsApplication1.My.MyProject.Forms.frmAssesseeDetails = Nothing
        Dim hub As frmAssesseeIndex = WindowsApplication1.My.MyProject.Forms.frmAssesseeIndex
        hub.cboStatus.SelectedIndex = 0
        hub.cboReturnFileStatus.SelectedIndex = 0
        hub.cboAuditReportFileStatus.SelectedIndex = 0
        Dim frm As frmAssesseeDetails = WindowsApplication1.My.MyProject.Forms.frmAssesseeDetails
        frm.lblUpdateFlag.Text = "Add"
        frm.LoadAssessee()
        frm.txtFirstName.Text = "Asha"
        frm.txtLastName.Text = "Rao"
        frm.txtPAN.Text = "AAAPR1234C"
        frm.txtDOB.Text = "05/11/1988"
        TestDatabase.Pump(0)
        TestDatabase.Click(frm.btnSave)
        TestDatabase.Pump(2500)

        Assert.Equal("Asha Rao", TestDatabase.Scalar("select AssesseeName from AssesseeInfo where PAN='AAAPR1234C'").ToString())
        Dim names = hub.lstAssessee.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
        Assert.Contains(names, Function(n) n.Contains("Asha Rao"))
    End Sub
End Class
