' Loads one assessee's saved return data from the database into the ITR-2 entry form: personal,
' verification and address details, bank accounts, salary, house property, capital gains,
' other-source income and clubbed income. It reads the form-level tables dtAssesseeInfo, dtOption
' and dtTaxDetails, and runs further queries through Connect.GetTable or through SqlClient or
' MySql readers, chosen by blnIsMySql. Most of these queries are keyed by intAssesseeNo and, for
' year-specific tables, by strAY. Values go into text boxes and FarPoint Spread sheets, which grow
' row by row. After each section the code calls that section's change handlers or calculation
' routines, so totals are recomputed before the next section is filled; the remaining schedules
' are handed to separate Fill routines at the end.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports clsGeneral
Imports OpenQA.Selenium

Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Firefox
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Before calling, dtAssesseeInfo, dtOption and dtTaxDetails must hold this assessee's rows and
    ''' intAssesseeNo and strAY must be set, because every section reads them. Sections are filled
    ''' in a fixed order: personal details, bank, salary, house property, capital gains, other
    ''' sources, minor and spouse income, then the remaining schedules.
    ''' </summary>
    Private Sub FillFromDataBase_Bank_Sal_HP_OS()
        ' Counters start at 0 by VB default. intBREntry and intBAEntry are the next free rows in
        ' the foreign and domestic bank sheets, and they carry over from the Bank loop into the
        ' SchBBank loop, so saving-account rows are appended after the bank-master rows instead of
        ' overwriting them. intOtherAllowance is the next free row of the other-allowance sheet
        ' across all employers. intMinorEntry is the next row of the minor income sheet, shared by
        ' minors and spouse entries.
        Dim ctr, intBREntry, intBAEntry, intOtherAllowance, intMinorEntry As Int16
        ' ctrSal is reused later as the source row index for the co-owner and tenant tables; ctrOS
        ' and ctrED walk the other-source and common-expense tables.
        Dim ctrSal, ctrOS, ctrED As Int16
        ' All personal fields come from row 0 only. When dtAssesseeInfo is empty this whole block
        ' is skipped and the controls keep whatever they held, while the bank and later sections
        ' still run.
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            ' The assessment year shown comes from strAY, the same value that filters every
            ' year-specific query below, not from the assessee row.
            txtAY.Text = strAY
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            ' DOB goes through ToString into the masked box, so the text placed there follows the
            ' stored value's string conversion.
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            ' An HUF is verified by its authorised person, so the verification name, father's
            ' name, PAN and place come from the Auth columns; every other status uses the branch
            ' below.
            If cboStatus.Text = "HUF" Then
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
                mskFormDate.Text = Format(DateTime.Now().Date, "dd/MM/yyyy")
                ' Capacity falls back to K-Karta when AuthCap is blank; a stored value is used
                ' unchanged.
                cboCapacity.Text = IIf(dtAssesseeInfo.Rows(0).Item("AuthCap").ToString() = "", "K-Karta", dtAssesseeInfo.Rows(0).Item("AuthCap").ToString())
            Else
                ' RepFlag is compared as text, so only a value whose string form is exactly True
                ' selects the representative's name, father's name and PAN; a blank or False value
                ' falls back to the assessee's own details.
                If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString() = "True" Then
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepfatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
                End If

                ' The form date is always set to today's date as dd/MM/yyyy, whatever was stored.
                ' Capacity defaults to S-Self when AuthCap is blank.
                mskFormDate.Text = Format(DateTime.Now().Date, "dd/MM/yyyy")
                cboCapacity.Text = IIf(dtAssesseeInfo.Rows(0).Item("AuthCap").ToString() = "", "S-Self", dtAssesseeInfo.Rows(0).Item("AuthCap").ToString())

            End If

            ' A blank or False ResAddressFlag takes the permanent (PA) address; any other value
            ' takes the residential (RA) address. txtFormPlace is set again here, so the place
            ' written in the HUF branch above is replaced by the town of whichever address is
            ' chosen.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString() = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString() = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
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
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
            End If

            ' GOVT. is mapped to the combo text Government and any other value is copied; an empty
            ' result becomes NA in the next check.
            If dtAssesseeInfo.Rows(0).Item("EmpCat").ToString() = "GOVT." Then
                cboEmployerCategory.Text = "Government"
            Else
                cboEmployerCategory.Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString()
            End If
            If cboEmployerCategory.Text = "" Then
                cboEmployerCategory.Text = "NA"
            End If

            ' A blank or whitespace-only country name defaults to India.
            If Trim(dtAssesseeInfo.Rows(0).Item("CountryName").ToString) <> "" Then
                cboCountry.Text = dtAssesseeInfo.Rows(0).Item("CountryName").ToString
            Else
                cboCountry.Text = "India"
            End If

            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
            ' Email addresses are trimmed; mobile numbers and the other identifiers are copied
            ' exactly as stored.
            txtEmail1.Text = Trim((dtAssesseeInfo.Rows(0).Item("eFileMail").ToString))
            txtEmail2.Text = Trim((dtAssesseeInfo.Rows(0).Item("eMail2").ToString))
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
            txtAssDesignation.Text = dtAssesseeInfo.Rows(0).Item("Ward").ToString
            txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString()
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString()
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString()


            ' The stored e-filing password is kept in the form-level strefilingPwd rather than
            ' shown in a control.
            strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString
            ' The same RepFlag text test drives the representative radio buttons. When no
            ' representative applies, the three representative inputs are disabled but their text
            ' is left as it was.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString() = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString()
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString()
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString()
            Else
                rdoNo.Checked = True
                txtReprName.Enabled = False
                txtReprAddress.Enabled = False
                mskReprPAN.Enabled = False

            End If
        End If

        ' dtOption is a key/value table. Each key is looked up with DataTable.Select and the first
        ' match's KeyValue is used; a missing key leaves its text box unchanged.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0).Item("KeyValue").ToString
            End If
            If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0).Item("KeyValue").ToString
            End If
            ' The ERI checkbox is only ever ticked here, never cleared: it is checked when a
            ' non-blank intermediary name is stored.
            If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0).Item("KeyValue").ToString
                If txtIntemediaryName.Text.Trim <> "" Then
                    chkERI.Checked = True
                End If
            End If
            If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then
                txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0).Item("KeyValue").ToString
            End If
        End If


        ' Bank master rows for the assessee; this table is not filtered by assessment year.
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo & ""
        Dim dtBank As DataTable
        dtBank = Connect.GetTable(strsql)
        ' With exactly one bank row, that row becomes the refund bank whatever its ECS flag says;
        ' ctr is still 0 here, so row 0 is read.
        If dtBank.Rows.Count = 1 Then

            cboBankFlag.Text = "Yes"
            txtBankName.Text = dtBank.Rows(ctr)("BankName").ToString
            txtBankAcNumber.Text = dtBank.Rows(ctr)("AccountNumber").ToString
            txtIFSC.Text = Trim(dtBank.Rows(ctr)("IFSCCode").ToString)
        Else
            ' With zero or several rows the flag is still set to Yes. Each row marked ECS = Y
            ' fills the refund-bank fields, so if several are marked the last one wins, and
            ' Continue For keeps those rows out of both grids.
            cboBankFlag.Text = "Yes"
            For ctr = 0 To dtBank.Rows.Count - 1
                If dtBank.Rows(ctr)("ECS").ToString = "Y" Then
                    txtBankName.Text = dtBank.Rows(ctr)("BankName").ToString
                    txtBankAcNumber.Text = dtBank.Rows(ctr)("AccountNumber").ToString
                    txtIFSC.Text = Trim(dtBank.Rows(ctr)("IFSCCode").ToString)
                    Continue For
                End If
                ' Each sheet grows whenever its next index reaches RowCount - 1, which keeps one
                ' empty row after the last filled one. Example: with RowCount 3 and intBAEntry 2,
                ' RowCount becomes 4 before row 2 is written.
                If intBAEntry >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                If intBREntry >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount += 1
                ' A SWIFT code longer than two characters marks a foreign account, which goes to
                ' the four-column foreign sheet with its country. Any other row goes to the
                ' domestic sheet, keyed by IFSC.
                If Len(dtBank.Rows(ctr)("SWIFTCode").ToString) > 2 Then
                    sprBankForeign_Sheet1.Cells(intBREntry, 0).Text = Trim(dtBank.Rows(ctr)("SWIFTCode").ToString)
                    sprBankForeign_Sheet1.Cells(intBREntry, 1).Text = dtBank.Rows(ctr)("BankName").ToString
                    sprBankForeign_Sheet1.Cells(intBREntry, 2).Text = dtBank.Rows(ctr)("AccountNumber").ToString
                    sprBankForeign_Sheet1.Cells(intBREntry, 3).Text = dtBank.Rows(ctr)("CountryName").ToString
                    intBREntry += 1
                Else
                    'Domestic Bank
                    sprSchBA_Sheet1.Cells(intBAEntry, 0).Text = Trim(dtBank.Rows(ctr)("IFSCCode").ToString)
                    sprSchBA_Sheet1.Cells(intBAEntry, 1).Text = dtBank.Rows(ctr)("BankName").ToString
                    sprSchBA_Sheet1.Cells(intBAEntry, 2).Text = dtBank.Rows(ctr)("AccountNumber").ToString
                End If

                intBAEntry += 1
            Next
        End If


        'Add the Bank Saving Interest
        If blnIsMySql = False Then
            ' blnIsMySql picks the provider. Both branches run the same query and fill the same
            ' sheets in the same way, so a change to one must be repeated in the other. The shared
            ' connection is opened only if it is not already open and is left open; only the
            ' reader is closed.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo & ""
            Dim cmdBankSaving As New SqlCommand(strsql, cnTPIT)
            Dim dtrBankSaving As SqlDataReader
            dtrBankSaving = cmdBankSaving.ExecuteReader
            If dtrBankSaving.HasRows Then
                Do While dtrBankSaving.Read
                    If intBAEntry >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                    If intBREntry >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount += 1

                    ' Saving-account rows use the same SWIFT-length test, but the code is trimmed
                    ' before its length is checked. The IFSC column here is named IFSC, and a
                    ' domestic row also carries BalanceAmount in column 3.
                    If Len(Trim(dtrBankSaving("SWIFTCode").ToString)) > 2 Then
                        sprBankForeign_Sheet1.Cells(intBREntry, 0).Text = Trim(dtrBankSaving("SWIFTCode").ToString)
                        sprBankForeign_Sheet1.Cells(intBREntry, 1).Text = dtrBankSaving("BankName").ToString
                        sprBankForeign_Sheet1.Cells(intBREntry, 2).Text = dtrBankSaving("AccountNumber").ToString
                        sprBankForeign_Sheet1.Cells(intBREntry, 3).Text = dtrBankSaving("CountryName").ToString
                        intBREntry += 1
                    Else
                        sprSchBA_Sheet1.Cells(intBAEntry, 0).Value = dtrBankSaving("IFSC").ToString
                        sprSchBA_Sheet1.Cells(intBAEntry, 1).Value = dtrBankSaving("BankName").ToString
                        sprSchBA_Sheet1.Cells(intBAEntry, 2).Value = dtrBankSaving("AccountNumber").ToString
                        sprSchBA_Sheet1.Cells(intBAEntry, 3).Value = dtrBankSaving("BalanceAmount").ToString
                        intBAEntry += 1
                    End If

                Loop
            End If
            ' The reader must be closed before another command runs on cnTPIT, because a
            ' SqlConnection allows only one open reader by default.
            dtrBankSaving.Close()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo & ""
            Dim cmdBankSaving As New MySqlCommand(strsql, cnTPITMysql)
            Dim dtrBankSaving As MySqlDataReader
            dtrBankSaving = cmdBankSaving.ExecuteReader
            If dtrBankSaving.HasRows Then
                Do While dtrBankSaving.Read
                    If intBAEntry >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                    If intBREntry >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount += 1

                    If Len(Trim(dtrBankSaving("SWIFTCode").ToString)) > 2 Then
                        sprBankForeign_Sheet1.Cells(intBREntry, 0).Text = Trim(dtrBankSaving("SWIFTCode").ToString)
                        sprBankForeign_Sheet1.Cells(intBREntry, 1).Text = dtrBankSaving("BankName").ToString
                        sprBankForeign_Sheet1.Cells(intBREntry, 2).Text = dtrBankSaving("AccountNumber").ToString
                        sprBankForeign_Sheet1.Cells(intBREntry, 3).Text = dtrBankSaving("CountryName").ToString
                        intBREntry += 1
                    Else
                        sprSchBA_Sheet1.Cells(intBAEntry, 0).Value = dtrBankSaving("IFSC").ToString
                        sprSchBA_Sheet1.Cells(intBAEntry, 1).Value = dtrBankSaving("BankName").ToString
                        sprSchBA_Sheet1.Cells(intBAEntry, 2).Value = dtrBankSaving("AccountNumber").ToString
                        sprSchBA_Sheet1.Cells(intBAEntry, 3).Value = dtrBankSaving("BalanceAmount").ToString
                        intBAEntry += 1
                    End If

                Loop
            End If
            ' A MySql connection also allows only one open reader at a time, so this close must
            ' come before the next query on cnTPITMysql.
            dtrBankSaving.Close()
        End If


        'Salary
        Dim dtSal As New DataTable
        Dim ctr2 As Int16

        ' Salary comes from SalaryForm16 for this year. SalMain is used only when SalaryForm16 has
        ' no rows, so the two sources are never mixed.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"

        dtSal = Connect.GetTable(strsql)
        Dim dTemp As Double
        If dtSal.Rows.Count > 0 Then
            For ctrSal = 0 To dtSal.Rows.Count - 1
                ' Each salary record takes its own row, indexed by ctrSal, and a spare empty row
                ' is kept after it.
                If ctrSal >= sprSalary_Sheet1.RowCount - 1 Then sprSalary_Sheet1.RowCount += 1
                sprSalary_Sheet1.Cells(ctrSal, 0).Text = dtSal.Rows(ctrSal).Item("EmployerName").ToString
                ' Employer PAN and address are looked up by EmployerId; if no employer row
                ' matches, columns 1 to 5 stay as they were.
                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & dtSal.Rows(ctrSal).Item("EmployerId").ToString & "'"
                Dim dtEmployer As DataTable
                dtEmployer = Connect.GetTable(strsql)
                If dtEmployer.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(ctrSal, 1).Text = dtEmployer.Rows(0).Item("PAN").ToString
                    sprSalary_Sheet1.Cells(ctrSal, 2).Text = dtEmployer.Rows(0).Item("EmpAddress").ToString
                    sprSalary_Sheet1.Cells(ctrSal, 3).Text = dtEmployer.Rows(0).Item("EmpCity").ToString
                    sprSalary_Sheet1.Cells(ctrSal, 4).Text = dtEmployer.Rows(0).Item("EmpState").ToString
                    sprSalary_Sheet1.Cells(ctrSal, 5).Text = dtEmployer.Rows(0).Item("PIN").ToString
                End If

                ' Column 6 is salary net of exempt allowances. Example: SalaryProvision 500000 and
                ' AllowanceExempt 20000 give 480000. Val turns blank or non-numeric text into 0.
                sprSalary_Sheet1.Cells(ctrSal, 6).Text = Val(dtSal.Rows(ctrSal).Item("SalaryProvision").ToString) - Val(dtSal.Rows(ctrSal).Item("AllowanceExempt").ToString)
                ' Professional tax is held in dTemp until column 15 is written after the allowance
                ' loop.
                dTemp = Val(dtSal.Rows(ctrSal).Item("ProfTax").ToString)

                ' Allowances are matched by the record's 1-based position (ctrSal + 1) in
                ' SalAllow10's EmployerId, not by SalaryForm16's EmployerId column. The first
                ' salary row therefore picks up allowances stored under EmployerId 1, the second
                ' those stored under 2, and so on.
                strsql = "Select * FROM SalAllow10 WHERE EmployerId=" & ctrSal + 1 & " AND AssesseeNo = " & intAssesseeNo & " And AY = '" & strAY & "'"
                dtEmployer.Clear()
                dtEmployer = Connect.GetTable(strsql)

                For ctr2 = 0 To dtEmployer.Rows.Count - 1
                    ' The upper-cased description sorts each allowance into a bucket: transport or
                    ' travel into column 7, tax paid by the employer on perquisites into column 8,
                    ' house rent into column 9, and anything else into column 10. Buckets
                    ' accumulate, so two HRA rows of 6000 and 4000 leave 10000 in column 9.
                    Select Case UCase(dtEmployer.Rows(ctr2).Item("AllowDesc"))
                        Case "TRANSPORT ALLOWANCE", "TRAVEL CONCESSION/ASSISTANCE RECEIVED [(SEC. 10(5)]", "SEC 10(5)-LEAVE TRAVEL ALLOWANCE"
                            sprSalary_Sheet1.Cells(ctrSal, 7).Text = Val(sprSalary_Sheet1.Cells(ctrSal, 7).Value) + Val(dtEmployer.Rows(ctr2).Item("AllowAmount").ToString)
                        Case "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE", "Sec 10(10CC) Tax Paid by Employer on non-monetary perquisite", "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE [(SEC. 10(10CC)]"
                            sprSalary_Sheet1.Cells(ctrSal, 8).Text = Val(sprSalary_Sheet1.Cells(ctrSal, 8).Value) + Val(dtEmployer.Rows(ctr2).Item("AllowAmount").ToString)

                        Case "HOUSE RENT ALLOWANCE", "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT", "SEC 10(13A)-HOUSE RENT ALLOWANCE"
                            sprSalary_Sheet1.Cells(ctrSal, 9).Text = Val(sprSalary_Sheet1.Cells(ctrSal, 9).Value) + Val(dtEmployer.Rows(ctr2).Item("AllowAmount").ToString)
                        Case Else
                            sprSalary_Sheet1.Cells(ctrSal, 10).Text = Val(sprSalary_Sheet1.Cells(ctrSal, 10).Value) + Val(dtEmployer.Rows(ctr2).Item("AllowAmount").ToString)
                            ' Every unmatched allowance is also listed on its own new row of the
                            ' other-allowance sheet, with column 0 holding the 1-based employer
                            ' position.
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1
                            ' Descriptions that begin with Sec are kept as the code in column 1,
                            ' with column 3 left empty. All others are coded OTH, with the
                            ' free-text description in column 3. The test is case-sensitive on the
                            ' stored text.
                            If dtEmployer.Rows(ctr2).Item("AllowDesc").ToString.StartsWith("Sec") = True Then
                                sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 0).Text = ctrSal + 1
                                sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 1).Text = dtEmployer.Rows(ctr2).Item("AllowDesc").ToString
                                sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 3).Text = ""
                                sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 2).Value = Val(dtEmployer.Rows(ctr2).Item("AllowAmount").ToString)
                            Else
                                sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 0).Text = ctrSal + 1
                                sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 1).Value = "OTH"

                                sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 3).Text = dtEmployer.Rows(ctr2).Item("AllowDesc").ToString
                                sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 2).Value = Val(dtEmployer.Rows(ctr2).Item("AllowAmount").ToString)
                            End If
                            intOtherAllowance = intOtherAllowance + 1
                    End Select


                Next

                ' Perquisites go to column 13 and profit in lieu of salary to column 14, both
                ' copied as text without Val.
                sprSalary_Sheet1.Cells(ctrSal, 13).Text = dtSal.Rows(ctrSal).Item("ValuePerk").ToString
                sprSalary_Sheet1.Cells(ctrSal, 14).Text = dtSal.Rows(ctrSal).Item("ProfitLieo").ToString

                'Added Professional Tax and Entertaimnent Allowance in 16(ii)
                sprSalary_Sheet1.Cells(ctrSal, 15).Text = dTemp + Val(dtSal.Rows(ctrSal).Item("EntertainmentAllow").ToString)

            Next
        Else
            ' Fallback source: SalMain rows. Here the employer name itself comes from
            ' EmployerDetails rather than from the salary row.
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
            dtSal = New DataTable
            dtSal = Connect.GetTable(strsql)
            If dtSal.Rows.Count > 0 Then
                For ctrSal = 0 To dtSal.Rows.Count - 1
                    If ctrSal >= sprSalary_Sheet1.RowCount - 1 Then sprSalary_Sheet1.RowCount += 1
                    Dim intSalaryCode As Long
                    ' The EmployerId text is converted implicitly to Long, so a blank or
                    ' non-numeric value raises a conversion error here.
                    intSalaryCode = dtSal.Rows(ctrSal).Item("EmployerId").ToString
                    strsql = "Select * FROM EmployerDetails WHERE EmpId=" & intSalaryCode & ""
                    Dim dtEmployer As DataTable
                    dtEmployer = Connect.GetTable(strsql)
                    If dtEmployer.Rows.Count > 0 Then
                        sprSalary_Sheet1.Cells(ctrSal, 0).Text = dtEmployer.Rows(0).Item("EmpName").ToString
                        sprSalary_Sheet1.Cells(ctrSal, 1).Text = dtEmployer.Rows(0).Item("PAN").ToString
                        sprSalary_Sheet1.Cells(ctrSal, 2).Text = dtEmployer.Rows(0).Item("EmpAddress").ToString
                        sprSalary_Sheet1.Cells(ctrSal, 3).Text = dtEmployer.Rows(0).Item("EmpCity").ToString
                        sprSalary_Sheet1.Cells(ctrSal, 4).Text = dtEmployer.Rows(0).Item("EmpState").ToString
                        sprSalary_Sheet1.Cells(ctrSal, 5).Text = dtEmployer.Rows(0).Item("PIN").ToString
                    End If

                    ' Every amount goes through Val, so missing values count as 0.
                    Dim dSalary, dAllowExempt, dProfTax, dPerquisite, dEntAllow As Double
                    dSalary = Val(dtSal.Rows(ctrSal).Item("BasicAndAllo").ToString)
                    dAllowExempt = Val(dtSal.Rows(ctrSal).Item("AllowanceExempt").ToString)
                    dProfTax = Val(dtSal.Rows(ctrSal).Item("ProfTax").ToString)
                    dPerquisite = Val(dtSal.Rows(ctrSal).Item("Perquisite").ToString)
                    dEntAllow = Val(dtSal.Rows(ctrSal).Item("EntAllowances").ToString().ToString)
                    'Quantum & Exempt Allowances
                    sprSalary_Sheet1.Cells(ctrSal, 6).Value = dSalary - dAllowExempt
                    ' A row is added to the other-allowance sheet for each salary record, but it
                    ' is filled, and intOtherAllowance advanced, only when the exempt allowance is
                    ' positive. That amount is entered as a single OTH row described as Other
                    ' Allowances.
                    sprOtherAllowanceDetails_Sheet1.RowCount += 1
                    If dAllowExempt > 0 Then
                        sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 0).Text = ctrSal + 1
                        sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 1).Value = "OTH"
                        sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 3).Text = "Other Allowances"
                        sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowance, 2).Value = dAllowExempt
                        intOtherAllowance += 1
                    End If
                    ' Column 10 receives the whole exempt amount; columns 7 to 9 are not filled
                    ' from this source.
                    sprSalary_Sheet1.Cells(ctrSal, 10).Value = dAllowExempt
                    'Perquisite
                    With sprSalary_Sheet1
                        ' Column 15 combines professional tax with entertainment allowance, the
                        ' same pairing the Form16 branch uses.
                        .Cells(ctrSal, 13).Text = dPerquisite
                        .Cells(ctrSal, 15).Text = dProfTax + dEntAllow
                    End With
                Next
            End If


        End If
        ' The change handlers are called directly to recompute dependent totals: first the
        ' other-allowance sheet with null arguments, then the salary sheet with a synthetic change
        ' at cell (0, 0).
        sprOtherAllowanceDetails_Sheet1_Changed(Nothing, Nothing)
        sprSalary_Change(New Object, New ChangeEventArgs(New SpreadView(sprSalary), 0, 0))

        'House Property
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo & " And AY = '" & strAY & "' order by SrNo"

        ' Properties are laid out one per column, starting at column 1. The data-only clear wipes
        ' values from column 1 onward, leaves column 0 and cell formatting in place, and then the
        ' properties are refilled.
        With sprHouseProperty_Sheet1
            .ClearRange(0, 1, .RowCount - 1, .ColumnCount - 1, True)

        End With


        Dim dtHouseProperty As DataTable
        Dim strCountString As String
        Dim strLetOutPercent As String
        Dim dTemp1 As Double
        dtHouseProperty = Connect.GetTable(strsql)
        If dtHouseProperty.Rows.Count > 0 Then
            For ctr2 = 0 To dtHouseProperty.Rows.Count - 1
                strLetOutPercent = ""
                ' Property n goes to column n+1. When that column does not exist yet,
                ' HPAdvanceNext is called before any cell in it is written.
                If ctr2 + 1 >= sprHouseProperty_Sheet1.ColumnCount Then HPAdvanceNext()
                dTemp1 = 0
                sprHouseProperty_Sheet1.Cells(0, ctr2 + 1).Text = dtHouseProperty.Rows(ctr2).Item("Address").ToString
                sprHouseProperty_Sheet1.Cells(1, ctr2 + 1).Text = dtHouseProperty.Rows(ctr2).Item("City").ToString
                sprHouseProperty_Sheet1.Cells(2, ctr2 + 1).Text = dtHouseProperty.Rows(ctr2).Item("State").ToString
                sprHouseProperty_Sheet1.Cells(3, ctr2 + 1).Text = dtHouseProperty.Rows(ctr2).Item("Pin").ToString
                sprHouseProperty_Sheet1.Cells(19, ctr2 + 1).Text = dtHouseProperty.Rows(ctr2).Item("CountryName").ToString
                sprHouseProperty_Sheet1.Cells(20, ctr2 + 1).Text = dtHouseProperty.Rows(ctr2).Item("ZipCode").ToString

                ' A DBNull co-owned flag is treated as False.
                sprHouseProperty_Sheet1.Cells(4, ctr2 + 1).Value = IIf(IsDBNull(dtHouseProperty.Rows(ctr2).Item("IsPropertyCoOwned")), False, dtHouseProperty.Rows(ctr2).Item("IsPropertyCoOwned"))

                ' The share is stored as text such as 50%. The percent sign is stripped and the
                ' number divided by 100, so 50% becomes 0.5 in row 5.
                strCountString = dtHouseProperty.Rows(ctr2).Item("YourPercentage").ToString
                strCountString = strCountString.Replace("%", "").Trim()
                sprHouseProperty_Sheet1.Cells(5, ctr2 + 1).Value = Val(strCountString) / 100

                ' A property that is not co-owned, or whose flag cell is blank, is set to a full
                ' share of 1 whatever percentage was stored.
                If sprHouseProperty_Sheet1.Cells(4, ctr2 + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, ctr2 + 1).Text = "" Then
                    sprHouseProperty_Sheet1.Cells(5, ctr2 + 1).Value = 1
                End If

                ' Let-out takes precedence: a positive PercentLetOut marks the property Let Out,
                ' and that value becomes the multiplier for the amounts below. Otherwise a
                ' positive self-occupied percentage gives Deemed let out or Self-Occupied. With
                ' neither, the type cell stays as cleared.
                If Val(dtHouseProperty.Rows(ctr2).Item("PercentLetOut").ToString) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, ctr2 + 1).Text = "Let Out"
                    strLetOutPercent = Val(dtHouseProperty.Rows(ctr2).Item("PercentLetOut").ToString)
                ElseIf Val(dtHouseProperty.Rows(ctr2).Item("PercentSO").ToString) > 0 Then
                    If dtHouseProperty.Rows(ctr2).Item("DeemedTobeLetout").ToString = "Deemed to be let out" Then
                        sprHouseProperty_Sheet1.Cells(6, ctr2 + 1).Text = "Deemed let out"
                    Else
                        sprHouseProperty_Sheet1.Cells(6, ctr2 + 1).Text = "Self-Occupied"
                    End If
                End If
                'HP11
                sprHouseProperty_Sheet1.Cells(9, ctr2 + 1).Value = Val(dtHouseProperty.Rows(ctr2).Item("RentReceived").ToString)

                dTemp1 = Val(dtHouseProperty.Rows(ctr2).Item("AnnualLatableValue").ToString)

                ' Row 9 takes the greater of rent received and the annual letable value, after the
                ' letable value is scaled by the let-out multiplier, which is 1 when no let-out
                ' percentage was read. Example: rent 100000 and letable value 120000 with no
                ' let-out percentage give 120000. When the letable value does not exceed rent, the
                ' rent stands.
                If dTemp1 > Val(sprHouseProperty_Sheet1.Cells(9, ctr2 + 1).Value) Then
                    dTemp1 = dTemp1 * IIf(Val(strLetOutPercent) = 0, 1, Val(strLetOutPercent))
                    If Val(sprHouseProperty_Sheet1.Cells(9, ctr2 + 1).Value) < dTemp1 Then
                        sprHouseProperty_Sheet1.Cells(9, ctr2 + 1).Value = dTemp1
                    End If

                End If

                'HP12
                sprHouseProperty_Sheet1.Cells(10, ctr2 + 1).Value = Math.Round(Val(dtHouseProperty.Rows(ctr2).Item("UnRealizedRent").ToString) * IIf(Val(strLetOutPercent) = 0, 1, Val(strLetOutPercent)))

                'HP13
                sprHouseProperty_Sheet1.Cells(11, ctr2 + 1).Value = Math.Round(Val(dtHouseProperty.Rows(ctr2).Item("MunicipalTax").ToString) * IIf(Val(strLetOutPercent) = 0, 1, Val(strLetOutPercent)))
                'HP16
                sprHouseProperty_Sheet1.Cells(16, ctr2 + 1).Value = Val(dtHouseProperty.Rows(ctr2).Item("TotalDeduction").ToString)
                ' Unrealised rent and municipal tax are scaled by the same multiplier and rounded;
                ' total deduction is copied as is. HPCalculation recomputes this property's column
                ' before the next one is filled, and the sheet's change handler runs once after
                ' all columns are done.
                HPCalculation(ctr2 + 1)

            Next
            sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))
        End If

        'Co-Owners Details are filled here
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo & " And AY = '" & strAY & "' and HPNo>0 order by HPNO"
        ' The same DataTable variable is reused for co-owners and then tenants. Clear only empties
        ' the old table before the variable is pointed at the new query result.
        dtHouseProperty.Clear()
        dtHouseProperty = Connect.GetTable(strsql)

        ' Only co-owner rows with HPNo above 0 are read, in HPNo order, one sheet row per
        ' co-owner.
        With sprITR2CoOwnerProp_Sheet1
            .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
        End With


        ctr2 = 0
        For ctrSal = 0 To dtHouseProperty.Rows.Count - 1
            ' The co-owner and tenant sheets grow only when the index reaches RowCount, so no
            ' spare row is kept after them.
            If ctr2 >= sprITR2CoOwnerProp_Sheet1.RowCount Then sprITR2CoOwnerProp_Sheet1.RowCount += 1
            sprITR2CoOwnerProp_Sheet1.Cells(ctr2, 0).Text = dtHouseProperty.Rows(ctrSal).Item("HPNo").ToString
            sprITR2CoOwnerProp_Sheet1.Cells(ctr2, 1).Text = dtHouseProperty.Rows(ctrSal).Item("NameOfCowner").ToString
            sprITR2CoOwnerProp_Sheet1.Cells(ctr2, 2).Text = dtHouseProperty.Rows(ctrSal).Item("PANOfCowner").ToString

            strCountString = dtHouseProperty.Rows(ctrSal).Item("SharePercent").ToString

            strCountString = strCountString.Replace("%", "").Trim()
            ' Unlike the property sheet, the co-owner share stays a plain percentage: 25% is
            ' entered as 25, not 0.25.
            sprITR2CoOwnerProp_Sheet1.Cells(ctr2, 3).Text = Val(strCountString)
            ctr2 += 1
        Next
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo & "' and AY='" & strAY & "' order by HPNO"
        dtHouseProperty.Clear()
        dtHouseProperty = Connect.GetTable(strsql)

        With Me.sprTenantDetails_Sheet1
            .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
        End With

        ctr2 = 0
        For ctrSal = 0 To dtHouseProperty.Rows.Count - 1
            If ctrSal >= sprTenantDetails_Sheet1.RowCount Then sprTenantDetails_Sheet1.RowCount += 1
            ' Tenant rows with neither name nor PAN are skipped. ctr2 advances only for rows
            ' actually written, so the filled rows stay contiguous, while the sheet is grown
            ' according to the source index ctrSal.
            If dtHouseProperty.Rows(ctrSal).Item("NameOfTenant").ToString <> "" Or dtHouseProperty.Rows(ctrSal).Item("PANOfTenant").ToString <> "" Then
                sprTenantDetails_Sheet1.Cells(ctr2, 0).Text = dtHouseProperty.Rows(ctrSal).Item("HPNo").ToString
                sprTenantDetails_Sheet1.Cells(ctr2, 1).Text = dtHouseProperty.Rows(ctrSal).Item("NameOfTenant").ToString
                sprTenantDetails_Sheet1.Cells(ctr2, 2).Text = dtHouseProperty.Rows(ctrSal).Item("PANOfTenant").ToString
                ctr2 += 1
            End If

        Next

        ' Only the first HPOtherDetail row is read, and only its ArrearsRent is shown. AY is
        ' passed as a parameter while the assessee number is concatenated into the text.
        strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo & " and AY=@AY"
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmdOtherHPDetail As New SqlCommand(strsql, cnTPIT)
            cmdOtherHPDetail.Parameters.AddWithValue("@AY", strAY)
            Dim dtrHPDetail As SqlDataReader
            dtrHPDetail = cmdOtherHPDetail.ExecuteReader
            If dtrHPDetail.HasRows Then
                dtrHPDetail.Read()
                txtArrearsOfRent.Text = dtrHPDetail("ArrearsRent").ToString

            End If
            dtrHPDetail.Close()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmdOtherHPDetail As New MySqlCommand(strsql, cnTPITMysql)
            cmdOtherHPDetail.Parameters.AddWithValue("@AY", strAY)
            Dim dtrHPDetail As MySqlDataReader
            dtrHPDetail = cmdOtherHPDetail.ExecuteReader
            If dtrHPDetail.HasRows Then
                dtrHPDetail.Read()
                txtArrearsOfRent.Text = dtrHPDetail("ArrearsRent").ToString

            End If
            dtrHPDetail.Close()
        End If


        ' Capital gains are filled before CalculateTotalCG runs, so the total is computed from the
        ' freshly loaded schedule.
        FillScheduleCG()

        CalculateTotalCG()
        'Other Sources
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo & "'  and AY='" & strAY.ToString() & "' and MinorNo='0'"
        ' Only rows with MinorNo 0 are read here; OthPersonIncome further down supplies the minor
        ' income sheet.
        Dim dtOS As DataTable
        Dim strOIS, strOIOI As String
        Dim dRent, dWinnings, dinvIncome, dOtherIncome, dDepreciation As Double
        ' dOS115threeB collects the expenses claimed against most heads and ends up in
        ' txtExpensesSec57. The other accumulators feed the special-rate rows of sprOSOther and
        ' the text boxes after the loop.
        Dim dHorseInc, dHorseExp, dOS115BBDA, dOS115E, dOS115BBG, dOS115BBF, dOS115threeB, dDividend As Double
        dtOS = Connect.GetTable(strsql)
        For ctrOS = 0 To dtOS.Rows.Count - 1
            strOIS = UCase(dtOS.Rows(ctrOS).Item("strOthIncomeSource").ToString)
            strOIOI = dtOS.Rows(ctrOS).Item("OthIncOthInfo").ToString

            ' The source name is upper-cased before matching, but OthIncOthInfo is compared in its
            ' stored case.
            Select Case strOIS
                Case "OTHER DIVIDEND"
                    dDividend = dDividend + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                ' PPF interest rows are matched and then ignored, adding to no total.
                Case "PPF INTEREST"

                Case "INCOME FROM OWNING RACE HORSES"
                    dHorseInc = dHorseInc + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dHorseExp = dHorseExp + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    dOS115BBDA = dOS115BBDA + Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString)

                ' For sections 59 and 58, the exact OthIncOthInfo text decides whether the
                ' race-horse box or the general box is filled. Each assignment overwrites the box,
                ' so a later matching row replaces an earlier one instead of adding to it.
                Case "DEEMED INCOME CHARGEABLE TO TAX U/S 59"
                    If strOIOI = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    Else
                        txtOSDed59.Text = Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    End If

                Case "DEDUCTION NOT ALLOWABLE U/S 58"
                    If strOIOI = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    Else
                        txtOSDed58.Text = Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    End If
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                ' Deemed income goes to rows 0 to 5 of sprOtherGross, chosen by the exact sub-head
                ' text, using the taxable amount. A sub-head not listed is dropped, although its
                ' expenses are still added. sprOtherGross_Change runs after each such row and
                ' again after the loop.
                Case "DEEMED INCOME U/S 115BBE"
                    Select Case strOIOI
                        Case "Cash credits u/s 68"
                            sprOtherGross_Sheet1.Cells(0, 1).Text = Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString)
                        Case "Unexplained investments u/s 69"
                            sprOtherGross_Sheet1.Cells(1, 1).Text = Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString)
                        Case "Unexplained money etc. u/s 69A"
                            sprOtherGross_Sheet1.Cells(2, 1).Text = Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString)
                        Case "Undisclosed investments etc. u/s 69B"
                            sprOtherGross_Sheet1.Cells(3, 1).Text = Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString)
                        Case "Unexplained expenditurte etc. u/s 69C"
                            sprOtherGross_Sheet1.Cells(4, 1).Text = Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString)
                        Case "Amount borrowed or repaid on hundi u/s 69D"
                            sprOtherGross_Sheet1.Cells(5, 1).Text = Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString)
                    End Select
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)
                    sprOtherGross_Change(Nothing, Nothing)

                Case "INCOME FROM PATENT U/S 115BBF"
                    dOS115BBF = dOS115BBF + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                ' For family pension, the untaxed part (income minus taxable amount) is counted as
                ' the expense. Example: pension 60000 with taxable 45000 adds 60000 to other
                ' income and 15000 to the expenses.
                Case "FAMILY PENSION"
                    dOtherIncome = dOtherIncome + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString) - Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString)

                ' When the gift income is positive, per-asset totals come from OthIncomeImmovable
                ' grouped by AssetType and go to rows 8, 9, 11 or 12; any other asset type goes to
                ' row 10. If both gift headings occur, the query runs twice and writes the same
                ' cells again.
                Case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION", "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)"
                    If Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString) > 0 Then

                        strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'group by AssetType"
                        Dim dtImmovable As DataTable
                        dtImmovable = Connect.GetTable(strsql)
                        For ctrImm As Int16 = 0 To dtImmovable.Rows.Count - 1
                            Select Case dtImmovable.Rows(ctrImm).Item("AssetType").ToString
                                Case "Money"
                                    sprOtherGross_Sheet1.Cells(8, 1).Text = Val(dtImmovable.Rows(ctrImm).Item("Difference").ToString)
                                Case "ImmovableWithoutConsideration"
                                    sprOtherGross_Sheet1.Cells(9, 1).Text = Val(dtImmovable.Rows(ctrImm).Item("Difference").ToString)
                                Case "OthWithoutConsideration"
                                    sprOtherGross_Sheet1.Cells(11, 1).Text = Val(dtImmovable.Rows(ctrImm).Item("Difference").ToString)
                                Case "OthInadequateConsideration"
                                    sprOtherGross_Sheet1.Cells(12, 1).Text = Val(dtImmovable.Rows(ctrImm).Item("Difference").ToString)
                                Case Else
                                    sprOtherGross_Sheet1.Cells(10, 1).Text = Val(dtImmovable.Rows(ctrImm).Item("Difference").ToString)
                            End Select
                        Next
                    End If
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                Case "INVESTMENT INCOME U/S 115E(A)"
                    dOS115E = dOS115E + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                ' These heads add to whatever the text box already holds, so amounts from several
                ' rows accumulate on screen. txtOSbnksaving is topped up again later with the
                ' minors' 80TTA amount.
                Case "BANK SAVING A/C INTEREST", "POST OFFICE INTEREST"
                    txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                Case "INTEREST ON FIXED DEPOSITES", "INTEREST ON FIXED(TERM) DEPOSITES", "BANK FDR INTEREST"
                    txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                Case "INTEREST ON IT REFUND"
                    txtOSTaxRefund.Text = Val(txtOSTaxRefund.Text) + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                Case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG"
                    dOS115BBG = dOS115BBG + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                    dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)

                ' Heads not listed above are classified by substring in this order. Sukanya and
                ' Member of Parliament allowance rows, and rows whose info mentions EXEMPT, are
                ' skipped. After that come INTEREST, then RENT, then WINNINGS. A name containing
                ' both INTEREST and RENT counts as interest. Winnings add no expenses.
                Case Else

                    'Remaining can be picked from Masters and pass those which has value

                    If strOIS.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then

                    ElseIf strOIS.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") Then

                    ElseIf UCase(strOIOI).Contains("EXEMPT") Then

                    ElseIf strOIS.Contains("INTEREST") Then
                        dinvIncome = dinvIncome + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                        dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)
                    ElseIf strOIS.Contains("RENT") Then
                        dRent += dtOS.Rows(ctrOS).Item("OthIncome")
                        dOS115threeB += dtOS.Rows(ctrOS).Item("OthIncExpenses")
                    ElseIf strOIS.Contains("WINNINGS") Then
                        dWinnings += dtOS.Rows(ctrOS).Item("OthIncome")
                    Else
                        ' Any remaining head counts as other income only when its taxable amount
                        ' is non-zero and its info is not marked exempt.
                        If (Val(dtOS.Rows(ctrOS).Item("OthIncTaxable").ToString) <> 0) And (UCase(strOIOI).Contains("EXEMPT")) = False Then
                            dOtherIncome = dOtherIncome + Val(dtOS.Rows(ctrOS).Item("OthIncome").ToString)
                            dOS115threeB = dOS115threeB + Val(dtOS.Rows(ctrOS).Item("OthIncExpenses").ToString)
                        End If
                    End If
            End Select

        Next
        sprOtherGross_Change(Nothing, Nothing)

        'Deduction and Exemption
        'Deduction
        strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo & "'  and AY='" & strAY.ToString() & "'"
        Dim dtOEDeduction As New DataTable
        dtOEDeduction = Connect.GetTable(strsql)
        ' Common expenses are split in two: depreciation, kept apart for txtDepreciationSec57, and
        ' everything else, which joins the section 57 expense total.
        For ctrED = 0 To dtOEDeduction.Rows.Count - 1
            strOIS = dtOEDeduction.Rows(ctrED).Item("ExpenseDescription")
            Select Case strOIS
                Case "Depreciation"
                    dDepreciation += dtOEDeduction.Rows(ctrED).Item("Amount")
                Case Else
                    dOS115threeB += dtOEDeduction.Rows(ctrED).Item("Amount")

            End Select
        Next

        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo & " And AY='" & strAY.ToString() & "'"
        dtOS = New DataTable
        dtOS = Connect.GetTable(strsql)
        Dim ctrOthExmpt As Integer
        ' Exempt-income rows are appended after the rows already present, counted with
        ' NonEmptyRowCount, so entries placed earlier are kept.
        ctrOthExmpt = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
        Dim d80ttaMinor As Double
        d80ttaMinor = 0
        For ctr = 0 To dtOS.Rows.Count - 1
            If ctrOthExmpt >= sprOtherExemptDetails_Sheet1.RowCount Then sprOtherExemptDetails_Sheet1.RowCount += 1
            If intMinorEntry >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            sprMinorIncome_Sheet1.Cells(intMinorEntry, 0).Text = dtOS.Rows(ctr).Item("MinorName").ToString
            sprMinorIncome_Sheet1.Cells(intMinorEntry, 1).Text = dtOS.Rows(ctr).Item("MinorPAN").ToString
            sprMinorIncome_Sheet1.Cells(intMinorEntry, 2).Text = dtOS.Rows(ctr).Item("Relation").ToString
            sprMinorIncome_Sheet1.Cells(intMinorEntry, 3).Text = dtOS.Rows(ctr).Item("NatureOfIncome").ToString
            sprMinorIncome_Sheet1.Cells(intMinorEntry, 4).Value = Val(dtOS.Rows(ctr).Item("Income").ToString)
            ' For each minor, income above 1500 is reduced by the 1500 exemption under section
            ' 10(32), which is recorded as a separate exempt row. Example: income 4000 shows 2500
            ' plus an exempt row of 1500; income 1000 shows 0 plus an exempt row of 1000. The
            ' minor's 80TTA amount is accumulated only when income exceeds 1500.
            If Val(sprMinorIncome_Sheet1.Cells(intMinorEntry, 4).Value) > 1500 Then
                sprMinorIncome_Sheet1.Cells(intMinorEntry, 4).Value = Val(sprMinorIncome_Sheet1.Cells(intMinorEntry, 4).Value) - 1500
                d80ttaMinor += Val(dtOS.Rows(ctr).Item("BankSavingInt80TTA").ToString)
                sprOtherExemptDetails_Sheet1.Cells(ctrOthExmpt, 0).Text = "Minor Income Exempt u/s 10(32)"
                sprOtherExemptDetails_Sheet1.Cells(ctrOthExmpt, 1).Text = 1500
                ctrOthExmpt += 1
            Else
                sprMinorIncome_Sheet1.Cells(intMinorEntry, 4).Value = 0
                sprOtherExemptDetails_Sheet1.Cells(ctrOthExmpt, 0).Text = "Minor Income Exempt u/s 10(32)"
                sprOtherExemptDetails_Sheet1.Cells(ctrOthExmpt, 1).Text = Val(dtOS.Rows(ctr).Item("Income").ToString)
                ctrOthExmpt += 1
            End If

            intMinorEntry = intMinorEntry + 1
        Next

        'Spouce Details
        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo & "'  and AY='" & strAY.ToString() & "'"
        ' Only the first OthIncOfRelative row is used. Each non-zero amount (spouse income, assets
        ' to spouse, assets to son's wife) gets its own minor-sheet row, but only column 4 is
        ' written, and the sheet is grown before each test even when the amount is zero.
        dtOS = New DataTable
        dtOS = Connect.GetTable(strsql)
        If dtOS.Rows.Count > 0 Then

            If intMinorEntry >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dtOS.Rows(0).Item("SpouceIncome").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intMinorEntry, 4).Value = Val(dtOS.Rows(0).Item("SpouceIncome").ToString)
                intMinorEntry += 1
            End If

            If intMinorEntry >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dtOS.Rows(0).Item("AssetToSpouce").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intMinorEntry, 4).Value = Val(dtOS.Rows(0).Item("AssetToSpouce").ToString)
                intMinorEntry += 1
            End If

            If intMinorEntry >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dtOS.Rows(0).Item("AssetToSunsWife").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intMinorEntry, 4).Value = Val(dtOS.Rows(0).Item("AssetToSunsWife").ToString)
                intMinorEntry += 1
            End If

        End If

        ' The accumulated heads are shown once the loop is over. Dividends, other interest and
        ' rent replace any earlier text rather than adding to it.
        txtDividendsIncome.Text = dDividend


        txtOSotherinterest.Text = dinvIncome
        txtRentalIncome.Text = dRent
        Dim intOSClubbing As Int16 = 0

        ' When tax details exist, the minors' 80TTA amount moves into bank saving interest and out
        ' of other income, which also gains the stored clubbing income. Example: clubbing 10000
        ' and 80TTA 2000 add 2000 to bank saving interest and 8000 to other income.
        If dtTaxDetails.Rows.Count > 0 Then
            txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + d80ttaMinor
            dOtherIncome = dOtherIncome + Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString) - d80ttaMinor
        End If

        ' sprOSOther rows are filled in a fixed order, starting with Others, and intOSClubbing
        ' tracks the next free row; when other income is zero, the first special-rate head takes
        ' row 0. Each later head grows the sheet so that a spare row is kept.
        If dOtherIncome <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = dOtherIncome
            intOSClubbing = intOSClubbing + 1

        End If

        ' The AnonymousDonation amount from OthIncOfRelative is added to the 115BBDA dividends,
        ' but only when those dividends are positive.
        If dOS115BBDA > 0 Then

            strsql = "select AnonymousDonation from OthIncOfRelative where AssesseeNo='" & intAssesseeNo & "'  and AY='" & strAY.ToString() & "'"
            dOS115BBDA = dOS115BBDA + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            If intOSClubbing >= sprOSOther_Sheet1.RowCount - 1 Then sprOSOther_Sheet1.RowCount += 1
            sprOSOther_Sheet1.Cells(intOSClubbing, 0).Text = "115BBDA -Dividend income from domestic company"
            sprOSOther_Sheet1.Cells(intOSClubbing, 1).Value = dOS115BBDA
            intOSClubbing = intOSClubbing + 1
        End If

        If dOS115E > 0 Then
            If intOSClubbing >= sprOSOther_Sheet1.RowCount - 1 Then sprOSOther_Sheet1.RowCount += 1
            sprOSOther_Sheet1.Cells(intOSClubbing, 0).Text = "115E(a) -Investment income"
            sprOSOther_Sheet1.Cells(intOSClubbing, 1).Value = dOS115E
            intOSClubbing = intOSClubbing + 1
        End If

        If dOS115BBG > 0 Then
            If intOSClubbing >= sprOSOther_Sheet1.RowCount - 1 Then sprOSOther_Sheet1.RowCount += 1
            sprOSOther_Sheet1.Cells(intOSClubbing, 0).Text = "115BBG -Tax on income from transfer of carbon credits"
            sprOSOther_Sheet1.Cells(intOSClubbing, 1).Value = dOS115BBG
            intOSClubbing = intOSClubbing + 1
        End If

        ' Winnings are listed whenever they are non-zero, negative amounts included, whereas the
        ' other special-rate heads need a positive total.
        If dWinnings <> 0 Then
            If intOSClubbing >= sprOSOther_Sheet1.RowCount - 1 Then sprOSOther_Sheet1.RowCount += 1
            sprOSOther_Sheet1.Cells(intOSClubbing, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(intOSClubbing, 1).Value = dWinnings
            intOSClubbing = intOSClubbing + 1
        End If

        If dOS115BBF > 0 Then
            If intOSClubbing >= sprOSOther_Sheet1.RowCount - 1 Then sprOSOther_Sheet1.RowCount += 1
            sprOSOther_Sheet1.Cells(intOSClubbing, 0).Text = "115BBF -Tax on income from patent"
            sprOSOther_Sheet1.Cells(intOSClubbing, 1).Value = dOS115BBF
            intOSClubbing = intOSClubbing + 1
        End If

        ' The section 57 expenses and depreciation, and the race-horse receipts and deductions,
        ' are placed in their boxes before sprOSOther_Change recomputes the other-source totals.
        txtExpensesSec57.Text = dOS115threeB
        txtDepreciationSec57.Text = dDepreciation

        txtReceiptRaceHorse.Text = dHorseInc
        txtDeductionSec57RaceHorse.Text = dHorseExp
        sprOSOther_Change(Nothing, Nothing)

        ' The remaining schedules are handed to separate routines, called only after every income
        ' head above has been loaded and its change handlers run.
        FillDeductionDetails()
        FillScheduleCYLA_BFLA_CFL()
        FillScheduleSI_SPI()
        FillDonations()
        FillExemptIncome()
        FillScheduleTDS()
        FillTaxDetails()

        FillOtherSchedule()

        ' The foreign-assets flag is read for this year from Assessee_OtherDetails and placed as
        ' the combo text exactly as returned.
        strsql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        cboYNOutsideIndia.Text = Connect.Getsqlvalue(strsql, Nothing).ToString

    End Sub


End Class
