' Lets the user view and save an assessee's DIT profile (who each primary and secondary mobile and
' email belongs to, a joint account name and a linked mobile), then pushes these details, with
' address and bank data, into the income-tax e-filing site through browser automation. On load the
' form reads the saved DITProfile row and the ECS bank row for BriteRexMain.intAssesseeNo, and
' fills the contact and address boxes from the first row of BriteRexMain.dtAssessee. The field
' intDITAss ties Load and Save together: Load sets it from the row's DITId, and Save inserts when
' it is zero and updates that row otherwise. Every database step is written twice, once over
' SqlClient on cnTPIT and once over MySql on cnTPITMysql, chosen by BriteRexMain.blnIsMySql, with
' BriteRexMain.StrSql holding the query text.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class frmDitProfile
    ''' <summary>
    ''' DITId of this assessee's DITProfile row. It stays zero until Load finds a row or Save reads
    ''' an id back, and its value alone decides whether Save inserts or updates.
    ''' </summary>
    Private intDITAss As Long
    ''' <summary>
    ''' Writes the four belongs-to combo boxes and the joint-name and linked-mobile boxes to
    ''' DITProfile under the current assessee number. The address, contact and bank text boxes
    ''' filled on Load are not saved here.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' Both branches run the same SQL text and parameter names, so a column change must be made
        ' in both.
        If Not BriteRexMain.blnIsMySql Then
            ' VB evaluates these comparisons left to right, so this reads (State = Open) = False
            ' and opens the shared connection only when it is not already open.
            If BriteRexMain.cnTPIT.State = ConnectionState.Open = False Then BriteRexMain.cnTPIT.Open()
            ' Zero means no row is known for this assessee, for example on the first save after
            ' Load found nothing.
            If intDITAss = 0 Then
                BriteRexMain.StrSql = "insert Into DITProfile (PriMobileBelong,SecMobileBelong,PriEmailBelong,SecEmailBelong,JointAcName,AcLinkMobNo,AssesseeNo)values(@PriMobileBelong,@SecMobileBelong,@PriEmailBelong,@SecEmailBelong,@JointAcName,@AcLinkMobNo,@AssesseeNo)"
                Dim cmd As New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                cmd.Parameters.AddWithValue("@PriMobileBelong", cboMobPri.Text)
                cmd.Parameters.AddWithValue("@SecMobileBelong", cboMobSec.Text)
                cmd.Parameters.AddWithValue("@PriEmailBelong", cboeMailPri.Text)
                cmd.Parameters.AddWithValue("@SecEmailBelong", cboeMailSec.Text)
                cmd.Parameters.AddWithValue("@JointAcName", txtJointName.Text)
                cmd.Parameters.AddWithValue("@AcLinkMobNo", txtLinkMob.Text)
                ' The assessee number is bound as text, not as a number.
                cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo.ToString)
                cmd.ExecuteNonQuery()
                ' The same command object runs the scalar query. Its result is turned into text
                ' and then implicitly converted to Long, so a later Save in the same form session
                ' takes the Update branch.
                cmd.CommandText = "SELECT @@IDENTITY statement"
                intDITAss = cmd.ExecuteScalar.ToString
            Else
                BriteRexMain.StrSql = "Update DITProfile  set PriMobileBelong=@PriMobileBelong,SecMobileBelong=@SecMobileBelong,PriEmailBelong=@PriEmailBelong,SecEmailBelong=@SecEmailBelong,JointAcName=@JointAcName,AcLinkMobNo=@AcLinkMobNo,AssesseeNo=@AssesseeNo Where DITId=@DITId"
                Dim cmd As New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                cmd.Parameters.AddWithValue("@PriMobileBelong", cboMobPri.Text)
                cmd.Parameters.AddWithValue("@SecMobileBelong", cboMobSec.Text)
                cmd.Parameters.AddWithValue("@PriEmailBelong", cboeMailPri.Text)
                cmd.Parameters.AddWithValue("@SecEmailBelong", cboeMailSec.Text)
                cmd.Parameters.AddWithValue("@JointAcName", txtJointName.Text)
                cmd.Parameters.AddWithValue("@AcLinkMobNo", txtLinkMob.Text)
                cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo.ToString)
                ' DITId selects the row to change, and AssesseeNo is rewritten with the current
                ' value as well.
                cmd.Parameters.AddWithValue("@DITId", intDITAss)
                cmd.ExecuteNonQuery()
            End If
            ' The connection is closed after either path, so the next call must reopen it, which
            ' the check at the top does.
            BriteRexMain.cnTPIT.Close()
        Else
            ' Same open-if-closed test as the SqlClient branch, applied to the MySql connection.
            If BriteRexMain.cnTPITMysql.State = ConnectionState.Open = False Then BriteRexMain.cnTPITMysql.Open()
            If intDITAss = 0 Then
                BriteRexMain.StrSql = "insert Into DITProfile (PriMobileBelong,SecMobileBelong,PriEmailBelong,SecEmailBelong,JointAcName,AcLinkMobNo,AssesseeNo)values(@PriMobileBelong,@SecMobileBelong,@PriEmailBelong,@SecEmailBelong,@JointAcName,@AcLinkMobNo,@AssesseeNo)"
                Dim cmd As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
                cmd.Parameters.AddWithValue("@PriMobileBelong", cboMobPri.Text)
                cmd.Parameters.AddWithValue("@SecMobileBelong", cboMobSec.Text)
                cmd.Parameters.AddWithValue("@PriEmailBelong", cboeMailPri.Text)
                cmd.Parameters.AddWithValue("@SecEmailBelong", cboeMailSec.Text)
                cmd.Parameters.AddWithValue("@JointAcName", txtJointName.Text)
                cmd.Parameters.AddWithValue("@AcLinkMobNo", txtLinkMob.Text)
                cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo.ToString)
                cmd.ExecuteNonQuery()
                ' As in the SqlClient branch, the value read back here becomes the id used by
                ' later saves.
                cmd.CommandText = "SELECT @@IDENTITY statement"
                intDITAss = cmd.ExecuteScalar.ToString
            Else
                BriteRexMain.StrSql = "Update DITProfile  set PriMobileBelong=@PriMobileBelong,SecMobileBelong=@SecMobileBelong,PriEmailBelong=@PriEmailBelong,SecEmailBelong=@SecEmailBelong,JointAcName=@JointAcName,AcLinkMobNo=@AcLinkMobNo,AssesseeNo=@AssesseeNo Where DITId=@DITId"
                Dim cmd As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
                cmd.Parameters.AddWithValue("@PriMobileBelong", cboMobPri.Text)
                cmd.Parameters.AddWithValue("@SecMobileBelong", cboMobSec.Text)
                cmd.Parameters.AddWithValue("@PriEmailBelong", cboeMailPri.Text)
                cmd.Parameters.AddWithValue("@SecEmailBelong", cboeMailSec.Text)
                cmd.Parameters.AddWithValue("@JointAcName", txtJointName.Text)
                cmd.Parameters.AddWithValue("@AcLinkMobNo", txtLinkMob.Text)
                cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo.ToString)
                cmd.Parameters.AddWithValue("@DITId", intDITAss)
                cmd.ExecuteNonQuery()
            End If
            BriteRexMain.cnTPITMysql.Close()

        End If
    End Sub

    ''' <summary>
    ''' Needs BriteRexMain.dtAssessee to hold at least one row, because Rows(0) is read without a
    ''' check. Needs intAssesseeNo to be set before the form opens.
    ''' </summary>
    Private Sub frmDitProfile_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Reads happen in a fixed order: the DITProfile row, then dtAssessee, then the Bank row.
        ' The connection is closed between the two readers and reopened before the Bank query.
        If Not BriteRexMain.blnIsMySql Then
            If BriteRexMain.cnTPIT.State = ConnectionState.Open = False Then BriteRexMain.cnTPIT.Open()
            ' The bank option is set to Y before any row is read, so it stays selected even when
            ' no ECS bank row exists.
            rdoBankY.Checked = True
            BriteRexMain.StrSql = "select * from DITProfile where AssesseeNo=@AssesseeNo"
            Dim cmd As New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
            cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo.ToString)
            Dim rst As SqlDataReader = cmd.ExecuteReader
            ' Only the first returned row is read. If the assessee has several DITProfile rows,
            ' the rest are ignored and intDITAss takes the first one's DITId.
            If rst.HasRows Then
                rst.Read()
                cboMobPri.Text = rst("PriMobileBelong").ToString
                cboMobSec.Text = rst("SecMobileBelong").ToString
                cboeMailPri.Text = rst("PriEmailBelong").ToString
                cboeMailSec.Text = rst("SecEmailBelong").ToString
                txtJointName.Text = rst("JointAcName").ToString
                txtLinkMob.Text = rst("AcLinkMobNo").ToString
                ' Stored so that Save updates this row instead of inserting a new one.
                intDITAss = rst("DITId").ToString
            End If
            rst.Close()
            BriteRexMain.cnTPIT.Close()
            ' These boxes come from the in-memory assessee table, not from DITProfile, so they
            ' show the assessee record each time the form opens.
            txtMobPri.Text = BriteRexMain.dtAssessee.Rows(0)("PAMobileNo").ToString
            txtMobSec.Text = BriteRexMain.dtAssessee.Rows(0)("RAMobile").ToString
            txteMailPri.Text = BriteRexMain.dtAssessee.Rows(0)("eFileMail").ToString
            txteMailSec.Text = BriteRexMain.dtAssessee.Rows(0)("eMail2").ToString
            ' Flat and premises are joined with one space. For example, "12" and "Rose Villa" give
            ' "12 Rose Villa", and if both are empty the box holds a single space.
            txtFlatDoor.Text = BriteRexMain.dtAssessee.Rows(0)("PAFlat").ToString & " " & BriteRexMain.dtAssessee.Rows(0)("PAPremises").ToString
            txtRoad.Text = BriteRexMain.dtAssessee.Rows(0)("PARoad").ToString
            txtArea.Text = BriteRexMain.dtAssessee.Rows(0)("PAArea").ToString
            txtState.Text = BriteRexMain.dtAssessee.Rows(0)("PAState").ToString
            txtDistrict.Text = BriteRexMain.dtAssessee.Rows(0)("PADistrict").ToString
            txtAccHolder.Text = BriteRexMain.dtAssessee.Rows(0)("AssesseeName").ToString
            txtPin.Text = BriteRexMain.dtAssessee.Rows(0)("PAPin").ToString
            ' Only the exact text "Non-Resident" checks chkNonRes. Any other value, empty
            ' included, checks chkrdoResi.
            If BriteRexMain.dtAssessee.Rows(0)("ResidentialStatus").ToString() = "Non-Resident" Then
                chkNonRes.Checked = True
            Else
                chkrdoResi.Checked = True
            End If
            ' Only a bank row flagged ECS='Y' is used, and just the first one the reader returns.
            BriteRexMain.StrSql = "select * from Bank where AssesseeNo=@AssesseeNo and ECS='Y'"
            ' Reopened here because the connection was closed after the DITProfile read.
            If BriteRexMain.cnTPIT.State = ConnectionState.Open = False Then BriteRexMain.cnTPIT.Open()
            cmd = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
            cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo.ToString)
            rst = cmd.ExecuteReader
            If rst.HasRows Then
                rst.Read()
                rdoBankY.Checked = True
                txtAccount.Text = rst("AccountNumber").ToString
                cboAccountType.Text = rst("AccountType").ToString
                txtIFS.Text = rst("IFSCCode").ToString
                cboBank.Text = rst("BankName").ToString
                cboBranch.Text = rst("BranchAddress").ToString
            End If
            rst.Close()
        Else
            ' Mirrors the SqlClient branch above over cnTPITMysql, with the same reads in the same
            ' order.
            If BriteRexMain.cnTPITMysql.State = ConnectionState.Open = False Then BriteRexMain.cnTPITMysql.Open()
            rdoBankY.Checked = True
            BriteRexMain.StrSql = "select * from DITProfile where AssesseeNo=@AssesseeNo"
            Dim cmd As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo.ToString)
            Dim rst As MySqlDataReader = cmd.ExecuteReader
            If rst.HasRows Then
                rst.Read()
                cboMobPri.Text = rst("PriMobileBelong").ToString
                cboMobSec.Text = rst("SecMobileBelong").ToString
                cboeMailPri.Text = rst("PriEmailBelong").ToString
                cboeMailSec.Text = rst("SecEmailBelong").ToString
                txtJointName.Text = rst("JointAcName").ToString
                txtLinkMob.Text = rst("AcLinkMobNo").ToString
                intDITAss = rst("DITId").ToString
            End If
            rst.Close()
            BriteRexMain.cnTPITMysql.Close()
            txtMobPri.Text = BriteRexMain.dtAssessee.Rows(0)("PAMobileNo").ToString
            txtMobSec.Text = BriteRexMain.dtAssessee.Rows(0)("RAMobile").ToString
            txteMailPri.Text = BriteRexMain.dtAssessee.Rows(0)("eFileMail").ToString
            txteMailSec.Text = BriteRexMain.dtAssessee.Rows(0)("eMail2").ToString
            txtFlatDoor.Text = BriteRexMain.dtAssessee.Rows(0)("PAFlat").ToString & " " & BriteRexMain.dtAssessee.Rows(0)("PAPremises").ToString
            txtRoad.Text = BriteRexMain.dtAssessee.Rows(0)("PARoad").ToString
            txtArea.Text = BriteRexMain.dtAssessee.Rows(0)("PAArea").ToString
            txtState.Text = BriteRexMain.dtAssessee.Rows(0)("PAState").ToString
            txtDistrict.Text = BriteRexMain.dtAssessee.Rows(0)("PADistrict").ToString
            txtAccHolder.Text = BriteRexMain.dtAssessee.Rows(0)("AssesseeName").ToString
            txtPin.Text = BriteRexMain.dtAssessee.Rows(0)("PAPin").ToString
            If BriteRexMain.dtAssessee.Rows(0)("ResidentialStatus").ToString() = "Non-Resident" Then
                chkNonRes.Checked = True
            Else
                chkrdoResi.Checked = True
            End If
            BriteRexMain.StrSql = "select * from Bank where AssesseeNo=@AssesseeNo and ECS='Y'"
            ' Reopened for the same reason as in the SqlClient branch.
            If BriteRexMain.cnTPITMysql.State = ConnectionState.Open = False Then BriteRexMain.cnTPITMysql.Open()
            cmd = New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo.ToString)
            rst = cmd.ExecuteReader
            If rst.HasRows Then
                rst.Read()
                rdoBankY.Checked = True
                txtAccount.Text = rst("AccountNumber").ToString
                cboAccountType.Text = rst("AccountType").ToString
                txtIFS.Text = rst("IFSCCode").ToString
                cboBank.Text = rst("BankName").ToString
                cboBranch.Text = rst("BranchAddress").ToString
            End If
            rst.Close()

        End If
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmDitProfile_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form the same way btnClose does.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Drives a Chrome session through DriverforAutomation. It opens the e-filing login page, types
    ''' the PAN and date of birth, then waits for the browser to reach either the account home page
    ''' or the address-update page.
    ''' </summary>
    Private Sub btnDIT_Click(sender As System.Object, e As System.EventArgs) Handles btnDIT.Click

        Dim drvChrome As New DriverforAutomation("Chrome")
        drvChrome.Navigate("http://www.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
        ' PAN and date of birth are read from frmAssesseeIndex's default instance, so that form's
        ' boxes must hold the current assessee's values.
        drvChrome.PerformsendKeysById("Login_userName", frmAssesseeIndex.txtPAN.Text)
        drvChrome.PerformsendKeysById("Login_password", "Password")
        drvChrome.PerformsendKeysById("dateField", frmAssesseeIndex.txtDOB.Text)
        ' The loop polls the current URL with no delay. It ends when the account home page appears
        ' or once the address-update page has been filled, and keeps running while neither
        ' happens.
        While Not drvChrome.Url().Contains("http://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
            If drvChrome.Url().Contains("http://www.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                drvChrome.PerformRadioClickByName("contact.nriFlag")
                drvChrome.PerformsendKeysById("contactMobNo", txtMobPri.Text)
                ' Each belongs-to dropdown is chosen by index one past the combo's SelectedIndex.
                ' For example, combo index 0 picks option 1 and combo index 2 picks option 3,
                ' while no selection (-1) picks option 0.
                drvChrome.PerformDropdownselectByIndexById("AuthUpdateAddressDetailsAction_contact_mobNumBlgsTo", cboMobPri.SelectedIndex + 1)
                drvChrome.PerformsendKeysById("altMobileNo", txtMobSec.Text)
                drvChrome.PerformDropdownselectByIndexById("AuthUpdateAddressDetailsAction_contact_secMobNumBlgsTo", cboMobSec.SelectedIndex + 1)
                drvChrome.PerformsendKeysById("emailId", txteMailPri.Text)
                drvChrome.PerformDropdownselectByIndexById("AuthUpdateAddressDetailsAction_contact_emailIdBlgsTo", cboeMailPri.SelectedIndex + 1)
                drvChrome.PerformsendKeysById("secondaryEmailId", txteMailSec.Text)
                drvChrome.PerformDropdownselectByIndexById("AuthUpdateAddressDetailsAction_contact_secEmailIdBlgsTo", cboeMailSec.SelectedIndex + 1)

                drvChrome.PerformDropdownselectByIndexById("cur_country", 103)
                drvChrome.PerformsendKeysById("pinCode", txtPin.Text)

                drvChrome.PerformsendKeysById("locality", txtArea.Text)
                drvChrome.PerformsendKeysById("streetName", txtRoad.Text)
                drvChrome.PerformsendKeysById("doorNumber", txtFlatDoor.Text)

                ' Bank values come from the text boxes filled from the ECS bank row on Load, or
                ' from whatever the user typed there since.
                drvChrome.PerformsendKeysById("bankAccountNo", txtAccount.Text)
                drvChrome.PerformsendKeysById("accHolderName", txtAccHolder.Text)
                ' Account type text starting with "C" picks option 2, and any other text, empty
                ' included, picks option 1. The test is case-sensitive.
                If cboAccountType.Text.StartsWith("C") Then
                    drvChrome.PerformDropdownselectByIndexById("accountTypeRes", 2)
                Else
                    drvChrome.PerformDropdownselectByIndexById("accountTypeRes", 1)
                End If
                ' altMobileNo receives keys a second time here, this time the linked mobile
                ' number.
                drvChrome.PerformsendKeysById("altMobileNo", txtLinkMob.Text)
                drvChrome.PerformsendKeysById("ifscCode", txtIFS.Text)
                drvChrome.PerformsendKeysById("bankName", cboBank.Text)
                drvChrome.PerformsendKeysById("bankBranch", cboBranch.Text)
                drvChrome.PerformDropdownselectByValueById("city", "1")
                ' Exit While stops the polling right after the fields are filled. No submit step
                ' follows in this method.
                Exit While
            End If
        End While

        ' The driver is disposed only after the loop ends, so a session that never reaches either
        ' page keeps the loop running.
        drvChrome.DisposeForDriver()

    End Sub
End Class
