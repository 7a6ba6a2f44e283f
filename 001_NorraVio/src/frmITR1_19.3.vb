' Loads one assessee's stored details for the current assessment year into this form: personal and
' address fields, bank accounts, salary, house property, other-source income and exempt income. It
' reads the already-loaded dtAssesseeInfo and dtTaxDetails tables, and queries further tables
' through Connect keyed by intAssesseeNo and strAY, reusing the shared strsql field for every
' query. Salary and house-property amounts are added with Val onto whatever the text boxes already
' hold, so those controls are expected to be empty on entry. Grids grow row by row as entries are
' written. The change handlers of the other-source and exempt grids run at the end so they can
' recompute from the filled cells.
Imports System.Data
Imports System.Data.OleDb
Imports System.String
Imports VB = Microsoft.VisualBasic
Imports System.Globalization.CultureInfo
Imports ElvaTec
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads row 0 of dtTaxDetails without checking its row count, so that table must already hold
    ''' at least one row before this is called; dtAssesseeInfo is guarded and may be empty.
    ''' </summary>
    Private Sub FillGeneralInfo_Sal_HP_OS_Exempt()
        ' The three dblOsExempt totals collect taxable other-source amounts by category and become
        ' single SAV, IFD and TAX rows after the loop; dblSalExempt sums SalMain exemptions into
        ' one summary allowance row.
        Dim dblSalExempt As Double, dblOsExempt1 As Double, dblOsExempt2 As Double, dblOsExempt3 As Double
        ' Set when any Form 16 row has a nonzero AllowanceExempt, which is what triggers loading
        ' the itemised SalAllow10 rows.
        Dim blnAnyOtherAllow As Boolean
        '***PersonalDetails
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            ' RepFlag is compared as the string "True"; when it matches, the representative's
            ' name, father's name and PAN fill the verification fields, while txtPAN below still
            ' takes the assessee's own PAN.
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
            ' A blank stored capacity defaults to "S-Self".
            If cboCapacity.Text = "" Then
                cboCapacity.Text = "S-Self"
            End If
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString
            '***Address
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
            ' The stored "GOVT." is shown as "Government", other values are copied as they are,
            ' and a blank result becomes "NA".
            If CBool(dtAssesseeInfo.Rows(0).Item("EmpCat").ToString = "GOVT.") Then
                cboEmployerCategory.Text = "Government"
            Else
                cboEmployerCategory.Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString
            End If

            If cboEmployerCategory.Text = "" Then
                cboEmployerCategory.Text = "NA"
            End If
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtEmail.Text = Strings.Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString)
            ' The e-filing password is kept in the form-level field strefilingPwd rather than in a
            ' control.
            strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString

        End If

        Dim i As Short
        Dim k As Short

        '********************Bank Details
        Dim dtBank As DataTable
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank = Connect.GetTable(strsql)
        ' k is one row cursor shared by both bank queries, so SchBBank rows continue directly
        ' below the Bank rows in the same grid.
        k = 0
        Dim n As Integer
        For i = 0 To dtBank.Rows.Count - 1
            ' Grows the sheet when the cursor reaches its last row, which keeps one blank row at
            ' the bottom; with RowCount 3 and k = 2 the sheet becomes 4 rows before row 2 is
            ' written.
            If k >= sprSchBA_Sheet1.RowCount - 1 Then
                sprSchBA_Sheet1.RowCount += 1
            End If
            sprSchBA_Sheet1.Cells(k, 0).Text = Strings.Trim(dtBank.Rows(i).Item("IFSCCode").ToString)
            sprSchBA_Sheet1.Cells(k, 1).Text = dtBank.Rows(i).Item("BankName").ToString
            sprSchBA_Sheet1.Cells(k, 2).Text = dtBank.Rows(i).Item("AccountNumber").ToString
            ' With exactly one Bank row, column 3 is always "Yes"; with several, each row's ECS
            ' value "Y" decides between "Yes" and "No".
            If dtBank.Rows.Count = 1 Then
                sprSchBA_Sheet1.Cells(k, 3).Text = "Yes"
            Else
                If dtBank.Rows(i).Item("ECS").ToString = "Y" Then
                    sprSchBA_Sheet1.Cells(k, 3).Text = "Yes"
                Else
                    sprSchBA_Sheet1.Cells(k, 3).Text = "No"
                End If
            End If

            k += 1
        Next

        ' Rows from this second table always get "No" in column 3, and their first three cells are
        ' set through Value instead of Text.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank.Clear()
        dtBank = New DataTable
        dtBank = Connect.GetTable(strsql)

        For i = 0 To dtBank.Rows.Count - 1
            If k >= sprSchBA_Sheet1.RowCount - 1 Then
                sprSchBA_Sheet1.RowCount += 1
            End If
            sprSchBA_Sheet1.Cells(k, 0).Value = Strings.Trim(dtBank.Rows(i).Item("IFSC").ToString)
            sprSchBA_Sheet1.Cells(k, 1).Value = dtBank.Rows(i).Item("BankName").ToString
            sprSchBA_Sheet1.Cells(k, 2).Value = dtBank.Rows(i).Item("AccountNumber").ToString
            sprSchBA_Sheet1.Cells(k, 3).Text = "No"
            k += 1
        Next

        Dim dtIncome As DataTable
        '*****************Salary Form 16
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtIncome = Connect.GetTable(strsql)

        ' Form 16 data takes precedence; SalMain is read only when no Form 16 row exists for this
        ' assessee and year.
        If dtIncome.Rows.Count > 0 Then
            For i = 0 To dtIncome.Rows.Count - 1
                ' Val reads the leading number (blank gives 0), and the sum is written back as
                ' text, so the box holds a running total across rows; rows of 300000 and 200000
                ' leave 500000.
                txtSal.Text = Val(txtSal.Text) + Val(dtIncome.Rows(i).Item("SalaryProvision").ToString)
                txtSalPer.Text = Val(txtSalPer.Text) + Val(dtIncome.Rows(i).Item("ValuePerk").ToString)
                txtSalLieu.Text = Val(txtSalLieu.Text) + Val(dtIncome.Rows(i).Item("ProfitLieo").ToString)
                txtSalAllow.Text = Val(txtSalAllow.Text) + Val(dtIncome.Rows(i).Item("AllowanceExempt").ToString)

                txtSal16iaDed.Text = Val(txtSal16iaDed.Text) + Val(dtIncome.Rows(i).Item("Relief89").ToString)
                ' The cap is applied after each addition, so two rows of 25000 give 50000, which
                ' is cut back to 40000.
                If Val(txtSal16iaDed.Text) > 40000 Then
                    txtSal16iaDed.Text = 40000
                End If

                txtSal16iiDed.Text = Val(txtSal16iiDed.Text) + Val(dtIncome.Rows(i).Item("EntertainmentAllow").ToString)
                txtSal16iiiDed.Text = Val(txtSal16iiiDed.Text) + Val(dtIncome.Rows(i).Item("ProfTax").ToString)
                If Val(dtIncome.Rows(i).Item("AllowanceExempt").ToString) <> 0 Then blnAnyOtherAllow = True

            Next

            If blnAnyOtherAllow Then
                ' Ordered by SrNo so sheet row i matches table row i.
                strsql = "select AllowDesc,AllowAmount from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by SrNo"
                dtIncome = New DataTable
                dtIncome = Connect.GetTable(strsql)
                If dtIncome.Rows.Count > 0 Then
                    For i = 0 To dtIncome.Rows.Count - 1
                        ' Grows only once i passes the last row, so unlike the bank grid no spare
                        ' blank row is kept.
                        If i > sprSalAllowance_Sheet1.RowCount - 1 Then
                            sprSalAllowance_Sheet1.RowCount += 1
                        End If
                        ' Descriptions starting with "Sec" go into column 0 with an empty column
                        ' 1; all others are filed under "Any Other" with their text in column 1.
                        If dtIncome.Rows(i).Item("AllowDesc").ToString.StartsWith("Sec") Then
                            sprSalAllowance_Sheet1.Cells(i, 0).Text = dtIncome.Rows(i).Item("AllowDesc").ToString
                            sprSalAllowance_Sheet1.Cells(i, 1).Text = ""
                            sprSalAllowance_Sheet1.Cells(i, 2).Text = Val(dtIncome.Rows(i).Item("AllowAmount").ToString)
                        Else
                            sprSalAllowance_Sheet1.Cells(i, 0).Text = "Any Other"
                            sprSalAllowance_Sheet1.Cells(i, 1).Text = dtIncome.Rows(i).Item("AllowDesc").ToString
                            sprSalAllowance_Sheet1.Cells(i, 2).Text = Val(dtIncome.Rows(i).Item("AllowAmount").ToString)
                        End If
                    Next
                End If
            End If
        Else
            '************** Salary
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtIncome = New DataTable
            dtIncome = Connect.GetTable(strsql)
            If dtIncome.Rows.Count > 0 Then
                For i = 0 To dtIncome.Rows.Count - 1
                    txtSal.Text = Val(txtSal.Text) + Val(dtIncome.Rows(i).Item("BasicAndAllo").ToString)
                    txtSalAllow.Text = Val(txtSalAllow.Text) + Val(dtIncome.Rows(i).Item("AllowanceExempt").ToString)
                    txtSal16iaDed.Text = Val(txtSal16iaDed.Text) + Val(dtIncome.Rows(i).Item("StandardDed").ToString.ToString)
                    ' The same 40000 cap applies to the SalMain standard deduction total, checked
                    ' after each row.
                    If Val(txtSal16iaDed.Text) > 40000 Then
                        txtSal16iaDed.Text = 40000
                    End If

                    txtSal16iiDed.Text = Val(txtSal16iiDed.Text) + Val(dtIncome.Rows(i).Item("EntAllowances").ToString.ToString)
                    txtSal16iiiDed.Text = Val(txtSal16iiiDed.Text) + Val(dtIncome.Rows(i).Item("ProfTax").ToString)
                    txtSalPer.Text = Val(txtSalPer.Text) + Val(dtIncome.Rows(i).Item("Perquisite").ToString)

                    dblSalExempt += Val(dtIncome.Rows(i).Item("AllowanceExempt").ToString)
                Next
                ' All SalMain exemptions collapse into one "Any Other" row written at row 0,
                ' described as "Exempt u/s 10".
                If dblSalExempt > 0 Then
                    sprSalAllowance_Sheet1.RowCount += 1
                    sprSalAllowance_Sheet1.Cells(0, 0).Text = "Any Other"
                    sprSalAllowance_Sheet1.Cells(0, 1).Text = "Exempt u/s 10"
                    sprSalAllowance_Sheet1.Cells(0, 2).Text = dblSalExempt
                End If
            End If
        End If
        '**********House Property
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dtIncome = New DataTable
        dtIncome = Connect.GetTable(strsql)
        If dtIncome.Rows.Count > 0 Then
            Dim strPer As String
            Dim dblARV As Double
            Dim strPercent As String
            For n = 0 To dtIncome.Rows.Count - 1
                ' Reset per property so one row's annual value does not carry into the next.
                dblARV = 0
                strPer = dtIncome.Rows(n).Item("YourPercentage").ToString
                strPer = strPer.Replace("%", "").Trim
                ' A positive let-out percentage selects type index 0 and sets strPercent;
                ' otherwise a positive self-occupied percentage selects index 1, so the combo ends
                ' holding the type of the last row, and strPercent keeps its value from the most
                ' recent let-out row.
                If Val(dtIncome.Rows(n).Item("PercentLetOut").ToString) > 0 Then

                    cboHPType.SelectedIndex = 0
                    strPercent = Val(dtIncome.Rows(n).Item("PercentLetOut").ToString)
                ElseIf Val(dtIncome.Rows(n).Item("PercentSO").ToString) > 0 Then
                    cboHPType.SelectedIndex = 1
                End If
                txtHPRent.Text = Val(txtHPRent.Text) + Val(dtIncome.Rows(n).Item("RentReceived").ToString)
                dblARV = Val(dtIncome.Rows(n).Item("AnnualLatableValue").ToString)

                ' The annual value is compared with the cumulative rent total, not this row's
                ' rent; a zero or missing percentage gives a multiplier of 1, so rent 100000
                ' against a value of 120000 makes the box 120000.
                If dblARV > Val(txtHPRent.Text) Then
                    dblARV = dblARV * IIf(Val(strPercent) = 0, 1, Val(strPercent))
                    If Val(txtHPRent.Text) < dblARV Then txtHPRent.Text = dblARV
                End If
                ' Municipal tax is scaled by the same multiplier and rounded with Math.Round,
                ' which rounds halves to even (2500.5 gives 2500), before being added to the
                ' running total.
                txtHPMuncipal.Text = Val(txtHPMuncipal.Text) + System.Math.Round((Val(dtIncome.Rows(n).Item("MunicipalTax").ToString) * IIf(Val(strPercent) = 0, 1, Val(strPercent))))
                txtHpInterest.Text = Val(txtHpInterest.Text) + Val(dtIncome.Rows(n).Item("TotalDeduction").ToString)

            Next
        Else
            cboHPType.Text = ""
        End If
        dtIncome.Dispose()
        strsql = " select sum(UnrealisedRent) from HPOtherDetail WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' The summed unrealised rent comes back as a single value and passes through Val, so a
        ' non-numeric result shows as 0.
        txtHPUnrealiseRent.Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        Dim dtOtherIncome As DataTable
        '********************Other Income 
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtOtherIncome = Connect.GetTable(strsql)
        ' j is the row cursor for the other-source grid and l for the exempt grid; each advances
        ' only when a row is written to its own grid.
        Dim j As Short
        Dim l As Short
        j = 0
        l = 0
        For i = 0 To dtOtherIncome.Rows.Count - 1
            ' Both grids are grown at the start of every iteration, even though each source row
            ' lands in at most one of them.
            If l >= sprExemptIncome_Sheet1.RowCount - 1 Then
                sprExemptIncome_Sheet1.RowCount += 1
            End If
            If j >= sprOS_Sheet1.RowCount - 1 Then
                sprOS_Sheet1.RowCount += 1
            End If
            ' DicExemptItemList maps a source name to a code; "Int" or an empty code files the row
            ' under "Any Other" with the name as description, and any other code goes into column
            ' 0 as the cell value, with the gross OthIncome in column 2.
            If DicExemptItemList.ContainsKey(dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString) Then
                If DicExemptItemList(dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString).ToString = "Int" Then
                    sprExemptIncome_Sheet1.Cells(l, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(l, 1).Text = dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString
                ElseIf DicExemptItemList(dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString).ToString = "" Then
                    sprExemptIncome_Sheet1.Cells(l, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(l, 1).Text = dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString
                Else
                    sprExemptIncome_Sheet1.Cells(l, 0).Value = DicExemptItemList(dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString).ToString
                End If
                sprExemptIncome_Sheet1.Cells(l, 2).Text = Val(dtOtherIncome.Rows(i).Item("OthIncome").ToString)
                l += 1
            Else
                ' Sources missing from the dictionary still go to the exempt grid when their extra
                ' info contains "EXEMPT", matched case-insensitively.
                If InStr(UCase(dtOtherIncome.Rows(i).Item("OthIncOthInfo").ToString), "EXEMPT", CompareMethod.Text) <> 0 Then
                    sprExemptIncome_Sheet1.Cells(l, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(l, 1).Text = dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString
                    sprExemptIncome_Sheet1.Cells(l, 2).Text = Val(dtOtherIncome.Rows(i).Item("OthIncome").ToString)
                    l += 1
                Else
                    ' The remaining sources use their taxable amount: savings interest goes to
                    ' total 1, deposit and cooperative interest to total 2, and refund interest to
                    ' total 3, while post-office interest goes to total 1 only when its extra info
                    ' is "False".
                    Select Case UCase(dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString)
                        Case "BANK SAVING A/C INTEREST"
                            dblOsExempt1 = dblOsExempt1 + Val(dtOtherIncome.Rows(i).Item("OthIncTaxable").ToString)
                        Case "BANK FDR INTEREST", "INTEREST FROM COOPERATIVE SOCIETY", "INTEREST ON FIXED(TERM) DEPOSITES"
                            dblOsExempt2 = dblOsExempt2 + Val(dtOtherIncome.Rows(i).Item("OthIncTaxable").ToString)

                        Case "POST OFFICE INTEREST"
                            If dtOtherIncome.Rows(i).Item("OthIncOthInfo").ToString = "False" Then
                                dblOsExempt1 = dblOsExempt1 + Val(dtOtherIncome.Rows(i).Item("OthIncTaxable").ToString)
                            Else
                                dblOsExempt2 = dblOsExempt2 + Val(dtOtherIncome.Rows(i).Item("OthIncTaxable").ToString)
                            End If

                        Case "INTEREST ON IT REFUND"
                            dblOsExempt3 = dblOsExempt3 + Val(dtOtherIncome.Rows(i).Item("OthIncTaxable").ToString)
                        ' Family pension gets its own row with the gross amount, and txtDed57iia
                        ' is set to gross minus taxable, for example 90000 − 75000 = 15000; it is
                        ' assigned rather than added, so the last such row decides it.
                        Case "FAMILY PENSION"
                            sprOS_Sheet1.Cells(j, 0).Value = "FAP"
                            sprOS_Sheet1.Cells(j, 2).Text = Val(dtOtherIncome.Rows(i).Item("OthIncome").ToString)
                            txtDed57iia.Text = Val(dtOtherIncome.Rows(i).Item("OthIncome").ToString) - Val(dtOtherIncome.Rows(i).Item("OthIncTaxable").ToString)
                            j += 1
                        Case Else
                            sprOS_Sheet1.Cells(j, 0).Value = "OTH"
                            ' For "Interest Received from", the extra info is appended to the
                            ' description, separated by a space.
                            If dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString = "Interest Received from" Then
                                sprOS_Sheet1.Cells(j, 1).Text = dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString & " " & dtOtherIncome.Rows(i).Item("OthIncOthInfo").ToString
                            Else
                                sprOS_Sheet1.Cells(j, 1).Text = dtOtherIncome.Rows(i).Item("strOthIncomeSource").ToString
                            End If
                            sprOS_Sheet1.Cells(j, 2).Value = Val(dtOtherIncome.Rows(i).Item("OthIncTaxable").ToString)
                            j += 1
                    End Select
                End If
            End If
        Next

        ' The category totals are appended after the itemised rows in the order SAV, IFD, TAX,
        ' each only when nonzero.
        If dblOsExempt1 <> 0 Then
            If j >= sprOS_Sheet1.RowCount - 1 Then
                sprOS_Sheet1.RowCount += 1
            End If
            sprOS_Sheet1.Cells(j, 0).Value = "SAV"
            sprOS_Sheet1.Cells(j, 2).Value = dblOsExempt1
            j += 1
        End If

        If dblOsExempt2 <> 0 Then
            If j >= sprOS_Sheet1.RowCount - 1 Then
                sprOS_Sheet1.RowCount += 1
            End If
            sprOS_Sheet1.Cells(j, 0).Value = "IFD"
            sprOS_Sheet1.Cells(j, 2).Value = dblOsExempt2
            j += 1
        End If
        If dblOsExempt3 <> 0 Then
            If j >= sprOS_Sheet1.RowCount - 1 Then
                sprOS_Sheet1.RowCount += 1
            End If
            sprOS_Sheet1.Cells(j, 0).Value = "TAX"
            sprOS_Sheet1.Cells(j, 2).Value = dblOsExempt3
            j += 1
        End If

        ' Nonzero agricultural income from the tax details adds an AGRI row at the exempt grid's
        ' current cursor, with an empty description.
        If Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString) <> 0 Then
            If l >= sprExemptIncome_Sheet1.RowCount - 1 Then
                sprExemptIncome_Sheet1.RowCount += 1
            End If
            sprExemptIncome_Sheet1.Cells(l, 0).Value = "AGRI"
            sprExemptIncome_Sheet1.Cells(l, 1).Text = ""
            sprExemptIncome_Sheet1.Cells(l, 2).Text = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
        End If

        ' Both change handlers are called with Nothing for sender and event arguments, so they
        ' must not depend on either.
        sprOS_Change(Nothing, Nothing)
        sprExemptIncome_Change(Nothing, Nothing)
    End Sub

End Class
