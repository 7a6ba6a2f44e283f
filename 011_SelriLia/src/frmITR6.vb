' Sets up and fills an income-tax return form that opens maximised inside frmMain, and maps the
' function keys F2 to F11 to its toolbar actions. On load it attaches state and country drop-down
' lists to columns of many spreadsheet schedules, reads the assessee's TaxDetails and AssesseeInfo
' rows into shared tables, and then fills every field. It fills either by importing a saved XML
' return file, when that file exists, or by FillFromDataBase, which copies assessee, bank and
' schedule data from database tables. Both paths rely on module-level state such as strAY,
' intAssesseeNo, strsql and dt1, and FillFromDataBase needs dtAssesseeInfo to be loaded first.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form
    Friend WithEvents sprMAT As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lblDITLogin As System.Windows.Forms.Label
    Friend WithEvents lblChrome As System.Windows.Forms.Label
    ''' <summary>
    ''' Each key from F2 to F11 calls the matching toolbar click handler, passing this sender and
    ''' key event through. Any other key does nothing.
    ''' </summary>
    Private Sub frmITR6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F2 Then
            PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            PicPrint_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            PicUploadReturn_Click(sender, e)
        End If

    End Sub
    Private Sub frmITR6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to ErrHand, which reports and logs it and then leaves the sub.
        ' The steps after the failing line are skipped, so the form can stay partly filled.
        On Error GoTo ErrHand


        MdiParent = frmMain
        WindowState = System.Windows.Forms.FormWindowState.Maximized
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim
        ' Takes the first four characters of the assessment-year text as the short year value used
        ' elsewhere.
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        cboFormType.SelectedIndex = 0
        cboState.Items.AddRange(arrStateList)
        ' A single editable combo cell type is shared by all the state columns below. Editable
        ' lets the user type a value that is not in arrStateList, and MaxDrop shows ten entries
        ' before the list scrolls.
        Dim cellTypeSharesComboBox As New ComboBoxCellType
        cellTypeSharesComboBox.Items = arrStateList
        cellTypeSharesComboBox.MaxDrop = 10
        cellTypeSharesComboBox.ListOffset = 0
        cellTypeSharesComboBox.ListWidth = 0
        cellTypeSharesComboBox.Editable = True
        spr80GA_Sheet1.Columns(3).CellType = cellTypeSharesComboBox
        spr80GB_Sheet1.Columns(3).CellType = cellTypeSharesComboBox
        spr80GC_Sheet1.Columns(3).CellType = cellTypeSharesComboBox
        spr80GD_Sheet1.Columns(3).CellType = cellTypeSharesComboBox
        sprHoldingStatus_Sheet1.Columns(5).CellType = cellTypeSharesComboBox
        sprBusiness_Sheet1.Columns(5).CellType = cellTypeSharesComboBox
        sprKeyPersons_Sheet1.Columns(5).CellType = cellTypeSharesComboBox
        sprShareHolder_Sheet1.Columns(4).CellType = cellTypeSharesComboBox
        ' A second shared editable combo holds the country list and is attached to column 0 of the
        ' foreign-asset, foreign-income and related schedules.
        Dim cellTypeSharesComboBoxCountry As New ComboBoxCellType
        cellTypeSharesComboBoxCountry.Items = arrCountryList
        cellTypeSharesComboBoxCountry.MaxDrop = 10
        cellTypeSharesComboBoxCountry.ListOffset = 0
        cellTypeSharesComboBoxCountry.ListWidth = 0
        cellTypeSharesComboBoxCountry.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprSTCG4_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprDeduct8_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprOS2_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry

        GetSharedFolderPath()
        ' Builds the default saved-return path from DBPath, the assessee number and the AY. The
        ' line runs after GetSharedFolderPath, and the import check further down tests this path.
        streReturnFile = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)

        TextBackColor(Panel1)
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)
        AddBusinessCode()
        Dim tpage

        ' Turns on scrolling and applies the textbox font on every tab page, so large schedules
        ' stay reachable on small screens.
        For Each tpage In TabControl1.TabPages
            CType(tpage, TabPage).AutoScroll = True
            SetTextBoxFont(tpage)
        Next


        ' Both tables are loaded before the fill branch below, because FillFromDataBase and the
        ' later password and auto-calculate checks read them.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = GetTable(strsql)
        Dim objSaveXml As clsSaveXMLtoDB

        ' When saving in the database is on, the path is replaced by the file that clsSaveXMLtoDB
        ' reports as available. If no file is available, the default path from above is kept.
        If blnSaveinDB = True Then
            objSaveXml = New clsSaveXMLtoDB
            objSaveXml.openDBfiles("ITR6", ".xml")
            If objSaveXml.isfileAvailable = True Then
                streReturnFile = objSaveXml.sFilePath

            End If

        End If

        ' Dir returns an empty string when the file is missing. A saved file is imported with
        ' blnLoadFormITR raised for the length of the import, and otherwise the form is filled
        ' from the database and every tab's textbox colours are reapplied.
        If Dir(streReturnFile) <> "" Then

            blnLoadFormITR = True
            ImportFromXML(streReturnFile)
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase()
            For Each tpage In TabControl1.TabPages
                TextBackColor(tpage)
            Next
        End If

        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtAssesseeName.Text)
        Dim dr As DataRow
        ' The e-filing password is taken from AssesseeInfo only when none is set yet, so a value
        ' that is already set is kept.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                dr = dtAssesseeInfo.Rows(0)
                strefilingPwd = dr("eFilePwd").ToString
            End If
        End If
        ' Looks up the acknowledgement number and filing date of the 'Original' return for this
        ' assessee and AY. Only the first matching row is used, and with no rows the previous
        ' values stay.
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If

        ' blnAutoCalculate was cleared at the start of load and is set again only when a
        ' TaxDetails row exists and its BussIncome gives 0 through Val. A blank value also counts
        ' as 0.
        If dtTaxDetails.Rows.Count > 0 Then
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0.0 Then blnAutoCalculate = True

        End If
