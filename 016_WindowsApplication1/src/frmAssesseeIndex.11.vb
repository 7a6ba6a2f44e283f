' Handlers on the assessee index form copy the loaded assessee into the e-TDS database, open the
' SMS and custom-status forms, and run background work for return details and update checks. They
' also save or reopen a 154 intimation PDF in the shared folder, and edit and save bank details.
' Each database handler branches on blnIsMySql and runs the same steps through either SqlClient or
' MySqlClient. State such as dtAssessee, intAssesseeNo, strAY, StrSql and the open connections is
' shared rather than passed, so an assessee must already be loaded. Bank editing runs from the
' radio button that fills the name combos, through combo close-up lookups and row growth on
' Advance, to the save button that rewrites the Bank and SchBBank rows.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports System.ServiceProcess
Imports System.Globalization
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO
Imports FarPoint.Win.Spread
Imports System.ComponentModel
Imports System.Web.UI
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Globalization.CultureInfo
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the assessee in the first row of dtAssessee into a new TDS_AssesseeInfo row in the
    ''' e-TDS database. Any runtime error jumps to ErrHandler, where it is logged and reported
    ''' instead of being raised.
    ''' </summary>
    Private Sub mnuAddAssesseeeTDS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddAssesseeeTDS.Click
        On Error GoTo ErrHandler

        Dim strTPITMainServer As String
        Dim strTPITTDSConnectionString As String
        Dim strTPITMasterConnectionString As String
        Dim TDScn As SqlConnection

        ' Answering No leaves before any connection is opened or any row is built.
        If MessageBox.Show("Are you sure want to Add Assessee in e-TDS Software.", "TaxPro IT", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

        ' blnIsMySql chooses the provider. Both branches build the same row, and only the
        ' connection, adapter and command-builder types differ.
        If blnIsMySql = False Then
            ' The TDS and master connection strings are derived by a case-sensitive replace of
            ' "BriteRex". For example, "Database=BriteRex;" becomes "Database=TaxProTDS;". A
            ' string without that exact text connects to the same database unchanged.
            strTPITTDSConnectionString = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
            strTPITMasterConnectionString = strRegConnectionString.Replace("BriteRex", "Master")

            TDScn = New SqlConnection(strTPITTDSConnectionString)
            TDScn.Open()
            Dim TDSdtAssessee As New DataTable
            Dim TDSdaAssessee As SqlDataAdapter

            ' The query is run against a key of -1 so that Fill gives TDSdtAssessee the table's
            ' columns, and NewRow then has the right schema. Update writes only rows whose state
            ' is Added, so any row that the filter does match is left unchanged.
            StrSql = "Select * From TDS_AssesseeInfo Where AssesseeNo=-1"
            TDSdaAssessee = New SqlDataAdapter(StrSql, TDScn)

            TDSdaAssessee.Fill(TDSdtAssessee)
            Dim TDSdrAssessee As DataRow
            TDSdrAssessee = TDSdtAssessee.NewRow
            ' Every source value is read from dtAssessee.Rows(0), so the table must hold at least
            ' one row. If it is empty, the indexer throws and control goes to ErrHandler with
            ' nothing inserted.
            TDSdrAssessee.Item("Name_Prefix") = dtAssessee.Rows(0).Item("Name_Prefix").ToString
            TDSdrAssessee.Item("Assessee_Name") = dtAssessee.Rows(0).Item("AssesseeName").ToString
            TDSdrAssessee.Item("Assessee_Group") = dtAssessee.Rows(0).Item("Assessee_Group").ToString
            TDSdrAssessee.Item("Father_Name") = dtAssessee.Rows(0).Item("FatherName").ToString
            TDSdrAssessee.Item("PAN") = dtAssessee.Rows(0).Item("PAN").ToString
            TDSdrAssessee.Item("TAN") = dtAssessee.Rows(0).Item("TAN").ToString
            TDSdrAssessee.Item("Office_Name") = dtAssessee.Rows(0).Item("OfficeName").ToString
            TDSdrAssessee.Item("Address1") = dtAssessee.Rows(0).Item("PAFlat").ToString
            TDSdrAssessee.Item("Address2") = dtAssessee.Rows(0).Item("PAPremises").ToString
            TDSdrAssessee.Item("City") = dtAssessee.Rows(0).Item("PATown").ToString
            TDSdrAssessee.Item("District") = dtAssessee.Rows(0).Item("PADistrict").ToString
            TDSdrAssessee.Item("State") = dtAssessee.Rows(0).Item("PAState").ToString
            TDSdrAssessee.Item("PIN") = dtAssessee.Rows(0).Item("PAPin").ToString
            TDSdrAssessee.Item("Phone") = dtAssessee.Rows(0).Item("PAPhone").ToString
            TDSdrAssessee.Item("eMail") = dtAssessee.Rows(0).Item("eFileMail").ToString
            TDSdrAssessee.Item("Status") = dtAssessee.Rows(0).Item("status").ToString
            TDSdrAssessee.Item("Residential_Status") = dtAssessee.Rows(0).Item("ResidentialStatus").ToString
            TDSdrAssessee.Item("Date_of_Birth") = dtAssessee.Rows(0).Item("DOB").ToString
            TDSdrAssessee.Item("Ward") = dtAssessee.Rows(0).Item("Ward").ToString
            ' A Sex value longer than six characters is stored as an empty string. For example,
            ' "Female" (6 characters) is kept, while a 7-character value becomes "".
            TDSdrAssessee.Item("Sex") = IIf(dtAssessee.Rows(0).Item("Sex").ToString.Length > 6, "", dtAssessee.Rows(0).Item("Sex").ToString)
            TDSdrAssessee.Item("File_No") = dtAssessee.Rows(0).Item("File_No").ToString
            ' Columns with no counterpart in the source row, such as remarks, alternate phone,
            ' deductor details and all the login and password fields, are written as empty
            ' strings.
            TDSdrAssessee.Item("Remarks") = ""
            TDSdrAssessee.Item("FirstName") = dtAssessee.Rows(0).Item("FirstName").ToString
            TDSdrAssessee.Item("MiddleName") = dtAssessee.Rows(0).Item("MiddleName").ToString
            TDSdrAssessee.Item("LastName") = dtAssessee.Rows(0).Item("LastName").ToString
            TDSdrAssessee.Item("Address3") = dtAssessee.Rows(0).Item("PARoad").ToString
            TDSdrAssessee.Item("Address4") = dtAssessee.Rows(0).Item("PAArea").ToString
            TDSdrAssessee.Item("Fax") = dtAssessee.Rows(0).Item("PAFax").ToString
            TDSdrAssessee.Item("MobileNo") = dtAssessee.Rows(0).Item("PAMobileNo").ToString
            TDSdrAssessee.Item("STDCode") = dtAssessee.Rows(0).Item("PASTDCode").ToString
            TDSdrAssessee.Item("AltSTD") = ""
            TDSdrAssessee.Item("AltPhone") = ""
            TDSdrAssessee.Item("MobileNo2") = dtAssessee.Rows(0).Item("RAMobile").ToString
            TDSdrAssessee.Item("Email2") = dtAssessee.Rows(0).Item("eMail2").ToString
            TDSdrAssessee.Item("BranchName") = ""
            TDSdrAssessee.Item("DeductorType") = ""
            TDSdrAssessee.Item("SubGroup") = ""
            TDSdrAssessee.Item("Category") = ""
            TDSdrAssessee.Item("AsdhaarNo") = ""
            TDSdrAssessee.Item("TANRegNo") = ""
            TDSdrAssessee.Item("ITEfilingPassword") = ""
            TDSdrAssessee.Item("NSDLLogin") = ""
            TDSdrAssessee.Item("NSDLPassword") = ""
            TDSdrAssessee.Item("TRACESLogin") = ""
            TDSdrAssessee.Item("TRACESPassword") = ""
            TDSdrAssessee.Item("TDSLogin") = ""
            TDSdrAssessee.Item("TDSPassword") = ""
            TDSdrAssessee.Item("TaxPayerID") = ""
            TDSdrAssessee.Item("TaxPayerPassword") = ""
            TDSdtAssessee.Rows.Add(TDSdrAssessee)
            Dim TDScbAssessee As New SqlCommandBuilder
            ' The builder that is constructed with the adapter generates the adapter's
            ' InsertCommand from the select. Without it, Update would have no command for the
            ' added row.
            TDScbAssessee = New SqlCommandBuilder(TDSdaAssessee)
            TDSdaAssessee.Update(TDSdtAssessee)

            ShowMessage("Assessee Added Successfully in e-TDS Software.")
        Else
            ' The MySQL branch derives its connection string the same way, but it replaces with
            ' lowercase "master" for the master string.
            strTPITMainServer = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
            strTPITMasterConnectionString = strRegConnectionString.Replace("BriteRex", "master")

            Dim TDScnMysql As New MySqlConnection(strTPITMainServer)
            TDScnMysql.Open()
            Dim TDSdtAssessee As New DataTable
            Dim TDSdaAssessee As MySql.Data.MySqlClient.MySqlDataAdapter

            StrSql = "Select * From TDS_AssesseeInfo Where AssesseeNo=-1"
            TDSdaAssessee = New MySql.Data.MySqlClient.MySqlDataAdapter(StrSql, TDScnMysql)

            TDSdaAssessee.Fill(TDSdtAssessee)
            Dim TDSdrAssessee As DataRow
            TDSdrAssessee = TDSdtAssessee.NewRow
            TDSdrAssessee.Item("Name_Prefix") = dtAssessee.Rows(0).Item("Name_Prefix").ToString
            TDSdrAssessee.Item("Assessee_Name") = dtAssessee.Rows(0).Item("AssesseeName").ToString
            TDSdrAssessee.Item("Assessee_Group") = dtAssessee.Rows(0).Item("Assessee_Group").ToString
            TDSdrAssessee.Item("Father_Name") = dtAssessee.Rows(0).Item("FatherName").ToString
            TDSdrAssessee.Item("PAN") = dtAssessee.Rows(0).Item("PAN").ToString
            TDSdrAssessee.Item("TAN") = dtAssessee.Rows(0).Item("TAN").ToString
            TDSdrAssessee.Item("Office_Name") = dtAssessee.Rows(0).Item("OfficeName").ToString
            TDSdrAssessee.Item("Address1") = dtAssessee.Rows(0).Item("PAFlat").ToString
            TDSdrAssessee.Item("Address2") = dtAssessee.Rows(0).Item("PAPremises").ToString
            TDSdrAssessee.Item("City") = dtAssessee.Rows(0).Item("PATown").ToString
            TDSdrAssessee.Item("District") = dtAssessee.Rows(0).Item("PADistrict").ToString
            TDSdrAssessee.Item("State") = dtAssessee.Rows(0).Item("PAState").ToString
            TDSdrAssessee.Item("PIN") = dtAssessee.Rows(0).Item("PAPin").ToString
            TDSdrAssessee.Item("Phone") = dtAssessee.Rows(0).Item("PAPhone").ToString
            TDSdrAssessee.Item("eMail") = dtAssessee.Rows(0).Item("eFileMail").ToString
            TDSdrAssessee.Item("Status") = dtAssessee.Rows(0).Item("status").ToString
            TDSdrAssessee.Item("Residential_Status") = dtAssessee.Rows(0).Item("ResidentialStatus").ToString
            TDSdrAssessee.Item("Date_of_Birth") = dtAssessee.Rows(0).Item("DOB").ToString
            TDSdrAssessee.Item("Ward") = dtAssessee.Rows(0).Item("Ward").ToString
            TDSdrAssessee.Item("Sex") = IIf(dtAssessee.Rows(0).Item("Sex").ToString.Length > 6, "", dtAssessee.Rows(0).Item("Sex").ToString)
            TDSdrAssessee.Item("File_No") = dtAssessee.Rows(0).Item("File_No").ToString
            TDSdrAssessee.Item("Remarks") = ""
            TDSdrAssessee.Item("FirstName") = dtAssessee.Rows(0).Item("FirstName").ToString
            TDSdrAssessee.Item("MiddleName") = dtAssessee.Rows(0).Item("MiddleName").ToString
            TDSdrAssessee.Item("LastName") = dtAssessee.Rows(0).Item("LastName").ToString
            TDSdrAssessee.Item("Address3") = dtAssessee.Rows(0).Item("PARoad").ToString
            TDSdrAssessee.Item("Address4") = dtAssessee.Rows(0).Item("PAArea").ToString
            TDSdrAssessee.Item("Fax") = dtAssessee.Rows(0).Item("PAFax").ToString
            TDSdrAssessee.Item("MobileNo") = dtAssessee.Rows(0).Item("PAMobileNo").ToString
            TDSdrAssessee.Item("STDCode") = dtAssessee.Rows(0).Item("PASTDCode").ToString
            TDSdrAssessee.Item("AltSTD") = ""
            TDSdrAssessee.Item("AltPhone") = ""
            TDSdrAssessee.Item("MobileNo2") = dtAssessee.Rows(0).Item("RAMobile").ToString
            TDSdrAssessee.Item("Email2") = dtAssessee.Rows(0).Item("eMail2").ToString
            TDSdrAssessee.Item("BranchName") = ""
            TDSdrAssessee.Item("DeductorType") = ""
            TDSdrAssessee.Item("SubGroup") = ""
            TDSdrAssessee.Item("Category") = ""
            TDSdrAssessee.Item("AsdhaarNo") = ""
            TDSdrAssessee.Item("TANRegNo") = ""
            TDSdrAssessee.Item("ITEfilingPassword") = ""
            TDSdrAssessee.Item("NSDLLogin") = ""
            TDSdrAssessee.Item("NSDLPassword") = ""
            TDSdrAssessee.Item("TRACESLogin") = ""
            TDSdrAssessee.Item("TRACESPassword") = ""
            TDSdrAssessee.Item("TDSLogin") = ""
            TDSdrAssessee.Item("TDSPassword") = ""
            TDSdrAssessee.Item("TaxPayerID") = ""
            TDSdrAssessee.Item("TaxPayerPassword") = ""
            TDSdtAssessee.Rows.Add(TDSdrAssessee)
            Dim TDScbAssessee As New MySql.Data.MySqlClient.MySqlCommandBuilder
            TDScbAssessee = New MySql.Data.MySqlClient.MySqlCommandBuilder(TDSdaAssessee)
            TDSdaAssessee.Update(TDSdtAssessee)

            ShowMessage("Assessee Added Successfully in e-TDS Software.")
        End If

        Exit Sub
' Reached from any failing statement above, such as a refused connection, a missing column name or
' a failed insert. The success message is then not shown.
ErrHandler:
        ClsError.LogError("frmAssesseeIndex - mnuAddAssesseeeTDS_Click")
        ClsError.ReportErrors()
    End Sub

    ''' <summary>
    ''' The assessee list reloads on every text change of the group box, so each typed character
    ''' triggers a reload.
    ''' </summary>
    Private Sub cboGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGroup.TextChanged
        LoadAssesseeList()
    End Sub

    Private Sub btnCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustom.Click
        frmCustomWorkstatus.Show()
        frmCustomWorkstatus.BringToFront()
    End Sub

    Private Sub mnuSmstoSelectedAssessee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSmstoSelectedAssessee.Click
        ' The two SMS menu handlers differ only in the value of blnSelectedSMS, which is set
        ' before the login form is shown.
        blnSelectedSMS = True
        frmSmsLogin.Show()
        frmSmsLogin.BringToFront()
    End Sub

    Private Sub mnuSendSMSToAllInList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendSMSToAllInList.Click
        blnSelectedSMS = False
        frmSmsLogin.Show()
        frmSmsLogin.BringToFront()
    End Sub

    ''' <summary>
    ''' Checks the current user's short-date format in the registry. If it is not exactly
    ''' "dd/MM/yyyy", it sets the thread culture to en-US and writes "dd/MM/yyyy" as both the short
    ''' and long date format under HKEY_CURRENT_USER. Any error resumes at L0 and exits silently.
    ''' </summary>
    Private Sub CheckDateFormat(ByVal dtDate As Date)
        Dim strDate As String
        On Error GoTo L1
        ' The implicit Date-to-String conversion uses the current culture. The result is not read
        ' again.
        strDate = dtDate

        ' The comparison is an exact string match, so a format such as "d/M/yyyy" also triggers
        ' the rewrite.
        If Not GetKeyValue("Control Panel\International", "sShortDate") = "dd/MM/yyyy" Then

            Dim regionInfo As New CultureInfo("en-US", False)
            System.Threading.Thread.CurrentThread.CurrentCulture = regionInfo
            Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "dd/MM/yyyy")
            Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sLongDate", "dd/MM/yyyy")

        End If
