' Fills the Crystal Reports document in ReportToPreview with figures taken from this form.
' PreviewScheduleQD handles three quantity schedules, each read from a spreadsheet grid.
' PreviewPartBTI copies the Part B income totals from text boxes, turning each into a number with
' Val. Both expect ReportToPreview to hold a report whose definition contains the named sections
' and text objects. Both run under On Error Resume Next, so a failing lookup skips only that one
' field.
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses, for each of three grids, between a placeholder and the first row's figures. The
    ''' test is NonEmptyRowCount &gt; 1. With two or more filled rows, only "Details as attached" is
    ''' shown. With zero or one, the row 0 cells go to the report, and they are blank when the grid
    ''' is empty. For example, 3 filled goods rows give the attachment text, while 1 row sends
    ''' columns 2 through 6 of row 0.
    ''' </summary>
    Private Sub PreviewScheduleQD()

        ' If a section or object name is missing from the report definition, only that statement
        ' is skipped and the remaining fields are still set.
        On Error Resume Next
        'Schedule QD1
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 1 Then
            ' The attachment text object is unsuppressed before its text is set so that it prints.
            ' The single-row fields are not written in this branch.
            ReportToPreview.ReportDefinition.Sections("PartA_QD").ReportObjects("txtPartAQDAsAttach1").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtPartAQDAsAttach1", "Details as attached")
        Else
            ' Suppressed so the placeholder stays hidden when the row values are printed in its
            ' place.
            ReportToPreview.ReportDefinition.Sections("PartA_QD").ReportObjects("txtPartAQDAsAttach1").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "txtGoodsTradedOpningstock", sprGoodsTraded_Sheet1.Cells(0, 2).Value)
            SetCrText(ReportToPreview, "txtGoodsTradedPurchasingPrevYer", sprGoodsTraded_Sheet1.Cells(0, 3).Value)
            SetCrText(ReportToPreview, "txtGoodsTradedSalesPrevYer", sprGoodsTraded_Sheet1.Cells(0, 4).Value)
            SetCrText(ReportToPreview, "txtGoodsTradedClosingstock", sprGoodsTraded_Sheet1.Cells(0, 5).Value)
            SetCrText(ReportToPreview, "txtGoodsTradedShortage", sprGoodsTraded_Sheet1.Cells(0, 6).Value)
        End If
        'Schedule QD2
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 1 Then
            ReportToPreview.ReportDefinition.Sections("PartA_QD").ReportObjects("txtPartAQDAsAttach2").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtPartAQDAsAttach2", "Details as attached")
        Else
            ' Raw material takes eight cells from row 0, columns 2 through 9, in the same order as
            ' the report objects below.
            ReportToPreview.ReportDefinition.Sections("PartA_QD").ReportObjects("txtPartAQDAsAttach2").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "txtRawMaterialOpeningStock", sprRawmaterial_Sheet1.Cells(0, 2).Value)
            SetCrText(ReportToPreview, "txtRawMaterialPurchasePrevYr", sprRawmaterial_Sheet1.Cells(0, 3).Value)
            SetCrText(ReportToPreview, "txtRawMaterialConsumption", sprRawmaterial_Sheet1.Cells(0, 4).Value)
            SetCrText(ReportToPreview, "txtRawMaterialSales", sprRawmaterial_Sheet1.Cells(0, 5).Value)
            SetCrText(ReportToPreview, "txtRawMaterialClosingStk", sprRawmaterial_Sheet1.Cells(0, 6).Value)
            SetCrText(ReportToPreview, "txtRawMaterialFinished", sprRawmaterial_Sheet1.Cells(0, 7).Value)
            ' Only this column is read through Text, the cell's displayed string, rather than
            ' Value. It reaches the report formatted as the grid shows it.
            SetCrText(ReportToPreview, "txtRawMaterialPERCNT", sprRawmaterial_Sheet1.Cells(0, 8).Text)
            SetCrText(ReportToPreview, "txtRawMaterialExcess", sprRawmaterial_Sheet1.Cells(0, 9).Value)
        End If
        'Schedule QD3
        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 1 Then
            ReportToPreview.ReportDefinition.Sections("PartA_QD").ReportObjects("txtPartAQDAsAttach3").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtPartAQDAsAttach3", "Details as attached")
        Else
            ' Finished products take six cells from row 0, columns 2 through 7.
            ReportToPreview.ReportDefinition.Sections("PartA_QD").ReportObjects("txtPartAQDAsAttach3").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "txtFinishedBYProductOpningStock", sprFinishedProduct_Sheet1.Cells(0, 2).Value)
            SetCrText(ReportToPreview, "txtFinishedBYProductPurchase", sprFinishedProduct_Sheet1.Cells(0, 3).Value)
            SetCrText(ReportToPreview, "txtFinishedBYProductQuantityManfact", sprFinishedProduct_Sheet1.Cells(0, 4).Value)
            SetCrText(ReportToPreview, "txtFinishedBYProductSales", sprFinishedProduct_Sheet1.Cells(0, 5).Value)
            SetCrText(ReportToPreview, "txtFinishedBYProductClosingStock", sprFinishedProduct_Sheet1.Cells(0, 6).Value)
            SetCrText(ReportToPreview, "txtFinishedBYProductShortage", sprFinishedProduct_Sheet1.Cells(0, 7).Value)
        End If

    End Sub

    ''' <summary>
    ''' Val turns each text box into a Double, reading characters until the first one it cannot
    ''' parse. For example, "" and "abc" give 0, "1500.50" gives 1500.5, and "1,234" gives 1 because
    ''' the comma ends parsing.
    ''' </summary>
    Private Sub PreviewPartBTI()
        ' Each SetCrText call stands alone, so an error in one is ignored and the next line still
        ' runs.
        On Error Resume Next
        '-----------------------Part B-Income Carried To Tota Income-----------------
        'Income from house property
        SetCrText(ReportToPreview, "txtHPIncome", Val(txtHPIncome.Text))
        'Profit and gains from business/Profession
        SetCrText(ReportToPreview, "txtPGFromBusiness", Val(txtPGFromBusiness.Text))
        SetCrText(ReportToPreview, "txtPFFromSpeculativeBusiness", Val(txtPFFromSpeculativeBusiness.Text))
        ' Report object names do not always match the text box names. The pairing written on each
        ' line decides which value lands in which report field.
        SetCrText(ReportToPreview, "txtPGFromSpecifiedBusiness", Val(txtPFFromSpecifiedBusiness.Text))
        ' The business total comes from its own text box rather than being added up from the lines
        ' above. The report repeats the form's figure as it stands.
        SetCrText(ReportToPreview, "txtBusinessIncome", Val(txtBusinessIncome.Text))
        'CapitalGains
        SetCrText(ReportToPreview, "txtTISTCG15", Val(txtSTCG15Per.Text))
        SetCrText(ReportToPreview, "txtSTCG30", Val(txtSTCG30Per.Text))
        SetCrText(ReportToPreview, "txtSTCGApp", Val(txtSTGCAppRate.Text))
        SetCrText(ReportToPreview, "txtTotalSTCG", Val(txtTotalSTCG.Text))
        SetCrText(ReportToPreview, "txtTILTCG10", Val(txtLTCG15Per.Text))
        SetCrText(ReportToPreview, "txtLTCG20", Val(txtLTCG20Per.Text))
        SetCrText(ReportToPreview, "txtTotLTCG", Val(txtLTCG.Text))
        SetCrText(ReportToPreview, "txtCG", Val(txtCGIncome.Text))
        'Income From Other sources
        SetCrText(ReportToPreview, "txtOtherSourceIncome", Val(txtOtherIncome.Text))
        SetCrText(ReportToPreview, "txtLotteries", Val(txtIncSplRate.Text))
        SetCrText(ReportToPreview, "txtRaceHorseIncome", Val(txtRaceHorseIncome.Text))
        SetCrText(ReportToPreview, "txtTotalOtherSourceIncome", Val(txtTotalOtherSourceIncome.Text))
        'Total Income
        SetCrText(ReportToPreview, "txtTotalIncome", Val(txtTotal.Text))
        'Losses of current year to be setoff:
        SetCrText(ReportToPreview, "txtLossesSetoff", Val(txtLossesOfCurrentYear.Text))
        SetCrText(ReportToPreview, "txtBalAftSetoff", Val(txtBalanceAftSetOff.Text))
        'Brought forward Losses of previous years to be setoff
        SetCrText(ReportToPreview, "txtBFLossesSetoff", Val(txtBfLossesSetOff.Text))
        SetCrText(ReportToPreview, "txtGrossTotalIncome", Val(txtGrossTotalIncome.Text))
        'Deductions under Chapter-VIA clause(e)
        SetCrText(ReportToPreview, "txtIncomechargeableAtSpecialRate", Val(txtSplIncome.Text))
        SetCrText(ReportToPreview, "txtDeductionus10", Val(txtDeduction10A.Text))
        SetCrText(ReportToPreview, "txtDedChpVIA1", Val(txtDeductVIAI.Text))
        SetCrText(ReportToPreview, "txtDedChpVIA2", Val(txtDeductVIAII.Text))
        SetCrText(ReportToPreview, "txtTotalDeductionChpVIA", Val(txtDeductionChapVIA.Text))
        SetCrText(ReportToPreview, "txtTotalIncomeAftDeduction", Val(txtBalanceTotalIncome.Text))
        SetCrText(ReportToPreview, "txtSchSITotalIncomel", Val(txtSchSITotalIncome.Text))
        SetCrText(ReportToPreview, "txtAggregateIncome", Val(txtIncChargeableNormalRate.Text))
        SetCrText(ReportToPreview, "txtNetAgriIncome", Val(txtAgriIncome.Text))
        SetCrText(ReportToPreview, "txtLossCarriedForward", Val(txtLossesOfCrYear.Text))
        ' Ends the Part B fields. Totals and balances such as gross total income are all read from
        ' the form, and none are computed in this method.
        SetCrText(ReportToPreview, "txtDeemedTotalIncome", Val(txtDeemedncome115JB.Text))
    End Sub


End Class
