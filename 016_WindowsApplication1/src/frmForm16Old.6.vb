' Computes running totals on a Form 16 entry screen and saves everything entered on it to the
' database. Each grid's Change handler rebuilds one summary text box from a fixed column of its
' grid. The fourth deposited-tax box also rebuilds the grand total of all four deposited boxes.
' btnSave_Click rewrites seven tables for the current intAssesseeNo and strAY pair. For each table
' it deletes the existing rows, reloads the now-empty table to get its columns, fills new rows
' from the text boxes or a grid, and passes the table to UpdateDataSet. Button hover and leave
' handlers all route to the shared MouseHoverEvent and MouseLeaveEvent routines.
Partial Public Class frmForm16Old
    Inherits Form

    ''' <summary>
    ''' Only a change to the fourth box triggers this recomputation, so edits to boxes one to three
    ''' show in the total only once box four changes. Val turns blank or non-numeric text into 0 and
    ''' reads a leading number, so "100.5", "200", "" and "abc" give 300.5. The rounded Double is
    ''' converted implicitly to text.
    ''' </summary>
    Private Sub txtTotalTaxDeposited4_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalTaxDeposited4.TextChanged
        txtTotalOfTotalTaxDeposited.Text = Math.Round(Val(txtTotalTaxDeposited1.Text) + Val(txtTotalTaxDeposited2.Text) + Val(txtTotalTaxDeposited3.Text) + Val(txtTotalTaxDeposited4.Text), 2)
    End Sub
    ''' <summary>
    ''' Every hover and leave handler in this file passes the button itself as sender, so the shared
    ''' routines act on whichever of Close, Preview, Print or Save raised the event.
    ''' </summary>
    Private Sub btnClose_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnClose.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnClose.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub
    Private Sub btnPreview_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPreview.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnPreview_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnPreview.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub
    Private Sub btnPrint_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPrint.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnPrint_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnPrint.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSave_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnSave.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnSave_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnSave.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' Any runtime error from here on jumps to L1, shows the message and resumes at L0 to leave
        ' the sub. Sections already deleted and rewritten before the failure stay as they are,
        ' later ones are left untouched, and the success message is not shown.
        On Error GoTo L1
        Dim i As Integer
        Dim strEmployeePAN As String
        Dim strSQL As String
        Dim dtTable As DataTable
        Dim dtRow As DataRow
        ' Read once so that each child table below that has a DeducteePAN column records the same
        ' value for every row it writes.
        strEmployeePAN = txtEmployeePAN.Text
        ' Each section follows the same order: delete rows for this assessee and AY, then select
        ' with the same key so the returned table is empty but carries the table's columns, then
        ' add new rows and pass the select text and table to UpdateDataSet. The delete must come
        ' first, or the select would return the old rows alongside the new ones added here.
        strSQL = "Delete From Form16GeneralInfo Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Call RunSql(strSQL)
        strSQL = "Select * From Form16GeneralInfo Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtTable = GetTable(strSQL)
        dtRow = dtTable.NewRow
        ' The integer key is written as its string form, and strAY is stored exactly as used in
        ' the WHERE clauses, so a later select or delete with the same pair finds this row.
        dtRow("AssesseeNo") = intAssesseeNo.ToString
        dtRow("AY") = strAY
        dtRow("CertificateNo") = txtCertificateNo.Text
        dtRow("PeriodFrom") = mskPeriodFrom.Text
        dtRow("PeriodTo") = mskPeriodTo.Text
        dtRow("DeductorName") = txtEmployerName.Text
        dtRow("DeductorAddress") = txtEmployerAddress.Text
        dtRow("DeductorPAN") = txtEmployerPAN.Text
        dtRow("DeductorTAN") = txtTAN.Text
        dtRow("CITName") = txtCITAddress.Text
        dtRow("CITCity") = txtCITCity.Text
        dtRow("CITPin") = txtCITPin.Text
        dtRow("DeducteeName") = txtEmployeeName.Text
        dtRow("DeducteeAddress") = txtEmployeeAddress.Text
        dtRow("DeducteePAN") = txtEmployeePAN.Text
        dtRow("Designation") = cboDesignation.Text
        dtRow("ReceiptNo1") = txtReceiptNumber1.Text
        dtRow("ReceiptNo2") = txtReceiptNumber2.Text
        dtRow("ReceiptNo3") = txtReceiptNumber3.Text
        dtRow("ReceiptNo4") = txtReceiptNumber4.Text
        ' Numeric columns all go through Val, so an empty or non-numeric box is saved as 0 instead
        ' of raising a conversion error.
        dtRow("AmtPaid1") = Val(txtAmtPaid1.Text)
        dtRow("AmtPaid2") = Val(txtAmtPaid2.Text)
        dtRow("AmtPaid3") = Val(txtAmtPaid3.Text)
        dtRow("AmtPaid4") = Val(txtAmtPaid4.Text)
        dtRow("TaxAmtDeducted1") = Val(txtTotalTaxDeducted1.Text)
        dtRow("TaxAmtDeducted2") = Val(txtTotalTaxDeducted2.Text)
        dtRow("TaxAmtDeducted3") = Val(txtTotalTaxDeducted3.Text)
        dtRow("TaxAmtDeducted4") = Val(txtTotalTaxDeducted4.Text)
        dtRow("TaxAmtDeposited1") = Val(txtTotalTaxDeposited1.Text)
        dtRow("TaxAmtDeposited2") = Val(txtTotalTaxDeposited2.Text)
        dtRow("TaxAmtDeposited3") = Val(txtTotalTaxDeposited3.Text)
        dtRow("TaxAmtDeposited4") = Val(txtTotalTaxDeposited4.Text)
        dtRow("AmtToWord") = Val(txtAmtPaid5.Text)
        dtRow("TotalTDSDeducted") = Val(txtTotalOfTotalTaxDeducted.Text)
        dtRow("TotalTDSDeposited") = Val(txtTotalOfTotalTaxDeposited.Text)
        dtRow("AuthorizePerson") = txtPersonResponsibleName.Text
        dtRow("AuthorizePersonFatherName") = txtSonOrDaughterOf.Text
        dtRow("AuthorizePersonDesignation") = txtCapacity.Text
        ' Exactly one general-info row is written per assessee and AY pair.
        dtTable.Rows.Add(dtRow)
        Call UpdateDataSet(strSQL, dtTable)
        strSQL = "Delete From Form16PartB Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Call RunSql(strSQL)
        strSQL = "Select * From Form16PartB Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(strSQL)
        dtRow = dtTable.NewRow
        dtRow("AssesseeNo") = intAssesseeNo.ToString
        dtRow("AY") = strAY
        ' The Part B figures, including totals such as TotalGrossSalary and GrossTotalIncome, are
        ' copied from their boxes as they stand. Nothing is recomputed here, so the saved values
        ' are whatever the screen showed at save time.
        dtRow("SalaryA") = Val(txtSalaryA.Text)
        dtRow("SalaryB") = Val(txtSalaryB.Text)
        dtRow("SalaryC") = Val(txtSalaryC.Text)
        dtRow("TotalGrossSalary") = Val(txtTotalGrossSalary.Text)
        dtRow("Deduction10") = Val(txtDeduction10.Text)
        dtRow("SalaryAfterDeduction10") = Val(txtSalaryAfterDeduction10.Text)
        dtRow("PreviousEmployerTaxableSal") = Val(txtTaxablePreviousEmployer.Text)
        dtRow("TotalSal") = Val(txtTotalSalAfterDeduction.Text)
        dtRow("EntertainmentAllowance") = Val(txtEntertainmentAllowance.Text)
        dtRow("ProfTax") = Val(txtProfTax.Text)
        dtRow("StandardDed") = Val(txtStandDediction.Text)
        dtRow("Total16Deduction") = Val(txtTotal16Deduction.Text)
        dtRow("IncomeChargeableToSalary") = Val(txtIncomeChargeableToSalary.Text)
        dtRow("TotalOtherIncome") = Val(txtTotalOtherIncome.Text)
        dtRow("IncomeChargeableToSalary") = Val(txtIncomeChargeableToSalary.Text)
        dtRow("GrossTotalIncome") = Val(txtGrossTotalIncome.Text)
        dtRow("Gross80CCE") = Val(txtGross80CCE.Text)
        dtRow("Deductible80CCE") = Val(txtDeductible80CCE.Text)
        dtRow("OtherChapVIA") = Val(txtOtherChapVIA.Text)
        dtRow("AggregateChapVIADeduction") = Val(txtAgrDed.Text)
        dtRow("TotalIncome") = Val(txtTotIncome.Text)
        dtRow("TaxOnTotalIncome") = Val(txtTaxOn11.Text)
        dtRow("Rebate87A") = Val(txtRebate87A.Text)
        dtRow("TaxAfterRebate") = Val(txtTaxAfterRebate.Text)
        dtRow("Surcharge") = Val(txtSurcharge.Text)
        dtRow("EduCess") = Val(txtEC.Text)
        dtRow("TaxPayable") = Val(txtTaxPayble.Text)
        dtRow("Relief89") = Val(txtRelief.Text)
        dtRow("BalanceTaxPayable") = Val(txtTaxAfterRelief.Text)
        dtRow("TDSCurrEmployer") = Val(txtTaxDeductedCurrEmployer.Text)
        dtRow("TDSPrevEmployer") = Val(txtTDSPrevEmployer.Text)
        dtRow("TotalTDS") = Val(txtTotalTaxDeducted.Text)
        dtRow("BalanceRefund") = Val(txtTaxPayableOrRefund.Text)
        ' Place and date are kept as the raw text of the box and the masked box, with no
        ' conversion.
        dtRow("FormPlace") = txtPlace.Text
        dtRow("FormDate") = mskDate.Text
        dtTable.Rows.Add(dtRow)
        Call UpdateDataSet(strSQL, dtTable)
        strSQL = "Delete From Form16Annexure1Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Call RunSql(strSQL)
        strSQL = "Select * From Form16Annexure1Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(strSQL)
        Dim dtRowAnnI As DataRow
        ' Every row index below NonEmptyRowCount is saved with no amount filter, so a blank row
        ' inside that range still produces a database row with TaxDeposited 0.
        For i = 0 To sprAnnexureI_Sheet1.NonEmptyRowCount - 1
            dtRowAnnI = dtTable.NewRow
            dtRowAnnI("AssesseeNo") = intAssesseeNo.ToString
            dtRowAnnI("AY") = strAY
            dtRowAnnI("TaxDeposited") = Val(sprAnnexureI_Sheet1.Cells(i, 0).Value)
            dtRowAnnI("ReceiptNo0f24G") = sprAnnexureI_Sheet1.Cells(i, 1).Text
            dtRowAnnI("DDOSeqNo") = sprAnnexureI_Sheet1.Cells(i, 2).Text
            dtRowAnnI("TaxDepositedDate") = sprAnnexureI_Sheet1.Cells(i, 3).Text
            dtTable.Rows.Add(dtRowAnnI)
        Next
        Call UpdateDataSet(strSQL, dtTable)
        strSQL = "Delete From Form16Annexure2Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Call RunSql(strSQL)
        strSQL = "Select * From Form16Annexure2Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(strSQL)
        Dim dtRowAnnII As DataRow
        ' Grid columns map as 0 to TaxDeposited, 1 to BankBranchBSRCode, 2 to TaxDepositedDate and
        ' 3 to ChallanSrNo. FormType, DeducteePAN and CertificateNo are repeated on every row from
        ' the form.
        For i = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
            dtRowAnnII = dtTable.NewRow
            dtRowAnnII("AssesseeNo") = intAssesseeNo.ToString
            dtRowAnnII("AY") = strAY
            dtRowAnnII("FormType") = "16"
            dtRowAnnII("DeducteePAN") = strEmployeePAN
            dtRowAnnII("CertificateNo") = txtCertificateNo.Text
            dtRowAnnII("TaxDeposited") = Val(sprAnnexureII_Sheet1.Cells(i, 0).Value)
            dtRowAnnII("BankBranchBSRCode") = sprAnnexureII_Sheet1.Cells(i, 1).Text
            dtRowAnnII("ChallanSrNo") = sprAnnexureII_Sheet1.Cells(i, 3).Text
            dtRowAnnII("TaxDepositedDate") = sprAnnexureII_Sheet1.Cells(i, 2).Text
            dtTable.Rows.Add(dtRowAnnII)
        Next
        Call UpdateDataSet(strSQL, dtTable)
        strSQL = "Delete From Form16Deduction10Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Call RunSql(strSQL)
        strSQL = "Select * From Form16Deduction10Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(strSQL)
        Dim dtRowSection10 As DataRow
        For i = 0 To sprSection10_Sheet1.NonEmptyRowCount - 1
            ' Rows whose column 1 amount evaluates to zero are skipped, including blank rows.
            ' Negative amounts pass the <> 0 test and are saved.
            If Val(sprSection10_Sheet1.Cells(i, 1).Value) <> 0 Then
                dtRowSection10 = dtTable.NewRow
                dtRowSection10("AssesseeNo") = intAssesseeNo.ToString
                dtRowSection10("AY") = strAY
                dtRowSection10("FormType") = "16"
                dtRowSection10("DeducteePAN") = strEmployeePAN
                dtRowSection10("CertificateNo") = txtCertificateNo.Text
                dtRowSection10("Description") = sprSection10_Sheet1.Cells(i, 0).Text
                dtRowSection10("Amount") = Val(sprSection10_Sheet1.Cells(i, 1).Value)
                dtTable.Rows.Add(dtRowSection10)
            End If
        Next
        Call UpdateDataSet(strSQL, dtTable)
        strSQL = "Delete From Form16OtherIncomeDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Call RunSql(strSQL)
        strSQL = "Select * From Form16OtherIncomeDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(strSQL)
        Dim dtRowOtherIncome As DataRow
        For i = 0 To sprOtherIncome_Sheet1.NonEmptyRowCount - 1
            ' Uses the same <> 0 test on column 1 as the Section 10 rows: zero and blank amounts
            ' are skipped, negative ones are kept.
            If Val(sprOtherIncome_Sheet1.Cells(i, 1).Value) <> 0 Then
                dtRowOtherIncome = dtTable.NewRow
                dtRowOtherIncome("AssesseeNo") = intAssesseeNo.ToString
                dtRowOtherIncome("AY") = strAY
                dtRowOtherIncome("FormType") = "16"
                dtRowOtherIncome("DeducteePAN") = strEmployeePAN
                dtRowOtherIncome("CertificateNo") = txtCertificateNo.Text
                dtRowOtherIncome("Description") = sprOtherIncome_Sheet1.Cells(i, 0).Text
                dtRowOtherIncome("Amount") = Val(sprOtherIncome_Sheet1.Cells(i, 1).Value)
                dtTable.Rows.Add(dtRowOtherIncome)
            End If
        Next
        Call UpdateDataSet(strSQL, dtTable)
        strSQL = "Delete From Form16InvestmentDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Call RunSql(strSQL)
        strSQL = "Select * From Form16InvestmentDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(strSQL)
        Dim dtRowInvestment As DataRow
        For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            ' Here the test is > 0, so rows with a zero, blank or negative gross amount in column
            ' 2 are dropped. For example, grid amounts 150000, 0 and -500 save only the first row.
            If Val(sprInvestment_Sheet1.Cells(i, 2).Value) > 0 Then
                dtRowInvestment = dtTable.NewRow
                dtRowInvestment("AssesseeNo") = intAssesseeNo.ToString
                dtRowInvestment("AY") = strAY
                dtRowInvestment("FormType") = "16"
                dtRowInvestment("DeducteePAN") = strEmployeePAN
                dtRowInvestment("CertificateNo") = txtCertificateNo.Text
                dtRowInvestment("Description") = sprInvestment_Sheet1.Cells(i, 0).Text
                dtRowInvestment("SectionID") = sprInvestment_Sheet1.Cells(i, 1).Text
                dtRowInvestment("GrossAmount") = Val(sprInvestment_Sheet1.Cells(i, 2).Value)
                dtTable.Rows.Add(dtRowInvestment)
            End If
        Next
        Call UpdateDataSet(strSQL, dtTable)
        strSQL = "Delete From Form16ChapVIADetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Call RunSql(strSQL)
        strSQL = "Select * From Form16ChapVIADetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(strSQL)
        Dim dtRowChapVI As DataRow
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Uses the same > 0 filter on the column 2 gross amount. The qualifying amount (column
            ' 3) and deductible amount (column 4) are saved as entered, even when zero.
            If Val(sprDeduction_Sheet1.Cells(i, 2).Value) > 0 Then
                dtRowChapVI = dtTable.NewRow
                dtRowChapVI("AssesseeNo") = intAssesseeNo.ToString
                dtRowChapVI("AY") = strAY
                dtRowChapVI("FormType") = "16"
                dtRowChapVI("DeducteePAN") = strEmployeePAN
                dtRowChapVI("CertificateNo") = txtCertificateNo.Text
                dtRowChapVI("Description") = sprDeduction_Sheet1.Cells(i, 0).Text
                dtRowChapVI("SectionID") = sprDeduction_Sheet1.Cells(i, 1).Text
                dtRowChapVI("GrossAmount") = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                dtRowChapVI("QualifyingAmt") = Val(sprDeduction_Sheet1.Cells(i, 3).Value)
                dtRowChapVI("DeductibleAmt") = Val(sprDeduction_Sheet1.Cells(i, 4).Value)
                dtTable.Rows.Add(dtRowChapVI)
            End If
        Next
        Call UpdateDataSet(strSQL, dtTable)

        ' Reached only when every section finished without raising an error.
        lblMessage.Text = "Data Saved Successfully."
L0:
        Exit Sub
L1:
        ' Err.Description carries the text of the runtime error raised anywhere in the save.
        MsgBox("Error at frmForm16Traces : btnSave_Click " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' The checkbox state is written to the application settings under this key before the form
        ' closes.
        Call AddUpdateApplicationSetting("Form16FillfromDeducteeMaster", chkFillfromDeducteeMaster.Checked)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each grid Change handler resets its total box to 0 and then re-adds every row from 0 to
    ''' NonEmptyRowCount - 1, reading the running total back through Val on each pass. The total is
    ''' therefore rebuilt from scratch on every cell edit rather than adjusted by the changed cell.
    ''' For example, amounts 5000 and 2500 give 7500, and clearing the second cell gives 5000 on the
    ''' next change.
    ''' </summary>
    Private Sub sprAnnexureI_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAnnexureI.Change
        Dim i As Integer
        txtTotalDepositedI.Text = 0
        For i = 0 To sprAnnexureI_Sheet1.NonEmptyRowCount - 1
            txtTotalDepositedI.Text = Val(txtTotalDepositedI.Text) + Val(sprAnnexureI_Sheet1.Cells(i, 0).Value)
        Next
    End Sub
    Private Sub sprAnnexureII_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAnnexureII.Change
        Dim i As Integer
        txtTotalDepositedII.Text = 0
        For i = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
            txtTotalDepositedII.Text = Val(txtTotalDepositedII.Text) + Val(sprAnnexureII_Sheet1.Cells(i, 0).Value)
        Next
    End Sub
    ''' <summary>
    ''' Sums column 1, the same amount column that btnSave_Click tests when choosing Section 10
    ''' rows. Zero rows simply add nothing here.
    ''' </summary>
    Private Sub sprSection10_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSection10.Change
        Dim i As Integer
        txtDeduction10.Text = 0
        For i = 0 To sprSection10_Sheet1.NonEmptyRowCount - 1
            txtDeduction10.Text = Val(txtDeduction10.Text) + Val(sprSection10_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    Private Sub sprOtherIncome_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherIncome.Change
        Dim i As Integer
        txtTotalOtherIncome.Text = 0
        For i = 0 To sprOtherIncome_Sheet1.NonEmptyRowCount - 1
            txtTotalOtherIncome.Text = Val(txtTotalOtherIncome.Text) + Val(sprOtherIncome_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' Sums column 2 of every row in range, negative values included.
    ''' </summary>
    Private Sub sprInvestment_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestment.Change
        Dim i As Integer
        txtGross80CCE.Text = 0
        For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            txtGross80CCE.Text = Val(txtGross80CCE.Text) + Val(sprInvestment_Sheet1.Cells(i, 2).Value)
        Next
    End Sub
    ''' <summary>
    ''' Sums column 4, the deductible amount, not the column 2 gross amount that the save filter
    ''' tests.
    ''' </summary>
    Private Sub sprDeduction_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        Dim i As Integer
        txtOtherChapVIA.Text = 0
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtOtherChapVIA.Text = Val(txtOtherChapVIA.Text) + Val(sprDeduction_Sheet1.Cells(i, 4).Value)
        Next
    End Sub
    ''' <summary>
    ''' The Advance event is raised when the user tries to move past the grid's last cell. On a
    ''' forward move one row is appended so entry can continue. NonEmptyRowCount, not RowCount,
    ''' later decides how many rows are totalled and saved.
    ''' </summary>
    Private Sub sprAnnexureI_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAnnexureI.Advance
        If e.AdvanceNext = True Then
            sprAnnexureI_Sheet1.RowCount += 1
        End If
    End Sub
End Class
