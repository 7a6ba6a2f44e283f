' Fills the fourth page of a Crystal Reports preview from FarPoint Spread grids on the form.
' PreviewPage4 reads one fixed column of the first sheet of sprPLAccount row by row and passes
' each cell, with a report object name, to SetCrText on ReportToPreview. Four smaller grids,
' sprPLDetails1 to sprPLDetails4, each decide whether one report object is suppressed, and when it
' is, their first cells go into fixed report objects instead. The method only reads the grids and
' never creates the report, so both must be set up before it runs.
#Region "Imports"

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports System.Drawing.Printing

#End Region
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

#Region "Preview Function"


    ''' <summary>
    ''' Report objects are matched to grid cells purely by position, so each row index below is tied
    ''' to one line of sprPLAccount. Inserting or removing a row in that grid shifts every later
    ''' mapping, and the indexes here must be changed to match.
    ''' </summary>
    Private Sub PreviewPage4()
        ' Under On Error Resume Next any failing statement is skipped and execution continues with
        ' the next line, so one bad mapping does not stop the others and no error reaches the
        ' caller. Examples are a report object name missing from the report definition or an
        ' out-of-range sheet index.
        On Error Resume Next
        ' Column index for every sprPLAccount read below. FarPoint indexes are zero-based, so 6 is
        ' the seventh column, and changing this one value moves the whole page to another column.
        Dim i As Integer = 6

        ' Rows 0 to 2 of the column are never read here. Later reads skip rows such as 7, 14 and
        ' 26, so the row numbers do not form a contiguous run.
        SetCrText(ReportToPreview, "Text800", sprPLAccount.Sheets(0).Cells(3, i).Value)
        SetCrText(ReportToPreview, "Text802", sprPLAccount.Sheets(0).Cells(4, i).Value)

        ' When a details grid has fewer than 3 non-empty rows, its first rows are shown through
        ' fixed report objects and txtPL1 is hidden. Rows 0 and 1 of columns 0 and 1 are copied
        ' into four objects. With a count of 2, txtPL1 is suppressed and both rows are copied.
        ' With a count of 3 or more, txtPL1 is shown and this method assigns none of the four
        ' fixed objects.
        If sprPLDetails1.Sheets(0).NonEmptyRowCount < 3 Then
            ' Only the EnableSuppress flag of the object's format changes; the object itself stays
            ' in the report definition.
            ReportToPreview.ReportDefinition.ReportObjects("txtPL1").ObjectFormat.EnableSuppress = True
            ' Column 0 is passed as Text, the string the cell displays, while column 1 is passed
            ' as Value, the underlying cell value. The other detail blocks pass Value for both
            ' columns.
            SetCrText(ReportToPreview, "Text1042", sprPLDetails1.Sheets(0).Cells(0, 0).Text)
            SetCrText(ReportToPreview, "Text1043", sprPLDetails1.Sheets(0).Cells(1, 0).Text)
            SetCrText(ReportToPreview, "Text928", sprPLDetails1.Sheets(0).Cells(0, 1).Value)
            SetCrText(ReportToPreview, "Text964", sprPLDetails1.Sheets(0).Cells(1, 1).Value)
        Else
            ' Suppression is set in both branches. If the same ReportToPreview is reused, an
            ' object hidden on an earlier call is shown again once the grid reaches three rows.
            ReportToPreview.ReportDefinition.ReportObjects("txtPL1").ObjectFormat.EnableSuppress = False
        End If

        ' Rows 5 and 6 come after the details block only in code order; which branch ran above
        ' does not change what is read here.
        SetCrText(ReportToPreview, "Text966", sprPLAccount.Sheets(0).Cells(5, i).Value)
        SetCrText(ReportToPreview, "Text1050", sprPLAccount.Sheets(0).Cells(6, i).Value)
        SetCrText(ReportToPreview, "Text798", sprPLAccount.Sheets(0).Cells(8, i).Value)
        SetCrText(ReportToPreview, "Text853", sprPLAccount.Sheets(0).Cells(9, i).Value)
        SetCrText(ReportToPreview, "Text855", sprPLAccount.Sheets(0).Cells(10, i).Value)
        SetCrText(ReportToPreview, "Text902", sprPLAccount.Sheets(0).Cells(11, i).Value)
        SetCrText(ReportToPreview, "Text912", sprPLAccount.Sheets(0).Cells(12, i).Value)
        SetCrText(ReportToPreview, "Text1052", sprPLAccount.Sheets(0).Cells(13, i).Value)
        SetCrText(ReportToPreview, "Text927", sprPLAccount.Sheets(0).Cells(15, i).Value)
        SetCrText(ReportToPreview, "txtPLCommission", sprPLAccount.Sheets(0).Cells(16, i).Value)
        SetCrText(ReportToPreview, "txtPLDividend", sprPLAccount.Sheets(0).Cells(17, i).Value)
        SetCrText(ReportToPreview, "txtPLInterest", sprPLAccount.Sheets(0).Cells(18, i).Value)
        SetCrText(ReportToPreview, "txtPLProfitOnSaleOfFixedAsset", sprPLAccount.Sheets(0).Cells(19, i).Value)
        SetCrText(ReportToPreview, "txtPLProfitOnSaleOfInvestment", sprPLAccount.Sheets(0).Cells(20, i).Value)
        SetCrText(ReportToPreview, "txtPLProfitOnSaleOfOtherInvestment", sprPLAccount.Sheets(0).Cells(21, i).Value)
        SetCrText(ReportToPreview, "txtProfitOnCurrencyFluclution", sprPLAccount.Sheets(0).Cells(22, i).Value)

        SetCrText(ReportToPreview, "txtPLAgriIncome", sprPLAccount.Sheets(0).Cells(23, i).Value)
        ' sprPLDetails2 follows the same fewer-than-three rule as the first block, with txtPL2 as
        ' the object toggled. Row 23 above is written whatever the outcome.
        If sprPLDetails2.Sheets(0).NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtPL2").ObjectFormat.EnableSuppress = True
            ' Unlike the first block, both columns here are passed as Value.
            SetCrText(ReportToPreview, "Text215", sprPLDetails2.Sheets(0).Cells(0, 0).Value)
            SetCrText(ReportToPreview, "Text298", sprPLDetails2.Sheets(0).Cells(1, 0).Value)
            SetCrText(ReportToPreview, "Text715", sprPLDetails2.Sheets(0).Cells(0, 1).Value)
            SetCrText(ReportToPreview, "Text722", sprPLDetails2.Sheets(0).Cells(1, 1).Value)
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtPL2").ObjectFormat.EnableSuppress = False
        End If

        ' Rows 24 and 25 and rows 27 to 31 continue the main column. Row 26 is skipped, as are
        ' rows 32 and 38 in the run that follows.
        SetCrText(ReportToPreview, "Text790", sprPLAccount.Sheets(0).Cells(24, i).Value)
        SetCrText(ReportToPreview, "txtPLTotalOfOtherIncome", sprPLAccount.Sheets(0).Cells(25, i).Value)
        SetCrText(ReportToPreview, "Text1002", sprPLAccount.Sheets(0).Cells(27, i).Value)
        SetCrText(ReportToPreview, "Text1003", sprPLAccount.Sheets(0).Cells(28, i).Value)
        SetCrText(ReportToPreview, "Text1004", sprPLAccount.Sheets(0).Cells(29, i).Value)
        SetCrText(ReportToPreview, "Text970", sprPLAccount.Sheets(0).Cells(30, i).Value)
        SetCrText(ReportToPreview, "txtPLTotalOfCredit", sprPLAccount.Sheets(0).Cells(31, i).Value)
        SetCrText(ReportToPreview, "Text1065", sprPLAccount.Sheets(0).Cells(33, i).Value)
        SetCrText(ReportToPreview, "Text1066", sprPLAccount.Sheets(0).Cells(34, i).Value)
        SetCrText(ReportToPreview, "Text1067", sprPLAccount.Sheets(0).Cells(35, i).Value)
        SetCrText(ReportToPreview, "Text1072", sprPLAccount.Sheets(0).Cells(36, i).Value)
        SetCrText(ReportToPreview, "txtPLPurchases", sprPLAccount.Sheets(0).Cells(37, i).Value)
        SetCrText(ReportToPreview, "txtCustomDuty", sprPLAccount.Sheets(0).Cells(39, i).Value)
        SetCrText(ReportToPreview, "txtCounterVailingDuty", sprPLAccount.Sheets(0).Cells(40, i).Value)
        SetCrText(ReportToPreview, "txtSpecialAdditionalDuty", sprPLAccount.Sheets(0).Cells(41, i).Value)
        SetCrText(ReportToPreview, "txtPLUnionExciseDuty", sprPLAccount.Sheets(0).Cells(42, i).Value)
        SetCrText(ReportToPreview, "txtPLServiceTax", sprPLAccount.Sheets(0).Cells(43, i).Value)
        SetCrText(ReportToPreview, "txtPLVat", sprPLAccount.Sheets(0).Cells(44, i).Value)
        SetCrText(ReportToPreview, "txtPLAnyOtherTx", sprPLAccount.Sheets(0).Cells(45, i).Value)
        SetCrText(ReportToPreview, "txtPLTotalDuty", sprPLAccount.Sheets(0).Cells(46, i).Value)
        SetCrText(ReportToPreview, "txtFreight", sprPLAccount.Sheets(0).Cells(47, i).Value)
        SetCrText(ReportToPreview, "txtConsumption", sprPLAccount.Sheets(0).Cells(48, i).Value)
        SetCrText(ReportToPreview, "txtPowerAndFuel", sprPLAccount.Sheets(0).Cells(49, i).Value)
        SetCrText(ReportToPreview, "txtPLRents", sprPLAccount.Sheets(0).Cells(50, i).Value)
        SetCrText(ReportToPreview, "txtPLBulidingRepair", sprPLAccount.Sheets(0).Cells(51, i).Value)
        SetCrText(ReportToPreview, "txtMachineRepair", sprPLAccount.Sheets(0).Cells(52, i).Value)
        ' Row 53 is skipped between the repair entries above and this run of rows 54 to 64.
        SetCrText(ReportToPreview, "txtPLSalary", sprPLAccount.Sheets(0).Cells(54, i).Value)
        SetCrText(ReportToPreview, "txtPLBonus", sprPLAccount.Sheets(0).Cells(55, i).Value)
        SetCrText(ReportToPreview, "txtPLReimbursement", sprPLAccount.Sheets(0).Cells(56, i).Value)
        SetCrText(ReportToPreview, "txtPLLeaveEncashment", sprPLAccount.Sheets(0).Cells(57, i).Value)
        SetCrText(ReportToPreview, "txtPLLeaveTravelBenefits", sprPLAccount.Sheets(0).Cells(58, i).Value)
        SetCrText(ReportToPreview, "txtContributionSuperannuation", sprPLAccount.Sheets(0).Cells(59, i).Value)
        SetCrText(ReportToPreview, "txtRecgPF", sprPLAccount.Sheets(0).Cells(60, i).Value)
        SetCrText(ReportToPreview, "txtGratuityFund", sprPLAccount.Sheets(0).Cells(61, i).Value)
        SetCrText(ReportToPreview, "txtPLAnyOtherFund", sprPLAccount.Sheets(0).Cells(62, i).Value)
        SetCrText(ReportToPreview, "txtPLAnyOtherBenefit", sprPLAccount.Sheets(0).Cells(63, i).Value)
        SetCrText(ReportToPreview, "Text2048", sprPLAccount.Sheets(0).Cells(64, i).Value)
        ' Row 65 holds a Yes or No choice, compared as exact text. For Yes, both its text and the
        ' row 66 value are passed. For No, only the text is passed, so an amount left in row 66
        ' does not reach the report. Any other text, including an empty cell, passes neither, and
        ' Text2046 and Text2047 are left as they were.
        If sprPLAccount.Sheets(0).Cells(65, i).Text = "Yes" Then
            SetCrText(ReportToPreview, "Text2046", sprPLAccount.Sheets(0).Cells(65, i).Text)
            SetCrText(ReportToPreview, "Text2047", sprPLAccount.Sheets(0).Cells(66, i).Value)
        ElseIf sprPLAccount.Sheets(0).Cells(65, i).Text = "No" Then
            SetCrText(ReportToPreview, "Text2046", sprPLAccount.Sheets(0).Cells(65, i).Text)
        End If
        ' Reading resumes at row 68; row 67 is not read.
        SetCrText(ReportToPreview, "txtMedicalInsurance", sprPLAccount.Sheets(0).Cells(68, i).Value)
        SetCrText(ReportToPreview, "txtPLLIP", sprPLAccount.Sheets(0).Cells(69, i).Value)
        SetCrText(ReportToPreview, "txtKeymanInsurance", sprPLAccount.Sheets(0).Cells(70, i).Value)
        SetCrText(ReportToPreview, "txtPLOtherInsurance", sprPLAccount.Sheets(0).Cells(71, i).Value)
        SetCrText(ReportToPreview, "txtTotalExpendOnInsurance", sprPLAccount.Sheets(0).Cells(72, i).Value)
        SetCrText(ReportToPreview, "txtWorkmenWelfare", sprPLAccount.Sheets(0).Cells(73, i).Value)
        SetCrText(ReportToPreview, "txtEntertainment", sprPLAccount.Sheets(0).Cells(74, i).Value)
        SetCrText(ReportToPreview, "txtHospitality", sprPLAccount.Sheets(0).Cells(75, i).Value)
        SetCrText(ReportToPreview, "txtConference", sprPLAccount.Sheets(0).Cells(76, i).Value)
        SetCrText(ReportToPreview, "txtSalesPromotion", sprPLAccount.Sheets(0).Cells(77, i).Value)
        SetCrText(ReportToPreview, "txtadvertisement", sprPLAccount.Sheets(0).Cells(78, i).Value)
        ' Rows 79, 83 and 87 are skipped in this stretch, so report object names and row numbers
        ' do not step together.
        SetCrText(ReportToPreview, "Text1105", sprPLAccount.Sheets(0).Cells(80, i).Value)
        SetCrText(ReportToPreview, "Text1106", sprPLAccount.Sheets(0).Cells(81, i).Value)
        SetCrText(ReportToPreview, "Text968", sprPLAccount.Sheets(0).Cells(82, i).Value)
        SetCrText(ReportToPreview, "Text1110", sprPLAccount.Sheets(0).Cells(84, i).Value)
        SetCrText(ReportToPreview, "Text1111", sprPLAccount.Sheets(0).Cells(85, i).Value)
        SetCrText(ReportToPreview, "Text1116", sprPLAccount.Sheets(0).Cells(86, i).Value)
        SetCrText(ReportToPreview, "Text1280", sprPLAccount.Sheets(0).Cells(88, i).Value)
        SetCrText(ReportToPreview, "Text1281", sprPLAccount.Sheets(0).Cells(89, i).Value)
        SetCrText(ReportToPreview, "Text1282", sprPLAccount.Sheets(0).Cells(90, i).Value)
        SetCrText(ReportToPreview, "Text1128", sprPLAccount.Sheets(0).Cells(91, i).Value)
        SetCrText(ReportToPreview, "txtTravellingExpenses", sprPLAccount.Sheets(0).Cells(92, i).Value)
        SetCrText(ReportToPreview, "Text1284", sprPLAccount.Sheets(0).Cells(93, i).Value)
        SetCrText(ReportToPreview, "txtConveyanceExpenses", sprPLAccount.Sheets(0).Cells(94, i).Value)
        SetCrText(ReportToPreview, "txtTelephoneExpenses", sprPLAccount.Sheets(0).Cells(95, i).Value)
        SetCrText(ReportToPreview, "txtGuestHouseExpenses", sprPLAccount.Sheets(0).Cells(96, i).Value)
        SetCrText(ReportToPreview, "txtClubExpenses", sprPLAccount.Sheets(0).Cells(97, i).Value)
        SetCrText(ReportToPreview, "txtFestivalExpenses", sprPLAccount.Sheets(0).Cells(98, i).Value)
        SetCrText(ReportToPreview, "txtScholarship", sprPLAccount.Sheets(0).Cells(99, i).Value)
        SetCrText(ReportToPreview, "txtGift", sprPLAccount.Sheets(0).Cells(100, i).Value)
        SetCrText(ReportToPreview, "txtDonation", sprPLAccount.Sheets(0).Cells(101, i).Value)
        ' Row 102 is skipped before the run of rows 103 to 109.
        SetCrText(ReportToPreview, "txtUnionRates", sprPLAccount.Sheets(0).Cells(103, i).Value)
        SetCrText(ReportToPreview, "txtServiceTaxRate", sprPLAccount.Sheets(0).Cells(104, i).Value)
        SetCrText(ReportToPreview, "txtVATRate", sprPLAccount.Sheets(0).Cells(105, i).Value)
        SetCrText(ReportToPreview, "txtCessRate", sprPLAccount.Sheets(0).Cells(106, i).Value)
        SetCrText(ReportToPreview, "txtAnyOtherRate", sprPLAccount.Sheets(0).Cells(107, i).Value)
        SetCrText(ReportToPreview, "txtTotalRateAndTaxes", sprPLAccount.Sheets(0).Cells(108, i).Value)
        SetCrText(ReportToPreview, "txtAuditFee", sprPLAccount.Sheets(0).Cells(109, i).Value)
        ' Same fewer-than-three rule for sprPLDetails3, toggling txtPL3 and copying rows 0 and 1
        ' of columns 0 and 1 into four objects.
        If sprPLDetails3.Sheets(0).NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtPL3").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "Text1285", sprPLDetails3.Sheets(0).Cells(0, 0).Value)
            SetCrText(ReportToPreview, "Text1286", sprPLDetails3.Sheets(0).Cells(1, 0).Value)
            SetCrText(ReportToPreview, "Text1304", sprPLDetails3.Sheets(0).Cells(0, 1).Value)
            SetCrText(ReportToPreview, "Text1305", sprPLDetails3.Sheets(0).Cells(1, 1).Value)
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtPL3").ObjectFormat.EnableSuppress = False
        End If
        ' Row 110 is written between two details blocks, independent of the branch either one
        ' took.
        SetCrText(ReportToPreview, "Text1288", sprPLAccount.Sheets(0).Cells(110, i).Value)
        ' sprPLDetails4 uses the same threshold and toggles txtPL4. In its suppressed branch it
        ' copies three rows, 0 to 2, of columns 0 and 1 into six fixed objects.
        If sprPLDetails4.Sheets(0).NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtPL4").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "Text1313", sprPLDetails4.Sheets(0).Cells(0, 0).Value)
            SetCrText(ReportToPreview, "Text1314", sprPLDetails4.Sheets(0).Cells(1, 0).Value)
            SetCrText(ReportToPreview, "Text1315", sprPLDetails4.Sheets(0).Cells(2, 0).Value)
            SetCrText(ReportToPreview, "Text1312", sprPLDetails4.Sheets(0).Cells(0, 1).Value)
            SetCrText(ReportToPreview, "Text1306", sprPLDetails4.Sheets(0).Cells(1, 1).Value)
            SetCrText(ReportToPreview, "Text1307", sprPLDetails4.Sheets(0).Cells(2, 1).Value)
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtPL4").ObjectFormat.EnableSuppress = False
        End If
        ' Reading resumes at row 113; rows 111 and 112 of the main column are not read, and row
        ' 119 is skipped a few lines further down.
        SetCrText(ReportToPreview, "Text1308", sprPLAccount.Sheets(0).Cells(113, i).Value)
        SetCrText(ReportToPreview, "Text1309", sprPLAccount.Sheets(0).Cells(114, i).Value)
        SetCrText(ReportToPreview, "Text1310", sprPLAccount.Sheets(0).Cells(115, i).Value)
        SetCrText(ReportToPreview, "Text1323", sprPLAccount.Sheets(0).Cells(116, i).Value)
        SetCrText(ReportToPreview, "Text1322", sprPLAccount.Sheets(0).Cells(117, i).Value)
        SetCrText(ReportToPreview, "txtProvisionForBad", sprPLAccount.Sheets(0).Cells(118, i).Value)
        SetCrText(ReportToPreview, "Text1703", sprPLAccount.Sheets(0).Cells(120, i).Value)
        SetCrText(ReportToPreview, "Text1704", sprPLAccount.Sheets(0).Cells(121, i).Value)
        SetCrText(ReportToPreview, "txtInterest", sprPLAccount.Sheets(0).Cells(122, i).Value)
        ' Rows 123 to 131 are passed in order with no gaps; row 132 is the next one skipped.
        SetCrText(ReportToPreview, "txtPLDepreciation", sprPLAccount.Sheets(0).Cells(123, i).Value)
        SetCrText(ReportToPreview, "txtPLProfitBeforeTax", sprPLAccount.Sheets(0).Cells(124, i).Value)
        SetCrText(ReportToPreview, "txtCurrentTaxProvision", sprPLAccount.Sheets(0).Cells(125, i).Value)
        SetCrText(ReportToPreview, "txtProvisionForDefferedTax", sprPLAccount.Sheets(0).Cells(126, i).Value)
        SetCrText(ReportToPreview, "txtProfitAfterTax", sprPLAccount.Sheets(0).Cells(127, i).Value)
        SetCrText(ReportToPreview, "txtPLBalanceBF", sprPLAccount.Sheets(0).Cells(128, i).Value)
        SetCrText(ReportToPreview, "txtPLAmtAvailable", sprPLAccount.Sheets(0).Cells(129, i).Value)
        SetCrText(ReportToPreview, "txtTransferedReserveSurplus", sprPLAccount.Sheets(0).Cells(130, i).Value)
        SetCrText(ReportToPreview, "txtPLbalanceCarriedToBSheet", sprPLAccount.Sheets(0).Cells(131, i).Value)
        ' The last four objects take rows 133 to 136, the highest rows this method reads from the
        ' column.
        SetCrText(ReportToPreview, "Text1347", sprPLAccount.Sheets(0).Cells(133, i).Value)
        SetCrText(ReportToPreview, "Text1348", sprPLAccount.Sheets(0).Cells(134, i).Value)
        SetCrText(ReportToPreview, "Text1349", sprPLAccount.Sheets(0).Cells(135, i).Value)
        SetCrText(ReportToPreview, "Text1362", sprPLAccount.Sheets(0).Cells(136, i).Value)
    End Sub

#End Region

End Class
