' Copies values entered on the form's spreadsheet grids into named text objects of the Crystal
' Reports document held in ReportToPreview, one schedule per method. Each method reads cell text
' from a grid sheet, or in one case from a text box, and hands it with a report object name to
' SetCrText. The report must therefore already be loaded into ReportToPreview, with objects of
' those names, before any of these methods run. Schedule BP uses fixed cell-to-name pairs plus a
' switch on how many rows one grid holds. DPM and DOA instead build object names from loop
' counters over the non-empty block of their grids.
Imports Microsoft.VisualBasic
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.CrystalReports.Engine.FieldDefinitions
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form


#Region "Preview ITR6 Reports"

    Private Sub PreviewScheduleBP()
        '************************************************** Schedule BP - Computation of income from business or profession ************************************************************
        On Error Resume Next
        ' Every fixed pair below reads column 5 of the BP grid. Rows 0, 8, 21, 43, 50, 63 and 68
        ' are never copied, so inserting or moving a grid row shifts every later mapping and must
        ' be matched here.
        Dim i As Integer = 5
        SetCrText(ReportToPreview, "txtProfitBeforeTax", sprSchBP_Sheet1.Cells(1, i).Text)
        SetCrText(ReportToPreview, "txtNetProfitSpeculativeBusiness2A", sprSchBP_Sheet1.Cells(2, i).Text)
        SetCrText(ReportToPreview, "txtNetProfitSpecifiedBusiness2B", sprSchBP_Sheet1.Cells(3, i).Text)
        SetCrText(ReportToPreview, "txtIncomeHP", sprSchBP_Sheet1.Cells(4, i).Text)
        SetCrText(ReportToPreview, "txtIncomeCG", sprSchBP_Sheet1.Cells(5, i).Text)
        SetCrText(ReportToPreview, "txtIncomeOS", sprSchBP_Sheet1.Cells(6, i).Text)
        SetCrText(ReportToPreview, "txtPLInBussiness", sprSchBP_Sheet1.Cells(7, i).Text)
        SetCrText(ReportToPreview, "txtIncomeFromFirm", sprSchBP_Sheet1.Cells(9, i).Text)
        SetCrText(ReportToPreview, "txtIncomeFromAOPBOI", sprSchBP_Sheet1.Cells(10, i).Text)
        SetCrText(ReportToPreview, "txtTotalExempt", sprSchBP_Sheet1.Cells(11, i).Text)
        SetCrText(ReportToPreview, "txtTotalExemptIncome", sprSchBP_Sheet1.Cells(12, i).Text)
        SetCrText(ReportToPreview, "txtBalBusinessIncome", sprSchBP_Sheet1.Cells(13, i).Text)
        SetCrText(ReportToPreview, "txtExpensesHP", sprSchBP_Sheet1.Cells(14, i).Text)
        SetCrText(ReportToPreview, "txtExpensesCG", sprSchBP_Sheet1.Cells(15, i).Text)
        SetCrText(ReportToPreview, "txtExpensesOS", sprSchBP_Sheet1.Cells(16, i).Text)
        SetCrText(ReportToPreview, "txtExemptIncomeExpenses", sprSchBP_Sheet1.Cells(17, i).Text)
        SetCrText(ReportToPreview, "txttotalExpensesDebited", sprSchBP_Sheet1.Cells(18, i).Text)
        SetCrText(ReportToPreview, "txtAdjustedPL", sprSchBP_Sheet1.Cells(19, i).Text)
        SetCrText(ReportToPreview, "txtDeprDebited", sprSchBP_Sheet1.Cells(20, i).Text)
        SetCrText(ReportToPreview, "txtDeprAllowable", sprSchBP_Sheet1.Cells(22, i).Text)
        SetCrText(ReportToPreview, "txtDepreciationAllowable2", sprSchBP_Sheet1.Cells(23, i).Text)
        SetCrText(ReportToPreview, "txtTotalDepreciation", sprSchBP_Sheet1.Cells(24, i).Text)
        SetCrText(ReportToPreview, "txtPLAfterAdjustment", sprSchBP_Sheet1.Cells(25, i).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec36", sprSchBP_Sheet1.Cells(26, i).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec37", sprSchBP_Sheet1.Cells(27, i).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec40", sprSchBP_Sheet1.Cells(28, i).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec40A", sprSchBP_Sheet1.Cells(29, i).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec43B", sprSchBP_Sheet1.Cells(30, i).Text)
        SetCrText(ReportToPreview, "txtAmtDisallowedSec23", sprSchBP_Sheet1.Cells(31, i).Text)
        SetCrText(ReportToPreview, "txtDeemedIncomeSec41", sprSchBP_Sheet1.Cells(32, i).Text)
        SetCrText(ReportToPreview, "txtDeemedIncomeSec33A", sprSchBP_Sheet1.Cells(33, i).Text)
        SetCrText(ReportToPreview, "txtDeemedIncomeus43CA", sprSchBP_Sheet1.Cells(34, i).Text)
        SetCrText(ReportToPreview, "txtAnyOtherItem44Da", sprSchBP_Sheet1.Cells(35, i).Text)
        SetCrText(ReportToPreview, "txtAnyOtherIncomeNotInclInPL", sprSchBP_Sheet1.Cells(36, i).Text)
        SetCrText(ReportToPreview, "txtTotalBusinessIncome", sprSchBP_Sheet1.Cells(37, i).Text)
        SetCrText(ReportToPreview, "txtDeductSec32", sprSchBP_Sheet1.Cells(38, i).Text)
        SetCrText(ReportToPreview, "txtDeductSection32", sprSchBP_Sheet1.Cells(39, i).Text)
        SetCrText(ReportToPreview, "txtDeduction35", sprSchBP_Sheet1.Cells(40, i).Text)
        SetCrText(ReportToPreview, "txtamtDisallowable43B", sprSchBP_Sheet1.Cells(41, i).Text)
        SetCrText(ReportToPreview, "txtamtDisallowable40", sprSchBP_Sheet1.Cells(42, i).Text)
        SetCrText(ReportToPreview, "txtAmtDeduction35Ac", sprSchBP_Sheet1.Cells(44, i).Text)
        SetCrText(ReportToPreview, "txtAmtAllowableDeduction35AC", sprSchBP_Sheet1.Cells(45, i).Text)
        SetCrText(ReportToPreview, "txtExcessAmtDeduction35AC", sprSchBP_Sheet1.Cells(46, i).Text)
        SetCrText(ReportToPreview, "txtOtherAllowableAmt", sprSchBP_Sheet1.Cells(47, i).Text)
        SetCrText(ReportToPreview, "txtBussIncomePoint31", sprSchBP_Sheet1.Cells(48, i).Text)
        SetCrText(ReportToPreview, "txtBPIncome32", sprSchBP_Sheet1.Cells(49, i).Text)
        SetCrText(ReportToPreview, "txtSec44AD", sprSchBP_Sheet1.Cells(51, i).Text)
        SetCrText(ReportToPreview, "txtSec44AF", sprSchBP_Sheet1.Cells(52, i).Text)
        SetCrText(ReportToPreview, "txtSec44B", sprSchBP_Sheet1.Cells(53, i).Text)
        SetCrText(ReportToPreview, "txtSec44BB", sprSchBP_Sheet1.Cells(54, i).Text)
        SetCrText(ReportToPreview, "txtSec44BBA", sprSchBP_Sheet1.Cells(55, i).Text)
        SetCrText(ReportToPreview, "txtSec44BBB", sprSchBP_Sheet1.Cells(56, i).Text)
        SetCrText(ReportToPreview, "txtSec44D", sprSchBP_Sheet1.Cells(57, i).Text)
        SetCrText(ReportToPreview, "txtChapterXIIG", sprSchBP_Sheet1.Cells(58, i).Text)
        SetCrText(ReportToPreview, "txtSec44DA", sprSchBP_Sheet1.Cells(59, i).Text)
        SetCrText(ReportToPreview, "txtTotalProfitGains", sprSchBP_Sheet1.Cells(60, i).Text)
        SetCrText(ReportToPreview, "txtNetPLFromBusiness", sprSchBP_Sheet1.Cells(61, i).Text)
        SetCrText(ReportToPreview, "txtNetPLFromBusinessAftRule7A", sprSchBP_Sheet1.Cells(62, i).Text)
        SetCrText(ReportToPreview, "txtSpeculativeBusinessNetProfit", sprSchBP_Sheet1.Cells(64, i).Text)
        SetCrText(ReportToPreview, "txtAdditionSec28To44DA", sprSchBP_Sheet1.Cells(65, i).Text)
        SetCrText(ReportToPreview, "txtDeductionSec28To44DA", sprSchBP_Sheet1.Cells(66, i).Text)
        SetCrText(ReportToPreview, "txtPLFromSpecBusiness", sprSchBP_Sheet1.Cells(67, i).Text)
        SetCrText(ReportToPreview, "txtSpecifiedBusinessNetProfit", sprSchBP_Sheet1.Cells(69, i).Text)
        SetCrText(ReportToPreview, "txtSpecifiedBusinessAdditions", sprSchBP_Sheet1.Cells(70, i).Text)
        SetCrText(ReportToPreview, "txtSpecifiedBusinessDeduction44DA", sprSchBP_Sheet1.Cells(71, i).Text)
        SetCrText(ReportToPreview, "txtSpecifiedBusinessPL1", sprSchBP_Sheet1.Cells(72, i).Text)
        SetCrText(ReportToPreview, "txtSpecifiedBusinessDeduction35AD", sprSchBP_Sheet1.Cells(73, i).Text)
        SetCrText(ReportToPreview, "txtSpecifiedBusinessPL22", sprSchBP_Sheet1.Cells(74, i).Text)
        ' This total is taken from the txtNetTotalFromBP text box rather than from a grid cell.
        SetCrText(ReportToPreview, "txtIncomeUnderProfitAndGains1", txtNetTotalFromBP.Text)
        ' With zero, one or two non-empty rows, each row's columns 0 and 1 go into numbered
        ' objects. The variable i is reused as the row counter here. For two rows, i runs 0 then
        ' 1, filling txtExemptDetails1 and txtExemptIncome1, then txtExemptDetails2 and
        ' txtExemptIncome2. For zero rows the loop runs from 0 to -1, so its body never executes.
        If sprBP1_Sheet1.NonEmptyRowCount < 3 Then
            For i = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtExemptDetails" & (i + 1).ToString, sprBP1_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtExemptIncome" & (i + 1).ToString, sprBP1_Sheet1.Cells(i, 1).Text)
            Next
        Else
            ' With three or more rows, no detail rows are copied at all. Instead, suppression of
            ' the txtBP1 object is switched off so that object prints; any error here is skipped
            ' under the handler above.
            ReportToPreview.ReportDefinition.ReportObjects("txtBP1").ObjectFormat.EnableSuppress = False
        End If
        ' Set-off object names follow the pattern row minus 2, then column minus 1. For example,
        ' Cells(4, 2) becomes txtCurrentYearIncome21 and Cells(3, 3) becomes
        ' txtCurrentYearIncome12. Only these nine cells are copied.
        SetCrText(ReportToPreview, "txtCurrentYearIncome12", sprBPSetOff_Sheet1.Cells(3, 3).Text)
        SetCrText(ReportToPreview, "txtCurrentYearIncome21", sprBPSetOff_Sheet1.Cells(4, 2).Text)
        SetCrText(ReportToPreview, "txtCurrentYearIncome22", sprBPSetOff_Sheet1.Cells(4, 3).Text)
        SetCrText(ReportToPreview, "txtCurrentYearIncome23", sprBPSetOff_Sheet1.Cells(4, 4).Text)
        SetCrText(ReportToPreview, "txtCurrentYearIncome31", sprBPSetOff_Sheet1.Cells(5, 2).Text)
        SetCrText(ReportToPreview, "txtCurrentYearIncome32", sprBPSetOff_Sheet1.Cells(5, 3).Text)
        SetCrText(ReportToPreview, "txtCurrentYearIncome33", sprBPSetOff_Sheet1.Cells(5, 4).Text)
        SetCrText(ReportToPreview, "txtCurrentYearIncome42", sprBPSetOff_Sheet1.Cells(6, 3).Text)
        SetCrText(ReportToPreview, "txtCurrentYearIncome52", sprBPSetOff_Sheet1.Cells(7, 3).Text)
    End Sub

    ''' <summary>
    ''' Copies every cell in the non-empty block of the DPM grid, except column 0, into an object
    ''' named from the cell's position. There is no On Error handler here, so any exception raised
    ''' goes to the caller.
    ''' </summary>
    Private Sub PreviewScheduleDPM()
        For i As Short = 0 To sprDPM_Sheet1.NonEmptyRowCount - 1
            For j As Short = 1 To sprDPM_Sheet1.NonEmptyColumnCount - 1
                ' Addition binds tighter than &, so the row part is computed as i + 1 before
                ' joining. Row 0, column 3 gives txtDPM13, and row 1, column 2 gives txtDPM22.
                SetCrText(ReportToPreview, "txtDPM" & i + 1 & j, sprDPM_Sheet1.Cells(i, j).Text)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Uses the same position-based naming as DPM, applied to the DOA grid: row 2, column 1 gives
    ''' txtDOA31. The counters here are Integer rather than Short, and again errors are not caught.
    ''' </summary>
    Private Sub PreviewScheduleDOA()
        For i As Integer = 0 To sprDOA_Sheet1.NonEmptyRowCount - 1
            For j As Integer = 1 To sprDOA_Sheet1.NonEmptyColumnCount - 1
                SetCrText(ReportToPreview, "txtDOA" & i + 1 & j, sprDOA_Sheet1.Cells(i, j).Text)
            Next
        Next
    End Sub


#End Region

End Class