ExitHandler:
        Exit Sub
ErrHand:
        ReportErrors()
        LogError("ITeR - FormLoad")
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Fills the header fields from the first AssesseeInfo row, then the bank accounts, then each
    ''' schedule through its own fill routine. An error stops the remaining fills and is logged
    ''' under this routine's name.
    ''' </summary>
    Private Sub FillFromDataBase()
        On Error GoTo ErrHand
        cboCountry.Text = "India"
        txtAY.Text = strAY
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtAssesseeName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString
            txtAY.Text = strAY
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString

            ' The permanent (PA) address is used when ResAddressFlag is blank or "False", and the
            ' residential (RA) address otherwise. The mobile numbers below still come from both
            ' sets.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("RASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("RAPhone").ToString

            End If
            cboCountry.Text = "India"
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
            txtEmail1.Text = dtAssesseeInfo.Rows(0).Item("eFileMail").ToString
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString)
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
            txtAssDesignation.Text = dtAssesseeInfo.Rows(0).Item("Ward").ToString
            txtCIN.Text = dtAssesseeInfo.Rows(0).Item("TrustReg").ToString

            ' Private and Public Company select company type 0 and Foreign Company selects type 1.
            ' Any other status leaves the combo as it is.
            If dtAssesseeInfo.Rows(0).Item("Status").ToString = "Private Company" Or dtAssesseeInfo.Rows(0).Item("Status").ToString = "Public Company" Then
                cboCompanyType.SelectedIndex = 0
            ElseIf dtAssesseeInfo.Rows(0).Item("Status").ToString = "Foreign Company" Then
                cboCompanyType.SelectedIndex = 1
            End If

            ' Representative name, address and PAN are filled only when RepFlag is "True".
            ' Otherwise only the No option is set.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
            Else
                rdoNo.Checked = True
            End If
            txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
            txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
            txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
            ' The verification date is always today, in dd/MM/yyyy format, whatever is stored.
            mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            txtDesignation.Text = dtAssesseeInfo.Rows(0).Item("AuthCap").ToString
            txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
            ' The FPI fields are read only when the table has that column, so an AssesseeInfo
            ' table without it still fills without error.
            If dtAssesseeInfo.Columns.Contains("FPIApplicable") = True Then
                cboFPI.Text = dtAssesseeInfo.Rows(0).Item("FPIApplicable").ToString
                txtSEBIRegNo.Text = dtAssesseeInfo.Rows(0).Item("SEBIRegNo").ToString
            End If

        End If

        Dim ctr As Integer, intI As Short
        ctr = 0
        intI = 0
        Dim dtBank As New DataTable
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & "" : dtBank = GetTable(strsql)

        ' With exactly one bank row, that row goes into the main refund fields and the count is 1.
        ' With several rows, each row marked ECS "Y" overwrites the main fields, so the last one
        ' wins, and the other rows go into grid rows of sprSchBA. Every row adds one to the count.
        ' For example, three rows with one marked "Y" give one main account, two grid rows and
        ' three increments. With zero rows nothing is set.
        If dtBank.Rows.Count = 1 Then
            txtBankName.Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("BankName")), "", dtBank.Rows(ctr).Item("BankName"))
            txtBankAcNumber.Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("AccountNumber")), "", dtBank.Rows(ctr).Item("AccountNumber"))
            txtIFSC.Text = Trim(IIf(IsDBNull(dtBank.Rows(ctr).Item("IFSCCode")), "", dtBank.Rows(ctr).Item("IFSCCode")))
            cboAccType.Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("AccountType")), "", dtBank.Rows(ctr).Item("AccountType"))
            txtNoofBankAcc.Text = 1
        Else
            For ctr = 0 To dtBank.Rows.Count - 1
                If IIf(IsDBNull(dtBank.Rows(ctr).Item("ECS")), "", dtBank.Rows(ctr).Item("ECS")) = "Y" Then
                    txtBankName.Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("BankName")), "", dtBank.Rows(ctr).Item("BankName"))
                    txtBankAcNumber.Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("AccountNumber")), "", dtBank.Rows(ctr).Item("AccountNumber"))
                    txtIFSC.Text = Trim(IIf(IsDBNull(dtBank.Rows(ctr).Item("IFSCCode")), "", dtBank.Rows(ctr).Item("IFSCCode")))
                    cboAccType.Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("AccountType")), "", dtBank.Rows(ctr).Item("AccountType"))
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                Else
                    ' Keeps a spare row below the next write position. For example, with RowCount
                    ' 3 and intI 2, RowCount becomes 4 before row 2 is written.
                    If intI >= (sprSchBA_Sheet1.RowCount - 1) Then sprSchBA_Sheet1.RowCount += 1
                    sprSchBA_Sheet1.Cells(intI, 0).Text = Trim(IIf(IsDBNull(dtBank.Rows(ctr).Item("IFSCCode")), "", dtBank.Rows(ctr).Item("IFSCCode")))
                    sprSchBA_Sheet1.Cells(intI, 1).Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("BankName")), "", dtBank.Rows(ctr).Item("BankName"))
                    sprSchBA_Sheet1.Cells(intI, 2).Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("AccountNumber")), "", dtBank.Rows(ctr).Item("AccountNumber"))
                    sprSchBA_Sheet1.Cells(intI, 3).Text = IIf(IsDBNull(dtBank.Rows(ctr).Item("AccountType")), "", dtBank.Rows(ctr).Item("AccountType"))
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                    intI = intI + 1
                End If
            Next
        End If
        ' SchBBank rows are appended after the Bank rows by carrying on from intI. Here column 3
        ' gets BalanceAmount, and a DBNull becomes an empty string through ToString.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & "" : dt1 = New DataTable : dt1 = GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If intI >= (sprSchBA_Sheet1.RowCount - 1) Then sprSchBA_Sheet1.RowCount += 1

                sprSchBA_Sheet1.Cells((intI), 0).Value = IIf(IsDBNull(dt1.Rows(intM).Item("IFSC").ToString), "", dt1.Rows(intM).Item("IFSC").ToString)
                sprSchBA_Sheet1.Cells((intI), 1).Value = IIf(IsDBNull(dt1.Rows(intM).Item("BankName").ToString), "", dt1.Rows(intM).Item("BankName").ToString)
                sprSchBA_Sheet1.Cells((intI), 2).Value = IIf(IsDBNull(dt1.Rows(intM).Item("AccountNumber").ToString), "", dt1.Rows(intM).Item("AccountNumber").ToString)
                sprSchBA_Sheet1.Cells((intI), 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("BalanceAmount").ToString), "", dt1.Rows(intM).Item("BalanceAmount").ToString)
                txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                intI = intI + 1
            Next

        End If
        ' The schedule fills run in this fixed order, and CalExemptIncome runs last, after every
        ' schedule has been filled.
        FillAuditorDetails_OI_QD()
        FillHoldingStatus_NatureOfCompany()
        FillCompanyDetails()
        FillBalnceSheet()
        FillPLAccount()
        FillScheduleCYLA_BFLA_CFL_UD()
        FillScheduleHP()
        FillScheduleBP()
        FillDepreciation()
        FillScheduleCG()
        FillScheduleOS()
        FillDonations()
        FillDeduction()
        FillScheduleDDT_BBS()
        FillMATCITR6FromComputation()
        FillScheduleTDS()
        FillOtherSchedule()
        FillInterestDetails()
        FillTaxDetails()
        CalExemptIncome()
ExitHandler:
        Exit Sub
ErrHand:
        ReportErrors()
        LogError("ITeR - FillFromDataBase")
        Resume ExitHandler

    End Sub

End Class
