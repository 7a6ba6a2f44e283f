' Builds the Word computation rows for income under the head business or profession and for the
' house rent allowance schedule, appending each line to a passed-in table through AddRowWithData.
' STIncomeBP reads each business of the current assessee and assessment year. For each one it
' prints a heading and per-business details through helper report methods, and for firms it adds
' partner interest and remuneration lines. It then prints common add/less items, the chargeable
' business income taken from dtTaxDetails, and optional GST lines. Both methods depend on shared
' state such as intAssesseeNo, strAY and StrSql, which must be set before the call, and STIncomeBP
' overwrites the shared per-business variables as it handles each row. ShowHRACalculationOnSOIWord
' prints one HRA block for each stored row marked for display.
Imports System.Data.OleDb
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports System.Data.SqlClient

Partial Public Class clsSTIncWord

#Region "Income Under Head Business or Profession"
    ''' <summary>
    ''' Appends the business/profession section to ComputationTable. Business rows are handled in
    ''' SrNo order, and SrNo is treated as the one-based position, so row index intRow is passed to
    ''' most helpers as intRow + 1. Shared fields such as NetProfitLoss, BussDeatails and BookProfit
    ''' are rewritten for each business and read by the helpers and by the code after the loop.
    ''' </summary>
    Private Shared Sub STIncomeBP(ByRef ComputationTable As IWTable)
        ' Reset so the running total covers only this call's businesses; it is later passed to the
        ' common add/less section.
        dblTotalNetProfitLoss = 0

        StrSql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString &
            " AND AY = '" & strAY & "' order by SrNo"
        Dim dtBussProfDetails As DataTable = Connect.GetTable(StrSql)

        ' The firm's partner interest and salary figures; only the first row is read, and every
        ' firm branch checks Rows.Count before reading it.
        StrSql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        Dim dtFirmSalInt As New DataTable
        dtFirmSalInt = Connect.GetTable(StrSql)

        Dim dblTotAddAmt, dblTotLessAmt As Double
        If dtBussProfDetails.Rows.Count > 0 Then
            For intRow As Integer = 0 To dtBussProfDetails.Rows.Count - 1
                BookProfit = 0
                NameofBusiness = dtBussProfDetails.Rows(intRow)("BusinessName").ToString
                NatureOfBusiness = dtBussProfDetails.Rows(intRow)("BusOrProfNature").ToString
                BookOfAccount = dtBussProfDetails.Rows(intRow)("BookOfAccount").ToString
                AuditSection = dtBussProfDetails.Rows(intRow)("AuditSection").ToString
                ' Val turns a blank or non-numeric value into 0, so a missing figure counts as
                ' zero profit.
                NetProfitLoss = Val(dtBussProfDetails.Rows(intRow)("NetProfitLoss").ToString)
                ' OtherInfo prefers the sub-sector over the nature text and appends the code only
                ' when one exists. For example, sub-sector "Retail" with code "09028" gives
                ' "Retail code-09028", and with no code just "Retail".
                If Not dtBussProfDetails.Rows(intRow)("BusinessCode").ToString = "" Then
                    If Not dtBussProfDetails.Rows(intRow)("BusSubSector").ToString = "" Then
                        OtherInfo = dtBussProfDetails.Rows(intRow)("BusSubSector").ToString & " code-" & dtBussProfDetails.Rows(intRow)("BusinessCode").ToString
                    Else
                        OtherInfo = dtBussProfDetails.Rows(intRow)("BusinessNature").ToString & " code-" & dtBussProfDetails.Rows(intRow)("BusinessCode").ToString
                    End If
                Else
                    If Not dtBussProfDetails.Rows(intRow)("BusSubSector").ToString = "" Then
                        OtherInfo = dtBussProfDetails.Rows(intRow)("BusSubSector").ToString
                    Else
                        OtherInfo = dtBussProfDetails.Rows(intRow)("BusinessNature").ToString
                    End If
                End If
                ' The Business column holds the detail type checked later ("44AD Details" or
                ' "44ADA Details") to pick the presumptive report.
                If Not dtBussProfDetails.Rows(intRow)("Business").ToString Is Nothing Then
                    BussDeatails = dtBussProfDetails.Rows(intRow)("Business").ToString
                Else
                    BussDeatails = ""
                End If

                ' Rows with no nature get no heading or net-profit lines, but they still go
                ' through the add/less, detail and total steps below.
                If Not NatureOfBusiness = "" Then

                    Select Case NatureOfBusiness
                        Case "Income from Firm", "Income from LLP"
                            ' For firm or LLP income, the profit figure is replaced by the summed
                            ' partner salary and interest recorded against this business's serial,
                            ' so that sum is what enters dblTotalNetProfitLoss.
                            StrSql = "SELECT sum(TotalSalaryInterest) as TotalSalaryInterest FROM BussIncomeFromFirm " _
                                    & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' " _
                                    & "AND BussSrNo = " & (intRow + 1).ToString
                            Dim dblIncome As Double = Val(Connect.GetSqlvalue(StrSql, Nothing))
                            NetProfitLoss = dblIncome

                            ReportAddIncomeFromFirmRows(dtBussProfDetails, (intRow + 1))
                        Case "Income from AOP/BOI"

                            ' For AOP/BOI only the business name appears in the heading;
                            ' NetProfitLoss stays as read from the row.
                            AddRowWithData(ComputationTable, "• Income as a Member in AOP/BOI - " & NameofBusiness, "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            ReportAddIncomeFromAOPBOI(dtBussProfDetails, (intRow + 1))
                        Case Else
                            Dim str As String
                            If Not NameofBusiness = "" Then
                                str = "• " & NameofBusiness & " - " & NatureOfBusiness
                            Else
                                str = "• " & NatureOfBusiness
                            End If
                            If Not OtherInfo = "" Then
                                str = str & "-" & OtherInfo
                            End If
                            ' The heading joins name, nature and OtherInfo, e.g. "• Shop - Retail
                            ' Trading-Retail code-09028", and removes the text " - Customise (No
                            ' Deemed Sec.)" wherever it appears.
                            AddRowWithData(ComputationTable, str.Replace(" - Customise (No Deemed Sec.)", ""), "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            ' Unlike the other helpers, this one receives the zero-based row index
                            ' rather than the one-based serial.
                            ReportAddNetProfitLossRows(dtBussProfDetails, CShort(intRow))

                    End Select
                End If
                Dim dtTotalAmt As Double
                ' UCase makes the status test case-insensitive, so any status ending in "firm"
                ' takes the partner branches.
                If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                    If dtFirmSalInt.Rows.Count > 0 Then
                        ' MultiBuss switches between two layouts. With several businesses, partner
                        ' interest and salary are shown once after the loop; otherwise they are
                        ' shown under this business.
                        If CBool(dtFirmSalInt.Rows(0)("MultiBuss").ToString) Then
                            ReportAddAddLessRows(dtBussProfDetails, intRow + 1)
                            ' Uses dblAddAmt and dblLessAmt as they stand after
                            ' ReportAddAddLessRows has run, and accumulates the firm income across
                            ' businesses.
                            dblTotalMulFirmIncome = dblTotalMulFirmIncome + (NetProfitLoss + dblAddAmt) - dblLessAmt
                        Else
                            If Val(dtFirmSalInt.Rows(0)("InterestToPartners").ToString) > 0 Or
                                Val(dtFirmSalInt.Rows(0)("SalaryToPartners").ToString) > 0 Then
                                AddRowWithData(ComputationTable, "(after Interest Rs. " & dtFirmSalInt.Rows(0)("InterestToPartners").ToString _
                                & " and Remuneration Rs. " & dtFirmSalInt.Rows(0)("SalaryToPartners").ToString & " to Partners)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                            ReportAddAddLessRows(dtBussProfDetails, intRow + 1)
                            If Val(dtFirmSalInt.Rows(0)("SalaryToPartners").ToString) > 0 Then
                                ' When salary is positive, the interest line is printed even if
                                ' interest is zero; otherwise it is printed only when interest is
                                ' positive.
                                AddRowWithData(ComputationTable, "• Add : Interest to Partners", "", dtFirmSalInt.Rows(0)("InterestToPartners").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Else
                                If Val(dtFirmSalInt.Rows(0)("InterestToPartners").ToString) > 0 Then
                                    AddRowWithData(ComputationTable, "• Add : Interest to Partners", "", dtFirmSalInt.Rows(0)("InterestToPartners").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                End If
                            End If
                            If Val(dtFirmSalInt.Rows(0)("SalaryToPartners").ToString) > 0 Then
                                AddRowWithData(ComputationTable, "• Add : Remuneration to Partners", "", dtFirmSalInt.Rows(0)("SalaryToPartners").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                            ' Profit before partner payments: e.g. net 500000 + add 20000 - less
                            ' 10000 + interest 60000 + salary 120000 = 690000. This value also
                            ' becomes BookProfit.
                            dtTotalAmt = NetProfitLoss + dblAddAmt - dblLessAmt + Val(dtFirmSalInt.Rows(0)("InterestToPartners").ToString) + Val(dtFirmSalInt.Rows(0)("SalaryToPartners").ToString)
                            BookProfit = dtTotalAmt
                            If Val(dtFirmSalInt.Rows(0)("InterestToPartners").ToString) > 0 Or
                            Val(dtFirmSalInt.Rows(0)("SalaryToPartners").ToString) > 0 Then
                                ' The total row is printed only when some partner payment exists,
                                ' though BookProfit is set either way.
                                AddRowWithData(ComputationTable, " Total", "", dtTotalAmt, "", False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True, False)
                            End If
                        End If
                    End If
                End If

                ' Non-firm assessees get their add/less lines here. Firms got theirs above, so a
                ' firm with no row in BussFirmSalInt gets none.
                If Not UCase(strAssesseeStatus).EndsWith("FIRM") Then
                    ReportAddAddLessRows(dtBussProfDetails, intRow + 1)
                End If

                ' Picks the nature-specific detail report. Firm/LLP income has none, and any
                ' nature not listed falls through to the 44AD/44ADA choice, so a blank nature can
                ' still print presumptive details.
                Select Case NatureOfBusiness
                    Case "LIC Agent"
                        ReportDetailsForLICAgent(dtBussProfDetails, intRow + 1)
                    Case "Civil Construction (Contractor)"
                        ReportDetailsForCivilConstruction(dtBussProfDetails, intRow + 1)
                    Case "Plying & Hiring of Goods Carriage"
                        ReportDetailsForGoodsCarriage(dtBussProfDetails, intRow + 1)
                    Case "Agents of Govt. Bonds & Securities"
                        ReportDetailsForGovtAgent(dtBussProfDetails, intRow + 1)
                    Case "Income from Firm", "Income from LLP"

                    Case "Manufacturing",
                        "Manufacturing cum Trading",
                        "Retail Trading",
                            "Retail & Wholesale Trading",
                            "Wholesale Trading",
                            "Trading in commodity derivatives(Not to be treated as speculative transation)"
                        ReportDetailsForTrading(dtBussProfDetails, intRow + 1)

                    Case Else
                        If BussDeatails = "44AD Details" Then
                            Report44ADDefault(dtBussProfDetails, intRow + 1)
                        ElseIf BussDeatails = "44ADA Details" Then
                            Report44ADADetails(dtBussProfDetails, intRow + 1)
                        End If
                End Select
                If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                    If dtFirmSalInt.Rows.Count > 0 Then
                        If CBool(dtFirmSalInt.Rows(0)("MultiBuss").ToString) = False Then
                            ' Assessment years compare as strings, which orders correctly for the
                            ' "YYYY-YY" form, e.g. "2018-19" >= "2017-18". For those years a 44AD
                            ' business skips the partner deductions.
                            If (strAY >= "2017-18" And (BussDeatails = "44AD Details")) Then
                            Else
                                ' Allowable interest is interest paid minus the disallowable part,
                                ' e.g. 60000 - 12000 = 48000.
                                AddRowWithData(ComputationTable, "• Less: Interest to partners as authorised by deed and allowable u/s 40(b)(iv)", "", CStr(Val(dtFirmSalInt.Rows(0)("InterestToPartners").ToString) - Val(dtFirmSalInt.Rows(0)("InterestDisallowable").ToString)), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                If Val(dtFirmSalInt.Rows(0)("InterestDisallowable").ToString) > 0 Then
                                    ' FormatNumber prints whole rupees with digit grouping and
                                    ' without parentheses for negatives.
                                    AddRowWithData(ComputationTable, "(Interest Paid to Partners " & FormatNumber(Val(dtFirmSalInt.Rows(0)("InterestToPartners").ToString), 0, TriState.False, TriState.False, TriState.True) _
                                                   & " - Interest Disallowable " & FormatNumber(Val(dtFirmSalInt.Rows(0)("InterestDisallowable").ToString), 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                End If
                                ' The book profit shown is the stored figure from BussFirmSalInt,
                                ' not the BookProfit computed above, and it is skipped when zero.
                                Dim dblBookProfitFirmSalInt As Double = Val(dtFirmSalInt.Rows(0)("BookProfit").ToString)
                                If Not dblBookProfitFirmSalInt = 0 Then
                                    AddRowWithData(ComputationTable, " Book-Profit for the purpose of sec. 40(b)(v)", "", dblBookProfitFirmSalInt, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                                End If
                                Dim dblAllowbleSalary As Double = Val(dtFirmSalInt.Rows(0)("SalaryAllowable").ToString)
                                If dblAllowbleSalary > 0 Then
                                    AddRowWithData(ComputationTable, "• Less: Remuneration to partners as authorised by deed and allowable u/s 40(b)(v)", "", dblAllowbleSalary, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                End If
                            End If
                        End If
                    End If
                End If
                ' Adds this business's profit (or the firm/LLP salary-interest sum) to the running
                ' total used by the common add/less section.
                dblTotalNetProfitLoss = dblTotalNetProfitLoss + NetProfitLoss
            Next
        End If

        If dtFirmSalInt.Rows.Count > 0 Then
            If CBool(dtFirmSalInt.Rows(0)("MultiBuss").ToString) Then
                ' BussDeatails here still holds the value from the last business row processed.
                If (strAY >= "2017-18" And (BussDeatails = "44AD Details")) Then
                Else
                    ' dblMultiBusinessFirmIncomeForWordSOI is a shared figure not set in this
                    ' method; partner interest and salary are then listed once for the whole firm.
                    AddRowWithData(ComputationTable, "Total Income before Interest and Salary to Partners", "", dblMultiBusinessFirmIncomeForWordSOI, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "• Less: Interest to Partners allowable u/s 40(b)(iv)", "", dtFirmSalInt.Rows(0)("InterestToPartners").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "• Less: Allowable Salary to Partners u/s 40(b)(v)", "", dtFirmSalInt.Rows(0)("SalaryAllowable").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "(Salary Paid to Partners Rs. " & dtFirmSalInt.Rows(0)("SalaryAllowable").ToString & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            End If
        End If

        ' BussSrNo = 0 marks add/less entries not tied to any business, since business serials
        ' start at 1. Val turns an empty sum into 0.
        StrSql = "SELECT SUM(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessType = 'Add' AND BussSrNo = 0"
        dblTotAddAmt = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

        blnCommanAddLess = False
        StrSql = "SELECT SUM(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessType = 'Less' AND BussSrNo = 0"
        dblTotLessAmt = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

        ' The common section appears only if either total is positive; the flag is cleared first
        ' so a previous call's value does not carry over.
        If dblTotAddAmt > 0 Or dblTotLessAmt > 0 Then blnCommanAddLess = True

        If blnCommanAddLess = True Then
            AddRowWithData(ComputationTable, "• Total Business Income", "", dblTotalNetProfitLoss, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
            AddRowWithData(ComputationTable, "Common Add/Less", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ' The helper is given the business total built in the loop together with the business
            ' rows.
            ReportCommanAddLess(dtBussProfDetails, dblTotalNetProfitLoss)
        End If

        ' The final figures come from the first row of dtTaxDetails, which must be loaded and
        ' non-empty before this method runs.
        dbltxtBussIncome = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
        dbltxtSpeculationProfit = Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString)
        dbltxtSpecifiedProfit = Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString)

        ' Losses are kept out of the chargeable figure and listed as carried forward. With a
        ' speculation loss, the chargeable row shows BussIncome alone. A specified loss then gets
        ' its own row, while a specified profit adds a second chargeable row of BussIncome plus
        ' that profit.
        If dbltxtSpeculationProfit < 0 Then
            AddRowWithData(ComputationTable, "Income chargeable under the head 'Business/Profession'", "", "", dbltxtBussIncome.ToString, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)
            AddRowWithData(ComputationTable, "Speculation Business losses to be carried forward", "", "", dbltxtSpeculationProfit.ToString, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, False)
            If dbltxtSpecifiedProfit < 0 Then
                AddRowWithData(ComputationTable, "Specified Business losses to be carried forward", "", "", dbltxtSpecifiedProfit.ToString, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, False)
            ElseIf dbltxtSpecifiedProfit > 0 Then
                Dim dbltxtBussIncome2 As Double = dbltxtBussIncome + dbltxtSpecifiedProfit
                AddRowWithData(ComputationTable, "Income chargeable under the head 'Business/Profession'", "", "", dbltxtBussIncome2.ToString,
                    True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)
            End If
        Else
            ' With no speculation loss, any speculation profit is added in, e.g. business 300000 +
            ' speculation 20000 + specified 0 = 320000. A specified loss is listed separately
            ' instead of being added.
            If dbltxtSpecifiedProfit < 0 Then
                Dim dbltxtBussIncome2 As Double = dbltxtBussIncome + dbltxtSpeculationProfit
                AddRowWithData(ComputationTable, "Income chargeable under the head 'Business/Profession'", "", "", dbltxtBussIncome2.ToString,
                    True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)
                AddRowWithData(ComputationTable, "Specified Business losses to be carried forward", "", "", dbltxtSpecifiedProfit.ToString,
                    False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, False)
            Else
                Dim dblIncomeUnderBusinessProfession As Double = dbltxtBussIncome + dbltxtSpeculationProfit + dbltxtSpecifiedProfit
                AddRowWithData(ComputationTable, "Income chargeable under the head 'Business/Profession'", "", "", dblIncomeUnderBusinessProfession.ToString,
                       True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)
            End If
        End If
        ' GST lines appear only when the GSTDtls option exists and is "True". If GSTinDetails is
        ' also "True", each stored row is listed in RowNo order; otherwise amounts are summed per
        ' GST number.
        If dtOption.Select("KeyName ='GSTDtls'").Length > 0 Then
            Dim SStr As String
            Dim blnGSTinDtls As Boolean = False

            If dtOption.Select("KeyName ='GSTinDetails'").Length > 0 Then
                If dtOption.Select("KeyName ='GSTinDetails'")(0)("KeyValue").ToString = "True" Then
                    blnGSTinDtls = True
                End If
            End If
            If dtOption.Select("KeyName ='GSTDtls'")(0)("KeyValue").ToString = "True" Then
                If blnGSTinDtls Then
                    StrSql = "select * from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowNo"
                Else
                    StrSql = "select GSTINNo,sum(GSTAmt) as GSTAmt from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by GSTINNo"
                End If
                Dim dtGstNo As DataTable = Connect.GetTable(StrSql)
                For i As Short = 0 To dtGstNo.Rows.Count - 1
                    ' Only GST numbers longer than 10 characters are printed, so blank or short
                    ' entries are skipped.
                    If Len(dtGstNo.Rows(i)("GSTINNo").ToString) > 10 Then
                        SStr = "# GST No. - " & dtGstNo.Rows(i)("GSTINNo").ToString & " annual turnover Rs. " &
                        Val(dtGstNo.Rows(i)("GSTAmt").ToString).ToString
                        AddRowWithData(ComputationTable, SStr, "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                Next
            End If
        End If
    End Sub
#End Region
#Region "SubReports"
    ''' <summary>
    ''' Appends an HRA exemption block for each HRACalculation2025 row of the assessee and year
    ''' whose ShowHRAInSOI is "Yes". Amounts go in the second column as numbers through Val, so
    ''' blanks print as 0.
    ''' </summary>
    Private Shared Sub ShowHRACalculationOnSOIWord(ByRef ComputationTable As IWTable)
        StrSql = "Select * from HRACalculation2025 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtHRA As DataTable = Connect.GetTable(StrSql)
        If dtHRA.Rows.Count > 0 Then
            For i As Integer = 0 To dtHRA.Rows.Count - 1
                If dtHRA.Rows(i)("ShowHRAInSOI").ToString = "Yes" Then
                    AddRowWithData(ComputationTable, "• Schedule-10(13A)" & ControlChars.Tab & "House rent allowance(HRA)", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "1. Place of Work", dtHRA.Rows(i)("HRAWorkPlace").ToString, "", "", False, False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "2. Actual HRA Received (A)", Val(dtHRA.Rows(i)("ActualHRA").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "3. Actual Rent paid", Val(dtHRA.Rows(i)("ActualRent").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "4. Details of Sal.u/s 17(1)", Val(dtHRA.Rows(i)("Salary17").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "4(i) .Basic Salary", Val(dtHRA.Rows(i)("BasicSalaly").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "4(ii).Dearness Allowance", Val(dtHRA.Rows(i)("DearnessAllowance").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "5.(3-10% of 4)(B)", Val(dtHRA.Rows(i)("Salary10").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "6.50% /40% of salary (C)", Val(dtHRA.Rows(i)("Salary4050").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' The eligible figure is printed as stored and is not recomputed here; the
                    ' label describes it as the lowest of A, B and C.
                    AddRowWithData(ComputationTable, "7.Eligible Exempt Allowance u/s 10(13A)(Lower of A,B and C)", Val(dtHRA.Rows(i)("EligibleHRA").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            Next
        End If
        ' Releases the table once all rows have been written.
        dtHRA.Dispose()
    End Sub
#End Region
End Class
