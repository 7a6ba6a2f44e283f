' Loads one assessee's saved data for assessment year strAY into the form's controls and grids. It
' covers personal and address details, refund bank accounts, residence answers, salary, house
' property, other and exempt income, and details of an earlier return. Each block runs a query
' through Connect.GetTable keyed on intAssesseeNo (and strAY where used) and copies or sums the
' rows into text boxes, combo boxes and spreadsheet sheets. Numeric totals are built with Val on
' each box's existing text, so those boxes are expected to be blank or zero when the routine
' starts. dtAssesseeInfo and dtTaxDetails must already be filled before it is called, and once the
' income grids hold their rows it calls their Change handlers.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports System.Drawing.Text
Imports Microsoft
Imports System.Net.WebRequestMethods

Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    Private Sub FillGeneralInfo_Sal_HP_OS_Exempt()
        Dim dPer As Double
        Dim dYourPercStr As String
        Dim strHPType As String
        Dim sNatureEmploy As String
        Dim bSalAllow As Boolean
        ' Personal, address and contact fields come only from the first row of dtAssesseeInfo.
        ' When that table is empty they are left untouched, but the bank, salary and income loads
        ' below still run.
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            ' RepFlag is compared as the text "True", so the verification name, father's name and
            ' PAN switch to the representative's columns only for a stored true value. Any other
            ' value, blank included, uses the assessee's own columns.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepFatherName").ToString
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
            Else
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            End If
            cboCapacity.Text = dtAssesseeInfo.Rows(0).Item("AuthCap").ToString
            ' A blank stored capacity falls back to "S-Self" so the combo is never left empty.
            If cboCapacity.Text = "" Then cboCapacity.Text = "S-Self"
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString
            ' The ITR-U fields repeat the PAN, name and Aadhaar values from the same row rather
            ' than reading them from the boxes filled above.
            mskITRUPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            txtITRUAssesseeName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString
            txtITRUAdhaarNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString
            txtITRUAdhaarId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString
            ' A blank or "False" flag selects the PA columns, and any other value selects the RA
            ' columns. txtFormPlace follows whichever town was chosen.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("rATown").ToString
            End If
            sNatureEmploy = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString
            ' Stored codes "PSU" and "NA" become the combo's display texts, and other values are
            ' copied as stored. A blank result is then set to "Not Applicable", though the salary
            ' load below can still override it.
            Select Case sNatureEmploy
                Case "PSU"
                    cboEmployerCategory.Text = "Public Sector Unit"
                Case "NA"
                    cboEmployerCategory.Text = "Not Applicable"
                Case Else
                    cboEmployerCategory.Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString
            End Select
            If cboEmployerCategory.Text = "" Then
                cboEmployerCategory.Text = "Not Applicable"
            End If
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtEmail.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString)
            ' The stored password is kept in the form-level strefilingPwd rather than in a
            ' control.
            strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString()
        End If
        ' Bank and SchBBank rows share the intRow counter, so SchBBank accounts are appended below
        ' the Bank accounts in the same sheet.
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        Dim dtRefundBank As DataTable = Connect.GetTable(strsql)
        Dim intRow As Int16 = 0
        For i As Int16 = 0 To dtRefundBank.Rows.Count - 1
            ' The sheet grows whenever intRow reaches RowCount - 1, which keeps one blank row
            ' after the last filled one. For example, with RowCount 1, writing row 0 first raises
            ' RowCount to 2.
            If intRow >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
            sprSchBA_Sheet1.Cells(intRow, 0).Text = Trim(dtRefundBank.Rows(i)("IFSCCode").ToString)
            sprSchBA_Sheet1.Cells(intRow, 1).Text = dtRefundBank.Rows(i)("BankName").ToString
            sprSchBA_Sheet1.Cells(intRow, 2).Text = dtRefundBank.Rows(i)("AccountNumber").ToString
            ' A lone Bank account is always marked "Yes" whatever its ECS column holds. With two
            ' or more accounts, only rows whose ECS is "Y" get "Yes".
            If dtRefundBank.Rows.Count = 1 Then
                sprSchBA_Sheet1.Cells(intRow, 3).Text = "Yes"
            Else
                If dtRefundBank.Rows(i)("ECS").ToString = "Y" Then
                    sprSchBA_Sheet1.Cells(intRow, 3).Text = "Yes"
                Else
                    sprSchBA_Sheet1.Cells(intRow, 3).Text = "No"
                End If
            End If
            intRow += 1
        Next
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtRefundBank.Clear()
        dtRefundBank = New DataTable
        dtRefundBank = Connect.GetTable(strsql)
        For i As Int16 = 0 To dtRefundBank.Rows.Count - 1
            If intRow >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
            sprSchBA_Sheet1.Cells(intRow, 0).Value = Trim(dtRefundBank.Rows(i)("IFSC").ToString)
            sprSchBA_Sheet1.Cells(intRow, 1).Value = dtRefundBank.Rows(i)("BankName").ToString
            sprSchBA_Sheet1.Cells(intRow, 2).Value = dtRefundBank.Rows(i)("AccountNumber").ToString
            ' Accounts from SchBBank are always marked "No" in the fourth column.
            sprSchBA_Sheet1.Cells(intRow, 3).Text = "No"
            intRow += 1
        Next
        strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtRefundBank = New DataTable
        dtRefundBank = Connect.GetTable(strsql)
        ' Only the first residence-status row is used. With none, those combos and boxes keep
        ' their current contents.
        If dtRefundBank.Rows.Count > 0 Then
            cboSevenProvo.Text = dtRefundBank.Rows(0)("SevenProvo139YN").ToString
            cboDiposited1Crore.Text = dtRefundBank.Rows(0)("Deposited1CroreYN").ToString
            txtDiposited1Crore.Text = dtRefundBank.Rows(0)("Deposited1CroreAmt").ToString
            cboTravelExpenses.Text = dtRefundBank.Rows(0)("TravelExpensesYN").ToString
            txtTravelExpenses.Text = dtRefundBank.Rows(0)("TravelExpensesAmt").ToString
            cboElectric.Text = dtRefundBank.Rows(0)("ElectricYN").ToString
            txtElectric.Text = dtRefundBank.Rows(0)("ElectricAmt").ToString
        End If
        dtRefundBank.Dispose()
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtSalaryForm16 As DataTable = Connect.GetTable(strsql)
        ' Salary comes from SalaryForm16 when it has any row for the year. SalMain is read only
        ' when it has none, so the two sources are never added together.
        If dtSalaryForm16.Rows.Count > 0 Then
            Dim sEmpCategory As String = ""
            For i As Int16 = 0 To dtSalaryForm16.Rows.Count - 1
                ' Each total adds the row's value to whatever the box already shows, via Val. For
                ' example, empty boxes and rows of 300000 and 200000 give 500000.
                txtSal.Text = Val(txtSal.Text) + Val(dtSalaryForm16.Rows(i).Item("SalaryProvision").ToString)
                txtSalPer.Text = Val(txtSalPer.Text) + Val(dtSalaryForm16.Rows(i).Item("ValuePerk").ToString)
                txtSalLieu.Text = Val(txtSalLieu.Text) + Val(dtSalaryForm16.Rows(i).Item("ProfitLieo").ToString)
                txtSalAllow.Text = Val(txtSalAllow.Text) + Val(dtSalaryForm16.Rows(i).Item("AllowanceExempt").ToString)
                txtSal16iaDed.Text = Val(txtSal16iaDed.Text) + Val(dtSalaryForm16.Rows(i).Item("Relief89").ToString)
                ' The running sum in txtSal16iaDed is capped after every row, so rows of 30000 and
                ' 40000 yield 50000, not 70000.
                If Val(txtSal16iaDed.Text) > 50000 Then txtSal16iaDed.Text = 50000
                txtSal16iiDed.Text = Val(txtSal16iiDed.Text) + Val(dtSalaryForm16.Rows(i).Item("EntertainmentAllow").ToString)
                txtSal16iiiDed.Text = Val(txtSal16iiiDed.Text) + Val(dtSalaryForm16.Rows(i).Item("ProfTax").ToString)
                ' Any row with a nonzero AllowanceExempt sets bSalAllow, which decides whether the
                ' SalAllow10 breakdown is loaded below.
                If Val(dtSalaryForm16.Rows(i).Item("AllowanceExempt").ToString) <> 0 Then
                    bSalAllow = True
                End If
                ' Only the last row's EmplomentType survives the loop, and it replaces the
                ' category set earlier only when it is not blank.
                sEmpCategory = dtSalaryForm16.Rows(i).Item("EmplomentType").ToString
            Next
            If Trim(sEmpCategory) <> "" Then
                cboEmployerCategory.Text = sEmpCategory
            End If
            If bSalAllow = True Then
                strsql = "select AllowDesc,AllowAmount from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by SrNo"
                dtSalaryForm16 = New DataTable
                dtSalaryForm16 = Connect.GetTable(strsql)
                If dtSalaryForm16.Rows.Count > 0 Then
                    For i As Int16 = 0 To dtSalaryForm16.Rows.Count - 1
                        ' This grid grows only when i passes its last row, so unlike the bank grid
                        ' it leaves no spare blank row.
                        If i > sprSalAllowance_Sheet1.RowCount - 1 Then sprSalAllowance_Sheet1.RowCount += 1
                        ' Descriptions starting with "Sec" go into the first column as they are.
                        ' Any other description goes into the second column under "Any Other".
                        ' Amounts pass through Val, so nonnumeric text becomes 0.
                        If dtSalaryForm16.Rows(i).Item("AllowDesc").ToString.StartsWith("Sec") Then
                            sprSalAllowance_Sheet1.Cells(i, 0).Text = dtSalaryForm16.Rows(i).Item("AllowDesc").ToString
                            sprSalAllowance_Sheet1.Cells(i, 1).Text = ""
                            sprSalAllowance_Sheet1.Cells(i, 2).Text = Val(dtSalaryForm16.Rows(i).Item("AllowAmount").ToString)
                        Else
                            sprSalAllowance_Sheet1.Cells(i, 0).Text = "Any Other"
                            sprSalAllowance_Sheet1.Cells(i, 1).Text = dtSalaryForm16.Rows(i).Item("AllowDesc").ToString
                            sprSalAllowance_Sheet1.Cells(i, 2).Text = Val(dtSalaryForm16.Rows(i).Item("AllowAmount").ToString)
                        End If
                    Next
                End If
            End If
        Else
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtSalaryForm16 = New DataTable
            dtSalaryForm16 = Connect.GetTable(strsql)
            If dtSalaryForm16.Rows.Count > 0 Then
                Dim dExFromDA As Double
                For i As Int16 = 0 To dtSalaryForm16.Rows.Count - 1
                    txtSal.Text = Val(txtSal.Text) + Val(dtSalaryForm16.Rows(i).Item("BasicAndAllo").ToString)
                    txtSalAllow.Text = Val(txtSalAllow.Text) + Val(dtSalaryForm16.Rows(i).Item("AllowanceExempt").ToString)
                    txtSal16iaDed.Text = Val(txtSal16iaDed.Text) + Val(dtSalaryForm16.Rows(i).Item("StandardDed").ToString.ToString)
                    If Val(txtSal16iaDed.Text) > 50000 Then txtSal16iaDed.Text = 50000
                    txtSal16iiDed.Text = Val(txtSal16iiDed.Text) + Val(dtSalaryForm16.Rows(i).Item("EntAllowances").ToString.ToString)
                    txtSal16iiiDed.Text = Val(txtSal16iiiDed.Text) + Val(dtSalaryForm16.Rows(i).Item("ProfTax").ToString)
                    txtSalPer.Text = Val(txtSalPer.Text) + Val(dtSalaryForm16.Rows(i).Item("Perquisite").ToString)
                    ' Exempt allowances from SalMain are summed, and a positive total is written
                    ' as one "Any Other" row labelled "Exempt u/s 10".
                    dExFromDA = dExFromDA + Val(dtSalaryForm16.Rows(i).Item("AllowanceExempt").ToString)
                Next
                If dExFromDA > 0 Then
                    ' Row 0 is written directly after adding one row, so the sheet is expected to
                    ' have no rows in use beforehand.
                    sprSalAllowance_Sheet1.RowCount += 1
                    sprSalAllowance_Sheet1.Cells(0, 0).Text = "Any Other"
                    sprSalAllowance_Sheet1.Cells(0, 1).Text = "Exempt u/s 10"
                    sprSalAllowance_Sheet1.Cells(0, 2).Text = dExFromDA
                End If
            End If
        End If
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dtSalaryForm16 = New DataTable
        dtSalaryForm16 = Connect.GetTable(strsql)
        ' House property totals add up over all HPStandard rows in SrNo order. With no rows, the
        ' type combo is blanked.
        If dtSalaryForm16.Rows.Count > 0 Then
            For i As Integer = 0 To dtSalaryForm16.Rows.Count - 1
                dPer = 0
                dYourPercStr = dtSalaryForm16.Rows(i).Item("YourPercentage").ToString
                dYourPercStr = dYourPercStr.Replace("%", "").Trim
                ' A positive PercentLetOut selects the first type and stores that percentage in
                ' strHPType; otherwise a positive PercentSO selects the second. strHPType is not
                ' reset per row, so a later row without PercentLetOut reuses the last stored
                ' value.
                If Val(dtSalaryForm16.Rows(i).Item("PercentLetOut").ToString) > 0 Then
                    cboHPType.SelectedIndex = 0
                    strHPType = Val(dtSalaryForm16.Rows(i).Item("PercentLetOut").ToString)
                ElseIf Val(dtSalaryForm16.Rows(i).Item("PercentSO").ToString) > 0 Then
                    cboHPType.SelectedIndex = 1
                End If
                txtHPRent.Text = Val(txtHPRent.Text) + Val(dtSalaryForm16.Rows(i).Item("RentReceived").ToString)
                dPer = Val(dtSalaryForm16.Rows(i).Item("AnnualLatableValue").ToString)
                ' When the annual value exceeds the rent total so far, it is scaled by strHPType
                ' (by 1 if that is blank or 0). If the result is still larger, it replaces the
                ' total rather than adding to it. For example, rent 100000 and value 120000 with
                ' no percentage give 120000, while with strHPType "0.5" the scaled 60000 leaves
                ' 100000.
                If dPer > Val(txtHPRent.Text) Then
                    dPer = dPer * IIf(Val(strHPType) = 0, 1, Val(strHPType))
                    If Val(txtHPRent.Text) < dPer Then txtHPRent.Text = dPer
                End If
                ' Municipal tax is scaled by the same factor and rounded before being added.
                txtHPMuncipal.Text = Val(txtHPMuncipal.Text) + Math.Round(Val(dtSalaryForm16.Rows(i).Item("MunicipalTax").ToString) * IIf(Val(strHPType) = 0, 1, Val(strHPType)))
                txtHpInterest.Text = Val(txtHpInterest.Text) + Val(dtSalaryForm16.Rows(i).Item("TotalDeduction").ToString)
            Next
        Else
            cboHPType.Text = ""
        End If
        dtSalaryForm16.Dispose()
        strsql = " select sum(UnrealisedRent) from HPOtherDetail WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        txtHPUnrealiseRent.Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

        'load OS
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Dim dtOtherIncome As DataTable = Connect.GetTable(strsql)
        Dim intRowOS As Int16 = 0
        Dim intRowEx As Int16 = 0
        Dim iSav, iInterestFD, iTaxRef As Double
        ' Each other-income row lands in one place. It goes to the exempt grid when its source is
        ' a key of DicExemptItemList or its OthIncOthInfo contains "EXEMPT"; otherwise it goes to
        ' the OS grid or into one of three running totals. The two grids keep separate row
        ' counters.
        For i As Int16 = 0 To dtOtherIncome.Rows.Count - 1
            If intRowEx >= sprExemptIncome_Sheet1.RowCount - 1 Then sprExemptIncome_Sheet1.RowCount += 1
            If intRowOS >= sprOS_Sheet1.RowCount - 1 Then sprOS_Sheet1.RowCount += 1
            ' A mapped value of "Int" or blank writes "Any Other" plus the source text, and any
            ' other mapped value goes into the first column as the cell Value. In each case the
            ' gross OthIncome, not the taxable amount, is recorded.
            If DicExemptItemList.ContainsKey(dtOtherIncome.Rows(i)("strOthIncomeSource").ToString) Then
                If DicExemptItemList(dtOtherIncome.Rows(i)("strOthIncomeSource").ToString).ToString = "Int" Then
                    sprExemptIncome_Sheet1.Cells(intRowEx, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(intRowEx, 1).Text = dtOtherIncome.Rows(i)("strOthIncomeSource").ToString
                ElseIf DicExemptItemList(dtOtherIncome.Rows(i)("strOthIncomeSource").ToString).ToString <> "" Then
                    sprExemptIncome_Sheet1.Cells(intRowEx, 0).Value = DicExemptItemList(dtOtherIncome.Rows(i)("strOthIncomeSource").ToString).ToString
                Else
                    sprExemptIncome_Sheet1.Cells(intRowEx, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(intRowEx, 1).Text = dtOtherIncome.Rows(i)("strOthIncomeSource").ToString
                End If
                sprExemptIncome_Sheet1.Cells(intRowEx, 2).Text = Val(dtOtherIncome.Rows(i)("OthIncome").ToString)
                intRowEx += 1
            ElseIf InStr(UCase(dtOtherIncome.Rows(i)("OthIncOthInfo").ToString), "EXEMPT", CompareMethod.Text) Then
                sprExemptIncome_Sheet1.Cells(intRowEx, 0).Text = "Any Other"
                sprExemptIncome_Sheet1.Cells(intRowEx, 1).Text = dtOtherIncome.Rows(i)("strOthIncomeSource").ToString
                sprExemptIncome_Sheet1.Cells(intRowEx, 2).Text = Val(dtOtherIncome.Rows(i)("OthIncome").ToString)
                intRowEx += 1
            Else
                ' Matching is done on the upper-cased source text, so case differences in stored
                ' names do not matter.
                Select Case UCase(dtOtherIncome.Rows(i)("strOthIncomeSource").ToString)
                    Case "BANK SAVING A/C INTEREST"
                        iSav = iSav + Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                    Case "BANK FDR INTEREST", "INTEREST ON FIXED(TERM) DEPOSITES", "INTEREST FROM COOPERATIVE SOCIETY"
                        iInterestFD = iInterestFD + Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                    Case "POST OFFICE INTEREST"
                        ' Post office interest counts as savings only when OthIncOthInfo is
                        ' exactly "False". Any other value, blank included, adds it to the deposit
                        ' total.
                        If dtOtherIncome.Rows(i)("OthIncOthInfo").ToString = "False" Then
                            iSav = iSav + Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                        Else
                            iInterestFD = iInterestFD + Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                        End If
                    Case "INTEREST ON IT REFUND"
                        iTaxRef = iTaxRef + Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                    Case "FAMILY PENSION"
                        sprOS_Sheet1.Cells(intRowOS, 0).Value = "FAP"
                        sprOS_Sheet1.Cells(intRowOS, 2).Text = Val(dtOtherIncome.Rows(i)("OthIncome").ToString)
                        ' The deduction box is overwritten, not summed, so with several
                        ' family-pension rows only the last row's gross minus taxable remains. For
                        ' example, 90000 gross and 75000 taxable leave 15000.
                        txtDed57iia.Text = Val(dtOtherIncome.Rows(i)("OthIncome").ToString) - Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                        intRowOS += 1
                    Case Else
                        sprOS_Sheet1.Cells(intRowOS, 0).Value = "OTH"
                        ' Only the exact source "Interest Received from" has OthIncOthInfo
                        ' appended after a space.
                        If dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Interest Received from" Then
                            sprOS_Sheet1.Cells(intRowOS, 1).Text = dtOtherIncome.Rows(i)("strOthIncomeSource").ToString & " " & dtOtherIncome.Rows(i)("OthIncOthInfo").ToString
                        Else
                            sprOS_Sheet1.Cells(intRowOS, 1).Text = dtOtherIncome.Rows(i)("strOthIncomeSource").ToString
                        End If
                        sprOS_Sheet1.Cells(intRowOS, 2).Value = Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                        intRowOS += 1
                End Select
            End If
        Next
        ' The three totals are appended after the per-row entries, each as one row and only when
        ' nonzero, in the fixed order SAV, IFD, TAX.
        If iSav <> 0 Then
            If intRowOS >= sprOS_Sheet1.RowCount - 1 Then sprOS_Sheet1.RowCount += 1
            sprOS_Sheet1.Cells(intRowOS, 0).Value = "SAV"
            sprOS_Sheet1.Cells(intRowOS, 2).Value = iSav
            intRowOS += 1
        End If
        If iInterestFD <> 0 Then
            If intRowOS >= sprOS_Sheet1.RowCount - 1 Then sprOS_Sheet1.RowCount += 1
            sprOS_Sheet1.Cells(intRowOS, 0).Value = "IFD"
            sprOS_Sheet1.Cells(intRowOS, 2).Value = iInterestFD
            intRowOS += 1
        End If
        If iTaxRef <> 0 Then
            If intRowOS >= sprOS_Sheet1.RowCount - 1 Then sprOS_Sheet1.RowCount += 1
            sprOS_Sheet1.Cells(intRowOS, 0).Value = "TAX"
            sprOS_Sheet1.Cells(intRowOS, 2).Value = iTaxRef
            intRowOS += 1
        End If
        ' This step requires dtTaxDetails to hold at least one row, since it reads Rows(0). A
        ' nonzero agricultural income becomes one "AGRI" row in the exempt grid.
        If Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString) <> 0 Then
            If intRowEx >= sprExemptIncome_Sheet1.RowCount - 1 Then sprExemptIncome_Sheet1.RowCount += 1
            sprExemptIncome_Sheet1.Cells(intRowEx, 0).Value = "AGRI"
            sprExemptIncome_Sheet1.Cells(intRowEx, 1).Text = ""
            sprExemptIncome_Sheet1.Cells(intRowEx, 2).Text = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
        End If
        ' The Change handlers are called directly, with Nothing for sender and arguments, so they
        ' run over the rows just loaded.
        sprOS_Change(Nothing, Nothing)
        sprExemptIncome_Change(Nothing, Nothing)
        'Fill ITR-U assessment year note:-For ITR-u only 
        strsql = "select * from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Any ReturnInfo row for the year sets the ITR-U year answer to "Yes". With none, the
        ' ITR-U return fields keep their contents.
        If dt1.Rows.Count > 0 Then
            cboITRUAssyr.Text = "Yes"
            ' The filter picks rows whose RetFileSec contains "139(1)", and the first such row
            ' supplies the type, acknowledgement and date.
            Dim dr() As DataRow = dt1.Select("RetFileSec Like'%139(1)%'")
            If dr.Length > 0 Then
                cboITRUField139.Text = "1-139(1)"
            Else
                cboITRUField139.Text = "2-Others"
            End If
            If dr.Length > 0 Then
                ' Hyphens and line breaks are stripped from the stored type, so "ITR-1" becomes
                ' "ITR1".
                cboITRUITRType.Text = Trim(dr(0)("ITR").ToString.Replace("-", "").Replace(vbCr, "").Replace(vbLf, ""))
                txtITRUAck.Text = dr(0)("AckNo").ToString
                mskITRUDate.Text = dr(0)("FilledOn").ToString
            Else
                ' With no 139(1) row, every row whose Type contains "Original" is copied in turn,
                ' so the last such row wins. If none matches, those fields stay as they were.
                For i As Int16 = 0 To dt1.Rows.Count - 1
                    If Trim(dt1.Rows(i)("Type").ToString.Contains("Original")) Then
                        cboITRUITRType.Text = Trim(dt1.Rows(i)("ITR").ToString.Replace("-", "").Replace(vbCr, "").Replace(vbLf, ""))
                        txtITRUAck.Text = dt1.Rows(i)("AckNo").ToString
                        mskITRUDate.Text = dt1.Rows(i)("FilledOn").ToString
                    End If
                Next
            End If
        End If
        ' Reset drops dt1's rows and columns once its values have been copied to the controls.
        dt1.Reset()
        'Fill Verfication
        cboITRUfill139.Text = "Yes"
    End Sub
End Class
