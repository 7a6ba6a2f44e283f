' Fills the Form 16 screen for the current assessee and assessment year. It uses the shared
' members StrSql, intAssesseeNo, strAY and dtAssessee of the partial class. When a saved
' Form16GeneralInfo row exists, it loads the header boxes from it, fills blanks from the assessee
' record, then clears and refills six spreadsheet grids and the Part B boxes from separate tables
' keyed by the same number and year. Otherwise it copies employer and employee details from
' dtAssessee and hands over to LoadSalaryData. Any runtime error jumps to one handler that shows a
' message and exits, leaving controls filled up to the failing step.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each query overwrites the shared StrSql field, so after this method returns it holds the
    ''' last statement built. Every table is filtered by the same AssesseeNo and AY pair, so all
    ''' sections describe one assessee and one year.
    ''' </summary>
    Private Sub LoadForm16Details()
        ' From here on, any error jumps to L1. This includes a failed query, a missing column or a
        ' bad conversion, and the remaining sections are skipped.
        On Error GoTo L1
        ' AssesseeNo is written unquoted as a number, while AY is wrapped in single quotes as
        ' text. The year string goes into the statement exactly as it is held in strAY.
        StrSql = "Select * From Form16GeneralInfo Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        Dim i As Integer
        Dim dtGeneral As DataTable = GetTable(StrSql)
        ' Only row 0 is read, so if several saved rows match, the rest are ignored. An empty
        ' result sends control to the Else branch.
        If dtGeneral.Rows.Count > 0 Then
            ' Tells the user that the figures shown come from stored Form 16 data rather than from
            ' the computation path.
            lblMessage.Text = "From Save Data "

            With dtGeneral
                ' IIf evaluates both branches before choosing, which works here because reading
                ' the item succeeds whether or not it is DBNull. A null column becomes an empty
                ' string.
                txtEmployerName.Text = IIf(IsDBNull(.Rows(0).Item("DeductorName")) = True, "", .Rows(0).Item("DeductorName"))
                txtEmployerAddress.Text = IIf(IsDBNull(.Rows(0).Item("DeductorAddress")) = True, "", .Rows(0).Item("DeductorAddress"))

                txtEmployerPAN.Text = IIf(IsDBNull(.Rows(0).Item("DeductorPAN")) = True, "", .Rows(0).Item("DeductorPAN"))
                txtTAN.Text = IIf(IsDBNull(.Rows(0).Item("DeductorTAN")) = True, "", .Rows(0).Item("DeductorTAN"))
                txtCITAddress.Text = IIf(IsDBNull(.Rows(0).Item("CITName")) = True, "", .Rows(0).Item("CITName"))
                txtCITCity.Text = IIf(IsDBNull(.Rows(0).Item("CITCity")) = True, "", .Rows(0).Item("CITCity"))
                txtCITPin.Text = IIf(IsDBNull(.Rows(0).Item("CITPin")) = True, "", .Rows(0).Item("CITPin"))
                ' The stored period value is written into the masked box as text. A null gives an
                ' empty string, which leaves the mask showing its blank pattern.
                mskPeriodFrom.Text = IIf(IsDBNull(.Rows(0).Item("PeriodFrom")) = True, "", .Rows(0).Item("PeriodFrom"))
                mskPeriodTo.Text = IIf(IsDBNull(.Rows(0).Item("PeriodTo")) = True, "", .Rows(0).Item("PeriodTo"))
                txtEmployeeName.Text = IIf(IsDBNull(.Rows(0).Item("DeducteeName")) = True, "", .Rows(0).Item("DeducteeName"))
                txtEmployeePAN.Text = IIf(IsDBNull(.Rows(0).Item("DeducteePAN")) = True, "", .Rows(0).Item("DeducteePAN"))
                txtEmployeeAddress.Text = IIf(IsDBNull(.Rows(0).Item("DeducteeAddress")) = True, "", .Rows(0).Item("DeducteeAddress"))
                cboDesignation.Text = IIf(IsDBNull(.Rows(0).Item("Designation")) = True, "", .Rows(0).Item("Designation"))

                ' Val turns the stored value into a Double, and a null becomes 0. Numeric boxes
                ' therefore show "0" rather than staying blank.
                txtTotalOfTotalTaxDeposited.Text = Val(IIf(IsDBNull(.Rows(0).Item("TotalTDSDeposited")) = True, 0, .Rows(0).Item("TotalTDSDeposited")))
                ' The AmtToWord column is the source for the fifth amount box, not a column named
                ' AmtPaid5.
                txtAmtPaid5.Text = Val(IIf(IsDBNull(.Rows(0).Item("AmtToWord")) = True, 0, .Rows(0).Item("AmtToWord")))
                txtTotalOfTotalTaxDeducted.Text = Val(IIf(IsDBNull(.Rows(0).Item("TotalTDSDeducted")) = True, 0, .Rows(0).Item("TotalTDSDeducted")))
                ' Numbered columns 1 to 4 map one to one onto the matching numbered text boxes.
                ' The deducted and deposited groups below follow the same pattern.
                txtAmtPaid1.Text = Val(IIf(IsDBNull(.Rows(0).Item("AmtPaid1")) = True, 0, .Rows(0).Item("AmtPaid1")))
                txtAmtPaid2.Text = Val(IIf(IsDBNull(.Rows(0).Item("AmtPaid2")) = True, 0, .Rows(0).Item("AmtPaid2")))
                txtAmtPaid3.Text = Val(IIf(IsDBNull(.Rows(0).Item("AmtPaid3")) = True, 0, .Rows(0).Item("AmtPaid3")))
                txtAmtPaid4.Text = Val(IIf(IsDBNull(.Rows(0).Item("AmtPaid4")) = True, 0, .Rows(0).Item("AmtPaid4")))

                txtTotalTaxDeducted1.Text = Val(IIf(IsDBNull(.Rows(0).Item("TaxAmtDeducted1")) = True, 0, .Rows(0).Item("TaxAmtDeducted1")))
                txtTotalTaxDeducted2.Text = Val(IIf(IsDBNull(.Rows(0).Item("TaxAmtDeducted2")) = True, 0, .Rows(0).Item("TaxAmtDeducted2")))
                txtTotalTaxDeducted3.Text = Val(IIf(IsDBNull(.Rows(0).Item("TaxAmtDeducted3")) = True, 0, .Rows(0).Item("TaxAmtDeducted3")))
                txtTotalTaxDeducted4.Text = Val(IIf(IsDBNull(.Rows(0).Item("TaxAmtDeducted4")) = True, 0, .Rows(0).Item("TaxAmtDeducted4")))

                txtTotalTaxDeposited1.Text = Val(IIf(IsDBNull(.Rows(0).Item("TaxAmtDeposited1")) = True, 0, .Rows(0).Item("TaxAmtDeposited1")))
                txtTotalTaxDeposited2.Text = Val(IIf(IsDBNull(.Rows(0).Item("TaxAmtDeposited2")) = True, 0, .Rows(0).Item("TaxAmtDeposited2")))
                txtTotalTaxDeposited3.Text = Val(IIf(IsDBNull(.Rows(0).Item("TaxAmtDeposited3")) = True, 0, .Rows(0).Item("TaxAmtDeposited3")))
                txtTotalTaxDeposited4.Text = Val(IIf(IsDBNull(.Rows(0).Item("TaxAmtDeposited4")) = True, 0, .Rows(0).Item("TaxAmtDeposited4")))

                ' Receipt numbers skip Val and stay text, so any leading zeros or letters are kept
                ' as stored.
                txtReceiptNumber1.Text = IIf(IsDBNull(.Rows(0).Item("ReceiptNo1")) = True, "", .Rows(0).Item("ReceiptNo1"))
                txtReceiptNumber2.Text = IIf(IsDBNull(.Rows(0).Item("ReceiptNo2")) = True, "", .Rows(0).Item("ReceiptNo2"))
                txtReceiptNumber3.Text = IIf(IsDBNull(.Rows(0).Item("ReceiptNo3")) = True, "", .Rows(0).Item("ReceiptNo3"))
                txtReceiptNumber4.Text = IIf(IsDBNull(.Rows(0).Item("ReceiptNo4")) = True, "", .Rows(0).Item("ReceiptNo4"))

                txtPersonResponsibleName.Text = IIf(IsDBNull(.Rows(0).Item("AuthorizePerson")) = True, "", .Rows(0).Item("AuthorizePerson"))
                txtSonOrDaughterOf.Text = IIf(IsDBNull(.Rows(0).Item("AuthorizePersonFatherName")) = True, "", .Rows(0).Item("AuthorizePersonFatherName"))
                txtCapacity.Text = IIf(IsDBNull(.Rows(0).Item("AuthorizePersonDesignation")) = True, "", .Rows(0).Item("AuthorizePersonDesignation"))

                txtCertificateNo.Text = IIf(IsDBNull(.Rows(0).Item("CertificateNo")) = True, "", .Rows(0).Item("CertificateNo"))
            End With
            ' After the saved load, each blank employer or employee field falls back to the
            ' assessee master. These lines read dtAssessee.Rows(0) without a count check, so an
            ' empty dtAssessee raises an error that goes to L1.
            If txtEmployerName.Text = "" Then
                txtEmployerName.Text = IIf(IsDBNull(dtAssessee.Rows(0).Item("OfficeName")) = True, "", dtAssessee.Rows(0).Item("OfficeName"))
            End If

            If txtEmployeeName.Text = "" Then
                txtEmployeeName.Text = IIf(IsDBNull(dtAssessee.Rows(0).Item("AssesseeName")) = True, "", dtAssessee.Rows(0).Item("AssesseeName"))
            End If

            If txtEmployeeAddress.Text = "" Then
                ' The address joins eight PA parts with single spaces, and Trim removes spaces
                ' only at the ends. For example, Flat "12", Premises null and Road "MG Road", with
                ' the rest null, give "12  MG Road" with a double space inside.
                txtEmployeeAddress.Text = Trim(IIf(IsDBNull(dtAssessee.Rows(0).Item("PAFlat")) = True, "", dtAssessee.Rows(0).Item("PAFlat")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PAPremises")) = True, "", dtAssessee.Rows(0).Item("PAPremises")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PARoad")) = True, "", dtAssessee.Rows(0).Item("PARoad")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PAArea")) = True, "", dtAssessee.Rows(0).Item("PAArea")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PATown")) = True, "", dtAssessee.Rows(0).Item("PATown")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PADistrict")) = True, "", dtAssessee.Rows(0).Item("PADistrict")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PAState")) = True, "", dtAssessee.Rows(0).Item("PAState")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PAPIN")) = True, "", dtAssessee.Rows(0).Item("PAPIN")))
            End If

            If txtEmployeePAN.Text = "" Then
                txtEmployeePAN.Text = IIf(IsDBNull(dtAssessee.Rows(0).Item("PAN")) = True, "", dtAssessee.Rows(0).Item("PAN"))
            End If

        Else
            ' This path checks the count first, so with no assessee row the boxes keep whatever
            ' they held before.
            If dtAssessee.Rows.Count > 0 Then
                txtEmployerName.Text = IIf(IsDBNull(dtAssessee.Rows(0).Item("OfficeName")) = True, "", dtAssessee.Rows(0).Item("OfficeName"))
                txtEmployeeName.Text = IIf(IsDBNull(dtAssessee.Rows(0).Item("AssesseeName")) = True, "", dtAssessee.Rows(0).Item("AssesseeName"))
                ' Builds the address the same way as the saved path, so the same internal double
                ' spaces appear when middle parts are null.
                txtEmployeeAddress.Text = Trim(IIf(IsDBNull(dtAssessee.Rows(0).Item("PAFlat")) = True, "", dtAssessee.Rows(0).Item("PAFlat")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PAPremises")) = True, "", dtAssessee.Rows(0).Item("PAPremises")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PARoad")) = True, "", dtAssessee.Rows(0).Item("PARoad")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PAArea")) = True, "", dtAssessee.Rows(0).Item("PAArea")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PATown")) = True, "", dtAssessee.Rows(0).Item("PATown")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PADistrict")) = True, "", dtAssessee.Rows(0).Item("PADistrict")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PAState")) = True, "", dtAssessee.Rows(0).Item("PAState")) + " " + IIf(IsDBNull(dtAssessee.Rows(0).Item("PAPIN")) = True, "", dtAssessee.Rows(0).Item("PAPIN")))
                txtEmployeePAN.Text = IIf(IsDBNull(dtAssessee.Rows(0).Item("PAN")) = True, "", dtAssessee.Rows(0).Item("PAN"))
            End If
            lblMessage.Text = "From Computation "
            ' Exits right after LoadSalaryData, so the grids and Part B boxes below are never
            ' loaded from saved tables on this path.
            LoadSalaryData()
            Exit Sub
        End If

        Dim dtAnnexure1 As New DataTable

        ' Clears the contents of every existing cell, keeping the formatting, so rows from an
        ' earlier load do not remain. The row count is not reduced, so a sheet enlarged by an
        ' earlier load stays that size.
        sprAnnexureI_Sheet1.ClearRange(0, 0, sprAnnexureI_Sheet1.RowCount, sprAnnexureI_Sheet1.ColumnCount, True)

        StrSql = "Select * From Form16Annexure1Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtAnnexure1 = GetTable(StrSql)
        If dtAnnexure1.Rows.Count > 0 Then
            For i = 0 To dtAnnexure1.Rows.Count - 1
                ' The sheet grows once the index reaches its last row, which always leaves one
                ' empty row after the data. For example, with RowCount 5, i = 4 meets 4 >= 4,
                ' RowCount becomes 6, and row 5 stays blank.
                If i >= sprAnnexureI_Sheet1.RowCount - 1 Then
                    sprAnnexureI_Sheet1.RowCount += 1
                End If
                ' Columns are deposited amount (numeric via Val), the 24G receipt number, the DDO
                ' sequence number and the deposit date. The last three are stored as text.
                sprAnnexureI_Sheet1.Cells(i, 0).Value = Val(IIf(IsDBNull(dtAnnexure1.Rows(i).Item("TaxDeposited")) = True, 0, dtAnnexure1.Rows(i).Item("TaxDeposited")))
                sprAnnexureI_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtAnnexure1.Rows(i).Item("ReceiptNo0f24G")) = True, "", dtAnnexure1.Rows(i).Item("ReceiptNo0f24G"))
                sprAnnexureI_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtAnnexure1.Rows(i).Item("DDOSeqNo")) = True, "", dtAnnexure1.Rows(i).Item("DDOSeqNo"))
                sprAnnexureI_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtAnnexure1.Rows(i).Item("TaxDepositedDate")) = True, "", dtAnnexure1.Rows(i).Item("TaxDepositedDate"))
            Next
        End If
        ' Calls the grid's change handler directly with a made-up sender and an event for row 0,
        ' column 1. Whatever that handler does on an edit therefore runs once after the bulk load.
        sprAnnexureI_Change(New Object, New ChangeEventArgs(New SpreadView(sprAnnexureI), 0, 1))


        Dim dtAnnexure11 As New DataTable
        ' The same clear, fill and handler call sequence as Annexure I, applied to the Annexure II
        ' grid.
        sprAnnexureII_Sheet1.ClearRange(0, 0, sprAnnexureII_Sheet1.RowCount, sprAnnexureII_Sheet1.ColumnCount, True)

        StrSql = "Select * From Form16Annexure2Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtAnnexure11 = GetTable(StrSql)
        If dtAnnexure11.Rows.Count > 0 Then
            For i = 0 To dtAnnexure11.Rows.Count - 1
                If i >= sprAnnexureII_Sheet1.RowCount - 1 Then
                    sprAnnexureII_Sheet1.RowCount += 1
                End If
                ' Column 0 takes the amount, column 1 the BSR code, column 2 the deposit date and
                ' column 3 the challan serial. Writing column 3 before column 2 makes no
                ' difference to the result.
                sprAnnexureII_Sheet1.Cells(i, 0).Value = Val(IIf(IsDBNull(dtAnnexure11.Rows(i).Item("TaxDeposited")) = True, 0, dtAnnexure11.Rows(i).Item("TaxDeposited")))
                sprAnnexureII_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtAnnexure11.Rows(i).Item("BankBranchBSRCode")) = True, "", dtAnnexure11.Rows(i).Item("BankBranchBSRCode"))
                sprAnnexureII_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtAnnexure11.Rows(i).Item("ChallanSrNo")) = True, "", dtAnnexure11.Rows(i).Item("ChallanSrNo"))
                sprAnnexureII_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtAnnexure11.Rows(i).Item("TaxDepositedDate")) = True, "", dtAnnexure11.Rows(i).Item("TaxDepositedDate"))
            Next
        End If
        ' Runs the Annexure II change handler once after loading, as was done for Annexure I.
        sprAnnexureII_Change(New Object, New ChangeEventArgs(New SpreadView(sprAnnexureII), 0, 1))


        Dim dtDeductionPartB As New DataTable
        ' The Section 10 grid keeps only a description and an amount per row. No change handler is
        ' called for it after loading.
        sprSection10_Sheet1.ClearRange(0, 0, sprSection10_Sheet1.RowCount, sprSection10_Sheet1.ColumnCount, True)

        StrSql = "Select * From Form16Deduction10Details Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtDeductionPartB = GetTable(StrSql)
        If dtDeductionPartB.Rows.Count > 0 Then
            For i = 0 To dtDeductionPartB.Rows.Count - 1
                If i >= sprSection10_Sheet1.RowCount - 1 Then
                    sprSection10_Sheet1.RowCount += 1
                End If
                sprSection10_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtDeductionPartB.Rows(i).Item("Description")) = True, "", dtDeductionPartB.Rows(i).Item("Description"))
                sprSection10_Sheet1.Cells(i, 1).Value = Val(IIf(IsDBNull(dtDeductionPartB.Rows(i).Item("Amount")) = True, 0, dtDeductionPartB.Rows(i).Item("Amount")))
            Next
        End If

        ' The other-income grid is cleared before its query runs. If the query then fails, the
        ' grid stays empty rather than showing stale rows.
        sprOtherIncome_Sheet1.ClearRange(0, 0, sprOtherIncome_Sheet1.RowCount, sprOtherIncome_Sheet1.ColumnCount, True)
        Dim dtOtherIncome As New DataTable
        StrSql = "Select * From Form16OtherIncomeDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtOtherIncome = GetTable(StrSql)
        If dtOtherIncome.Rows.Count > 0 Then
            For i = 0 To dtOtherIncome.Rows.Count - 1
                If i >= sprOtherIncome_Sheet1.RowCount - 1 Then
                    sprOtherIncome_Sheet1.RowCount += 1
                End If
                sprOtherIncome_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtOtherIncome.Rows(i).Item("Description")) = True, "", dtOtherIncome.Rows(i).Item("Description"))
                sprOtherIncome_Sheet1.Cells(i, 1).Value = Val(IIf(IsDBNull(dtOtherIncome.Rows(i).Item("Amount")) = True, 0, dtOtherIncome.Rows(i).Item("Amount")))
            Next

        End If


        ' Part B is a single row of totals, and only row 0 is used. If no row exists, the Part B
        ' boxes keep their previous contents.
        Dim dtPartB As New DataTable
        StrSql = "Select * From Form16PartB Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtPartB = GetTable(StrSql)
        If dtPartB.Rows.Count > 0 Then
            ' These boxes use ToString followed by Val instead of IIf. DBNull gives an empty
            ' string and Val("") is 0, so a null still shows as "0".
            txtSalaryA.Text = Val(dtPartB.Rows(0).Item("SalaryA").ToString)
            txtSalaryB.Text = Val(dtPartB.Rows(0).Item("SalaryB").ToString)
            txtSalaryC.Text = Val(dtPartB.Rows(0).Item("SalaryC").ToString)

            txtTotalGrossSalary.Text = Val(dtPartB.Rows(0).Item("TotalGrossSalary").ToString)


            txtDeduction10.Text = Val(dtPartB.Rows(0).Item("Deduction10").ToString)
            txtEntertainmentAllowance.Text = Val(dtPartB.Rows(0).Item("EntertainmentAllowance").ToString)
            txtProfTax.Text = Val(dtPartB.Rows(0).Item("ProfTax").ToString)
            txtTotal16Deduction.Text = Val(dtPartB.Rows(0).Item("Total16Deduction").ToString)
            txtIncomeChargeableToSalary.Text = Val(dtPartB.Rows(0).Item("IncomeChargeableToSalary").ToString)

            txtTotalOtherIncome.Text = Val(dtPartB.Rows(0).Item("TotalOtherIncome").ToString)
            txtIncomeChargeableToSalary.Text = Val(dtPartB.Rows(0).Item("IncomeChargeableToSalary").ToString)

            txtGross80CCE.Text = Val(dtPartB.Rows(0).Item("Gross80CCE").ToString)

            txtDeductible80CCE.Text = Val(dtPartB.Rows(0).Item("Deductible80CCE").ToString)
            txtOtherChapVIA.Text = Val(dtPartB.Rows(0).Item("OtherChapVIA").ToString)
            txtAgrDed.Text = Val(dtPartB.Rows(0).Item("AggregateChapVIADeduction").ToString)

            txtTotIncome.Text = Val(dtPartB.Rows(0).Item("TotalIncome").ToString)
            txtTaxOn11.Text = Val(dtPartB.Rows(0).Item("TaxOnTotalIncome").ToString)
            txtRebate87A.Text = Val(dtPartB.Rows(0).Item("Rebate87A").ToString)
            txtTaxAfterRebate.Text = Val(dtPartB.Rows(0).Item("TaxAfterRebate").ToString)

            txtSurcharge.Text = Val(dtPartB.Rows(0).Item("Surcharge").ToString)
            txtEC.Text = Val(dtPartB.Rows(0).Item("EduCess").ToString)

            txtTaxPayble.Text = Val(dtPartB.Rows(0).Item("TaxPayable").ToString)
            txtRelief.Text = Val(dtPartB.Rows(0).Item("Relief89").ToString)
            txtTaxAfterRelief.Text = Val(dtPartB.Rows(0).Item("BalanceTaxPayable").ToString)

            txtTaxDeductedCurrEmployer.Text = Val(dtPartB.Rows(0).Item("TDSCurrEmployer").ToString)
            txtTDSPrevEmployer.Text = Val(dtPartB.Rows(0).Item("TDSPrevEmployer").ToString)
            txtTotalTaxDeducted.Text = Val(dtPartB.Rows(0).Item("TotalTDS").ToString)
            txtTaxPayableOrRefund.Text = Val(dtPartB.Rows(0).Item("BalanceRefund").ToString)

            ' The place is copied as plain text, so a null gives an empty box.
            txtPlace.Text = dtPartB.Rows(0).Item("FormPlace").ToString
            ' A null form date puts the blank mask pattern back into the masked box, which shows
            ' it as unfilled.
            mskDate.Text = IIf(IsDBNull(dtPartB.Rows(0).Item("FormDate")) = True, "__/__/____", dtPartB.Rows(0).Item("FormDate"))
            txtStandDediction.Text = Val(dtPartB.Rows(0).Item("StandardDed").ToString)
        End If

        Dim dtInvestment As New DataTable

        ' The investment grid holds description, section code as text and gross amount as a
        ' number. It grows with the same one-spare-row rule as the grids above.
        sprInvestment_Sheet1.ClearRange(0, 0, sprInvestment_Sheet1.RowCount, sprInvestment_Sheet1.ColumnCount, True)

        StrSql = "Select * From Form16InvestmentDetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtInvestment = GetTable(StrSql)
        If dtInvestment.Rows.Count > 0 Then
            For i = 0 To dtInvestment.Rows.Count - 1
                If i >= sprInvestment_Sheet1.RowCount - 1 Then
                    sprInvestment_Sheet1.RowCount += 1
                End If
                sprInvestment_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtInvestment.Rows(i).Item("Description")) = True, "", dtInvestment.Rows(i).Item("Description"))
                sprInvestment_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtInvestment.Rows(i).Item("SectionID")) = True, "", dtInvestment.Rows(i).Item("SectionID"))
                sprInvestment_Sheet1.Cells(i, 2).Value = Val(IIf(IsDBNull(dtInvestment.Rows(i).Item("GrossAmount")) = True, 0, dtInvestment.Rows(i).Item("GrossAmount")))
            Next
        End If

        Dim dtDeduction As New DataTable
        ' The Chapter VI-A grid keeps three numbers per row: gross, qualifying and deductible
        ' amounts. Null amounts become 0.
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.RowCount, sprDeduction_Sheet1.ColumnCount, True)

        StrSql = "Select * From Form16ChapVIADetails Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY & "'"
        dtDeduction = GetTable(StrSql)
        If dtDeduction.Rows.Count > 0 Then
            For i = 0 To dtDeduction.Rows.Count - 1
                If i >= sprDeduction_Sheet1.RowCount - 1 Then
                    sprDeduction_Sheet1.RowCount += 1
                End If
                sprDeduction_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtDeduction.Rows(i).Item("Description")) = True, "", dtDeduction.Rows(i).Item("Description"))
                sprDeduction_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtDeduction.Rows(i).Item("SectionID")) = True, "", dtDeduction.Rows(i).Item("SectionID"))
                sprDeduction_Sheet1.Cells(i, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i).Item("GrossAmount")) = True, 0, dtDeduction.Rows(i).Item("GrossAmount")))
                sprDeduction_Sheet1.Cells(i, 3).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i).Item("QualifyingAmt")) = True, 0, dtDeduction.Rows(i).Item("QualifyingAmt")))
                sprDeduction_Sheet1.Cells(i, 4).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i).Item("DeductibleAmt")) = True, 0, dtDeduction.Rows(i).Item("DeductibleAmt")))
            Next
        End If

' Common exit point, reached by normal completion or by the error handler's Resume.
L0:
        Exit Sub
L1:
        ' Shows the error description in an information box. Resume L0 then clears the error and
        ' leaves the method, so the caller never sees an exception and cannot tell that loading
        ' stopped partway.
        MsgBox("Error at frmForm16Traces : LoadForm16PartB " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

End Class
