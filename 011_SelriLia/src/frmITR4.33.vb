' Fills the business-income page of a Crystal Reports preview from the form's grids and one text
' box, handing each value with a report object name to SetCrText. Every row of column 5 in
' sprSchBP_Sheet1 goes to its own field, and sprBPSetOff_Sheet1 is read cell by cell at fixed row
' and column pairs. The rows filled in sprBP1_Sheet1 decide whether the object Text129 is hidden
' and whether the first two of those rows are copied into fixed fields. All cell positions are
' hard-coded, so the grid layouts and the report's object names must stay in step with this code.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on ReportToPreview as it stands and only writes into it, so the report must already be
    ''' loaded before this runs.
    ''' </summary>
    Private Sub PreviewPage9()
        ' Any failing step, such as an object name the report lacks or a cell outside the grid, is
        ' passed over and the next mapping still runs, so that field keeps whatever the report
        ' already held and no error is raised.
        On Error Resume Next
        Dim lColumn As Integer
        ' Every sprSchBP_Sheet1 read below uses this one column, so changing it moves all of them
        ' together.
        lColumn = 5

        ' Rows are fixed indexes, so inserting or removing a grid row shifts every later mapping
        ' by one. The cell's Text, not its Value, is copied, so the report gets the number as the
        ' grid displays it.
        SetCrText(ReportToPreview, "txtProfitBeforeTax", sprSchBP_Sheet1.Cells(1, lColumn).Text)
        SetCrText(ReportToPreview, "txtNetProfitSpeclBuss", sprSchBP_Sheet1.Cells(2, lColumn).Text)
        SetCrText(ReportToPreview, "txtNetProfitSpecifiedBuss", sprSchBP_Sheet1.Cells(3, lColumn).Text)
        SetCrText(ReportToPreview, "txtIncomeCredited", sprSchBP_Sheet1.Cells(4, lColumn).Text)
        SetCrText(ReportToPreview, "Text1335", sprSchBP_Sheet1.Cells(5, lColumn).Text)
        SetCrText(ReportToPreview, "Text1781", sprSchBP_Sheet1.Cells(6, lColumn).Text)
        SetCrText(ReportToPreview, "Text1903", sprSchBP_Sheet1.Cells(7, lColumn).Text)
        SetCrText(ReportToPreview, "txtPLInBussiness", sprSchBP_Sheet1.Cells(8, lColumn).Text)

        ' Row 9 of the schedule grid is not read; row 8 is followed directly by row 10.
        SetCrText(ReportToPreview, "txtIncomeFromFirm", sprSchBP_Sheet1.Cells(10, lColumn).Text)
        SetCrText(ReportToPreview, "txtIncomeFromAOPBOI", sprSchBP_Sheet1.Cells(11, lColumn).Text)
        SetCrText(ReportToPreview, "Text1931", sprSchBP_Sheet1.Cells(12, lColumn).Text)
        SetCrText(ReportToPreview, "txtTotalExemptIncome", sprSchBP_Sheet1.Cells(13, lColumn).Text)

        SetCrText(ReportToPreview, "txtBalBusinessIncome", sprSchBP_Sheet1.Cells(14, lColumn).Text)
        SetCrText(ReportToPreview, "Text1980", sprSchBP_Sheet1.Cells(15, lColumn).Text)
        SetCrText(ReportToPreview, "Text1990", sprSchBP_Sheet1.Cells(16, lColumn).Text)
        SetCrText(ReportToPreview, "Text1992", sprSchBP_Sheet1.Cells(17, lColumn).Text)
        SetCrText(ReportToPreview, "Text1994", sprSchBP_Sheet1.Cells(18, lColumn).Text)
        SetCrText(ReportToPreview, "txtExemptIncomeExpenses", sprSchBP_Sheet1.Cells(19, lColumn).Text)

        SetCrText(ReportToPreview, "txttotalExpensesDebited", sprSchBP_Sheet1.Cells(20, lColumn).Text)
        SetCrText(ReportToPreview, "txtAdjustedPL", sprSchBP_Sheet1.Cells(21, lColumn).Text)

        SetCrText(ReportToPreview, "txtDeprDebited", sprSchBP_Sheet1.Cells(22, lColumn).Text)
        ' Row 23 is not read between the two depreciation lines.
        SetCrText(ReportToPreview, "txtDeprAllowable", sprSchBP_Sheet1.Cells(24, lColumn).Text)
        SetCrText(ReportToPreview, "txtDepreciationAllowable2", sprSchBP_Sheet1.Cells(25, lColumn).Text)
        SetCrText(ReportToPreview, "txtTotalDepreciation", sprSchBP_Sheet1.Cells(26, lColumn).Text)

        SetCrText(ReportToPreview, "txtPLAfterAdjustment", sprSchBP_Sheet1.Cells(27, lColumn).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec36", sprSchBP_Sheet1.Cells(28, lColumn).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec37", sprSchBP_Sheet1.Cells(29, lColumn).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec40", sprSchBP_Sheet1.Cells(30, lColumn).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec40A", sprSchBP_Sheet1.Cells(31, lColumn).Text)
        SetCrText(ReportToPreview, "txtPLAmtSec43B", sprSchBP_Sheet1.Cells(32, lColumn).Text)

        SetCrText(ReportToPreview, "txtAmtDisallowedSec23", sprSchBP_Sheet1.Cells(33, lColumn).Text)
        SetCrText(ReportToPreview, "txtDeemedIncomeSec41", sprSchBP_Sheet1.Cells(34, lColumn).Text)
        SetCrText(ReportToPreview, "txtDeemedIncomeSec33A", sprSchBP_Sheet1.Cells(35, lColumn).Text)
        SetCrText(ReportToPreview, "Text1249", sprSchBP_Sheet1.Cells(36, lColumn).Text)
        SetCrText(ReportToPreview, "txtAnyOtherItem44Da", sprSchBP_Sheet1.Cells(37, lColumn).Text)

        SetCrText(ReportToPreview, "txtAnyOtherIncomeNotInclInPL", sprSchBP_Sheet1.Cells(38, lColumn).Text)
        SetCrText(ReportToPreview, "txtTotalBusinessIncome", sprSchBP_Sheet1.Cells(39, lColumn).Text)

        SetCrText(ReportToPreview, "txtDeductSec32", sprSchBP_Sheet1.Cells(40, lColumn).Text)
        SetCrText(ReportToPreview, "txtDeduction35", sprSchBP_Sheet1.Cells(41, lColumn).Text)
        SetCrText(ReportToPreview, "txtamtDisallowable40", sprSchBP_Sheet1.Cells(42, lColumn).Text)
        SetCrText(ReportToPreview, "txtamtDisallowable43B", sprSchBP_Sheet1.Cells(43, lColumn).Text)
        ' Row 44 is not read here.
        SetCrText(ReportToPreview, "txtAmtDeduction35Ac", sprSchBP_Sheet1.Cells(45, lColumn).Text)
        SetCrText(ReportToPreview, "txtAmtAllowableDeduction35AC", sprSchBP_Sheet1.Cells(46, lColumn).Text)
        SetCrText(ReportToPreview, "txtExcessAmtDeduction35AC", sprSchBP_Sheet1.Cells(47, lColumn).Text)
        SetCrText(ReportToPreview, "txtAnyOtherAmountAllowableAsDeduction", sprSchBP_Sheet1.Cells(48, lColumn).Text)

        SetCrText(ReportToPreview, "txtBussIncomePoint31", sprSchBP_Sheet1.Cells(49, lColumn).Text)
        SetCrText(ReportToPreview, "Text581", sprSchBP_Sheet1.Cells(50, lColumn).Text)

        ' Row 51 is not read here.
        SetCrText(ReportToPreview, "txtSec44AD", sprSchBP_Sheet1.Cells(52, lColumn).Text)
        SetCrText(ReportToPreview, "txtSec44AE", sprSchBP_Sheet1.Cells(53, lColumn).Text)
        SetCrText(ReportToPreview, "txtSec44AF", sprSchBP_Sheet1.Cells(54, lColumn).Text)
        SetCrText(ReportToPreview, "txtSec44B", sprSchBP_Sheet1.Cells(55, lColumn).Text)
        SetCrText(ReportToPreview, "txtSec44BB", sprSchBP_Sheet1.Cells(56, lColumn).Text)
        SetCrText(ReportToPreview, "Text1255", sprSchBP_Sheet1.Cells(57, lColumn).Text)
        SetCrText(ReportToPreview, "txtSec44BBA", sprSchBP_Sheet1.Cells(58, lColumn).Text)
        SetCrText(ReportToPreview, "txtSec44BBB", sprSchBP_Sheet1.Cells(59, lColumn).Text)
        SetCrText(ReportToPreview, "txtSec44D", sprSchBP_Sheet1.Cells(60, lColumn).Text)
        SetCrText(ReportToPreview, "Text2034", sprSchBP_Sheet1.Cells(61, lColumn).Text)

        SetCrText(ReportToPreview, "txtPLBeforeDeductionSec10A", sprSchBP_Sheet1.Cells(62, lColumn).Text)
        SetCrText(ReportToPreview, "Text1259", sprSchBP_Sheet1.Cells(63, lColumn).Text)
        ' Row 64 is not read here.
        SetCrText(ReportToPreview, "txtSpeculativeBusinessNetProfit", sprSchBP_Sheet1.Cells(65, lColumn).Text)
        SetCrText(ReportToPreview, "Text2032", sprSchBP_Sheet1.Cells(66, lColumn).Text)
        SetCrText(ReportToPreview, "Text2040", sprSchBP_Sheet1.Cells(67, lColumn).Text)
        SetCrText(ReportToPreview, "Text516", sprSchBP_Sheet1.Cells(68, lColumn).Text)
        ' Row 69 is not read here.
        SetCrText(ReportToPreview, "txtNetProfitAndLoss", sprSchBP_Sheet1.Cells(70, lColumn).Text)
        SetCrText(ReportToPreview, "txtAdition28To44DA", sprSchBP_Sheet1.Cells(71, lColumn).Text)
        SetCrText(ReportToPreview, "txt35ADDeduction", sprSchBP_Sheet1.Cells(72, lColumn).Text)
        SetCrText(ReportToPreview, "txtPLFromBusiness", sprSchBP_Sheet1.Cells(73, lColumn).Text)


        SetCrText(ReportToPreview, "txtDeduction35AD", sprSchBP_Sheet1.Cells(74, lColumn).Text)
        SetCrText(ReportToPreview, "txtC47SpecifiedBusiness", sprSchBP_Sheet1.Cells(75, lColumn).Text)
        ' This field comes from a text box on the form rather than from a grid cell.
        SetCrText(ReportToPreview, "txtIncomeUnderProfitAndGains", txtNetTotalFromBP.Text)

        ' The set-off grid is read by explicit row and column, using columns 2 to 4 of rows 3 to
        ' 7. Only some of those cells are used, for example only column 3 in rows 3, 6 and 7.
        SetCrText(ReportToPreview, "Text1917", sprBPSetOff_Sheet1.Cells(3, 3).Text)
        SetCrText(ReportToPreview, "Text1914", sprBPSetOff_Sheet1.Cells(4, 2).Text)
        SetCrText(ReportToPreview, "Text1942", sprBPSetOff_Sheet1.Cells(4, 3).Text)
        SetCrText(ReportToPreview, "Text1913", sprBPSetOff_Sheet1.Cells(4, 4).Text)
        SetCrText(ReportToPreview, "Text1916", sprBPSetOff_Sheet1.Cells(5, 2).Text)
        SetCrText(ReportToPreview, "Text1943", sprBPSetOff_Sheet1.Cells(5, 3).Text)
        SetCrText(ReportToPreview, "Text1944", sprBPSetOff_Sheet1.Cells(5, 4).Text)
        SetCrText(ReportToPreview, "Text1946", sprBPSetOff_Sheet1.Cells(6, 3).Text)
        SetCrText(ReportToPreview, "Text1947", sprBPSetOff_Sheet1.Cells(7, 3).Text)

        ' Counts the rows of sprBP1_Sheet1 that hold data. With two such rows, Text129 is hidden
        ' and rows 0 and 1 are written into the four fixed fields. With three or more, Text129 is
        ' shown and those four fields are left untouched here.
        If sprBP1_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects("Text129").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "Text1918", sprBP1_Sheet1.Cells(0, 0).Text)
            SetCrText(ReportToPreview, "Text1919", sprBP1_Sheet1.Cells(1, 0).Text)
            ' These two fields take the cell's raw Value converted with CStr, while the two above
            ' take the formatted Text, so number formatting in the grid does not carry over to
            ' them.
            SetCrText(ReportToPreview, "Text1933", CStr(sprBP1_Sheet1.Cells(0, 1).Value))
            SetCrText(ReportToPreview, "Text1932", CStr(sprBP1_Sheet1.Cells(1, 1).Value))
        Else
            ' Set back to False explicitly, so a report object reused after an earlier call with
            ' fewer rows shows Text129 again.
            ReportToPreview.ReportDefinition.ReportObjects("Text129").ObjectFormat.EnableSuppress = False
        End If

    End Sub
End Class