L0:
        Exit Sub
L1:
        Resume L0
    End Sub

    ''' <summary>
    ''' Runs on the worker's background thread. blnSingleAssessee chooses between ReturnFileDetails
    ''' for the current assessee and ReturnFileDetailsAll for strAssNo, and both paths then call
    ''' sprReturnDetails_Change with empty arguments.
    ''' </summary>
    Private Sub bgWorkReturnFileDtls_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgWorkReturnFileDtls.DoWork
        Dim objReturnDtls As New clsReturnFileDetails
        If blnSingleAssessee = True Then
            ReturnFileDetails()
            sprReturnDetails_Change(Nothing, Nothing)

        Else
            objReturnDtls.ReturnFileDetailsAll(strAssNo)
            sprReturnDetails_Change(Nothing, Nothing)
        End If
    End Sub

    Private Sub bgWorkShowUpdateMsg_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgWorkShowUpdateMsg.DoWork

        ' The update check runs only while blnUpdateSW is False. The completed handler below reads
        ' the flag again.
        If blnUpdateSW = False Then
            clsAutoUpdate.CheckUpdate()
        End If

    End Sub

    ''' <summary>
    ''' The update dialog is shown only when blnUpdateSW is True and at least one of the four link
    ''' or message strings is non-empty. Otherwise the update form is closed and focus moves to the
    ''' assessment-year combo.
    ''' </summary>
    Private Sub bgWorkShowUpdateMsg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgWorkShowUpdateMsg.RunWorkerCompleted
        If blnUpdateSW = True And (clsAutoUpdate.strDefaultLink <> "" Or clsAutoUpdate.strDefaultLinkDescription <> "" Or clsAutoUpdate.strDefaultMsg <> "" Or clsAutoUpdate.strUpdateMsg <> "") Then
            frmUpdateMessage.btnClose.Focus()
            ' ShowDialog is modal, so BringToFront runs only after the dialog has been closed.
            frmUpdateMessage.ShowDialog()
            frmUpdateMessage.BringToFront()
        Else
            frmUpdateMessage.Close()
            cboAY.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The button's text acts as its state. "Save 154 Inti" imports and decrypts a chosen PDF into
    ''' the shared folder and then switches the text. "Open 154 Inti" opens that same file.
    ''' </summary>
    Private Sub btnSave154_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave154.Click
        If LicenseUserId = "licensee@mail.example" Then
            ' One specific licence user id is routed to the multiple-save handler instead, and
            ' this handler returns.
            picSave154Multiple_Click(Nothing, Nothing)
            Exit Sub
        End If

        ' With no shared folder set, the settings form is opened, but the handler does not return
        ' here.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        End If


        If btnSave154.Text = "Save 154 Inti" Then
            ' The file number becomes part of the output file name, so characters that Windows
            ' forbids in file names are rejected. The apostrophe test matches only a pair of
            ' consecutive apostrophes, not a single one.
            If txtFileNo.Text.Contains("/") Or txtFileNo.Text.Contains("\") Or txtFileNo.Text.Contains(":") Or txtFileNo.Text.Contains("*") Or txtFileNo.Text.Contains("?") Or txtFileNo.Text.Contains("''") Or txtFileNo.Text.Contains("<") Or txtFileNo.Text.Contains(">") Or txtFileNo.Text.Contains("|") Then
                ShowErrorMessage("Please Remove Special Character from FileNo like /,\,:,*,?,'',<,>,| after that click here")
                Exit Sub
            End If
            Dim strPassword, strPDFFIleName, strRename As String
            Dim OpnFileDlg As New OpenFileDialog
            OpnFileDlg.Filter = "Intimation File-pdf|*.pdf|All Files|*.*"
            OpnFileDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            OpnFileDlg.Title = "Intimation"

            If OpnFileDlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' The password passed to the decrypt step is the text of txtPANDOB as typed.
                strPassword = txtPANDOB.Text
                strPDFFIleName = OpnFileDlg.FileName
                ' Trim applies only to the part before " 154Intimation.pdf". For example, with
                ' share "D:\S", assessee 12, AY "2019-20" and file number "A1", the path is
                ' "D:\S\e-Return Ack\12 2019-20 A1 154Intimation.pdf". With an empty file number,
                ' the trailing space is trimmed, giving "...\12 2019-20 154Intimation.pdf".
                strRename = Trim(strSharedFolderPath + "\" + "e-Return Ack" + "\" + intAssesseeNo.ToString + " " + strAY.ToString + " " + txtFileNo.Text.ToString) + " 154Intimation.pdf"

                ' Shell starts TPPDFNew.exe with the source path, target path, the word "decrypt",
                ' the password and a fixed argument. It returns without waiting for the program to
                ' finish.
                Shell(Application.StartupPath + "\TPPDFNew.exe """ + strPDFFIleName + """ """ + strRename + """" + " decrypt " + """" + strPassword + """" + " 10100000" + " " + """", AppWinStyle.MinimizedFocus)
                ' Because the external program runs on its own, a missing target gets a single
                ' 3-second wait. The button switches to the open state whether or not the file
                ' appears.
                If File.Exists(strRename) = False Then
                    Thread.Sleep(3000)
                End If

                btnSave154.ForeColor = Color.BlueViolet
                btnSave154.Text = "Open 154 Inti"
            End If
        ElseIf btnSave154.Text = "Open 154 Inti" Then
            Dim strRename As String
            ' The path is rebuilt from the current assessee, AY and file number. If any of them
            ' has changed since saving, explorer is asked to open a different file.
            strRename = Trim(strSharedFolderPath + "\" + "e-Return Ack" + "\" + intAssesseeNo.ToString + " " + strAY.ToString + " " + txtFileNo.Text.ToString) + " 154Intimation.pdf"
            Shell("explorer """ & strRename & """", AppWinStyle.MaximizedFocus)
        End If
    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

#Region "--------------Bank-------------------------"

    ''' <summary>
    ''' CheckedChanged fires both when the option is checked and when it is unchecked, so the panel
    ''' is shown and the data reloaded in both cases.
    ''' </summary>
    Private Sub rdoBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBank.CheckedChanged
        HideGroupBox()
        Animate(Me.grbBank, 300, 503, 6, 259)
        Me.grbBank.BringToFront()
        Dim BankCell As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        If blnIsMySql = False Then
            OpenConnection()
            ' Fills one shared combo cell type with the distinct bank names from Master rows
            ' described as 'Bank'. It is used by column 0 of both the bank grid and the Schedule
            ' BA grid.
            StrSql = "select distinct col1 from Master where Description='Bank' order by col1"
            Dim combo As New SqlCommand(StrSql, cnTPIT)
            Dim BankNamereader As SqlDataReader = combo.ExecuteReader
            Dim BankNamesource As New ArrayList
            Do While BankNamereader.Read
                BankNamesource.Add(BankNamereader("col1").ToString)
            Loop
            BankNamereader.Close()
            Dim strBankNameArray() As String = DirectCast(BankNamesource.ToArray(GetType(String)), String())
            ' With Editable set, a bank name not in the list can still be typed. MaxDrop limits
            ' the drop-down to 15 visible items.
            BankCell.Editable = True
            BankCell.MaxDrop = 15
            BankCell.ListOffset = 0
            BankCell.Items = strBankNameArray
            sprBank_Sheet1.Columns(0).CellType = BankCell
            sprSchBA_Sheet1.Columns(0).CellType = BankCell
            LoadTaxDetails()
            sprBank.Focus()
            sprBank_Sheet1.SetActiveCell(0, 0)
            ' This is a string comparison, which orders correctly because years share the
            ' "YYYY-YY" format. For example, "2019-20" hides the cash-deposited columns and
            ' "2017-18" keeps them. Hidden columns are still saved by btnBankSave_Click.
            If strAY >= "2018-19" Then
                sprBank_Sheet1.Columns(9).Visible = False
                sprSchBA_Sheet1.Columns(4).Visible = False
            End If
        Else
            OpenConnection()
            StrSql = "select distinct col1 from Master where Description='Bank' order by col1"
            Dim SqlcomboBnk As New MySqlCommand(StrSql, cnTPITMysql)
            Dim SqlrdrBnk As MySqlDataReader = SqlcomboBnk.ExecuteReader
            Dim BankNamesource As New ArrayList
            Do While SqlrdrBnk.Read
                BankNamesource.Add(SqlrdrBnk("col1").ToString)
            Loop
            SqlrdrBnk.Close()
            Dim strBankNameArray() As String = DirectCast(BankNamesource.ToArray(GetType(String)), String())
            BankCell.Editable = True
            BankCell.MaxDrop = 15
            BankCell.ListOffset = 0
            BankCell.Items = strBankNameArray
            sprBank_Sheet1.Columns(0).CellType = BankCell
            sprSchBA_Sheet1.Columns(0).CellType = BankCell
            LoadTaxDetails()
            sprBank.Focus()
            sprBank_Sheet1.SetActiveCell(0, 0)
            If strAY >= "2018-19" Then
                sprBank_Sheet1.Columns(9).Visible = False
                sprSchBA_Sheet1.Columns(4).Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Replaces all stored bank rows for the assessee with the grid contents. Each table is deleted
    ''' first, then reselected, so the fetched table is empty but has the right columns. Every grid
    ''' row is then added as new and handed with the select text to UpdateDataSet.
    ''' </summary>
    Private Sub btnBankSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBankSave.Click
        Dim dtBank As DataTable = New DataTable
        StrSql = "Delete from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        ' The delete runs as its own statement, so the earlier rows are already gone before the
        ' new ones are written.
        RunSql(StrSql)
        StrSql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank = GetTable(StrSql)
        Dim dr As DataRow
        ' Rows 0 to NonEmptyRowCount-1 are copied, and the cell positions here must match the
        ' column layout loaded into sprBank.
        For intCtr As Integer = 0 To sprBank_Sheet1.NonEmptyRowCount - 1
            dr = dtBank.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("BankName") = sprBank_Sheet1.Cells(intCtr, 0).Text
            dr("BranchAddress") = sprBank_Sheet1.Cells(intCtr, 1).Text
            dr("City") = sprBank_Sheet1.Cells(intCtr, 2).Text
            dr("AccountNumber") = sprBank_Sheet1.Cells(intCtr, 3).Text
            dr("AccountType") = sprBank_Sheet1.Cells(intCtr, 4).Text
            dr("ECS") = sprBank_Sheet1.Cells(intCtr, 5).Text
            dr("BSRCode") = sprBank_Sheet1.Cells(intCtr, 6).Text
            dr("MICRCode") = sprBank_Sheet1.Cells(intCtr, 7).Text
            dr("IFSCCode") = sprBank_Sheet1.Cells(intCtr, 8).Text
            dr("CashDeposited") = sprBank_Sheet1.Cells(intCtr, 9).Text
            dr("SWIFTCode") = sprBank_Sheet1.Cells(intCtr, 10).Text
            dr("CountryName") = sprBank_Sheet1.Cells(intCtr, 11).Text
            dtBank.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dtBank)
        dtBank.Clear()

        ' The SchBBank delete is by assessee only. Rows stored for any other AY are removed too,
        ' while every new row is stamped with the current strAY.
        StrSql = "Delete from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        RunSql(StrSql)
        StrSql = "select * from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank = GetTable(StrSql)
        For IntCtr As Integer = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            dr = dtBank.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("BankName") = sprSchBA_Sheet1.Cells(IntCtr, 0).Text
            dr("AccountNumber") = sprSchBA_Sheet1.Cells(IntCtr, 1).Text
            dr("BalanceAmount") = sprSchBA_Sheet1.Cells(IntCtr, 2).Text
            dr("IFSC") = sprSchBA_Sheet1.Cells(IntCtr, 3).Text
            dr("CashDeposited") = sprSchBA_Sheet1.Cells(IntCtr, 4).Text
            dr("SWIFTCode") = sprSchBA_Sheet1.Cells(IntCtr, 5).Text
            dr("CountryName") = sprSchBA_Sheet1.Cells(IntCtr, 6).Text
            dtBank.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dtBank)

        ShowMessage("Bank Details Saved Successfully.")
    End Sub

    ''' <summary>
    ''' Reopens the shared connection if needed. Closing the bank-name combo (column 0) gives that
    ''' row's branch cell a list of the bank's non-empty branches. Closing the branch combo (column
    ''' 1) copies City, BSR, MICR and IFSC into columns 2, 6, 7 and 8 from the first matching Master
    ''' row.
    ''' </summary>
    Private Sub sprBank_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBank.ComboCloseUp
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            If e.Column = 0 Then
                Dim BranchCell As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                BranchCell.Editable = True
                BranchCell.MaxDrop = 15
                BranchCell.ListOffset = 0
                StrSql = "select col2 from Master where Col1=@Col1 and Description='Bank'"
                Dim combo As New SqlCommand(StrSql, cnTPIT)
                ' The values are bound as parameters, so bank and branch text containing quotes
                ' cannot break the query.
                combo.Parameters.AddWithValue("@Col1", sprBank_Sheet1.Cells(e.Row, 0).Text)
                Dim reader As SqlDataReader = combo.ExecuteReader
                Dim source As New ArrayList
                Dim intCtr As Int16 = 0
                Do While reader.Read
                    ' IsDBNull receives a string here and is therefore False. A database null
                    ' converts to "", so the test in effect skips null and empty branch names
                    ' alike.
                    If IIf(IsDBNull(reader("col2").ToString()) = True, "", reader("col2").ToString()) <> "" Then

                        source.Add(reader("col2").ToString)

                    End If
                Loop
                Dim strArray() As String = DirectCast(source.ToArray(GetType(String)), String())
                BranchCell.Items = strArray
                ' The branch list is set on this row's cell only, so each row can offer the
                ' branches of a different bank.
                sprBank_Sheet1.Cells(e.Row, 1).CellType = BranchCell
                reader.Close()
            ElseIf e.Column = 1 Then
                StrSql = "Select * from Master Where Col1=@Col1 and Col2=@Col2 and Description='Bank'"
                Dim combo As New SqlCommand(StrSql, cnTPIT)
                combo.Parameters.AddWithValue("@Col1", sprBank_Sheet1.Cells(e.Row, 0).Text)
                combo.Parameters.AddWithValue("@Col2", sprBank_Sheet1.Cells(e.Row, 1).Text)
                Dim reader As SqlDataReader = combo.ExecuteReader
                If reader.HasRows = True Then
                    reader.Read()
                    sprBank_Sheet1.Cells(e.Row, 2).Text = reader("Col3").ToString
                    sprBank_Sheet1.Cells(e.Row, 6).Text = reader("Col4").ToString
                    sprBank_Sheet1.Cells(e.Row, 7).Text = reader("Col5").ToString
                    sprBank_Sheet1.Cells(e.Row, 8).Text = reader("Col6").ToString
                End If
                reader.Close()
                ' After a branch is chosen, two tabs are sent in total, this one plus the common
                ' one below. After a bank is chosen, or after any other column's combo closes,
                ' only one tab is sent.
                SendKeys.Send("{Tab}")
            End If
            SendKeys.Send("{Tab}")
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            If e.Column = 0 Then
                Dim BranchCell As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                BranchCell.Editable = True
                BranchCell.MaxDrop = 15
                BranchCell.ListOffset = 0
                StrSql = "select col2 from Master where Col1=@Col1 and Description='Bank'"
                Dim combo As New MySqlCommand(StrSql, cnTPITMysql)
                combo.Parameters.AddWithValue("@Col1", sprBank_Sheet1.Cells(e.Row, 0).Text)
                Dim reader As MySqlDataReader = combo.ExecuteReader
                Dim source As New ArrayList
                Dim intCtr As Int16 = 0
                Do While reader.Read
                    If IIf(IsDBNull(reader("col2").ToString()) = True, "", reader("col2").ToString()) <> "" Then
                        source.Add(reader("col2").ToString)

                    End If
                Loop
                Dim strArray() As String = DirectCast(source.ToArray(GetType(String)), String())
                BranchCell.Items = strArray
                sprBank_Sheet1.Cells(e.Row, 1).CellType = BranchCell
                reader.Close()
            ElseIf e.Column = 1 Then
                StrSql = "Select * from Master Where Col1=@Col1 and Col2=@Col2 and Description='Bank'"
                Dim combo As New MySqlCommand(StrSql, cnTPITMysql)
                combo.Parameters.AddWithValue("@Col1", sprBank_Sheet1.Cells(e.Row, 0).Text)
                combo.Parameters.AddWithValue("@Col2", sprBank_Sheet1.Cells(e.Row, 1).Text)
                Dim reader As MySqlDataReader = combo.ExecuteReader
                If reader.HasRows = True Then
                    reader.Read()
                    sprBank_Sheet1.Cells(e.Row, 2).Text = reader("Col3").ToString
                    sprBank_Sheet1.Cells(e.Row, 6).Text = reader("Col4").ToString
                    sprBank_Sheet1.Cells(e.Row, 7).Text = reader("Col5").ToString
                    sprBank_Sheet1.Cells(e.Row, 8).Text = reader("Col6").ToString
                End If
                reader.Close()
                SendKeys.Send("{Tab}")
            End If
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Moving forward past the end of the sheet adds a row, so entry continues without a fixed row
    ''' limit. Moving backward adds nothing.
    ''' </summary>
    Private Sub sprBank_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBank.Advance
        If e.AdvanceNext Then
            sprBank_Sheet1.RowCount += 1
        End If
    End Sub
#End Region


End Class
