' Loads one assessee's saved data for the year in strAY into the frmITR3 form's text boxes, combo
' boxes and FarPoint spread sheets. FillFromDataBase first copies personal, address and
' representative details from the preloaded dtAssesseeInfo and dtOption tables. It then queries
' bank, salary, house property, business, other-source and expense tables through
' Connect.GetTable, keyed by intAssesseeNo and, for most tables, strAY. After several blocks it
' calls the matching spread's change handler or calculation routine directly, so that code runs
' over the loaded values. Row counters such as j, k and KP carry from one block to the next, so
' later sources append below earlier ones. The remaining schedules are filled by helper routines
' called in a fixed order at the end.
Imports Microsoft.VisualBasic.ControlChars
Imports System.Math
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.PhantomJS
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the whole form in one pass and has no parameters or return value. It relies on
    ''' form-level state set before the call: dtAssesseeInfo, dtOption, dtTaxDetails, intAssesseeNo
    ''' and strAY. It also reuses the form-level strsql and dt1 as scratch. Each block only writes
    ''' what its query returns, so controls with no matching data keep their current contents.
    ''' </summary>
    Private Sub FillFromDataBase()

        ' Only the first assessee row is read. If the table is empty, every personal, address and
        ' representative control is left untouched.
        If (dtAssesseeInfo.Rows.Count > 0) Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            txtAY.Text = strAY
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            ' An HUF takes its verification name, father's name and PAN from the authorised-person
            ' columns. Other statuses use the representative columns when RepFlag is set, or else
            ' the assessee's own columns. Sex is filled only in the non-HUF branch.
            If cboStatus.Text = "HUF" Then
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            Else
                ' The flag is compared as text, so a Boolean column has to render as "True" to
                ' match. A null or "False" value falls through to the assessee's own details.
                If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepfatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
                End If
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
                cboSex.Text = dtAssesseeInfo.Rows(0).Item("Sex").ToString
            End If

            ' An empty or "False" ResAddressFlag selects the permanent-address (PA) columns, and
            ' anything else selects the residential (RA) columns. txtFormPlace is set again here
            ' from the chosen town, so for an HUF this replaces the value written in the status
            ' branch above.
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

            ' The stored code "GOVT." is shown as "Government", and other values pass through
            ' unchanged. An empty category then becomes "NA" on the next line, so the combo is
            ' never left blank.
            If dtAssesseeInfo.Rows(0).Item("EmpCat").ToString = "GOVT." Then
                cboEmployerCategory.Text = "Government"
            Else
                cboEmployerCategory.Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString
            End If
            If cboEmployerCategory.Text = "" Then cboEmployerCategory.Text = "NA"

            ' A blank or whitespace-only country name defaults to "India". A non-blank name is
            ' copied as stored, without trimming.
            If Trim(dtAssesseeInfo.Rows(0).Item("CountryName").ToString) <> "" Then
                cboCountry.Text = dtAssesseeInfo.Rows(0).Item("CountryName").ToString
            Else
                cboCountry.Text = "India"
            End If
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString)
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString)
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
            txtAssDesignation.Text = dtAssesseeInfo.Rows(0).Item("Ward").ToString
            txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString
            ' cboAadhar is set to "Y" only when an Aadhaar number exists. It is never reset to
            ' another value here, so an earlier selection survives when the number is empty.
            If txtAadharNo.Text <> "" Then cboAadhar.Text = "Y"
            txtPassport.Text = dtAssesseeInfo.Rows(0).Item("PassportNo").ToString
            ' The e-filing password is held in the form-level strefilingPwd rather than shown in a
            ' control.
            strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString
            ' A set representative flag selects rdoYes and copies the representative's name,
            ' address and PAN. Otherwise rdoNo is selected and those three inputs are disabled.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
            Else
                rdoNo.Checked = True
                txtReprName.Enabled = False
                txtReprAddress.Enabled = False
                mskReprPAN.Enabled = False
            End If
        End If

        ' dtOption is a key/value table. Each Select filters on KeyName and uses the first
        ' matching row. A missing key leaves the related text box unchanged.
        If (dtOption.Rows.Count > 0) Then
            Dim dr() As DataRow = Nothing
            'Retrieving party (TRP) details Start
            dr = dtOption.Select("KeyName = 'TRPID'")
            If dr.Length > 0 Then
                txtTRPIDNo.Text = dr(0).Item("KeyValue").ToString
            End If
            dr = dtOption.Select("KeyName = 'TRPName'")
            If dr.Length > 0 Then
                txtTRPName.Text = dr(0).Item("KeyValue").ToString
            End If
            'Retrieving party (TRP) details End
            'Retrieving party (ERI) details Start
            dr = dtOption.Select("KeyName = 'ERIName'")
            If dr.Length > 0 Then
                txtIntemediaryName.Text = dr(0).Item("KeyValue").ToString
                ' The ERI checkbox is only ever checked here, when a non-blank name is found. It
                ' is never cleared.
                If txtIntemediaryName.Text.Trim <> "" Then chkERI.Checked = True
            End If
            dr = dtOption.Select("KeyName = 'ERICity'")
            If dr.Length > 0 Then
                txtIntermediaryCity.Text = dr(0).Item("KeyValue").ToString
            End If
            'Retrieving party (ERI) details End
        End If

        'Filling Bank------------------------
        Dim dt As New DataTable
        ' Bank accounts are loaded for the assessee without an AY filter. i, j and k are Short
        ' locals that start at 0. j counts rows written to the foreign-bank sheet and k counts
        ' rows in the domestic sheet.
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""

        dt = Connect.GetTable(strsql)
        Dim i, j, k As Short

        ' With exactly one bank row, i is still 0, so Rows(i) is that row. It becomes the primary
        ' account in the text boxes and the account count is set to 1, whatever its ECS value.
        If dt.Rows.Count = 1 Then
            cboBankFlag.Text = "Yes"
            txtBankName.Text = dt.Rows(i).Item("BankName").ToString
            txtBankAcNumber.Text = dt.Rows(i).Item("AccountNumber").ToString
            txtIFSC.Text = Trim(dt.Rows(i).Item("IFSCCode").ToString)
            cboAccType.Text = dt.Rows(i).Item("AccountType").ToString
            txtCashDeposited.Text = Val(dt.Rows(i).Item("CashDeposited").ToString)
            txtNoofBankAcc.Text = 1
        Else
            ' With zero or several rows, rows marked ECS "Y" go to the primary text boxes, and a
            ' later ECS row overwrites an earlier one. Every row adds one to the count already in
            ' txtNoofBankAcc.
            cboBankFlag.Text = "Yes"
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("ECS").ToString = "Y" Then
                    txtBankName.Text = dt.Rows(i).Item("BankName").ToString
                    txtBankAcNumber.Text = dt.Rows(i).Item("AccountNumber").ToString
                    txtIFSC.Text = Trim(dt.Rows(i).Item("IFSCCode").ToString)
                    cboAccType.Text = dt.Rows(i).Item("AccountType").ToString
                    txtCashDeposited.Text = Val(dt.Rows(i).Item("CashDeposited").ToString)
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                Else

                    ' Both sheets are grown by one row when the write index reaches the last row,
                    ' so one spare row stays at the bottom. For example, with RowCount 3 and k = 2
                    ' the sheet grows to 4 rows before row 2 is written.
                    If k >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount += 1
                    End If

                    If j >= sprBankForeign_Sheet1.RowCount - 1 Then
                        sprBankForeign_Sheet1.RowCount += 1
                    End If

                    ' A SWIFT code longer than two characters routes the account to the
                    ' foreign-bank sheet. Shorter or empty codes go to the domestic schedule,
                    ' keyed by IFSC. In this loop k advances for every non-ECS row, while j
                    ' advances only for foreign ones.
                    If Len(dt.Rows(i).Item("SWIFTCode").ToString) > 2 Then

                        sprBankForeign_Sheet1.Cells(j, 0).Text = Trim(dt.Rows(i).Item("SWIFTCode").ToString)
                        sprBankForeign_Sheet1.Cells(j, 1).Text = dt.Rows(i).Item("BankName").ToString
                        sprBankForeign_Sheet1.Cells(j, 2).Text = dt.Rows(i).Item("CountryName").ToString
                        sprBankForeign_Sheet1.Cells(j, 3).Text = dt.Rows(i).Item("AccountNumber").ToString
                        j = j + 1
                    Else

                        sprSchBA_Sheet1.Cells(k, 0).Text = Trim(dt.Rows(i).Item("IFSCCode").ToString)
                        sprSchBA_Sheet1.Cells(k, 1).Text = dt.Rows(i).Item("BankName").ToString
                        sprSchBA_Sheet1.Cells(k, 2).Text = dt.Rows(i).Item("AccountNumber").ToString
                        sprSchBA_Sheet1.Cells(k, 3).Text = dt.Rows(i).Item("AccountType").ToString
                        sprSchBA_Sheet1.Cells(k, 4).Text = dt.Rows(i).Item("CashDeposited").ToString

                    End If
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                    k = k + 1

                End If

            Next i

        End If
        ' SchBBank rows continue from the current j and k, so they append below the accounts
        ' written from the Bank table. Each one adds one more to txtNoofBankAcc.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        Dim m As String

        If dt1.Rows.Count > 0 Then

            For intM = 0 To (dt1.Rows.Count - 1)
                If k >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount += 1
                End If

                If j >= sprBankForeign_Sheet1.RowCount - 1 Then
                    sprBankForeign_Sheet1.RowCount += 1
                End If

                ' The SWIFT code is trimmed before its length is tested here, unlike in the Bank
                ' loop above. Domestic rows take the IFSC column and write BalanceAmount into
                ' column 3.
                If Len(Trim(dt1.Rows(intM).Item("SWIFTCode").ToString)) > 2 Then

                    sprBankForeign_Sheet1.Cells(j, 0).Text = Trim(dt1.Rows(intM).Item("SWIFTCode").ToString)
                    sprBankForeign_Sheet1.Cells(j, 1).Text = dt1.Rows(intM).Item("BankName").ToString
                    sprBankForeign_Sheet1.Cells(j, 2).Text = dt1.Rows(intM).Item("CountryName").ToString
                    sprBankForeign_Sheet1.Cells(j, 3).Text = dt1.Rows(intM).Item("AccountNumber").ToString
                    j = j + 1
                Else


                    sprSchBA_Sheet1.Cells(k, 0).Value = dt1.Rows(intM).Item("IFSC").ToString
                    sprSchBA_Sheet1.Cells(k, 1).Value = dt1.Rows(intM).Item("BankName").ToString
                    sprSchBA_Sheet1.Cells(k, 2).Value = dt1.Rows(intM).Item("AccountNumber").ToString
                    sprSchBA_Sheet1.Cells(k, 3).Value = dt1.Rows(intM).Item("BalanceAmount").ToString
                    sprSchBA_Sheet1.Cells(k, 4).Value = dt1.Rows(intM).Item("CashDeposited").ToString
                    k = k + 1

                End If
                txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
            Next

        End If


        'Filling Salary----------------------

        Dim dtSal As New DataTable

        ' Form 16 salary rows for the year are the primary source. The SalMain query in the Else
        ' branch runs only when this returns no rows.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSal = Connect.GetTable(strsql)

        Dim dtSalaryDetail As DataTable
        Dim m1 As Object
        Dim proftax As Double
        Dim k1 As Short
        Dim dtCmpName As DataTable
        Dim result As Boolean

        If dtSal.Rows.Count > 0 Then
            k1 = dtSal.Rows.Count - 1
            For i = 0 To k1
                ' Same spare-row rule as the bank sheets: the salary sheet grows when i reaches
                ' its last row.
                If i >= sprSalary_Sheet1.RowCount - 1 Then
                    sprSalary_Sheet1.RowCount += 1
                End If
                sprSalary_Sheet1.Cells(i, 0).Text = dtSal.Rows(i).Item("EmployerName").ToString

                ' Employer PAN and address come from EmployerDetails, matched on the stored
                ' EmployerId. With no match, columns 1 to 5 of that row stay as they were.
                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & dtSal.Rows(i).Item("EmployerId").ToString & "'"
                dtCmpName = Connect.GetTable(strsql)
                If dtCmpName.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(i, 1).Text = dtCmpName.Rows(0).Item("PAN").ToString
                    sprSalary_Sheet1.Cells(i, 2).Text = dtCmpName.Rows(0).Item("EmpAddress").ToString
                    sprSalary_Sheet1.Cells(i, 3).Text = dtCmpName.Rows(0).Item("EmpCity").ToString
                    sprSalary_Sheet1.Cells(i, 4).Text = dtCmpName.Rows(0).Item("EmpState").ToString
                    sprSalary_Sheet1.Cells(i, 5).Text = dtCmpName.Rows(0).Item("PIN").ToString
                End If
                ' Column 6 holds gross salary minus exempt allowances. For example,
                ' SalaryProvision 500000 and AllowanceExempt 20000 give 480000.
                sprSalary_Sheet1.Cells(i, 6).Text = Val(dtSal.Rows(i).Item("SalaryProvision").ToString) - Val(dtSal.Rows(i).Item("AllowanceExempt").ToString)

                proftax = Val(dtSal.Rows(i).Item("ProfTax").ToString)


                ' Allowances are matched to this employer by its 1-based position, EmployerId = i
                ' + 1. So the first SalaryForm16 row reads allowances stored with EmployerId 1,
                ' the second reads 2, and so on.
                strsql = "Select * FROM SalAllow10 WHERE EmployerId=" & (i + 1).ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                dtCmpName.Clear()
                dtSalaryDetail = Connect.GetTable(strsql)
                For intRowCount = 0 To dtSalaryDetail.Rows.Count - 1

                    ' Each allowance description is upper-cased and added into one of four
                    ' columns. Column 7 takes transport or travel concession, column 8 takes tax
                    ' paid on non-monetary perquisites, column 9 takes house rent, and column 10
                    ' takes everything else. Adding with Val onto the cell's current value lets
                    ' several rows for the same category sum; for example, two HRA rows of 60000
                    ' and 12000 give 72000 in column 9.
                    m1 = UCase(dtSalaryDetail.Rows(intRowCount).Item("AllowDesc"))
                    result = m1 = "TRANSPORT ALLOWANCE" OrElse m1 = "TRAVEL CONCESSION/ASSISTANCE RECEIVED [(SEC. 10(5)]"

                    If result = True Then
                        sprSalary_Sheet1.Cells(i, 7).Text = Val(sprSalary_Sheet1.Cells(i, 7).Value) + Val(dtSalaryDetail.Rows(intRowCount).Item("AllowAmount").ToString)
                    Else
                        result = m1 = "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE" OrElse m1 = "TAX PAID BY EMPLOYER ON NON-MONETARY PERQUISITE [(SEC. 10(10CC)]"
                        If result = True Then
                            sprSalary_Sheet1.Cells(i, 8).Text = Val(sprSalary_Sheet1.Cells(i, 8).Value) + Val(dtSalaryDetail.Rows(intRowCount).Item("AllowAmount").ToString)
                        Else
                            result = m1 = "HOUSE RENT ALLOWANCE" OrElse m1 = "ALLOWANCE TO MEET EXPENDITURE INCURRED ON HOUSE RENT"
                            If result = True Then
                                sprSalary_Sheet1.Cells(i, 9).Text = Val(sprSalary_Sheet1.Cells(i, 9).Value) + Val(dtSalaryDetail.Rows(intRowCount).Item("AllowAmount").ToString)
                            Else
                                sprSalary_Sheet1.Cells(i, 10).Text = Val(sprSalary_Sheet1.Cells(i, 10).Value) + Val(dtSalaryDetail.Rows(intRowCount).Item("AllowAmount").ToString)

                            End If

                        End If
                    End If
                Next
                sprSalary_Sheet1.Cells(i, 12).Text = dtSal.Rows(i).Item("ValuePerk").ToString

                sprSalary_Sheet1.Cells(i, 13).Text = dtSal.Rows(i).Item("ProfitLieo").ToString
                ' Column 14 combines professional tax and entertainment allowance. For example,
                ' 2500 and 5000 give 7500.
                sprSalary_Sheet1.Cells(i, 14).Text = proftax + Val(dtSal.Rows(i).Item("EntertainmentAllow").ToString)

            Next i
        Else
            ' Fallback source, used only when there are no Form 16 rows. Here the employer name
            ' itself also comes from EmployerDetails.
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtSal = New DataTable
            dtSal = Connect.GetTable(strsql)
            If dtSal.Rows.Count > 0 Then

                Dim intRow As Short
                Dim EmpId As Short
                Dim dtEmpDetails As DataTable
                Dim dblBasicSalAllow As Double
                Dim dblallowexempt As Double
                Dim dblPerquisite As Double
                Dim dblEntAllowances As Double

                intRow = dtSal.Rows.Count - 1
                For i = 0 To intRow

                    If i >= sprSalary_Sheet1.RowCount - 1 Then
                        sprSalary_Sheet1.RowCount += 1
                    End If
                    ' EmployerId is converted implicitly to Short. A value that is not numeric, or
                    ' is outside the Short range, raises a conversion error.
                    EmpId = dtSal.Rows(i).Item("EmployerId").ToString

                    strsql = "Select * FROM EmployerDetails WHERE EmpId=" & EmpId.ToString & ""
                    dtEmpDetails = Connect.GetTable(strsql)
                    If dtEmpDetails.Rows.Count > 0 Then
                        sprSalary_Sheet1.Cells(i, 0).Text = dtEmpDetails.Rows(0).Item("EmpName").ToString
                        sprSalary_Sheet1.Cells(i, 1).Text = dtEmpDetails.Rows(0).Item("PAN").ToString
                        sprSalary_Sheet1.Cells(i, 2).Text = dtEmpDetails.Rows(0).Item("EmpAddress").ToString
                        sprSalary_Sheet1.Cells(i, 3).Text = dtEmpDetails.Rows(0).Item("EmpCity").ToString
                        sprSalary_Sheet1.Cells(i, 4).Text = dtEmpDetails.Rows(0).Item("EmpState").ToString
                        sprSalary_Sheet1.Cells(i, 5).Text = dtEmpDetails.Rows(0).Item("PIN").ToString
                    End If

                    dblBasicSalAllow = Val(dtSal.Rows(i).Item("BasicAndAllo").ToString)
                    dblallowexempt = Val(dtSal.Rows(i).Item("AllowanceExempt").ToString)
                    proftax = Val(dtSal.Rows(i).Item("ProfTax").ToString)
                    dblPerquisite = Val(dtSal.Rows(i).Item("Perquisite").ToString)
                    dblEntAllowances = Val(dtSal.Rows(i).Item("EntAllowances").ToString.ToString)

                    ' Column 6 is basic plus allowances less exempt allowances, and the exempt
                    ' amount goes into column 10. For example, 400000 and 30000 give 370000 and
                    ' 30000.
                    sprSalary_Sheet1.Cells(i, 6).Value = dblBasicSalAllow - dblallowexempt
                    sprSalary_Sheet1.Cells(i, 10).Value = dblallowexempt

                    sprSalary_Sheet1.Cells(i, 12).Text = dblPerquisite

                    sprSalary_Sheet1.Cells(i, 14).Text = proftax + dblEntAllowances

                Next i

            End If

        End If
        ' Calls the salary sheet's change handler directly with a synthetic event at cell (0,0),
        ' so its handling runs once after the bulk load instead of per edited cell.
        sprSalary_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSalary), 0, 0))

        'Filling House_Property formDatabase--------------------------------
        Dim dtHousePro As New DataTable
        Dim p As Double
        Dim str As String
        ' House properties are laid out one per column, starting at column 1 in SrNo order. Row
        ' positions in the sheet fix the meaning of each value.
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"

        dtHousePro = Connect.GetTable(strsql)
        ' Clears every property column from column 1 onward and keeps column 0, so properties left
        ' over from an earlier load do not remain.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)
        Dim intNo As Integer
        If (dtHousePro.Rows.Count > 0) Then
            For intNo = 0 To dtHousePro.Rows.Count - 1
                ' HPAdvanceNext is called before writing whenever the next property's column index
                ' would reach the current column count.
                If intNo + 1 >= sprHouseProperty_Sheet1.ColumnCount Then HPAdvanceNext()

                p = 0
                sprHouseProperty_Sheet1.Cells(0, intNo + 1).Text = dtHousePro.Rows(intNo).Item("Address").ToString
                sprHouseProperty_Sheet1.Cells(1, intNo + 1).Text = dtHousePro.Rows(intNo).Item("City").ToString
                sprHouseProperty_Sheet1.Cells(2, intNo + 1).Text = dtHousePro.Rows(intNo).Item("State").ToString
                sprHouseProperty_Sheet1.Cells(3, intNo + 1).Text = dtHousePro.Rows(intNo).Item("Pin").ToString
                ' A null co-owned flag is stored as False.
                sprHouseProperty_Sheet1.Cells(4, intNo + 1).Value = IIf(IsDBNull(dtHousePro.Rows(intNo).Item("IsPropertyCoOwned")), False, dtHousePro.Rows(intNo).Item("IsPropertyCoOwned"))
                str = dtHousePro.Rows(intNo).Item("YourPercentage").ToString
                str = str.Replace("%", "").Trim
                ' A share stored as "50%" or "50" becomes 0.5.
                sprHouseProperty_Sheet1.Cells(5, intNo + 1).Value = Val(str) / 100
                ' A property that is not co-owned is given a full share of 1, whatever percentage
                ' was stored.
                If sprHouseProperty_Sheet1.Cells(4, intNo + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, intNo + 1).Value = "" Then sprHouseProperty_Sheet1.Cells(5, intNo + 1).Value = 1
                ' The property type comes from PercentLetOut first, then PercentSO. If both are
                ' zero, row 6 is left blank. The let-out percentage is kept in m, a String
                ' declared earlier, which later scales the annual value and the municipal tax. m
                ' is not reset between properties.
                If Val(dtHousePro.Rows(intNo).Item("PercentLetOut").ToString) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, intNo + 1).Text = "Let Out"
                    m = Val(dtHousePro.Rows(intNo).Item("PercentLetOut").ToString)
                ElseIf Val(dtHousePro.Rows(intNo).Item("PercentSO").ToString) > 0 Then
                    If dtHousePro.Rows(intNo).Item("DeemedTobeLetout").ToString = "Deemed to be let out" Then
                        sprHouseProperty_Sheet1.Cells(6, intNo + 1).Text = "Deemed let out"
                    Else
                        sprHouseProperty_Sheet1.Cells(6, intNo + 1).Text = "Self-Occupied"
                    End If
                End If
                sprHouseProperty_Sheet1.Cells(9, intNo + 1).Value = Val(dtHousePro.Rows(intNo).Item("RentReceived").ToString)
                p = Val(dtHousePro.Rows(intNo).Item("AnnualLatableValue").ToString)
                ' When the annual letable value exceeds the rent received, the value is scaled by
                ' m, or by 1 when m is empty or zero. It replaces the rent if it is still larger.
                ' For example, value 120000, rent 100000 and an empty m put 120000 in row 9.
                If p > Val(sprHouseProperty_Sheet1.Cells(9, intNo + 1).Value) Then
                    p = p * IIf(Val(m) = 0, 1, Val(m))
                    If Val(sprHouseProperty_Sheet1.Cells(9, intNo + 1).Value) < p Then sprHouseProperty_Sheet1.Cells(9, intNo + 1).Value = p
                End If
                ' Municipal tax is scaled by the same factor and rounded to a whole number.
                sprHouseProperty_Sheet1.Cells(11, intNo + 1).Value = System.Math.Round(Val(dtHousePro.Rows(intNo).Item("MunicipalTax").ToString) * IIf(Val(m) = 0, 1, Val(m)))
                sprHouseProperty_Sheet1.Cells(16, intNo + 1).Value = Val(dtHousePro.Rows(intNo).Item("TotalDeduction").ToString)
                ' HPCalculation is given the property's column index, so it must run after all of
                ' that column's inputs have been written.
                HPCalculation(intNo + 1)
            Next
            ' Runs the house-property change handler once for cell (0,1) after every property
            ' column has been filled.
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If

        'Filling Co-owner detail inITR2 spread
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and HPNo>0"
        ' The same DataTable variable is reused for co-owners and then tenants. Clearing it before
        ' each GetTable call does not affect the new table that replaces it.
        dtHousePro.Clear()
        dtHousePro = Connect.GetTable(strsql)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)
        Dim intIndex As Integer
        For intIndex = 0 To dtHousePro.Rows.Count - 1
            ' Unlike the bank and salary sheets, this sheet grows only when the index reaches
            ' RowCount, so no spare row is kept. Shares are turned into fractions, for example
            ' "25%" becomes 0.25.
            If intIndex >= sprITR2CoOwnerProp_Sheet1.RowCount Then sprITR2CoOwnerProp_Sheet1.RowCount += 1
            sprITR2CoOwnerProp_Sheet1.Cells(intIndex, 0).Text = dtHousePro.Rows(intIndex).Item("HPNo").ToString
            sprITR2CoOwnerProp_Sheet1.Cells(intIndex, 1).Text = dtHousePro.Rows(intIndex).Item("NameOfCowner").ToString
            sprITR2CoOwnerProp_Sheet1.Cells(intIndex, 2).Text = dtHousePro.Rows(intIndex).Item("PANOfCowner").ToString
            str = dtHousePro.Rows(intIndex).Item("SharePercent").ToString
            str = str.Replace("%", "").Trim
            sprITR2CoOwnerProp_Sheet1.Cells(intIndex, 3).Text = Val(str) / 100
        Next

        'Filling Tenant details in ITR2 spread
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtHousePro.Clear()
        dtHousePro = Connect.GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        For intIndex = 0 To dtHousePro.Rows.Count - 1
            If intIndex >= sprTenantDetails_Sheet1.RowCount Then sprTenantDetails_Sheet1.RowCount += 1
            sprTenantDetails_Sheet1.Cells(intIndex, 0).Text = dtHousePro.Rows(intIndex).Item("HPNo").ToString
            sprTenantDetails_Sheet1.Cells(intIndex, 1).Text = dtHousePro.Rows(intIndex).Item("NameOfTenant").ToString
            sprTenantDetails_Sheet1.Cells(intIndex, 2).Text = dtHousePro.Rows(intIndex).Item("PANOfTenant").ToString
        Next


        ' Unrealised rent and arrears come from the first matching row only. With no row, both
        ' text boxes keep their current values.
        strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            txtRentEarlierYear.Text = dt1.Rows(0).Item("UnrealisedRent").ToString
            txtArrearsOfRent.Text = dt1.Rows(0).Item("ArrearsRent").ToString
        End If


        'Filling BuisnessIncome
        Dim dtBuisness As New DataTable
        strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dtBuisness = Connect.GetTable(strsql)
        Dim z As Short
        ' KP tracks the last partner-firm row written, starting at -1. The BookAccountDetails rows
        ' below then start at KP + 1, which is 0 when there are no firm rows.
        Dim KP As Short = -1

        If dtBuisness.Rows.Count > 0 Then
            For z = 0 To dtBuisness.Rows.Count - 1
                If z >= sprSchIFPartenerDetail_Sheet1.RowCount Then
                    sprSchIFPartenerDetail_Sheet1.RowCount += 1
                End If
                If z >= sprDetailsofInvfrmPartener_Sheet1.RowCount Then
                    sprDetailsofInvfrmPartener_Sheet1.RowCount += 1
                End If
                sprSchIFPartenerDetail_Sheet1.Cells(z, 0).Text = dtBuisness.Rows(z).Item("FirmName").ToString
                sprSchIFPartenerDetail_Sheet1.Cells(z, 1).Text = dtBuisness.Rows(z).Item("FirmPAN").ToString
                ' "Yes" and "No" become "Y" and "N". Any other value leaves the cell untouched.
                ' The Sec. 92E flag below works the same way.
                If dtBuisness.Rows(z).Item("FirmAudited").ToString = "Yes" Then
                    sprSchIFPartenerDetail_Sheet1.Cells(z, 2).Text = "Y"
                ElseIf dtBuisness.Rows(z).Item("FirmAudited").ToString = "No" Then
                    sprSchIFPartenerDetail_Sheet1.Cells(z, 2).Text = "N"
                End If

                If dtBuisness.Rows(z).Item("Sec92EFlag").ToString = "Yes" Then
                    sprSchIFPartenerDetail_Sheet1.Cells(z, 3).Text = "Y"
                ElseIf dtBuisness.Rows(z).Item("Sec92EFlag").ToString = "No" Then
                    sprSchIFPartenerDetail_Sheet1.Cells(z, 3).Text = "N"
                End If


                ' The profit-sharing percentage is stored as a fraction. For example, 40 becomes
                ' 0.4.
                sprSchIFPartenerDetail_Sheet1.Cells(z, 4).Value = Val(dtBuisness.Rows(z).Item("ProfitPercent").ToString) / 100
                sprSchIFPartenerDetail_Sheet1.Cells(z, 5).Value = dtBuisness.Rows(z).Item("ProfitShare").ToString
                sprSchIFPartenerDetail_Sheet1.Cells(z, 6).Value = dtBuisness.Rows(z).Item("CapitalBalanceOn31stMarch").ToString

                sprDetailsofInvfrmPartener_Sheet1.Cells(z, 0).Text = dtBuisness.Rows(z).Item("FirmPAN").ToString

                sprDetailsofInvfrmPartener_Sheet1.Cells(z, 1).Value = dtBuisness.Rows(z).Item("SalaryAllowable").ToString
                sprDetailsofInvfrmPartener_Sheet1.Cells(z, 2).Value = dtBuisness.Rows(z).Item("InterestAllowable").ToString
                ' Column 3 is salary plus interest, and column 5 is that total minus column 4.
                ' Column 4 is normally still empty here, so Val gives 0 and column 5 equals column
                ' 3.
                sprDetailsofInvfrmPartener_Sheet1.Cells(z, 3).Value = Val(sprDetailsofInvfrmPartener_Sheet1.Cells(z, 1).Value) + Val(sprDetailsofInvfrmPartener_Sheet1.Cells(z, 2).Value)
                sprDetailsofInvfrmPartener_Sheet1.Cells(z, 5).Value = Val(sprDetailsofInvfrmPartener_Sheet1.Cells(z, 3).Value) - Val(sprDetailsofInvfrmPartener_Sheet1.Cells(z, 4).Value)

                KP = z

            Next
            ' The firm count shown is only the BussIncomeFromFirm rows. The AOP rows appended next
            ' are not included.
            txtNumberOfFirms.Text = dtBuisness.Rows.Count
            sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
            sprDetailsofInvfrmPartener_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDetailsofInvfrmPartener), 0, 0))
        End If
        'Filling AOP and Sharing Bussiness Details
        strsql = "SELECT FirmName,ProfitPer,CapitalBalanceOn31stMarch,FirmPAN,Sec92EFlag,AOPSalary,AOPInterest,AOPCommission,AOPProfitShare,AOPTotalIncome,AOPProfitSharFlag FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dtBuisness.Clear()
        dtBuisness = Connect.GetTable(strsql)
        Dim sharedAOP As Double
        ' AOP and sharing rows continue directly below the last firm row.
        KP = KP + 1
        For i = 0 To dtBuisness.Rows.Count - 1
            If KP >= sprSchIFPartenerDetail_Sheet1.RowCount Then
                sprSchIFPartenerDetail_Sheet1.RowCount += 1
            End If
            If KP >= sprDetailsofInvfrmPartener_Sheet1.RowCount Then
                sprDetailsofInvfrmPartener_Sheet1.RowCount += 1
            End If

            sprSchIFPartenerDetail_Sheet1.Cells(KP, 0).Text = dtBuisness.Rows(i).Item("FirmName").ToString
            sprSchIFPartenerDetail_Sheet1.Cells(KP, 1).Text = dtBuisness.Rows(i).Item("FirmPAN").ToString

            If dtBuisness.Rows(i).Item("Sec92EFlag").ToString = "Yes" Then
                sprSchIFPartenerDetail_Sheet1.Cells(KP, 3).Text = "Y"
            ElseIf dtBuisness.Rows(i).Item("Sec92EFlag").ToString = "No" Then
                sprSchIFPartenerDetail_Sheet1.Cells(KP, 3).Text = "N"
            End If


            If dtBuisness.Rows(i).Item("AOPProfitSharFlag").ToString = "False" Then
                sprSchIFPartenerDetail_Sheet1.Cells(KP, 5).Value = dtBuisness.Rows(i).Item("AOPProfitShare").ToString
                sharedAOP = sharedAOP + Val(sprSchIFPartenerDetail_Sheet1.Cells(KP, 5).Value)

            Else
                sprSchIFPartenerDetail_Sheet1.Cells(KP, 5).Value = 0
                sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 2).Value = dtBuisness.Rows(i).Item("AOPProfitShare").ToString

            End If

            sprSchIFPartenerDetail_Sheet1.Cells(KP, 4).Value = Val(dtBuisness.Rows(i).Item("ProfitPer").ToString) / 100
            sprSchIFPartenerDetail_Sheet1.Cells(KP, 6).Value = dtBuisness.Rows(i).Item("CapitalBalanceOn31stMarch").ToString

            sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 0).Text = dtBuisness.Rows(i).Item("FirmPAN").ToString

            sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 1).Value = dtBuisness.Rows(i).Item("AOPSalary").ToString
            ' Column 1 becomes AOP salary plus commission, and column 2 the carried share plus AOP
            ' interest. For example, salary 50000, commission 10000, share 20000 and interest 5000
            ' give 60000 and 25000, so column 3 is 85000.
            sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 1).Value = Val(sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 1).Value) + Val(dtBuisness.Rows(i).Item("AOPCommission").ToString)
            sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 2).Value = Val(sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 2).Value) + Val(dtBuisness.Rows(i).Item("AOPInterest").ToString)
            sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 3).Value = Val(sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 1).Value) + Val(sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 2).Value)
            sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 5).Value = Val(sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 3).Value) - Val(sprDetailsofInvfrmPartener_Sheet1.Cells(KP, 4).Value)
            KP = KP + 1
        Next
        sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))

        ' The total of "Less" adjustments is written into row 0, column 4 only when it is
        ' non-zero. A zero or empty sum leaves that cell untouched.
        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Less'"
        Dim dblInterestOnCapital As Double
        dblInterestOnCapital = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        If dblInterestOnCapital = 0 Then
        Else
            sprDetailsofInvfrmPartener_Sheet1.Cells(0, 4).Value = dblInterestOnCapital

        End If

        sprDetailsofInvfrmPartener_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDetailsofInvfrmPartener), 0, 0))
        ' FillScheduleCG runs before CalculateTotalCG.
        FillScheduleCG()

        CalculateTotalCG()

        'Filling Other sources the database-----------------------------------------

        Dim dtother As New DataTable
        Dim InterestIncome As Double
        Dim other As String
        Dim otherinfo As String
        Dim DividendIncome As Double
        Dim AnnuityPension As Double
        Dim p1 As Double
        Dim Patentincome As Double
        Dim DeemedIncome As Double
        Dim IncomeOfHorse As Double
        Dim DeductionsOfHorse As Double
        Dim AddlInc As Double
        Dim totalExpensesGrid As Double

        ' Only the assessee's own other-source income rows are read (MinorNo '0'). Source names
        ' are upper-cased before the chain of tests below.
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        dtother = Connect.GetTable(strsql)


        For i = 0 To dtother.Rows.Count - 1

            other = UCase(dtother.Rows(i).Item("strOthIncomeSource").ToString)
            otherinfo = dtother.Rows(i).Item("OthIncOthInfo").ToString
            ' The tests are order-sensitive. PPF interest, Sukanya Samriddhi interest, MP
            ' allowances and rows whose info mentions "EXEMPT" are skipped before the generic
            ' "INTEREST" and "RENT" substring tests, so they are never counted as interest or
            ' rent. For example, "SAVINGS BANK INTEREST" reaches the interest branch, while "PPF
            ' INTEREST" stops at its empty branch.
            If other = "OTHER DIVIDEND" Then
                DividendIncome = DividendIncome + Val(dtother.Rows(i).Item("OthIncome").ToString)
                totalExpensesGrid = totalExpensesGrid + Val(dtother.Rows(i).Item("OthIncExpenses").ToString)
            ElseIf other = "PPF INTEREST" Then
            ElseIf other.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
            ElseIf other.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") Then

            ElseIf UCase(otherinfo).Contains("EXEMPT") Then

            ElseIf other.Contains("INTEREST") Then
                InterestIncome = InterestIncome + Val(dtother.Rows(i).Item("OthIncome").ToString)
                totalExpensesGrid = totalExpensesGrid + Val(dtother.Rows(i).Item("OthIncExpenses").ToString)
            ElseIf other.Contains("RENT") Then
                ' The rent, race-horse, winnings and similar branches below add the raw field
                ' without Val. They depend on the column holding a numeric value that converts
                ' implicitly to Double.
                p1 = p1 + dtother.Rows(i).Item("OthIncome")
                totalExpensesGrid += dtother.Rows(i).Item("OthIncExpenses")

            ElseIf other = "INCOME FROM OWNING RACE HORSES" Then
                IncomeOfHorse = IncomeOfHorse + dtother.Rows(i).Item("OthIncome")
                DeductionsOfHorse = DeductionsOfHorse + dtother.Rows(i).Item("OthIncExpenses")
            ElseIf other.Contains("WINNINGS") Then
                Patentincome = Patentincome + dtother.Rows(i).Item("OthIncome")

            ElseIf other = "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA" Then
                AnnuityPension = AnnuityPension + Val(dtother.Rows(i).Item("OthIncTaxable").ToString)

            ElseIf other = "DEEMED INCOME U/S 115BBE" Then
                ' The info text picks one of six rows in column 1 of the deemed-income sheet,
                ' using an exact, case-sensitive match. A later row with the same text overwrites
                ' the earlier value, and unmatched text writes nothing. The sheet's change handler
                ' is called after each such row.
                Select Case otherinfo

                    Case ("Cash credits u/s 68")
                        sprOtherGross_Sheet1.Cells(0, 1).Text = Val(dtother.Rows(i).Item("OthIncTaxable").ToString)
                    Case ("Unexplained investments u/s 69")
                        sprOtherGross_Sheet1.Cells(1, 1).Text = Val(dtother.Rows(i).Item("OthIncTaxable").ToString)
                    Case ("Unexplained money etc. u/s 69A")
                        sprOtherGross_Sheet1.Cells(2, 1).Text = Val(dtother.Rows(i).Item("OthIncTaxable").ToString)
                    Case ("Undisclosed investments etc. u/s 69B")
                        sprOtherGross_Sheet1.Cells(3, 1).Text = Val(dtother.Rows(i).Item("OthIncTaxable").ToString)
                    Case ("Unexplained expenditurte etc. u/s 69C")
                        sprOtherGross_Sheet1.Cells(4, 1).Text = Val(dtother.Rows(i).Item("OthIncTaxable").ToString)
                    Case ("Amount borrowed or repaid on hundi u/s 69D")
                        sprOtherGross_Sheet1.Cells(5, 1).Text = Val(dtother.Rows(i).Item("OthIncTaxable").ToString)
                End Select
                sprOtherGross_Change(Nothing, Nothing)
            ElseIf other = "INCOME FROM PATENT U/S 115BBF" Then
                DeemedIncome = DeemedIncome + Val(dtother.Rows(i).Item("OthIncome").ToString)
            ElseIf other = "FAMILY PENSION" Then
                AddlInc += Val(dtother.Rows(i).Item("OthIncome").ToString)
                ' Family pension adds its full amount to AddlInc, and the untaxed part counts as
                ' an expense. For example, income 30000 with taxable 15000 adds 15000 to
                ' totalExpensesGrid.
                totalExpensesGrid = totalExpensesGrid + Val(dtother.Rows(i).Item("OthIncome").ToString) - Val(dtother.Rows(i).Item("OthIncTaxable").ToString)
            Else
                ' Any other source counts only when its taxable amount is non-zero and its info
                ' does not mention "EXEMPT".
                If Val(dtother.Rows(i).Item("OthIncTaxable").ToString) <> 0 Then
                    If Not UCase(otherinfo).Contains("EXEMPT") Then
                        AddlInc += dtother.Rows(i).Item("OthIncome")
                        totalExpensesGrid += dtother.Rows(i).Item("OthIncExpenses")
                    End If
                End If
            End If
        Next i

        Dim Depr As Double

        strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtother = Connect.GetTable(strsql)

        ' The common expense whose description is exactly "Depreciation" is kept apart for the
        ' Sec. 57 depreciation box. Every other description is added to the expense total.
        For i = 0 To dtother.Rows.Count - 1
            other = dtother.Rows(i).Item("ExpenseDescription")
            Select Case other
                Case "Depreciation"
                    Depr += dtother.Rows(i).Item("Amount")
                Case Else
                    totalExpensesGrid += dtother.Rows(i).Item("Amount")
            End Select
        Next

        txtDividendsIncome.Text = DividendIncome
        txtInterestIncome.Text = InterestIncome
        txtRentalIncome.Text = p1

        Dim k2 As Short
        k2 = 0

        ' Clubbed income from the first tax-details row is folded into the "Others" amount.
        If dtTaxDetails.Rows.Count > 0 Then
            AddlInc = AddlInc + Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
        End If

        ' Rows in the other-income sheet are written only for non-zero totals. k2 is the next free
        ' row, so the rows that appear stay contiguous from row 0.
        If AddlInc <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = AddlInc
            k2 = k2 + 1
        End If

        If AnnuityPension > 0 Then
            ' The 115BBDA amount is increased by the AnonymousDonation value from
            ' OthIncOfRelative, but only when some 115BBDA dividend exists.
            strsql = "select AnonymousDonation from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            AnnuityPension = AnnuityPension + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            If k2 >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount += 1
            End If
            sprOSOther_Sheet1.Cells(k2, 0).Text = "115BBDA -Dividend income from domestic company"
            sprOSOther_Sheet1.Cells(k2, 1).Value = AnnuityPension
            k2 = k2 + 1
        End If
        If Patentincome <> 0 Then

            If k2 >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount += 1
            End If
            sprOSOther_Sheet1.Cells(k2, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(k2, 1).Value = Patentincome
            k2 = k2 + 1
        End If
        If DeemedIncome > 0 Then

            If k2 >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount += 1
            End If
            sprOSOther_Sheet1.Cells(k2, 0).Text = "115BBF -Tax on income from patent"
            sprOSOther_Sheet1.Cells(k2, 1).Value = DeemedIncome
            k2 = k2 + 1
        End If

        txtExpensesSec57.Text = totalExpensesGrid
        txtDepreciationSec57.Text = Depr
        txtReceiptRaceHorse.Text = IncomeOfHorse
        txtDeductionSec57RaceHorse.Text = DeductionsOfHorse

        sprOSOther_Change(Nothing, Nothing)
        FillScheduleSI_SPI()
        FillScheduleCYLA_BFLA_CFL()
        FillDonations()
        FillExemptIncome()
        ' sharedAOP is added on top of whatever the field holds after FillExemptIncome, so this
        ' step has to follow that call. For "2015-16" it goes to share of profit from firm, and
        ' for every other year to other exempt income.
        If strAY = "2015-16" Then
            txtShareProfitFirm.Text = Val(txtShareProfitFirm.Text) + sharedAOP
        Else
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + sharedAOP
        End If

        'Filling TDS
        FillScheduleTDS()

        FillTaxDetails()

        FillDeductionDetails()

        FillOtherSchedule()
    End Sub
End Class
