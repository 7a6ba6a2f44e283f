' Fills named text objects in the Crystal Reports document ReportToPreview with values read from
' one column of the grid sheet sprBalanceSheet_Sheet1, inside the partial form class frmITR4.
' PreviewPage3 pairs each report object name with a fixed row index and passes the report, the
' name and that cell's Value to SetCrText. Nothing is computed, summed or checked here. The grid
' and ReportToPreview must both be ready before the call, because this code only reads from them.
' Errors are suppressed, so a failure on one field does not stop the others.
Imports System.Data.OleDb
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies column lCol of the grid into the report, one field per listed row. Each row index is
    ''' tied to exactly one object name, so inserting, removing or moving a grid row shifts every
    ''' later figure onto the wrong report field unless these indices are updated to match.
    ''' </summary>
    Private Sub PreviewPage3()
        ' With Resume Next in force, any failing SetCrText call or cell access is skipped and
        ' execution goes on with the next line. A misspelled object name or a bad row index
        ' therefore fails silently rather than raising an error.
        On Error Resume Next
        ' Holds the single column index shared by every cell read below, so all fields come from
        ' the same column.
        Dim lCol As Integer
        ' Every field reads column 6. Pointing lCol at another column would fill the same report
        ' objects from that column without any other change.
        lCol = 6

        ' Names such as Text530 are used exactly as they stand, so they must match the object
        ' names in the report. Row 2 lies between this row and the next one read, and it is not
        ' copied.
        SetCrText(ReportToPreview, "Text530", sprBalanceSheet_Sheet1.Cells(1, lCol).Value)
        SetCrText(ReportToPreview, "txtCapitalReserve", sprBalanceSheet_Sheet1.Cells(3, lCol).Value)
        SetCrText(ReportToPreview, "txtStatutoryReserve", sprBalanceSheet_Sheet1.Cells(4, lCol).Value)
        SetCrText(ReportToPreview, "txtOtherReserve", sprBalanceSheet_Sheet1.Cells(5, lCol).Value)
        SetCrText(ReportToPreview, "Text567", sprBalanceSheet_Sheet1.Cells(6, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalReserveSurplus", sprBalanceSheet_Sheet1.Cells(7, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalProprietorsFund", sprBalanceSheet_Sheet1.Cells(8, lCol).Value)
        ' Rows 9, 10 and 12 are not read. The listed row numbers jump, so the pairs below can't be
        ' derived from a running counter.
        SetCrText(ReportToPreview, "txtForeignCurrencyLoan", sprBalanceSheet_Sheet1.Cells(11, lCol).Value)
        SetCrText(ReportToPreview, "txtSecuredBankLoan", sprBalanceSheet_Sheet1.Cells(13, lCol).Value)
        SetCrText(ReportToPreview, "txtSecuredOtherLoan", sprBalanceSheet_Sheet1.Cells(14, lCol).Value)
        SetCrText(ReportToPreview, "txtSecuredTotalLoan", sprBalanceSheet_Sheet1.Cells(15, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalSecuredLoan", sprBalanceSheet_Sheet1.Cells(16, lCol).Value)
        SetCrText(ReportToPreview, "txtUnsecuredBankLoan", sprBalanceSheet_Sheet1.Cells(18, lCol).Value)
        SetCrText(ReportToPreview, "txtUnsecuredOtherLoan", sprBalanceSheet_Sheet1.Cells(19, lCol).Value)
        SetCrText(ReportToPreview, "txtDeferredTaxLiability", sprBalanceSheet_Sheet1.Cells(20, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalUnsecuredLoan", sprBalanceSheet_Sheet1.Cells(21, lCol).Value)
        SetCrText(ReportToPreview, "txtUnsecuredTotalLoan", sprBalanceSheet_Sheet1.Cells(22, lCol).Value)
        SetCrText(ReportToPreview, "txtSourcesOfFund", sprBalanceSheet_Sheet1.Cells(23, lCol).Value)
        ' Row 24 is skipped here. After row 29, the next row read is 32, so rows 30 and 31 are
        ' also never passed to the report.
        SetCrText(ReportToPreview, "txtGrossBlock", sprBalanceSheet_Sheet1.Cells(25, lCol).Value)
        SetCrText(ReportToPreview, "txtDepreciation", sprBalanceSheet_Sheet1.Cells(26, lCol).Value)
        SetCrText(ReportToPreview, "txtNetBlock", sprBalanceSheet_Sheet1.Cells(27, lCol).Value)
        SetCrText(ReportToPreview, "txtCapitalWorkInProgress", sprBalanceSheet_Sheet1.Cells(28, lCol).Value)
        SetCrText(ReportToPreview, "Text1031", sprBalanceSheet_Sheet1.Cells(29, lCol).Value)
        SetCrText(ReportToPreview, "txtQuotedLongTermInvestment", sprBalanceSheet_Sheet1.Cells(32, lCol).Value)
        SetCrText(ReportToPreview, "Text569", sprBalanceSheet_Sheet1.Cells(33, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalLongTermInvestment", sprBalanceSheet_Sheet1.Cells(34, lCol).Value)
        ' After row 34, the next row read is 36, so row 35 is skipped. After row 40, the next row
        ' read is 44, so rows 41 to 43 are not copied.
        SetCrText(ReportToPreview, "txtEquityShare", sprBalanceSheet_Sheet1.Cells(36, lCol).Value)
        SetCrText(ReportToPreview, "txtPreference", sprBalanceSheet_Sheet1.Cells(37, lCol).Value)
        SetCrText(ReportToPreview, "txtDebenture", sprBalanceSheet_Sheet1.Cells(38, lCol).Value)
        SetCrText(ReportToPreview, "Text1121", sprBalanceSheet_Sheet1.Cells(39, lCol).Value)
        SetCrText(ReportToPreview, "Text1114", sprBalanceSheet_Sheet1.Cells(40, lCol).Value)
        SetCrText(ReportToPreview, "txtStoresInventories", sprBalanceSheet_Sheet1.Cells(44, lCol).Value)
        SetCrText(ReportToPreview, "txtRawMaterialInventories", sprBalanceSheet_Sheet1.Cells(45, lCol).Value)
        SetCrText(ReportToPreview, "txtStockInProcess", sprBalanceSheet_Sheet1.Cells(46, lCol).Value)
        SetCrText(ReportToPreview, "txtFinishedGoods", sprBalanceSheet_Sheet1.Cells(47, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalInventories", sprBalanceSheet_Sheet1.Cells(48, lCol).Value)
        SetCrText(ReportToPreview, "txtSundryDebtors", sprBalanceSheet_Sheet1.Cells(49, lCol).Value)
        ' Row 50 is skipped between the debtors figure and the cash figures, and row 56 is skipped
        ' after row 55.
        SetCrText(ReportToPreview, "txtCashInHand", sprBalanceSheet_Sheet1.Cells(51, lCol).Value)
        SetCrText(ReportToPreview, "txtBankBalance", sprBalanceSheet_Sheet1.Cells(52, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalCashBankBalance", sprBalanceSheet_Sheet1.Cells(53, lCol).Value)
        SetCrText(ReportToPreview, "txtOtherCurrentAssets", sprBalanceSheet_Sheet1.Cells(54, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalCurrentAsset", sprBalanceSheet_Sheet1.Cells(55, lCol).Value)
        SetCrText(ReportToPreview, "txtAdvanceRecoverable", sprBalanceSheet_Sheet1.Cells(57, lCol).Value)
        SetCrText(ReportToPreview, "txtDeposits", sprBalanceSheet_Sheet1.Cells(58, lCol).Value)
        SetCrText(ReportToPreview, "txtBalanceTaxAuthorities", sprBalanceSheet_Sheet1.Cells(59, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalLoanAdvances", sprBalanceSheet_Sheet1.Cells(60, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalCurrentAssetLoan", sprBalanceSheet_Sheet1.Cells(61, lCol).Value)
        ' After row 61, the next row read is 64, so rows 62 and 63 are not read. Row 69 is
        ' likewise skipped before the provision rows.
        SetCrText(ReportToPreview, "txtSundryCreditors", sprBalanceSheet_Sheet1.Cells(64, lCol).Value)
        SetCrText(ReportToPreview, "txtLeasedAssets", sprBalanceSheet_Sheet1.Cells(65, lCol).Value)
        SetCrText(ReportToPreview, "txtInterestAccrued", sprBalanceSheet_Sheet1.Cells(66, lCol).Value)
        SetCrText(ReportToPreview, "txtDueOnLoan", sprBalanceSheet_Sheet1.Cells(67, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalCurrentLiabilities", sprBalanceSheet_Sheet1.Cells(68, lCol).Value)
        SetCrText(ReportToPreview, "txtProvisionIncomeTax", sprBalanceSheet_Sheet1.Cells(70, lCol).Value)
        SetCrText(ReportToPreview, "txtProvisionWealthTax", sprBalanceSheet_Sheet1.Cells(71, lCol).Value)
        SetCrText(ReportToPreview, "txtLeaveEncashment", sprBalanceSheet_Sheet1.Cells(72, lCol).Value)
        SetCrText(ReportToPreview, "txtOtherProvision", sprBalanceSheet_Sheet1.Cells(73, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalProvision", sprBalanceSheet_Sheet1.Cells(74, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalCurrentLiabilitiesProvision", sprBalanceSheet_Sheet1.Cells(75, lCol).Value)
        SetCrText(ReportToPreview, "txtNetCurrentAssets", sprBalanceSheet_Sheet1.Cells(76, lCol).Value)
        SetCrText(ReportToPreview, "txtMiscExpenditure", sprBalanceSheet_Sheet1.Cells(77, lCol).Value)
        SetCrText(ReportToPreview, "txtDeferredTaxAsset", sprBalanceSheet_Sheet1.Cells(78, lCol).Value)
        SetCrText(ReportToPreview, "txtPLAccount", sprBalanceSheet_Sheet1.Cells(79, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalMiscExpenditure", sprBalanceSheet_Sheet1.Cells(80, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalApplicationOfFunds", sprBalanceSheet_Sheet1.Cells(81, lCol).Value)
        ' After row 81, the next row read is 83, so row 82 is skipped. These last four rows are
        ' read from the same lCol column as every other field.
        SetCrText(ReportToPreview, "txtTotalSundryDebtors", sprBalanceSheet_Sheet1.Cells(83, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalSundryCreditors", sprBalanceSheet_Sheet1.Cells(84, lCol).Value)
        SetCrText(ReportToPreview, "txtTotalStockInTrade", sprBalanceSheet_Sheet1.Cells(85, lCol).Value)
        ' Row 86 is the highest row read. Any row after it in the grid never reaches the report.
        SetCrText(ReportToPreview, "txtTotalCashBalance", sprBalanceSheet_Sheet1.Cells(86, lCol).Value)
    End Sub

End Class
