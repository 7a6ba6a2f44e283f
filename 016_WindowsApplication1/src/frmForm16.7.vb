' Keeps a salary tax certificate in sync between this form and the database, and keeps running
' totals current while the user edits the spreadsheet grids. Saving rewrites one header table, one
' Part B table and six detail tables for the current AssesseeNo and AY, drawn from the text boxes
' and grid sheets. Each table is cleared with a Delete, re-read with a Select that returns its
' empty schema, filled with new rows, and handed back to UpdateDataSet. The grid Change handlers
' recompute the totals held in text boxes such as txtDeduction10, txtTotalOtherIncome and
' txtGross80CCE. Save reads those boxes directly, so the handlers must have run for the stored
' totals to match the stored detail rows. Closing stores the fill-from-master checkbox as an
' application setting.
Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

#Region "Form16Info"

    ''' <summary>
    ''' Tables are rewritten one after another, with no shared transaction in the code shown. An
    ''' error partway jumps to err_Renamed, which leaves the earlier tables already rewritten and
    ''' the failing table's rows already deleted. The success message is set only when every step
    ''' has completed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim introwcount As Integer
        Dim strSql As String
        On Error GoTo err_Renamed
        Dim dtForm16GeneralInfo As DataTable
        Dim drForm16GeneralInfo As DataRow
        Dim dtForm16PartB As DataTable
        Dim drForm16PartB As DataRow
        Dim drForm16Annexure1Details As DataRow
        Dim drForm16Annexure2Details As DataRow
        Dim drForm16Deduction10Details As DataRow
        Dim drForm16OtherIncomeDetails As DataRow
        Dim drForm16InvestmentDetails As DataRow
        Dim drForm16ChapVIADetails As DataRow
        Dim strDeducteePAN As String
        ' The PAN is read once here and copied into every detail row below. It is the same text
        ' that goes into the header's DeducteePAN, so the child rows and the header match.
        strDeducteePAN = txtEmployeePAN.Text
        ' The key is AssesseeNo plus AY. AssesseeNo is concatenated unquoted as a number. Single
        ' quotes in strAY are doubled so the value stays inside its SQL string literal; for
        ' example, an AY of 2015'16 becomes '2015''16'.
        strSql = "Delete From Form16GeneralInfo Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        RunSql(strSql)
        ' This Select runs after the delete, so it returns no rows; it is used for the table's
        ' column layout. NewRow below depends on the same column names existing in that result.
        strSql = "Select * From Form16GeneralInfo Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dtForm16GeneralInfo = GetTable(strSql)
        drForm16GeneralInfo = dtForm16GeneralInfo.NewRow
        drForm16GeneralInfo("AssesseeNo") = intAssesseeNo.ToString
        drForm16GeneralInfo("AY") = strAY
        drForm16GeneralInfo("CertificateNo") = txtCertificateNo.Text
        drForm16GeneralInfo("PeriodFrom") = mskPeriodFrom.Text
        drForm16GeneralInfo("PeriodTo") = mskPeriodTo.Text
        drForm16GeneralInfo("DeductorName") = txtEmployerName.Text
        drForm16GeneralInfo("DeductorAddress") = txtEmployerAddress.Text
        drForm16GeneralInfo("DeductorPAN") = txtEmployerPAN.Text
        drForm16GeneralInfo("DeductorTAN") = txtTAN.Text
        drForm16GeneralInfo("CITName") = txtCITAddress.Text
        drForm16GeneralInfo("CITCity") = txtCITCity.Text
        drForm16GeneralInfo("CITPin") = txtCITPin.Text
        drForm16GeneralInfo("DeducteeName") = txtEmployeeName.Text
        drForm16GeneralInfo("DeducteeAddress") = txtEmployeeAddress.Text
        drForm16GeneralInfo("DeducteePAN") = txtEmployeePAN.Text
        drForm16GeneralInfo("Designation") = cboDesignation.Text
        drForm16GeneralInfo("ReceiptNo1") = txtReceiptNumber1.Text
        drForm16GeneralInfo("ReceiptNo2") = txtReceiptNumber2.Text
        drForm16GeneralInfo("ReceiptNo3") = txtReceiptNumber3.Text
        drForm16GeneralInfo("ReceiptNo4") = txtReceiptNumber4.Text
        ' Val turns blank or non-numeric text into 0 and reads only the leading number, so
        ' "1200abc" is stored as 1200.
        drForm16GeneralInfo("AmtPaid1") = Val(txtAmtPaid1.Text)
        drForm16GeneralInfo("AmtPaid2") = Val(txtAmtPaid2.Text)
        drForm16GeneralInfo("AmtPaid3") = Val(txtAmtPaid3.Text)
        drForm16GeneralInfo("AmtPaid4") = Val(txtAmtPaid4.Text)
        drForm16GeneralInfo("TaxAmtDeducted1") = Val(txtTotalTaxDeducted1.Text)
        drForm16GeneralInfo("TaxAmtDeducted2") = Val(txtTotalTaxDeducted2.Text)
        drForm16GeneralInfo("TaxAmtDeducted3") = Val(txtTotalTaxDeducted3.Text)
        drForm16GeneralInfo("TaxAmtDeducted4") = Val(txtTotalTaxDeducted4.Text)
        drForm16GeneralInfo("TaxAmtDeposited1") = Val(txtTotalTaxDeposited1.Text)
        drForm16GeneralInfo("TaxAmtDeposited2") = Val(txtTotalTaxDeposited2.Text)
        drForm16GeneralInfo("TaxAmtDeposited3") = Val(txtTotalTaxDeposited3.Text)
        drForm16GeneralInfo("TaxAmtDeposited4") = Val(txtTotalTaxDeposited4.Text)
        ' AmtToWord receives the numeric value of txtAmtPaid5, not a worded amount.
        drForm16GeneralInfo("AmtToWord") = Val(txtAmtPaid5.Text)
        drForm16GeneralInfo("TotalTDSDeducted") = Val(txtTotalOfTotalTaxDeducted.Text)
        drForm16GeneralInfo("TotalTDSDeposited") = Val(txtTotalOfTotalTaxDeposited.Text)
        drForm16GeneralInfo("AuthorizePerson") = txtPersonResponsibleName.Text
        drForm16GeneralInfo("AuthorizePersonFatherName") = txtSonOrDaughterOf.Text
        drForm16GeneralInfo("AuthorizePersonDesignation") = txtCapacity.Text
        dtForm16GeneralInfo.Rows.Add(drForm16GeneralInfo)
        ' UpdateDataSet is given the same Select text that produced the table, together with the
        ' single added row.
        UpdateDataSet(strSql, dtForm16GeneralInfo)
        '--------------------------------------------------------------------------PartB
        strSql = "Delete From Form16PartB Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        RunSql(strSql)
        strSql = "Select * From Form16PartB Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dtForm16PartB = New DataTable
        dtForm16PartB = GetTable(strSql)
        drForm16PartB = dtForm16PartB.NewRow
        drForm16PartB("AssesseeNo") = intAssesseeNo.ToString
        drForm16PartB("AY") = strAY
        drForm16PartB("SalaryA") = Val(txtSalaryA.Text)
        drForm16PartB("SalaryB") = Val(txtSalaryB.Text)
        drForm16PartB("SalaryC") = Val(txtSalaryC.Text)
        ' The totals saved here (gross salary, Deduction10, TotalOtherIncome, Gross80CCE,
        ' Deductible80CCE, OtherChapVIA) are copied from the text boxes as they stand. They are
        ' not recomputed from the grids during save.
        drForm16PartB("TotalGrossSalary") = Val(txtTotalGrossSalary.Text)
        drForm16PartB("Deduction10") = Val(txtDeduction10.Text)
        drForm16PartB("EntertainmentAllowance") = Val(txtEntertainmentAllowance.Text)
        drForm16PartB("ProfTax") = Val(txtProfTax.Text)
        drForm16PartB("StandardDed") = Val(txtStandDediction.Text)
        drForm16PartB("Total16Deduction") = Val(txtTotal16Deduction.Text)
        drForm16PartB("IncomeChargeableToSalary") = Val(txtIncomeChargeableToSalary.Text)
        drForm16PartB("TotalOtherIncome") = Val(txtTotalOtherIncome.Text)
        drForm16PartB("IncomeChargeableToSalary") = Val(txtIncomeChargeableToSalary.Text)
        drForm16PartB("Gross80CCE") = Val(txtGross80CCE.Text)
        drForm16PartB("Deductible80CCE") = Val(txtDeductible80CCE.Text)
        drForm16PartB("OtherChapVIA") = Val(txtOtherChapVIA.Text)
        drForm16PartB("AggregateChapVIADeduction") = Val(txtAgrDed.Text)
        drForm16PartB("TotalIncome") = Val(txtTotIncome.Text)
        drForm16PartB("TaxOnTotalIncome") = Val(txtTaxOn11.Text)
        drForm16PartB("Rebate87A") = Val(txtRebate87A.Text)
        drForm16PartB("TaxAfterRebate") = Val(txtTaxAfterRebate.Text)
        drForm16PartB("Surcharge") = Val(txtSurcharge.Text)
        drForm16PartB("EduCess") = Val(txtEC.Text)
        drForm16PartB("TaxPayable") = Val(txtTaxPayble.Text)
        drForm16PartB("Relief89") = Val(txtRelief.Text)
        drForm16PartB("BalanceTaxPayable") = Val(txtTaxAfterRelief.Text)
        drForm16PartB("TDSCurrEmployer") = Val(txtTaxDeductedCurrEmployer.Text)
        drForm16PartB("TDSPrevEmployer") = Val(txtTDSPrevEmployer.Text)
        drForm16PartB("TotalTDS") = Val(txtTotalTaxDeducted.Text)
        drForm16PartB("BalanceRefund") = Val(txtTaxPayableOrRefund.Text)
        drForm16PartB("FormPlace") = txtPlace.Text
        drForm16PartB("FormDate") = mskDate.Text
        dtForm16PartB.Rows.Add(drForm16PartB)
        ' From here on, dtForm16PartB is reused as the working table for each detail table in
        ' turn. Every reuse reloads it with that table's own empty Select, so the column set
        ' always matches the table being written.
        UpdateDataSet(strSql, dtForm16PartB)
        '--------------------------------------------------------------------------
        strSql = "Delete From Form16Annexure1Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        RunSql(strSql)
        strSql = "Select * From Form16Annexure1Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dtForm16PartB = New DataTable
        dtForm16PartB = GetTable(strSql)

        For introwcount = 0 To sprAnnexureI_Sheet1.NonEmptyRowCount - 1
            drForm16Annexure1Details = dtForm16PartB.NewRow
            drForm16Annexure1Details("AssesseeNo") = intAssesseeNo.ToString
            drForm16Annexure1Details("AY") = strAY
            ' Cell amounts use Value through Val, while reference fields use Text, so formatted
            ' cell text is stored as displayed.
            drForm16Annexure1Details("TaxDeposited") = Val(sprAnnexureI_Sheet1.Cells(introwcount, 0).Value)
            drForm16Annexure1Details("ReceiptNo0f24G") = sprAnnexureI_Sheet1.Cells(introwcount, 1).Text
            drForm16Annexure1Details("DDOSeqNo") = sprAnnexureI_Sheet1.Cells(introwcount, 2).Text
            drForm16Annexure1Details("TaxDepositedDate") = sprAnnexureI_Sheet1.Cells(introwcount, 3).Text
            dtForm16PartB.Rows.Add(drForm16Annexure1Details)
        Next
        UpdateDataSet(strSql, dtForm16PartB)
        '--------------------------------------------------------------------------
        strSql = "Delete From Form16Annexure2Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        RunSql(strSql)
        strSql = "Select * From Form16Annexure2Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dtForm16PartB = New DataTable
        dtForm16PartB = GetTable(strSql)
        ' Annexure II rows also carry FormType "16", the PAN and the certificate number. In this
        ' sheet, column 2 is the deposit date and column 3 is the challan serial number.
        For introwcount = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
            drForm16Annexure2Details = dtForm16PartB.NewRow
            drForm16Annexure2Details("AssesseeNo") = intAssesseeNo.ToString
            drForm16Annexure2Details("AY") = strAY
            drForm16Annexure2Details("FormType") = "16"
            drForm16Annexure2Details("DeducteePAN") = strDeducteePAN
            drForm16Annexure2Details("CertificateNo") = txtCertificateNo.Text
            drForm16Annexure2Details("TaxDeposited") = Val(sprAnnexureII_Sheet1.Cells(introwcount, 0).Value)
            drForm16Annexure2Details("BankBranchBSRCode") = sprAnnexureII_Sheet1.Cells(introwcount, 1).Text
            drForm16Annexure2Details("ChallanSrNo") = sprAnnexureII_Sheet1.Cells(introwcount, 3).Text
            drForm16Annexure2Details("TaxDepositedDate") = sprAnnexureII_Sheet1.Cells(introwcount, 2).Text
            dtForm16PartB.Rows.Add(drForm16Annexure2Details)
        Next
        UpdateDataSet(strSql, dtForm16PartB)
        '--------------------------------------------------------------------------
        strSql = "Delete From Form16Deduction10Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        RunSql(strSql)
        strSql = "Select * From Form16Deduction10Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dtForm16PartB = New DataTable
        dtForm16PartB = GetTable(strSql)
        For introwcount = 0 To sprSection10_Sheet1.NonEmptyRowCount - 1
            ' Section 10 rows whose column-1 amount is zero or blank are not saved. Negative
            ' amounts pass this test and are saved.
            If Val(sprSection10_Sheet1.Cells(introwcount, 1).Value) <> 0 Then
                drForm16Deduction10Details = dtForm16PartB.NewRow
                drForm16Deduction10Details("AssesseeNo") = intAssesseeNo.ToString
                drForm16Deduction10Details("AY") = strAY
                drForm16Deduction10Details("FormType") = "16"
                drForm16Deduction10Details("DeducteePAN") = strDeducteePAN
                drForm16Deduction10Details("CertificateNo") = txtCertificateNo.Text
                drForm16Deduction10Details("Description") = sprSection10_Sheet1.Cells(introwcount, 0).Text
                drForm16Deduction10Details("Amount") = Val(sprSection10_Sheet1.Cells(introwcount, 1).Value)
                dtForm16PartB.Rows.Add(drForm16Deduction10Details)
            End If
        Next
        UpdateDataSet(strSql, dtForm16PartB)
        '--------------------------------------------------------------------------
        strSql = "Delete From Form16OtherIncomeDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        RunSql(strSql)
        strSql = "Select * From Form16OtherIncomeDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dtForm16PartB = New DataTable
        dtForm16PartB = GetTable(strSql)
        For introwcount = 0 To sprOtherIncome_Sheet1.NonEmptyRowCount - 1
            ' Other-income rows use the same non-zero test on column 1, so negative adjustments
            ' are kept and blank rows are dropped.
            If Val(sprOtherIncome_Sheet1.Cells(introwcount, 1).Value) <> 0 Then
                drForm16OtherIncomeDetails = dtForm16PartB.NewRow
                drForm16OtherIncomeDetails("AssesseeNo") = intAssesseeNo.ToString
                drForm16OtherIncomeDetails("AY") = strAY
                drForm16OtherIncomeDetails("FormType") = "16"
                drForm16OtherIncomeDetails("DeducteePAN") = strDeducteePAN
                drForm16OtherIncomeDetails("CertificateNo") = txtCertificateNo.Text
                drForm16OtherIncomeDetails("Description") = sprOtherIncome_Sheet1.Cells(introwcount, 0).Text
                drForm16OtherIncomeDetails("Amount") = Val(sprOtherIncome_Sheet1.Cells(introwcount, 1).Value)
                dtForm16PartB.Rows.Add(drForm16OtherIncomeDetails)
            End If
        Next
        UpdateDataSet(strSql, dtForm16PartB)
        '--------------------------------------------------------------------------
        strSql = "Delete From Form16InvestmentDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        RunSql(strSql)
        strSql = "Select * From Form16InvestmentDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dtForm16PartB = New DataTable
        dtForm16PartB = GetTable(strSql)
        For introwcount = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            ' Investment rows are kept only when the gross amount in column 2 is positive. The
            ' deductible amount in column 3 is not saved at row level; only its capped total is
            ' stored, in Part B.
            If Val(sprInvestment_Sheet1.Cells(introwcount, 2).Value) > 0 Then
                drForm16InvestmentDetails = dtForm16PartB.NewRow
                drForm16InvestmentDetails("AssesseeNo") = intAssesseeNo.ToString
                drForm16InvestmentDetails("AY") = strAY
                drForm16InvestmentDetails("FormType") = "16"
                drForm16InvestmentDetails("DeducteePAN") = strDeducteePAN
                drForm16InvestmentDetails("CertificateNo") = txtCertificateNo.Text
                drForm16InvestmentDetails("Description") = sprInvestment_Sheet1.Cells(introwcount, 0).Text
                drForm16InvestmentDetails("SectionID") = sprInvestment_Sheet1.Cells(introwcount, 1).Text
                drForm16InvestmentDetails("GrossAmount") = Val(sprInvestment_Sheet1.Cells(introwcount, 2).Value)
                dtForm16PartB.Rows.Add(drForm16InvestmentDetails)
            End If
        Next
        UpdateDataSet(strSql, dtForm16PartB)
        '--------------------------------------------------------------------------
        strSql = "Delete From Form16ChapVIADetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        RunSql(strSql)
        strSql = "Select * From Form16ChapVIADetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
        dtForm16PartB = New DataTable
        dtForm16PartB = GetTable(strSql)
        For introwcount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Chapter VI-A rows are filtered on column 2 (gross). Qualifying and deductible
            ' amounts from columns 3 and 4 are saved as entered.
            If Val(sprDeduction_Sheet1.Cells(introwcount, 2).Value) > 0 Then
                drForm16ChapVIADetails = dtForm16PartB.NewRow
                drForm16ChapVIADetails("AssesseeNo") = intAssesseeNo.ToString
                drForm16ChapVIADetails("AY") = strAY
                drForm16ChapVIADetails("FormType") = "16"
                drForm16ChapVIADetails("DeducteePAN") = strDeducteePAN
                drForm16ChapVIADetails("CertificateNo") = txtCertificateNo.Text
                drForm16ChapVIADetails("Description") = sprDeduction_Sheet1.Cells(introwcount, 0).Text
                drForm16ChapVIADetails("SectionID") = sprDeduction_Sheet1.Cells(introwcount, 1).Text
                drForm16ChapVIADetails("GrossAmount") = Val(sprDeduction_Sheet1.Cells(introwcount, 2).Value)
                drForm16ChapVIADetails("QualifyingAmt") = Val(sprDeduction_Sheet1.Cells(introwcount, 3).Value)
                drForm16ChapVIADetails("DeductibleAmt") = Val(sprDeduction_Sheet1.Cells(introwcount, 4).Value)
                dtForm16PartB.Rows.Add(drForm16ChapVIADetails)
            End If
        Next
        UpdateDataSet(strSql, dtForm16PartB)
        lblMessage.Text = "Data Saved Successfully."
exit_Renamed:
        Exit Sub
err_Renamed:
        ' Err.Description is shown to the user. Resume then leaves through exit_Renamed, so
        ' nothing further runs after a failure.
        MsgBox("Error at frmForm16Traces : btnSave_Click " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume exit_Renamed
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The checkbox state is stored as the text "True" or "False" before the form closes.
        AddUpdateApplicationSetting("Form16FillfromDeducteeMaster", chkFillfromDeducteeMaster.Checked.ToString)
        Me.Close()
    End Sub

    Private Sub sprAnnexureI_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAnnexureI.Change
        Dim introwcount As Integer

        ' The total is reset to 0 and rebuilt on every edit. Each step re-parses the box with Val
        ' and writes the sum back as text; for example, cells 100, 250.5 and blank give "350.5".
        txtTotalDepositedI.Text = 0
        For introwcount = 0 To sprAnnexureI_Sheet1.NonEmptyRowCount - 1
            txtTotalDepositedI.Text = Val(txtTotalDepositedI.Text) + Val(sprAnnexureI_Sheet1.Cells(introwcount, 0).Value)
        Next

    End Sub
    Private Sub sprAnnexureII_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAnnexureII.Change
        Dim introwcount As Integer
        ' This is the same running sum as Annexure I, taken over column 0 of the Annexure II
        ' sheet.
        txtTotalDepositedII.Text = 0
        For introwcount = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
            txtTotalDepositedII.Text = Val(txtTotalDepositedII.Text) + Val(sprAnnexureII_Sheet1.Cells(introwcount, 0).Value)
        Next

    End Sub

    Private Sub sprSection10_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSection10.Change
        Dim introwcount As Integer
        ' Column 1 amounts are summed into the box that Save writes to Part B's Deduction10. The
        ' sum includes zero rows, which Save later skips, and negative rows, which Save keeps.
        txtDeduction10.Text = 0
        For introwcount = 0 To sprSection10_Sheet1.NonEmptyRowCount - 1
            txtDeduction10.Text = Val(txtDeduction10.Text) + Val(sprSection10_Sheet1.Cells(introwcount, 1).Value)
        Next
    End Sub

    Private Sub sprOtherIncome_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherIncome.Change
        Dim introwcount As Integer
        ' Column 1 amounts are summed into the box that Save stores as TotalOtherIncome.
        txtTotalOtherIncome.Text = 0
        For introwcount = 0 To sprOtherIncome_Sheet1.NonEmptyRowCount - 1
            txtTotalOtherIncome.Text = Val(txtTotalOtherIncome.Text) + Val(sprOtherIncome_Sheet1.Cells(introwcount, 1).Value)
        Next
    End Sub

    Private Sub sprInvestment_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestment.Change
        Dim introwcount As Integer
        ' Both totals are rebuilt in a single pass: gross from column 2 and deductible from column
        ' 3, including rows that Save later drops because their gross is not positive.
        txtGross80CCE.Text = 0
        txtDeductible80CCE.Text = 0
        For introwcount = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            txtGross80CCE.Text = Val(txtGross80CCE.Text) + Val(sprInvestment_Sheet1.Cells(introwcount, 2).Value)
            txtDeductible80CCE.Text = Val(txtDeductible80CCE.Text) + Val(sprInvestment_Sheet1.Cells(introwcount, 3).Value)
        Next

        ' Only the deductible total is capped; the gross total keeps the full sum. For example,
        ' deductibles of 120000 and 50000 sum to 170000, which is shown as 150000.
        If Val(txtDeductible80CCE.Text) > 150000 Then
            txtDeductible80CCE.Text = 150000
        End If
    End Sub

    Private Sub sprDeduction_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        Dim introwcount As Integer
        ' Column 4 (deductible) is summed into the box that Save stores as OtherChapVIA. This is
        ' the same column that Save writes as DeductibleAmt for each row.
        txtOtherChapVIA.Text = 0
        For introwcount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtOtherChapVIA.Text = Val(txtOtherChapVIA.Text) + Val(sprDeduction_Sheet1.Cells(introwcount, 4).Value)
        Next
    End Sub

    Private Sub sprAnnexureI_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAnnexureI.Advance
        ' When the user advances forward past the last cell, one row is appended so entry can
        ' continue. Moving backward adds nothing.
        If e.AdvanceNext = True Then
            sprAnnexureI_Sheet1.RowCount += 1
        End If
    End Sub

#End Region
End Class
