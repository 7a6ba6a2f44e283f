' Builds the Relief u/s 89 part of a Word statement of income, feeds the Form 10E screen and a
' Crystal Form 10E report, and wires the view, print, export and context-menu commands to their
' report handlers. Every figure is read from form-level fields filled elsewhere (dblArrears,
' dblTaxPlusCessExcludingArrears, dblReliefForArrears and similar); these methods only arrange and
' round those values and never recompute tax. StrReliefExclCG picks which "tax including arrears"
' value is shown. Print and export handlers first call the matching view handler and then act on
' frmReportPreview's Crystal viewer. The integer in ContextMenu routes the three context-menu
' commands to one of seven report groups.
Imports CrystalDecisions.Shared
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.ReaderWriter
Imports Syncfusion.DocToPDFConverter

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the rows of the relief computation to the Word table passed in: lines a–e (tax with
    ''' and without arrears, their difference, the Table A difference and the relief), then a worked
    ''' "tax excluding arrears" section. Rows are added in reading order, so moving a call moves
    ''' that row in the document. AddRowWithData gets a label, a value column, two empty columns and
    ''' a run of booleans; rows differ only in which flag is True.
    ''' </summary>
    Sub WordSTIncomeRelief89(ByRef ComputationTable As Object)
        ' On any runtime error, control jumps to the handler at the end, which logs and reports
        ' it. Rows already appended stay in the table.
        On Error GoTo WordSTIncomeRelief89Err
        Dim DesiredIncome, DesiredTax As Double
        DesiredIncome = 0
        Dim CompTable As Syncfusion.DocIO.DLS.IWTable
        ' "True" means the value on line a comes from the rounded field
        ' dblTaxPlusCessIncludingArrears, with a note that capital-gain tax is excluded. Any other
        ' value uses the text already in txtTaxPlusCess, with a note that it is included.
        If StrReliefExclCG = "True" Then
            ' Each row passes the Object parameter through the typed IWTable local and then copies
            ' it back. If the row call hands back a different table reference, the caller's ByRef
            ' variable follows it.
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "a. Tax on Income for A.Y." + strAY.ToString + " including arrears -", Math.Round(dblTaxPlusCessIncludingArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Note: Tax Exculding Capital Gain Income's Tax", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        Else
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "a. Tax on Income for A.Y." + strAY.ToString + " including arrears -", txtTaxPlusCess.Text, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Note: Tax Including Capital Gain Income's Tax", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        End If
        CompTable = ComputationTable
        clsSTIncWord.AddRowWithData(CompTable, "b. Tax on Income for A.Y. " + strAY.ToString + " excluding arrears** -", Math.Round(dblTaxPlusCessExcludingArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        ' Lines c and e, and the later subtotal rows, set the fourteenth flag to True. No other
        ' row in lines a–e does.
        clsSTIncWord.AddRowWithData(CompTable, "c. Difference (a-b)", Math.Round(dblDiffInTaxForRelief).ToString, "", "", False, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        clsSTIncWord.AddRowWithData(CompTable, "d. Tax difference as per 'Table A' enclosed -", Math.Round(dblDiffArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        clsSTIncWord.AddRowWithData(CompTable, "e. Relief u/s 89 (c-d)", Math.Round(dblReliefForArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        ' This heading row sets only the first flag.
        clsSTIncWord.AddRowWithData(CompTable, "**Calculation of Tax Excluding Arrears", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        clsSTIncWord.AddRowWithData(CompTable, "Salary Including Arrears", Math.Round(dblSalaryBefStdDed).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        clsSTIncWord.AddRowWithData(CompTable, "Less: Arrears Received", Math.Round(dblArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        ' A subtotal row with an empty label, showing salary minus arrears. For example, 800000 −
        ' 100000 gives 700000.
        clsSTIncWord.AddRowWithData(CompTable, "", Math.Round(dblSalaryBefStdDed - dblArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        clsSTIncWord.AddRowWithData(CompTable, "Less: Standard Deduction", Math.Round(dblSalStdDeduction).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        ' Entertainment allowance gets its own row only when professional tax is also nonzero. The
        ' subtotals below subtract both dblPT and dblEnter whichever rows appear. And does not
        ' short-circuit here, but both operands are plain comparisons.
        If dblPT <> 0 And dblEnter <> 0 Then
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Professional Tax", Math.Round(dblPT).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Entertainment Allowance", Math.Round(dblEnter).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        ElseIf dblPT <> 0 Then
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Professional Tax", Math.Round(dblPT).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        End If
        CompTable = ComputationTable
        ' Example: salary 800000, arrears 100000, professional tax 2500, entertainment 0 and
        ' standard deduction 50000 give 800000 − 100000 − 2500 − 0 − 50000 = 647500.
        clsSTIncWord.AddRowWithData(CompTable, "Salary excluding arrears", Math.Round(dblSalaryBefStdDed - dblArrears - dblPT - dblEnter - dblSalStdDeduction).ToString, "", "", False, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        ' Income from other heads is total income before deductions minus salary, plus LTCG after
        ' set-off. For example, 700000 − 650000 + 10000 = 60000. It is rounded once here, so the
        ' same whole number feeds both the row and the total below.
        DesiredIncome = Math.Round(dblIncomeBefDed - dblSalaryIncome + dblLTCGAftSetoff)
        ' A zero result adds no "other heads" row. The value still enters the income total below
        ' as zero.
        If DesiredIncome <> 0 Then
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Add: Income from any other heads", CStr(DesiredIncome), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        End If
        CompTable = ComputationTable
        clsSTIncWord.AddRowWithData(CompTable, "Less: Deductions under chapter VI-A", Math.Round(dblDeduction).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        ' Continuing the example: 647500 + 60000 − 150000 of chapter VI-A deductions = 557500. The
        ' total is computed again from the raw fields rather than from the rows above, so it can
        ' differ by rounding from summing the displayed figures.
        clsSTIncWord.AddRowWithData(CompTable, "Income excluding arrears", Math.Round(dblSalaryBefStdDed - dblArrears - dblPT - dblEnter - dblSalStdDeduction + DesiredIncome - dblDeduction).ToString, "", "", False, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        CompTable = ComputationTable
        clsSTIncWord.AddRowWithData(CompTable, "Tax", Math.Round(dblTaxExcludingArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
        ' The test uses the rounded value, so a rebate that rounds to 0 produces no row.
        ' Math.Round on a Double uses round-half-to-even.
        If Math.Round(dblRebate87AExculdingArrears) > 0 Then
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Less: Rebate", Math.Round(dblRebate87AExculdingArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        End If
        ' When there is surcharge, a "Balance" row with tax after rebate comes before it, so the
        ' surcharge is shown on that balance. When surcharge rounds to 0, both rows are skipped.
        If Math.Round(dblSCExcludingArrearsAftRebate) > 0 Then
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Balance", Math.Round(dblTaxExcludingArrearsAftRebate).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Add: Surcharge " + strSCRateArrears.ToString, Math.Round(dblSCExcludingArrearsAftRebate).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        End If
        ' This is a string comparison, which orders correctly only while years keep the "YYYY-YY"
        ' form: "2020-21" picks the 4% row and "2018-19" the 3% row. Only the label changes, and
        ' the amount is always dblCessExcludingArrears.
        If strAY >= "2019-20" Then
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Add: Education Cess @ 4%", Math.Round(dblCessExcludingArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        Else
            CompTable = ComputationTable
            clsSTIncWord.AddRowWithData(CompTable, "Add: Education Cess @ 3%", Math.Round(dblCessExcludingArrears).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ComputationTable = CompTable
        End If
        CompTable = ComputationTable
        ' The closing total sets the third flag, unlike every other row here. It should equal line
        ' b, since both print dblTaxPlusCessExcludingArrears.
        clsSTIncWord.AddRowWithData(CompTable, "Tax excluding Arrears", Math.Round(dblTaxPlusCessExcludingArrears).ToString, "", "", False, False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        ComputationTable = CompTable
WordSTIncomeRelief89Exit:
        Exit Sub
' Logs the method name, reports the error, then resumes at the exit label so the sub returns
' normally to its caller.
WordSTIncomeRelief89Err:
        ClsError.LogError("frmTaxDetail - WordSTIncomeRelief89()")
        ClsError.ReportErrors()
        Resume WordSTIncomeRelief89Exit
    End Sub

    ''' <summary>
    ''' SaveData runs before Form 16 is shown, so it finishes before that form appears.
    ''' </summary>
    Private Sub btnForm16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForm16.Click
        SaveData()
        frmForm16.Show()
        frmForm16.BringToFront()
    End Sub

    Private Sub btnForm10E_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForm10E.Click
        Cursor = Cursors.WaitCursor
        frmForm10E.Show()
        frmForm10E.BringToFront()
        frmForm10E.txtSalArrears.Text = dblArrears.ToString
        ' Assigning the integer 0 to Text stores the string "0" through implicit conversion.
        frmForm10E.txtSalGratuity.Text = 0
        frmForm10E.txtSalTermination.Text = 0
        frmForm10E.txtSalPension.Text = 0
        frmForm10E.Text = "Form 10E - " & strAssesseeName + " A.Y. " + strAY
        ' Rows 0–2 hold income excluding arrears net of the deduction actually used, the arrears,
        ' and their sum. For example, 600000 − 150000 = 450000, then 450000 + 100000 = 550000.
        frmForm10E.sprAnnexureI_Sheet1.Cells(0, 1).Value = (dblIncomeExcludingArrears - dblDeductionAmountUsed)
        frmForm10E.sprAnnexureI_Sheet1.Cells(1, 1).Value = dblArrears.ToString
        frmForm10E.sprAnnexureI_Sheet1.Cells(2, 1).Value = (dblIncomeExcludingArrears - dblDeductionAmountUsed + dblArrears)
        ' Row 3 follows the same StrReliefExclCG choice as line a of the Word table, so both
        ' outputs show the same tax including arrears.
        If StrReliefExclCG = "True" Then
            frmForm10E.sprAnnexureI_Sheet1.Cells(3, 1).Value = CInt(dblTaxPlusCessIncludingArrears).ToString
        Else
            frmForm10E.sprAnnexureI_Sheet1.Cells(3, 1).Value = txtTaxPlusCess.Text
        End If
        ' CInt rounds half to even and throws OverflowException outside the Int32 range. Rows 4–7
        ' match lines b–e of the Word table.
        frmForm10E.sprAnnexureI_Sheet1.Cells(4, 1).Value = CInt(dblTaxPlusCessExcludingArrears).ToString
        frmForm10E.sprAnnexureI_Sheet1.Cells(5, 1).Value = CInt(dblDiffInTaxForRelief).ToString
        frmForm10E.sprAnnexureI_Sheet1.Cells(6, 1).Value = CInt(dblDiffArrears).ToString
        frmForm10E.sprAnnexureI_Sheet1.Cells(7, 1).Value = CInt(dblReliefForArrears).ToString
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the text objects of a Crystal Form 10E report by name through SetCrText. Names must
    ''' match the report's text objects. Assessee identity comes from dtAssessee and
    ''' frmAssesseeIndex, and the figures come from this form's fields.
    ''' </summary>
    Private Sub PopulateForm10E(ByRef ReportToPreview As CrystalDecisions.CrystalReports.Engine.ReportClass)
        Dim strAddress As String
        SetCrText(ReportToPreview, "txtName", strAssesseeName)
        strAddress = ""
        ' The address is built only from the first assessee row, and stays empty when there are no
        ' rows. The flat value always starts the string untrimmed. Each later part is trimmed and
        ' added with ", " only when non-blank. For example, flat "12", blank premises, road "MG
        ' Road" and town "Pune" give "12, MG Road, Pune".
        If dtAssessee.Rows.Count > 0 Then
            strAddress = dtAssessee.Rows(0)("PAFlat").ToString
            If dtAssessee.Rows(0)("PAPremises").ToString.Trim <> "" Then
                strAddress = strAddress & ", " & dtAssessee.Rows(0)("PAPremises").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PARoad").ToString.Trim <> "" Then
                strAddress = strAddress & ", " & dtAssessee.Rows(0)("PARoad").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PAArea").ToString.Trim <> "" Then
                strAddress = strAddress & ", " & dtAssessee.Rows(0)("PAArea").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PATown").ToString.Trim <> "" Then
                strAddress = strAddress & ", " & dtAssessee.Rows(0)("PATown").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PADistrict").ToString.Trim <> "" Then
                strAddress = strAddress & ", " & dtAssessee.Rows(0)("PADistrict").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PAState").ToString.Trim <> "" Then
                strAddress = strAddress & ", " & dtAssessee.Rows(0)("PAState").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PAPin").ToString.Trim <> "" Then
                strAddress = strAddress & ", " & dtAssessee.Rows(0)("PAPin").ToString.Trim
            End If
        End If
        SetCrText(ReportToPreview, "txtAddress", strAddress)
        SetCrText(ReportToPreview, "txtPAN", frmAssesseeIndex.txtPAN.Text)
        SetCrText(ReportToPreview, "txtResStatus", frmAssesseeIndex.txtResStatus.Text)
        SetCrText(ReportToPreview, "txtAY", strAY)
        SetCrText(ReportToPreview, "txtYear", strAYLeft)
        ' First, middle and last names are joined with single spaces, so a blank middle name
        ' leaves two spaces.
        SetCrText(ReportToPreview, "txtVerificationName", frmAssesseeIndex.txtFirstName.Text + " " + frmAssesseeIndex.txtMiddleName.Text + " " + frmAssesseeIndex.txtLastName.Text)
        SetCrText(ReportToPreview, "txtSalArrears", dblArrears.ToString)
        SetCrText(ReportToPreview, "txtSalGratuity", "Nil")
        SetCrText(ReportToPreview, "txtSalTermination", "Nil")
        SetCrText(ReportToPreview, "txtSalPension", "Nil")

        ' Income here is salary after current set-off minus arrears and deductions. The total adds
        ' the arrears back, so it equals salary after set-off minus deductions. These Double
        ' values are printed unrounded, while the tax fields below go through CInt.
        SetCrText(ReportToPreview, "txtIncomeExcludingArrears", (dblSalaryIncomeAftCurrSetoff - dblArrears - dblDeduction).ToString)
        SetCrText(ReportToPreview, "txtSalArrearsOrAdv", dblArrears.ToString) 'Arrears shown here as it is shown as deduction. Here Arrears are taken as reduced total salary. Only for 10E Report.
        SetCrText(ReportToPreview, "txtTotalIncomeIncludingArrears", (dblSalaryIncomeAftCurrSetoff - dblArrears - dblDeduction + dblArrears).ToString)
        ' Tax including arrears always comes from txtTaxPlusCess here, whatever StrReliefExclCG
        ' holds.
        SetCrText(ReportToPreview, "txtTaxIncludingArrears", txtTaxPlusCess.Text)
        SetCrText(ReportToPreview, "txtTaxExcludingArrears", CInt(dblTaxPlusCessExcludingArrears).ToString)
        SetCrText(ReportToPreview, "txtTaxOnSalInArrears", CInt(dblDiffInTaxForRelief).ToString)
        SetCrText(ReportToPreview, "txtTaxAsPerTableA", CInt(dblDiffArrears).ToString)
        SetCrText(ReportToPreview, "txtAnnxRelief89", CInt(dblReliefForArrears).ToString)
    End Sub

    ''' <summary>
    ''' In Word/PDF mode, only the statement handler runs, with no sender or event arguments, and
    ''' nothing is sent to the Crystal viewer. Otherwise the report is shown first, so the viewer
    ''' holds it when PrintReport is called.
    ''' </summary>
    Private Sub btnStatementOfIncomePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatementOfIncomePrint.Click
        If strOpenSOIWordPDF = "True" Then
            btnStatementOfIncome_Click(Nothing, Nothing)
        Else
            btnStatementOfIncome_Click(sender, e)
            frmReportPreview.CrystalReportViewer1.PrintReport()
        End If
    End Sub
    ''' <summary>
    ''' Each print handler pairs a view handler with PrintReport. The view call must come first,
    ''' because the print acts on whatever report the viewer holds when it returns.
    ''' </summary>
    Private Sub btnPartner2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPartner2.Click
        btnPartner1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub

    Private Sub btnSetoff2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoff2.Click
        btnSetoff1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub
    Private Sub btnSetoffB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoffB2.Click
        btnSetoffB1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub
    Private Sub btnUn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUn2.Click
        btnUn1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub
    Private Sub btnArrears2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArrears2.Click
        btnArrears1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub
    Private Sub btnComp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComp2.Click
        btnComp1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub
    ''' <summary>
    ''' In Word/PDF mode, data is saved first. blnOpenSOIWord is True only for the duration of the
    ''' Word preview call and is reset right after it.
    ''' </summary>
    Public Sub btnStatementOfIncomeExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatementOfIncomeExport.Click
        If strOpenSOIWordPDF = "True" Then
            SaveData()
            blnOpenSOIWord = True
            clsSTIncWord.PreveiwStatementOfIncomeWord()
            blnOpenSOIWord = False
        Else
            ' A single fixed licensed user id takes the Crystal route: export flag off, show the
            ' report, then open the viewer's export.
            If LicenseUserId = "licensee@mail.example" Then
                clsSTIncome.blnExport = False
                btnStatementOfIncome_Click(sender, e)
                frmReportPreview.CrystalReportViewer1.ExportReport()
            Else
                ' For all other users, only clsSTIncome.blnExport is set before the statement
                ' handler runs, and no viewer export is called here.
                clsSTIncome.blnExport = True
                btnStatementOfIncome_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Export handlers mirror the print handlers: run the view handler, then call ExportReport on
    ''' the same viewer.
    ''' </summary>
    Private Sub btnPartner3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPartner3.Click
        btnPartner1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub

    Private Sub btnSetoff3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoff3.Click
        btnSetoff1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub
    Private Sub btnSetoffB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoffB3.Click
        btnSetoffB1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub
    Private Sub btnUn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUn3.Click
        btnUn1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub
    Private Sub btnArrears3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArrears3.Click
        btnArrears1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub
    Private Sub btnComp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComp3.Click
        btnComp1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub

    ''' <summary>
    ''' ContextMenu values 1–7 select the statement of income, partner, two set-off, Un, arrears and
    ''' comp reports. Any other value does nothing. The print and export handlers below use the same
    ''' mapping.
    ''' </summary>
    Private Sub cmnuView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuView.Click
        Select Case ContextMenu
            Case 1
                btnStatementOfIncome_Click(sender, e)
            Case 2
                btnPartner1_Click(sender, e)
            Case 3
                btnSetoff1_Click(sender, e)
            Case 4
                btnSetoffB1_Click(sender, e)
            Case 5
                btnUn1_Click(sender, e)
            Case 6
                btnArrears1_Click(sender, e)
            Case 7
                btnComp1_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Same 1–7 mapping as the view command, routed to the print handlers.
    ''' </summary>
    Private Sub cmnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuPrint.Click
        Select Case ContextMenu
            Case 1
                btnStatementOfIncomePrint_Click(sender, e)
            Case 2
                btnPartner2_Click(sender, e)
            Case 3
                btnSetoff2_Click(sender, e)
            Case 4
                btnSetoffB2_Click(sender, e)
            Case 5
                btnUn2_Click(sender, e)
            Case 6
                btnArrears2_Click(sender, e)
            Case 7
                btnComp2_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Same 1–7 mapping, routed to the export handlers. Value 1 passes through the licence and
    ''' Word/PDF branching above.
    ''' </summary>
    Private Sub cmnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuExport.Click
        Select Case ContextMenu
            Case 1
                btnStatementOfIncomeExport_Click(sender, e)
            Case 2
                btnPartner3_Click(sender, e)
            Case 3
                btnSetoff3_Click(sender, e)
            Case 4
                btnSetoffB3_Click(sender, e)
            Case 5
                btnUn3_Click(sender, e)
            Case 6
                btnArrears3_Click(sender, e)
            Case 7
                btnComp3_Click(sender, e)
        End Select
    End Sub


    ''' <summary>
    ''' Showing the menu hides thirteen buttons and shows btnV, btnPrint and btnE.
    ''' </summary>
    Private Sub ContextMenuStrip2_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuStrip2.VisibleChanged
        If ContextMenuStrip2.Visible = True Then
            btnPt1.Visible = False
            btnPt2.Visible = False
            btnPt3.Visible = False
            btnPt4.Visible = False
            btnPt5.Visible = False
            btnPt6.Visible = False
            btnS.Visible = False
            btnP.Visible = False
            btnL.Visible = False
            btnB.Visible = False
            btnU.Visible = False
            btnA.Visible = False
            btnM.Visible = False
            btnV.Visible = True
            btnPrint.Visible = True
            btnE.Visible = True
        Else
            btnV.Visible = False
            btnPrint.Visible = False
            btnE.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Both hover handlers pass the button itself to shared helpers, so btn234A gets the same hover
    ''' and leave behaviour as any other button that uses them.
    ''' </summary>
    Private Sub btn234A_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn234A.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btn234A_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn234A.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

End Class
