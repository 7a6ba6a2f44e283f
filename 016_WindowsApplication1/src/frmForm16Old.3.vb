' Fills the old-style Form 16 screen for the current assessee (intAssesseeNo) and assessment year
' (strAY) from saved database rows. LoadForm16Details reads the general-info row first. If that
' row exists, it fills the header, payment and signatory fields and uses the assessee record in
' dtAssessee for any name, address or PAN left blank. If it is missing, those fields come from
' dtAssessee and LoadSalaryData supplies the figures. It then clears and refills each grid from
' its own detail table and fills the Part B boxes, building every query in the shared StrSql and
' running it through Connect.GetTable.
Imports System.Data.Common
Imports System.Data.OleDb
Imports ElvaTec
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class frmForm16Old
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads in a fixed order: header, Annexure I, Annexure II, Section 10, other income, Part B,
    ''' investments, Chapter VI-A deductions. A later block overwrites any control an earlier step
    ''' filled, so Part B values replace what LoadSalaryData put in the same boxes.
    ''' </summary>
    Private Sub LoadForm16Details()

        ' Any runtime error jumps to L1 and ends the load, so sections already filled keep their
        ' values and the rest stay as they were.
        On Error GoTo L1

        Dim i As Integer
        Dim dt As New DataTable
        ' Each backslash is doubled and each single quote is doubled so that strAY can sit inside
        ' the quoted literal of every query below. For example, a value holding A'B becomes A''B
        ' and does not close the literal early.
        Dim strAYSql As String = Replace(Replace(strAY, "\", "\\"), "'", "''")


        ' AssesseeNo is matched as an unquoted number and AY as a quoted string; the same WHERE
        ' shape is reused for every table below.
        StrSql = "Select * From Form16GeneralInfo Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAYSql & "'"
        dt = Connect.GetTable(StrSql)
        ' Only the first returned row is read; any further rows for the same assessee and year are
        ' ignored.
        If dt.Rows.Count > 0 Then
            lblMessage.Text = "From Save Data "
            ' IIf evaluates both branches, which is harmless here because reading a DBNull column
            ' just yields DBNull. The null test then picks the empty string, and the Object result
            ' is converted to the text box's string.
            txtEmployerName.Text = IIf(IsDBNull(dt.Rows(0)("DeductorName")), "", dt.Rows(0)("DeductorName"))
            txtEmployerAddress.Text = IIf(IsDBNull(dt.Rows(0)("DeductorAddress")), "", dt.Rows(0)("DeductorAddress"))
            txtEmployerPAN.Text = IIf(IsDBNull(dt.Rows(0)("DeductorPAN")), "", dt.Rows(0)("DeductorPAN"))
            txtTAN.Text = IIf(IsDBNull(dt.Rows(0)("DeductorTAN")), "", dt.Rows(0)("DeductorTAN"))
            txtCITAddress.Text = IIf(IsDBNull(dt.Rows(0)("CITName")), "", dt.Rows(0)("CITName"))
            txtCITCity.Text = IIf(IsDBNull(dt.Rows(0)("CITCity")), "", dt.Rows(0)("CITCity"))
            txtCITPin.Text = IIf(IsDBNull(dt.Rows(0)("CITPin")), "", dt.Rows(0)("CITPin"))
            mskPeriodFrom.Text = IIf(IsDBNull(dt.Rows(0)("PeriodFrom")), "", dt.Rows(0)("PeriodFrom"))
            mskPeriodTo.Text = IIf(IsDBNull(dt.Rows(0)("PeriodTo")), "", dt.Rows(0)("PeriodTo"))
            txtEmployeeName.Text = IIf(IsDBNull(dt.Rows(0)("DeducteeName")), "", dt.Rows(0)("DeducteeName"))
            txtEmployeePAN.Text = IIf(IsDBNull(dt.Rows(0)("DeducteePAN")), "", dt.Rows(0)("DeducteePAN"))
            txtEmployeeAddress.Text = IIf(IsDBNull(dt.Rows(0)("DeducteeAddress")), "", dt.Rows(0)("DeducteeAddress"))
            cboDesignation.Text = IIf(IsDBNull(dt.Rows(0)("Designation")), "", dt.Rows(0)("Designation"))


            ' Amounts pass through Val, so a null becomes 0 and the box shows a plain number. Val
            ' returns a Double, so a stored "1250.50" displays as "1250.5".
            txtTotalOfTotalTaxDeposited.Text = Val(IIf(IsDBNull(dt.Rows(0)("TotalTDSDeposited")), 0, dt.Rows(0)("TotalTDSDeposited")))
            txtAmtPaid5.Text = Val(IIf(IsDBNull(dt.Rows(0)("AmtToWord")), 0, dt.Rows(0)("AmtToWord")))
            txtTotalOfTotalTaxDeducted.Text = Val(IIf(IsDBNull(dt.Rows(0)("TotalTDSDeducted")), 0, dt.Rows(0)("TotalTDSDeducted")))
            txtAmtPaid1.Text = Val(IIf(IsDBNull(dt.Rows(0)("AmtPaid1")), 0, dt.Rows(0)("AmtPaid1")))
            txtAmtPaid2.Text = Val(IIf(IsDBNull(dt.Rows(0)("AmtPaid2")), 0, dt.Rows(0)("AmtPaid2")))
            txtAmtPaid3.Text = Val(IIf(IsDBNull(dt.Rows(0)("AmtPaid3")), 0, dt.Rows(0)("AmtPaid3")))
            txtAmtPaid4.Text = Val(IIf(IsDBNull(dt.Rows(0)("AmtPaid4")), 0, dt.Rows(0)("AmtPaid4")))

            txtTotalTaxDeducted1.Text = Val(IIf(IsDBNull(dt.Rows(0)("TaxAmtDeducted1")), 0, dt.Rows(0)("TaxAmtDeducted1")))
            txtTotalTaxDeducted2.Text = Val(IIf(IsDBNull(dt.Rows(0)("TaxAmtDeducted2")), 0, dt.Rows(0)("TaxAmtDeducted2")))
            txtTotalTaxDeducted3.Text = Val(IIf(IsDBNull(dt.Rows(0)("TaxAmtDeducted3")), 0, dt.Rows(0)("TaxAmtDeducted3")))
            txtTotalTaxDeducted4.Text = Val(IIf(IsDBNull(dt.Rows(0)("TaxAmtDeducted4")), 0, dt.Rows(0)("TaxAmtDeducted4")))

            txtTotalTaxDeposited1.Text = Val(IIf(IsDBNull(dt.Rows(0)("TaxAmtDeposited1")), 0, dt.Rows(0)("TaxAmtDeposited1")))
            txtTotalTaxDeposited2.Text = Val(IIf(IsDBNull(dt.Rows(0)("TaxAmtDeposited2")), 0, dt.Rows(0)("TaxAmtDeposited2")))
            txtTotalTaxDeposited3.Text = Val(IIf(IsDBNull(dt.Rows(0)("TaxAmtDeposited3")), 0, dt.Rows(0)("TaxAmtDeposited3")))
            txtTotalTaxDeposited4.Text = Val(IIf(IsDBNull(dt.Rows(0)("TaxAmtDeposited4")), 0, dt.Rows(0)("TaxAmtDeposited4")))

            txtReceiptNumber1.Text = IIf(IsDBNull(dt.Rows(0)("ReceiptNo1")), "", dt.Rows(0)("ReceiptNo1"))
            txtReceiptNumber2.Text = IIf(IsDBNull(dt.Rows(0)("ReceiptNo2")), "", dt.Rows(0)("ReceiptNo2"))
            txtReceiptNumber3.Text = IIf(IsDBNull(dt.Rows(0)("ReceiptNo3")), "", dt.Rows(0)("ReceiptNo3"))
            txtReceiptNumber4.Text = IIf(IsDBNull(dt.Rows(0)("ReceiptNo4")), "", dt.Rows(0)("ReceiptNo4"))

            txtPersonResponsibleName.Text = IIf(IsDBNull(dt.Rows(0)("AuthorizePerson")), "", dt.Rows(0)("AuthorizePerson"))
            txtSonOrDaughterOf.Text = IIf(IsDBNull(dt.Rows(0)("AuthorizePersonFatherName")), "", dt.Rows(0)("AuthorizePersonFatherName"))
            txtCapacity.Text = IIf(IsDBNull(dt.Rows(0)("AuthorizePersonDesignation")), "", dt.Rows(0)("AuthorizePersonDesignation"))
            txtCertificateNo.Text = IIf(IsDBNull(dt.Rows(0)("CertificateNo")), "", dt.Rows(0)("CertificateNo"))

            ' Even with a saved row, these four fields fall back to the first assessee record, but
            ' only when the saved value came out empty.
            If txtEmployerName.Text = "" Then txtEmployerName.Text = IIf(IsDBNull(dtAssessee.Rows(0)("OfficeName")), "", dtAssessee.Rows(0)("OfficeName"))
            If txtEmployeeName.Text = "" Then txtEmployeeName.Text = IIf(IsDBNull(dtAssessee.Rows(0)("AssesseeName")), "", dtAssessee.Rows(0)("AssesseeName"))
            ' The address is the eight PA parts joined by single spaces. Trim removes only the
            ' outer spaces, so blank parts leave inner gaps: "12", null, "Main Road" and five
            ' nulls give "12  Main Road" with two spaces.
            If txtEmployeeAddress.Text = "" Then txtEmployeeAddress.Text = Trim(IIf(IsDBNull(dtAssessee.Rows(0)("PAFlat")), "", dtAssessee.Rows(0)("PAFlat")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PAPremises")), "", dtAssessee.Rows(0)("PAPremises")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PARoad")), "", dtAssessee.Rows(0)("PARoad")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PAArea")), "", dtAssessee.Rows(0)("PAArea")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PATown")), "", dtAssessee.Rows(0)("PATown")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PADistrict")), "", dtAssessee.Rows(0)("PADistrict")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PAState")), "", dtAssessee.Rows(0)("PAState")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PAPIN")), "", dtAssessee.Rows(0)("PAPIN")))
            If txtEmployeePAN.Text = "" Then txtEmployeePAN.Text = IIf(IsDBNull(dtAssessee.Rows(0)("PAN")), "", dtAssessee.Rows(0)("PAN"))
        Else
            ' Without a saved row, the fields come from the assessee record only if it has one;
            ' otherwise they keep their current text.
            If dtAssessee.Rows.Count > 0 Then
                txtEmployerName.Text = IIf(IsDBNull(dtAssessee.Rows(0)("OfficeName")), "", dtAssessee.Rows(0)("OfficeName"))
                txtEmployeeName.Text = IIf(IsDBNull(dtAssessee.Rows(0)("AssesseeName")), "", dtAssessee.Rows(0)("AssesseeName"))
                txtEmployeeAddress.Text = Trim(IIf(IsDBNull(dtAssessee.Rows(0)("PAFlat")), "", dtAssessee.Rows(0)("PAFlat")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PAPremises")), "", dtAssessee.Rows(0)("PAPremises")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PARoad")), "", dtAssessee.Rows(0)("PARoad")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PAArea")), "", dtAssessee.Rows(0)("PAArea")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PATown")), "", dtAssessee.Rows(0)("PATown")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PADistrict")), "", dtAssessee.Rows(0)("PADistrict")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PAState")), "", dtAssessee.Rows(0)("PAState")) & " " & IIf(IsDBNull(dtAssessee.Rows(0)("PAPIN")), "", dtAssessee.Rows(0)("PAPIN")))
                txtEmployeePAN.Text = IIf(IsDBNull(dtAssessee.Rows(0)("PAN")), "", dtAssessee.Rows(0)("PAN"))
            End If
            ' The label tells the user whether the figures came from saved data or from the
            ' computation.
            lblMessage.Text = "From Computation "
            ' Salary figures are computed only on this path. A Form16PartB row read later still
            ' overwrites the boxes it covers.
            LoadSalaryData()
        End If


        'Annexure-I
        sprAnnexureI_Sheet1.ClearRange(0, 0, sprAnnexureI_Sheet1.RowCount, sprAnnexureI_Sheet1.ColumnCount, True)

        ' The ClearRange call above, with its last argument True, clears cell data across the
        ' whole sheet but keeps the existing row count, so the grid never shrinks between loads.
        StrSql = "Select * From Form16Annexure1Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAYSql & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Adds a row whenever the loop reaches the sheet's last row, so one empty row
                ' always follows the data. With 3 rows and 5 records, i=2 raises the count to 4,
                ' i=3 to 5 and i=4 to 6, leaving row 5 blank.
                If i >= sprAnnexureI_Sheet1.RowCount - 1 Then sprAnnexureI_Sheet1.RowCount += 1
                ' The deposited amount is stored as a numeric Value rather than text, so any
                ' arithmetic over the column sees a number; receipt, sequence number and date stay
                ' text.
                sprAnnexureI_Sheet1.Cells(i, 0).Value = Val(IIf(IsDBNull(dt.Rows(i)("TaxDeposited")), 0, dt.Rows(i)("TaxDeposited")))
                sprAnnexureI_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i)("ReceiptNo0f24G")), "", dt.Rows(i)("ReceiptNo0f24G"))
                sprAnnexureI_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i)("DDOSeqNo")), "", dt.Rows(i)("DDOSeqNo"))
                sprAnnexureI_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i)("TaxDepositedDate")), "", dt.Rows(i)("TaxDepositedDate"))
            Next
        End If
        ' Calls the grid's change handler directly with a constructed event for row 0, column 1,
        ' so its logic runs once after the bulk load as if a cell had been edited.
        sprAnnexureI_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAnnexureI), 0, 1))


        'Annexure-II
        sprAnnexureII_Sheet1.ClearRange(0, 0, sprAnnexureII_Sheet1.RowCount, sprAnnexureII_Sheet1.ColumnCount, True)

        StrSql = "Select * From Form16Annexure2Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAYSql & "'"
        ' The new table is replaced at once by the GetTable result; only that result is used.
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        ' There is no row-count guard here; with no rows the loop body simply never runs.
        For i = 0 To dt.Rows.Count - 1
            If i >= sprAnnexureII_Sheet1.RowCount - 1 Then sprAnnexureII_Sheet1.RowCount += 1
            sprAnnexureII_Sheet1.Cells(i, 0).Value = Val(IIf(IsDBNull(dt.Rows(i)("TaxDeposited")), 0, dt.Rows(i)("TaxDeposited")))
            sprAnnexureII_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i)("BankBranchBSRCode")), "", dt.Rows(i)("BankBranchBSRCode"))
            ' The challan serial goes to column 3 and the date to column 2, so the grid's column
            ' order differs from the order the fields are read.
            sprAnnexureII_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i)("ChallanSrNo")), "", dt.Rows(i)("ChallanSrNo"))
            sprAnnexureII_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i)("TaxDepositedDate")), "", dt.Rows(i)("TaxDepositedDate"))
        Next
        ' As with Annexure I, the change handler is run once so the grid's change logic reflects
        ' the loaded rows.
        sprAnnexureII_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAnnexureII), 0, 1))


        'Section 10
        sprSection10_Sheet1.ClearRange(0, 0, sprSection10_Sheet1.RowCount, sprSection10_Sheet1.ColumnCount, True)

        ' Section 10 rows are a description and a numeric amount; no change handler is invoked
        ' after this grid is filled.
        StrSql = "Select * From Form16Deduction10Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAYSql & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprSection10_Sheet1.RowCount - 1 Then sprSection10_Sheet1.RowCount += 1
            sprSection10_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i)("Description")), "", dt.Rows(i)("Description"))
            sprSection10_Sheet1.Cells(i, 1).Value = Val(IIf(IsDBNull(dt.Rows(i)("Amount")), 0, dt.Rows(i)("Amount")))
        Next


        'Other Income
        sprOtherIncome_Sheet1.ClearRange(0, 0, sprOtherIncome_Sheet1.RowCount, sprOtherIncome_Sheet1.ColumnCount, True)

        ' Other-income rows have the same description and amount layout as Section 10.
        StrSql = "Select * From Form16OtherIncomeDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAYSql & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprOtherIncome_Sheet1.RowCount - 1 Then sprOtherIncome_Sheet1.RowCount += 1
            sprOtherIncome_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i)("Description")), "", dt.Rows(i)("Description"))
            sprOtherIncome_Sheet1.Cells(i, 1).Value = Val(IIf(IsDBNull(dt.Rows(i)("Amount")), 0, dt.Rows(i)("Amount")))
        Next


        ' Part B holds the computed tax figures for the year; if no row exists, every box keeps
        ' its earlier value, including those set by LoadSalaryData.
        StrSql = "Select * From Form16PartB Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAYSql & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' These boxes use ToString before Val: a DBNull gives "", and Val("") is 0, so a null
            ' shows as 0 without an IsDBNull test.
            txtSalaryA.Text = Val(dt.Rows(0)("SalaryA").ToString)
            txtSalaryB.Text = Val(dt.Rows(0)("SalaryB").ToString)
            txtSalaryC.Text = Val(dt.Rows(0)("SalaryC").ToString)
            txtTotalGrossSalary.Text = Val(dt.Rows(0)("TotalGrossSalary").ToString)
            txtDeduction10.Text = Val(dt.Rows(0)("Deduction10").ToString)
            txtSalaryAfterDeduction10.Text = Val(dt.Rows(0)("SalaryAfterDeduction10").ToString)
            txtTaxablePreviousEmployer.Text = Val(dt.Rows(0)("PreviousEmployerTaxableSal").ToString)
            txtTotalSalAfterDeduction.Text = Val(dt.Rows(0)("TotalSal").ToString)
            txtEntertainmentAllowance.Text = Val(dt.Rows(0)("EntertainmentAllowance").ToString)
            txtProfTax.Text = Val(dt.Rows(0)("ProfTax").ToString)
            txtTotal16Deduction.Text = Val(dt.Rows(0)("Total16Deduction").ToString)
            txtIncomeChargeableToSalary.Text = Val(dt.Rows(0)("IncomeChargeableToSalary").ToString)
            txtTotalOtherIncome.Text = Val(dt.Rows(0)("TotalOtherIncome").ToString)
            txtIncomeChargeableToSalary.Text = Val(dt.Rows(0)("IncomeChargeableToSalary").ToString)
            txtGrossTotalIncome.Text = Val(dt.Rows(0)("GrossTotalIncome").ToString)

            txtGross80CCE.Text = Val(dt.Rows(0)("Gross80CCE").ToString)
            txtDeductible80CCE.Text = Val(dt.Rows(0)("Deductible80CCE").ToString)
            txtOtherChapVIA.Text = Val(dt.Rows(0)("OtherChapVIA").ToString)
            txtAgrDed.Text = Val(dt.Rows(0)("AggregateChapVIADeduction").ToString)
            txtTotIncome.Text = Val(dt.Rows(0)("TotalIncome").ToString)
            ' Column names and control names do not always match (TaxOnTotalIncome fills
            ' txtTaxOn11, BalanceTaxPayable fills txtTaxAfterRelief), so check the column when
            ' changing a box.
            txtTaxOn11.Text = Val(dt.Rows(0)("TaxOnTotalIncome").ToString)
            txtRebate87A.Text = Val(dt.Rows(0)("Rebate87A").ToString)
            txtTaxAfterRebate.Text = Val(dt.Rows(0)("TaxAfterRebate").ToString)
            txtSurcharge.Text = Val(dt.Rows(0)("Surcharge").ToString)
            txtEC.Text = Val(dt.Rows(0)("EduCess").ToString)
            txtTaxPayble.Text = Val(dt.Rows(0)("TaxPayable").ToString)
            txtRelief.Text = Val(dt.Rows(0)("Relief89").ToString)
            txtTaxAfterRelief.Text = Val(dt.Rows(0)("BalanceTaxPayable").ToString)

            ' Tax deducted by the current and previous employers, their total, and the balance
            ' payable or refundable come from separate columns and are not recomputed here.
            txtTaxDeductedCurrEmployer.Text = Val(dt.Rows(0)("TDSCurrEmployer").ToString)
            txtTDSPrevEmployer.Text = Val(dt.Rows(0)("TDSPrevEmployer").ToString)
            txtTotalTaxDeducted.Text = Val(dt.Rows(0)("TotalTDS").ToString)
            txtTaxPayableOrRefund.Text = Val(dt.Rows(0)("BalanceRefund").ToString)
            ' The place is plain text, so a null shows as an empty box rather than 0.
            txtPlace.Text = dt.Rows(0)("FormPlace").ToString
            ' A null date puts the mask's placeholder pattern in the masked box, so it shows as an
            ' empty date instead of failing to convert.
            mskDate.Text = IIf(IsDBNull(dt.Rows(0)("FormDate")), "__/__/____", dt.Rows(0)("FormDate"))
            txtStandDediction.Text = Val(dt.Rows(0)("StandardDed").ToString)
        End If


        'Investment
        sprInvestment_Sheet1.ClearRange(0, 0, sprInvestment_Sheet1.RowCount, sprInvestment_Sheet1.ColumnCount, True)

        ' Investment rows carry a description, a section id as text and a numeric gross amount.
        StrSql = "Select * From Form16InvestmentDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAYSql & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprInvestment_Sheet1.RowCount - 1 Then sprInvestment_Sheet1.RowCount += 1
            sprInvestment_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i)("Description")), "", dt.Rows(i)("Description"))
            sprInvestment_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i)("SectionID")), "", dt.Rows(i)("SectionID"))
            sprInvestment_Sheet1.Cells(i, 2).Value = Val(IIf(IsDBNull(dt.Rows(i)("GrossAmount")), 0, dt.Rows(i)("GrossAmount")))
        Next


        'Deduction
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.RowCount, sprDeduction_Sheet1.ColumnCount, True)

        ' Chapter VI-A rows fill five columns: description and section id as text, and gross,
        ' qualifying and deductible amounts as numbers.
        StrSql = "Select * From Form16ChapVIADetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAYSql & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprDeduction_Sheet1.RowCount - 1 Then sprDeduction_Sheet1.RowCount += 1
            sprDeduction_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i)("Description")), "", dt.Rows(i)("Description"))
            sprDeduction_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i)("SectionID")), "", dt.Rows(i)("SectionID"))
            sprDeduction_Sheet1.Cells(i, 2).Value = Val(IIf(IsDBNull(dt.Rows(i)("GrossAmount")), 0, dt.Rows(i)("GrossAmount")))
            sprDeduction_Sheet1.Cells(i, 3).Value = Val(IIf(IsDBNull(dt.Rows(i)("QualifyingAmt")), 0, dt.Rows(i)("QualifyingAmt")))
            sprDeduction_Sheet1.Cells(i, 4).Value = Val(IIf(IsDBNull(dt.Rows(i)("DeductibleAmt")), 0, dt.Rows(i)("DeductibleAmt")))
        Next


' Normal exit point, and the target that the error handler resumes to.
L0:
        Exit Sub
L1:
        ' Logs the error tagged with the form and method name, shows it through ReportErrors, then
        ' Resume L0 clears the error state and leaves the method, so the sections after the
        ' failing one are not loaded.
        ClsError.LogError("frmForm16Old - LoadForm16Details") : ClsError.ReportErrors() : Resume L0

    End Sub

End Class
