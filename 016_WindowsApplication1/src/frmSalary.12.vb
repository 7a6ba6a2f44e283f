' Loads, recomputes and totals an assessee's salary figures for one assessment year, in one of two
' modes chosen by chkSalFromForm16: Form 16 rows in sprSalaryForm16, or one column per employer in
' sprSalaryDetails with a compensation grid alongside. LoadDataForAllEmployer fills the grids and
' text boxes from the SalMain, SalCompensation and NewTaxRegimeInc tables, and LoadArrears fills
' the arrears grid from SalArrears. Cell edits and the Compute button write derived cells back
' into the grids, sum them into txtSalIncome and txtNewTaxRegime, and pass the salary total to
' StandardDeduction. The methods share form-level state (intAssesseeNo, strAY, StrSql,
' dblNewTaxRegimeInc), so the assessee and year must be set before any load or compute runs.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    '===================================== General for both Form16 and Salary Details =================================================================================

    '============================================================================================================================================
    '===================================== General for both Form16 and Salary Details ===========================================================
    '============================================================================================================================================
    Private Sub LoadDataForAllEmployer()

        ' Any runtime error is logged and reported, then execution resumes at L1 and leaves the
        ' method, keeping whatever was loaded up to that point on screen.
        On Error GoTo Err1

        Dim TblSalaryDetail As DataTable

        ' In Form 16 mode only the Form 16 grid is loaded; the employer and compensation grids are
        ' left untouched.
        If chkSalFromForm16.Checked = True Then
            LoadSalaryForm16Data()
            sprSalaryForm16.Focus()

            sprSalaryForm16_Sheet1.SetActiveCell(0, 0)

        Else

            sprSalaryDetails.Focus()
            sprSalaryDetails_Sheet1.SetActiveCell(0, 1)

            ' The employer id is fixed to 1 before LoadSalaryData(1), so that call always receives
            ' the first employer.
            intEmployerId = 1
            LoadSalaryData(1)

            StrSql = "select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            TblSalaryDetail = GetTable(StrSql)
            If TblSalaryDetail.Rows.Count > 0 Then
                cboNoOfEmployer.Text = Val(TblSalaryDetail.Rows.Count)
                ' Column 0 is not written, so SalMain row K fills employer column K+1; grid row 7
                ' is not filled from the table.
                For K As Integer = 0 To TblSalaryDetail.Rows.Count - 1

                    sprSalaryDetails_Sheet1.Cells(0, K + 1).Text = TblSalaryDetail.Rows(K)("EmployerName").ToString()
                    ' The header cell keeps the row's EmployerId in its Tag, next to the displayed
                    ' employer name.
                    sprSalaryDetails_Sheet1.Cells(0, K + 1).Tag = Val(TblSalaryDetail.Rows(K)("EmployerId").ToString())
                    sprSalaryDetails_Sheet1.Cells(1, K + 1).Value = Val(TblSalaryDetail.Rows(K)("BasicAndAllo").ToString())
                    sprSalaryDetails_Sheet1.Cells(2, K + 1).Value = Val(TblSalaryDetail.Rows(K)("Perquisite").ToString())
                    sprSalaryDetails_Sheet1.Cells(3, K + 1).Value = Val(TblSalaryDetail.Rows(K)("AllowanceExempt").ToString())
                    sprSalaryDetails_Sheet1.Cells(4, K + 1).Value = Val(TblSalaryDetail.Rows(K)("ProfTax").ToString())
                    sprSalaryDetails_Sheet1.Cells(5, K + 1).Value = Val(TblSalaryDetail.Rows(K)("EntAllowances").ToString())

                    sprSalaryDetails_Sheet1.Cells(6, K + 1).Value = Val(TblSalaryDetail.Rows(K)("TotalTaxableSal").ToString())

                    sprSalaryDetails_Sheet1.Cells(8, K + 1).Value = TblSalaryDetail.Rows(K)("EmpType").ToString()

                    ' Each row overwrites the standard deduction box, so the last SalMain row's
                    ' value is the one left showing.
                    txtStandardDed.Text = Val(TblSalaryDetail.Rows(K)("StandardDed").ToString())
                    ' A null RebateRelief is treated the same as 1 (checked); any other value
                    ' unchecks the box.
                    If IsDBNull(TblSalaryDetail.Rows(K)("RebateRelief")) Then
                        chkStandardDed.Checked = True
                    Else
                        If Val(TblSalaryDetail.Rows(K)("RebateRelief").ToString()) = 1 Then
                            chkStandardDed.Checked = True
                        Else
                            chkStandardDed.Checked = False
                        End If
                    End If

                    ' The total is not reset here, so each employer's row-6 figure is added onto
                    ' whatever txtSalIncome already holds.
                    txtSalIncome.Text = Val(txtSalIncome.Text) + Val(sprSalaryDetails_Sheet1.Cells(6, K + 1).Value)

                    sprAllowance_Sheet1.SetActiveCell(0, 0)
                    sprAllowance.Focus()
                Next K

                ' Called once after the loop, with the summed salary of all employers.
                StandardDeduction(txtSalIncome.Text)
            Else
                ' With no SalMain rows, the standard deduction box defaults to checked.
                chkStandardDed.Checked = True
            End If


            StrSql = "Select * from SalCompensation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by TaxableAY"
            TblSalaryDetail.Clear() : TblSalaryDetail = New DataTable
            TblSalaryDetail = GetTable(StrSql)
            For K As Integer = 0 To TblSalaryDetail.Rows.Count - 1
                If TblSalaryDetail.Rows(K)("TaxableAY").ToString().Trim() = "" Then
                    ' A blank TaxableAY gets a label built from strAYLeft. For example, with
                    ' strAYLeft 2024, K=0 gives 2021 & "-" & "22", so "2021-22"; K=1 gives
                    ' "2022-23".
                    sprCompensation_Sheet1.ColumnHeader.Columns(K + 1).Label = ((Val(strAYLeft) - (3 - K)) & "-" & Strings.Right(Val(strAYLeft) - (2 - K), 2))
                Else
                    sprCompensation_Sheet1.ColumnHeader.Columns(K + 1).Label = TblSalaryDetail.Rows(K)("TaxableAY").ToString()
                End If

                ' Overwritten on every row, so after the loop it holds the last row's total
                ' taxable compensation.
                dblTaxableCompensation = Val(TblSalaryDetail.Rows(K)("TotTaxableCompensation").ToString())

                sprCompensation_Sheet1.Cells(0, K + 1).Value = TblSalaryDetail.Rows(K)("TaxableIncome").ToString()
                sprCompensation_Sheet1.Cells(1, K + 1).Value = TblSalaryDetail.Rows(K)("TaxableCompensation").ToString()
                sprCompensation_Sheet1.Cells(2, K + 1).Value = TblSalaryDetail.Rows(K)("NetIncome").ToString()
                sprCompensation_Sheet1.Cells(3, K + 1).Value = TblSalaryDetail.Rows(K)("IncomeTaxPayable").ToString()
                sprCompensation_Sheet1.Cells(4, K + 1).Value = TblSalaryDetail.Rows(K)("Rebate").ToString()
                sprCompensation_Sheet1.Cells(5, K + 1).Value = TblSalaryDetail.Rows(K)("TaxAfterRebate").ToString()
                sprCompensation_Sheet1.Cells(6, K + 1).Value = TblSalaryDetail.Rows(K)("Surcharge").ToString()
                sprCompensation_Sheet1.Cells(7, K + 1).Value = TblSalaryDetail.Rows(K)("EduCess").ToString()
                sprCompensation_Sheet1.Cells(8, K + 1).Value = TblSalaryDetail.Rows(K)("TaxPayable").ToString()

                ' Zero values are shown as blank. Rows 9 and 11 store the parsed number, while row
                ' 10 stores the raw text.
                sprCompensation_Sheet1.Cells(9, K + 1).Value = IIf(Val(TblSalaryDetail.Rows(K)("AverageTaxRate").ToString()) = 0, "", Val(TblSalaryDetail.Rows(K)("AverageTaxRate").ToString()))

                sprCompensation_Sheet1.Cells(10, K + 1).Value = IIf(Val(TblSalaryDetail.Rows(K)("AverageOfAverageTaxRate").ToString()) = 0, "", TblSalaryDetail.Rows(K)("AverageOfAverageTaxRate").ToString())

                sprCompensation_Sheet1.Cells(11, K + 1).Value = IIf(Val(TblSalaryDetail.Rows(K)("TotTaxableComp").ToString()) = 0, "", Val(TblSalaryDetail.Rows(K)("TotTaxableComp").ToString()))
            Next K
        End If

        ' This is a string comparison; with the "YYYY-YY" format, text order matches year order,
        ' so years from 2021-22 on qualify.
        If strAY >= "2021-22" Then
            StrSql = "select sum(SalaryInc) from NewTaxRegimeInc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            txtNewTaxRegime.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
        End If

        ' An empty employer count, for example when SalMain had no rows, defaults to 1.
        If cboNoOfEmployer.Text = "" Then cboNoOfEmployer.Text = 1
        ' The handler is attached only after the checkbox was set from stored data, so those
        ' assignments above do not run it. Each call to this method adds another subscription.
        AddHandler chkStandardDed.CheckedChanged, AddressOf chkStandardDed_CheckedChanged

