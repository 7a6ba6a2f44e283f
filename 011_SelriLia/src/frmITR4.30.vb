' Fills the statement-of-income page of a Crystal report from the form's entries before preview.
' Each of the three stock grids is handled by the same two-way choice. If it holds at most one
' filled row, that row is printed inline on the report. Otherwise an "as attached" note is shown
' instead. The income text boxes are then copied field by field into report text objects.
Imports System.Math
Imports System.Windows.Forms
Imports System.Array
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run after ReportToPreview has been loaded with a report that contains every object
    ''' named below, because each object is looked up by its name as a string.
    ''' </summary>
    Private Sub PreviewPage6()
        ' With this in force, a failing statement is skipped and the next one runs. A report
        ' object that is missing or a cell that cannot be read therefore leaves that field as it
        ' was, rather than stopping the rest of the page.
        On Error Resume Next
        ' A count below 2 covers zero or one filled row. Example: one traded item gives a count of
        ' 1, so its row 0 values are printed and the attached note is hidden. With zero rows, row
        ' 0 is empty and the converted values are Nothing.
        If sprGoodsTraded_Sheet1.NonEmptyRowCount < 2 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtTradingConcernAsAttached").ObjectFormat.EnableSuppress = True
            ' Columns 2 to 6 of the first row feed the five trading fields in order. Columns 0 and
            ' 1 are not copied here.
            SetCrText(ReportToPreview, "txtQD_TradingOpeningStock", CType(sprGoodsTraded_Sheet1.Cells(0, 2).Value, String))
            SetCrText(ReportToPreview, "txtQD_TradingPurchasePreviousYear", CType(sprGoodsTraded_Sheet1.Cells(0, 3).Value, String))
            SetCrText(ReportToPreview, "txtQD_TradingSalesPreviousYear", CType(sprGoodsTraded_Sheet1.Cells(0, 4).Value, String))
            SetCrText(ReportToPreview, "txtQD_TradingClosingStock", CType(sprGoodsTraded_Sheet1.Cells(0, 5).Value, String))
            SetCrText(ReportToPreview, "txtQD_TradingShortageExcess", CType(sprGoodsTraded_Sheet1.Cells(0, 6).Value, String))

        Else
            ' With two or more rows the inline trading fields are not set by this method, and only
            ' the attached note is made visible.
            ReportToPreview.ReportDefinition.ReportObjects("txtTradingConcernAsAttached").ObjectFormat.EnableSuppress = False
        End If
        ' The raw-material grid follows the same rule as the trading grid, but reads columns 2
        ' through 9 of its first row.
        If sprRawmaterial_Sheet1.NonEmptyRowCount < 2 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtRawMaterialAsAttached").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "txtQD_RmaterialOpeningStock", CType(sprRawmaterial_Sheet1.Cells(0, 2).Value, String))
            SetCrText(ReportToPreview, "txtQD_RmaterialPurchasePreviousYear", CType(sprRawmaterial_Sheet1.Cells(0, 3).Value, String))
            SetCrText(ReportToPreview, "txtQD_ConsumptionRmaterial", CType(sprRawmaterial_Sheet1.Cells(0, 4).Value, String))
            SetCrText(ReportToPreview, "txtQD_SalesRmaterial", CType(sprRawmaterial_Sheet1.Cells(0, 5).Value, String))
            SetCrText(ReportToPreview, "txtQD_RmaterialClosingStock", CType(sprRawmaterial_Sheet1.Cells(0, 6).Value, String))
            SetCrText(ReportToPreview, "txtQD_RmaterialfinishedProducts", CType(sprRawmaterial_Sheet1.Cells(0, 7).Value, String))
            ' The yield column takes the cell's displayed text rather than its raw value, so the
            ' report shows the value as the sheet formats it.
            SetCrText(ReportToPreview, "txtQD_RmaterialPerYield", sprRawmaterial_Sheet1.Cells(0, 8).Text)
            SetCrText(ReportToPreview, "txtQD_RmaterialShortageExcess", CType(sprRawmaterial_Sheet1.Cells(0, 9).Value, String))
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtRawMaterialAsAttached").ObjectFormat.EnableSuppress = False
        End If
        ' The finished-product grid uses the same threshold, reading columns 2 to 7.
        If sprFinishedProduct_Sheet1.NonEmptyRowCount < 2 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtFinishedGoodsAsAttached").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "txtQD_FinishedPro_OpeningStock", CType(sprFinishedProduct_Sheet1.Cells(0, 2).Value, String))
            SetCrText(ReportToPreview, "txtQD_FinishedPro_Purchase", CType(sprFinishedProduct_Sheet1.Cells(0, 3).Value, String))
            SetCrText(ReportToPreview, "txtQD_FinishedPro_QtyManufactured", CType(sprFinishedProduct_Sheet1.Cells(0, 4).Value, String))
            SetCrText(ReportToPreview, "txtQD_FinishedPro_Sales", CType(sprFinishedProduct_Sheet1.Cells(0, 5).Value, String))
            SetCrText(ReportToPreview, "txtQD_FinishedPro_ClosingStock", CType(sprFinishedProduct_Sheet1.Cells(0, 6).Value, String))
            SetCrText(ReportToPreview, "txtQD_FinishedPro_ShortageExcess", CType(sprFinishedProduct_Sheet1.Cells(0, 7).Value, String))
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtFinishedGoodsAsAttached").ObjectFormat.EnableSuppress = False
        End If
        ' Val turns each box's text into a number. Empty or non-numeric text gives 0, and a
        ' leading number is kept, so "1500abc" becomes 1500.
        SetCrText(ReportToPreview, "txtSalIncome", Val(txtSalIncome.Text))
        SetCrText(ReportToPreview, "txtHPIncome", Val(txtHPIncome.Text))
        SetCrText(ReportToPreview, "txtPGFromBusiness", Val(txtPGFromBusiness.Text))
        SetCrText(ReportToPreview, "txtPFFromSpeculativeBusiness", Val(txtPFFromSpeculativeBusiness.Text))
        SetCrText(ReportToPreview, "txtPFFromSpecifiedBusiness", Val(txtPFFromSpecifiedBusiness.Text))
        SetCrText(ReportToPreview, "txtBusinessIncome", Val(txtBusinessIncome.Text))
        ' From here on, report object names and text box names do not pair up by name. For
        ' example, txtSTCG111A is fed from txtSTCG15Per, and Text2066 from txtTotalSTCG. Any
        ' change must keep each pairing as written.
        SetCrText(ReportToPreview, "txtSTCG111A", Val(txtSTCG15Per.Text))
        SetCrText(ReportToPreview, "txtSTCGOther", Val(txtSTCG30Per.Text))
        SetCrText(ReportToPreview, "txtTotalSTCG", Val(txtSTCGAppRate.Text))
        SetCrText(ReportToPreview, "Text2066", Val(txtTotalSTCG.Text))
        SetCrText(ReportToPreview, "Text1342", Val(txtLTCG10Per.Text))
        SetCrText(ReportToPreview, "txtLTCGWithoutIndexation", Val(txtLTCG20Per.Text))
        SetCrText(ReportToPreview, "txtLTCGTotal", Val(txtLTCG.Text))
        SetCrText(ReportToPreview, "txtCG", Val(txtCGIncome.Text))
        SetCrText(ReportToPreview, "txtOtherSourceIncome", Val(txtOtherIncome.Text))
        SetCrText(ReportToPreview, "txtBettiingLotteryIncome", Val(txtIncSplRate.Text))
        SetCrText(ReportToPreview, "txtRaceHorseIncome", Val(txtRaceHorseIncome.Text))
        SetCrText(ReportToPreview, "txtTotalOtherSourceIncome", Val(txtTotalOtherSourceIncome.Text))
        SetCrText(ReportToPreview, "txtTotalIncome", Val(txtTotal.Text))
        SetCrText(ReportToPreview, "txtLossesSetoff", Val(txtLossesOfCurrentYear.Text))
        SetCrText(ReportToPreview, "txtBalAftSetoff", Val(txtBalanceAftSetOff.Text))
        SetCrText(ReportToPreview, "txtBFLossesSetoff", Val(txtBfLossesSetOff.Text))
        SetCrText(ReportToPreview, "txtGrossTotalIncome", Val(txtGrossTotalIncome.Text))
        SetCrText(ReportToPreview, "txtIncome111Aetc", Val(txtSplIncome.Text))
        SetCrText(ReportToPreview, "txtDeductionChapVIA", Val(txtDeduction10A.Text))
        SetCrText(ReportToPreview, "Text270", Val(txtDeductVIAI.Text))
        SetCrText(ReportToPreview, "Text514", Val(txtDeductVIAII.Text))
        SetCrText(ReportToPreview, "Text515", Val(txtDeductionChapVIA.Text))
        SetCrText(ReportToPreview, "txtIncomeIn13", Val(txtBalanceTotalIncome.Text))
        SetCrText(ReportToPreview, "txtNetAgriIncome", Val(txtSchSITotalIncome.Text))
        SetCrText(ReportToPreview, "txtAggregateIncome", Val(txtAgriIncome.Text))
        SetCrText(ReportToPreview, "txtLossCarriedForward", Val(txtAggregateIncome.Text))
        ' This is the last field on the page. The generic TextNNNN objects can only be identified
        ' through this pairing.
        SetCrText(ReportToPreview, "Text1216", Val(txtLossesOfCrYear.Text))
    End Sub


End Class