L1:
        Exit Sub

Err1:
        Call ClsError.LogError("frmSalary - LoadDataForAllEmployer()")
        Call ClsError.ReportErrors()
        Resume L1

    End Sub

    '============================================================================================================================================
    '===================================== Salary Details =======================================================================================
    '============================================================================================================================================

    Private Sub LoadArrears()
        Dim tblArrears As DataTable
        Dim k As Int16

        StrSql = "Select * from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by PreviousYear"
        tblArrears = GetTable(StrSql)

        ' All three totals are reset, but only txtTotArrears and txtArrearsDiff are summed in the
        ' loop.
        txtTotArrears.Text = 0
        txtTotalArr80C.Text = 0
        txtArrearsDiff.Text = 0

        For k = 0 To tblArrears.Rows.Count - 1

            ' The test uses the full table count, not k, so one row is inserted before the last
            ' sheet row on each pass until RowCount exceeds the count by 2. For example, 3 records
            ' and 2 sheet rows grow the sheet to 3, 4, then 5.
            If tblArrears.Rows.Count >= sprArrears_Sheet1.RowCount - 1 Then
                sprArrears_Sheet1.AddRows(sprArrears_Sheet1.RowCount - 1, 1)
            End If
            sprArrears_Sheet1.Cells(k, 0).Text = tblArrears.Rows(k)("PreviousYear").ToString
            sprArrears_Sheet1.Cells(k, 1).Text = tblArrears.Rows(k)("AssmentYear").ToString
            sprArrears_Sheet1.Cells(k, 2).Value = tblArrears.Rows(k)("TaxableIncome").ToString
            sprArrears_Sheet1.Cells(k, 3).Value = tblArrears.Rows(k)("Arrears").ToString
            sprArrears_Sheet1.Cells(k, 4).Value = tblArrears.Rows(k)("ContributionAmount").ToString
            sprArrears_Sheet1.Cells(k, 5).Value = tblArrears.Rows(k)("TotalIncome").ToString
            sprArrears_Sheet1.Cells(k, 6).Value = tblArrears.Rows(k)("Rebate").ToString
            sprArrears_Sheet1.Cells(k, 7).Value = tblArrears.Rows(k)("Relief").ToString
            sprArrears_Sheet1.Cells(k, 8).Value = tblArrears.Rows(k)("TaxColEAftRebate").ToString
            sprArrears_Sheet1.Cells(k, 9).Value = tblArrears.Rows(k)("TaxColCAftRebate").ToString
            sprArrears_Sheet1.Cells(k, 10).Value = tblArrears.Rows(k)("TotalArrears").ToString

            ' Column 3 (Arrears) and column 10 (TotalArrears) are parsed with Val, so blank cells
            ' count as 0.
            txtTotArrears.Text = Val(txtTotArrears.Text) + Val(sprArrears_Sheet1.Cells(k, 3).Value)
            txtArrearsDiff.Text = Val(txtArrearsDiff.Text) + Val(sprArrears_Sheet1.Cells(k, 10).Value)
        Next k

    End Sub

    Private Sub sprAllowance_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAllowance.EditChange

        ' Editing quantity or rate recomputes amount and net. For example, 1000 in column 1 and 12
        ' in column 2 gives 12000 in column 3; with 9600 in column 4, column 5 becomes 2400.
        If e.Column = 2 Or e.Column = 1 Then
            sprAllowance_Sheet1.Cells(e.Row, 3).Text = Val(sprAllowance_Sheet1.Cells(e.Row, 1).Value) * Val(sprAllowance_Sheet1.Cells(e.Row, 2).Value)
            sprAllowance_Sheet1.Cells(e.Row, 5).Text = Val(sprAllowance_Sheet1.Cells(e.Row, 3).Value) - Val(sprAllowance_Sheet1.Cells(e.Row, 4).Value)
        ElseIf e.Column = 3 Or e.Column = 4 Then
            sprAllowance_Sheet1.Cells(e.Row, 5).Text = Val(sprAllowance_Sheet1.Cells(e.Row, 3).Value) - Val(sprAllowance_Sheet1.Cells(e.Row, 4).Value)
        End If

        ' Runs on every edit change, whichever column was edited.
        Call CalculateExemptIncome(e.Row)
    End Sub

    Private Sub btnCompute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompute.Click
        If chkSalFromForm16.Checked = True Then
            Call CalTotalAsForm16()
            txtSalIncome.Text = Val(txtTotalForm16.Text)
        Else
            ' The loop starts at column 1, so fewer than two non-empty columns means no employer
            ' column, and the totals are left as they were.
            If Not (sprSalaryDetails_Sheet1.NonEmptyColumnCount < 2) Then
                txtSalIncome.Text = 0
                txtNewTaxRegime.Text = 0
                'Compute taxable perquisite even if Option1 is selected.
                Call ComputePerquisite()

                ' Both helpers run before the loop, so any grid values they update feed the
                ' per-column totals.
                Call CalculateAllowanceTotal()

                For J As Int16 = 1 To sprSalaryDetails_Sheet1.NonEmptyColumnCount - 1
                    ' Row 6 equals row 1 minus row 4 plus row 5, the rows the loader fills from
                    ' BasicAndAllo, ProfTax and EntAllowances. For example, 500000 - 2500 + 0 =
                    ' 497500.
                    sprSalaryDetails_Sheet1.Cells(6, J).Value = Val(sprSalaryDetails_Sheet1.Cells(1, J).Value) - Val(sprSalaryDetails_Sheet1.Cells(4, J).Value) + Val(sprSalaryDetails_Sheet1.Cells(5, J).Value)
                    txtSalIncome.Text = Val(txtSalIncome.Text) + Val(sprSalaryDetails_Sheet1.Cells(6, J).Value)

                    If strAY >= "2021-22" Then
                        txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprSalaryDetails_Sheet1.Cells(6, J).Value)
                    End If
                Next
            End If

            ' Runs even when the loop was skipped, adding dblNewTaxRegimeInc (whatever was last
            ' left in it) and the professional tax onto the current text.
            txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + dblNewTaxRegimeInc + Val(txtProfTax.Text)
        End If

        ' Runs in both modes; in Form 16 mode CalTotalAsForm16 has already called it once with the
        ' same total.
        StandardDeduction(txtSalIncome.Text)
    End Sub

    '============================================================================================================================================
    '===================================== FORM 16 ==============================================================================================
    '============================================================================================================================================
    Private Sub sprSalaryForm16_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalaryForm16.Change
        ' Any cell change recomputes every Form 16 row and all the totals.
        CalTotalAsForm16()
    End Sub

    Private Sub CalTotalAsForm16()
        Dim intCount As Int16

        txtTotalForm16.Text = 0
        dblNewTaxRegimeInc = 0
        For intCount = 0 To sprSalaryForm16_Sheet1.NonEmptyRowCount - 1
            ' Column 7 is the gross: the sum of columns 1, 3, 5, 14, 16 and 17. Column 12 then
            ' subtracts columns 8, 10 and 11. For example, 600000 + 50000 gives 650000, and
            ' subtracting 50000 and 2500 gives 597500.
            sprSalaryForm16_Sheet1.Cells(intCount, 7).Value = Val(sprSalaryForm16_Sheet1.Cells(intCount, 1).Value) + Val(sprSalaryForm16_Sheet1.Cells(intCount, 3).Value) + Val(sprSalaryForm16_Sheet1.Cells(intCount, 5).Value) + Val(sprSalaryForm16_Sheet1.Cells(intCount, 14).Value) + Val(sprSalaryForm16_Sheet1.Cells(intCount, 16).Value) + Val(sprSalaryForm16_Sheet1.Cells(intCount, 17).Value)

            sprSalaryForm16_Sheet1.Cells(intCount, 12).Value = Val(sprSalaryForm16_Sheet1.Cells(intCount, 7).Value) - Val(sprSalaryForm16_Sheet1.Cells(intCount, 8).Value) - Val(sprSalaryForm16_Sheet1.Cells(intCount, 10).Value) - Val(sprSalaryForm16_Sheet1.Cells(intCount, 11).Value)  '' Val(sprSalaryForm16_Sheet1.Cells(intCount, 18).Value) is not to be subt. 2023-3-Feb
            txtTotalForm16.Text = Val(txtTotalForm16.Text) + Val(sprSalaryForm16_Sheet1.Cells(intCount, 12).Value)

            ' The new-regime figure starts from gross column 7, before the Form 16 deductions.
            dblNewTaxRegimeInc = dblNewTaxRegimeInc + Val(sprSalaryForm16_Sheet1.Cells(intCount, 7).Value)
        Next

        txtSalIncome.Text = Val(txtTotalForm16.Text)
        StandardDeduction(txtSalIncome.Text)

        If strAY >= "2021-22" Then
            ' Exempt allowances recorded in SalAllow10 are taken off the gross, except the house
            ' rent and leave travel entries, which stay in.
            StrSql = "select sum(AllowAmount) from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AllowDesc not in ('Sec 10(13A)-Allowance to meet expenditure incurred on house rent','Sec 10(5)-Leave Travel allowance')"
            dblNewTaxRegimeInc = dblNewTaxRegimeInc - Val(GetSqlvalue(StrSql, Nothing).ToString)

            txtNewTaxRegime.Text = dblNewTaxRegimeInc
        End If

    End Sub

    Private Sub sprArrears_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprArrears.Advance
        ' A forward advance appends a row at the end so entry can continue; a backward advance
        ' adds nothing.
        If e.AdvanceNext = True Then
            sprArrears_Sheet1.Rows.Add(sprArrears_Sheet1.RowCount, 1)
        End If

        ' Colours are reapplied in both cases, so a new row follows the alternating pattern.
        SetSpreadAlternatingRowColor(sprArrears_Sheet1)
    End Sub

End Class
