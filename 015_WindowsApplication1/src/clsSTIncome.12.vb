' Renders the tax computation of one assessee and assessment year (intAssesseeNo, strAY) as report
' rows and saves them. It first deletes the earlier rows for its report sections and reloads
' dtReport with the same filter. It then reads figures already computed into dtTaxDetails and
' several per-assessee tables, and appends label and amount rows through AddRow; the shared Sec
' value is set before each group to mark the section it belongs to. Enclosure texts are handed out
' in order to special-rate tax lines through icnt. Any enclosures left over are appended at the
' end, before UpdateDataSet writes dtReport back.
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.Connect

Partial Public Class clsSTIncome

    ''' <summary>
    ''' Expects dtTaxDetails to hold at least one row of computed figures, and InterestDetails to
    ''' hold a row for the assessee and year, because both are read at index 0 without a count
    ''' check. Most figures are read through Val(...ToString), so a null or non-numeric column
    ''' yields 0 rather than an error. A head whose value is 0 simply produces no report line.
    ''' </summary>
    Private Shared Sub STTaxDetailsFromAY2025()

        Dim dblRegularIncome, dblSTCG111A, dblSTCG111A20, dblSTCG15Income, dblSTCG30Income As Double
        Dim dblDeduction, dblCasualIncome, dblBussIncome, dblLTCG112A As Double
        Dim dblIncomeAfterAdjustment As Double
        Dim dblIncomeBeforeAdjustment As Double
        Dim dblTotLossSetOff As Double
        Dim dblTaxLTCG12ONew As Double
        Dim strAOPBOISharesDetermined As String
        Dim bnlAnnexure As Boolean
        Dim dblAOPRemuniration As Double
        Dim dblAOPIntrest As Double
        ' Filled from the Enclosure table with one element per row. It stays Nothing when there
        ' are no enclosures, which is why every later use is guarded by blnAnnexure or by an Is
        ' Nothing test.
        Dim aryEnclosure() As String
        ' Index of the next unused enclosure. Each special-rate tax line printed while enclosures
        ' remain takes aryEnclosure(icnt) and advances the index. Whatever remains from icnt
        ' onward is listed as numbered rows at the end of the report.
        Dim icnt As Int16 = 0
        ' Serves two purposes: the enclosure text attached to the tax line being added, and later
        ' the ordinal label of an advance-tax installment. It is cleared after each tax line so
        ' the next line starts without an enclosure.
        Dim strAnnexure As String = ""
        Dim blnAnnexure As Boolean = False
        Dim dtTable As DataTable
        Dim i As Integer
        Dim intRowscnt As Integer
        Dim strReportSql As String
        Dim drReport As DataRow
        Dim dblNetTaxLiability As Double
        Dim dblLTCGWithIndex As Double
        Dim dblTaxLTCGWithIndex As Double
        Dim dblDividendFromDomesticCompanyTax As Double
        Dim dblTax115BBD As Double
        Dim dblTax115BBE As Double
        Dim dblTax115BBF As Double
        Dim dblLTCG115AT1 As Double
        Dim dblTaxOnForeignInterestAndIncome As Double
        Dim dblRebate As Double 'Rebate u/s 87A
        Dim dblRelief As Double
        Dim dblTaxAfterRebate As Double
        Dim dblTaxAfterRelief As Double
        Dim dblTaxAfterTDS As Double
        Dim dblNetTaxPayable As Double
        Dim dblCredit As Double
        Dim dblTaxAfterReliefAndCredit As Double
        Dim dblTaxOnRegularIncome As Double
        Dim dblTaxOnRevisedIncome As Double
        Dim dblTaxPayableOnTotalIncome As Double
        Dim dblLTCGTax As Double
        Dim dblEducessTax As Double
        Dim dblTaxPlusCess As Double
        Dim dblSurchargeTotal As Double
        Dim dblTaxSTCG15 As Double
        Dim dblSTCG20DRR As Double
        Dim dblTaxSTCG20DDR As Double
        Dim dblTaxSTCG30 As Double
        Dim dblTaxDTAA As Double
        Dim dblINRIncome As Double
        Dim dblWinningTax As Double
        Dim dblVDAIncome As Double
        Dim dblVDAIncTax As Double
        Dim dblCarbonCredit As Double
        Dim dblDividends115A1aiTax As Double
        Dim dblDividendsACTax As Double
        Dim dblDividendsACATax As Double
        Dim dblDividendsADTax As Double
        Dim dblInvestIncome115ADTax As Double
        Dim dblInterestRecivedSec115A1aiiTax As Double
        Dim dblInterestRecivedSec115A1aiiaTax As Double
        Dim dblInterestRecivedSec115A1aiiaaTax As Double
        Dim dblInterestRecivedSec115A1aiiabTax As Double
        Dim dblTaxTotal As Double
        Dim dblAgriIncome As Double
        Dim dblAgriRec As Double
        Dim dblAgriExp As Double
        Dim bolTaxPreceding As Boolean
        Dim bnlShowCreditDetails As Boolean
        Dim dtUnAbsorbDepSC As DataTable
        Dim dtAdvTax As New DataTable
        Dim dtITRU As DataTable
        Dim strTaxApplicable As String = ""
        Dim dblWAProfit As Double
        Dim dblMATAmt As Double
        Dim dblCoNetProfit As Double
        Dim dblEtdsSalary As Double
        Dim dblEtdsResidentialProperty As Double
        Dim dblEtdsBussProfession As Double
        Dim dblEtdsCapitalGain As Double
        Dim dblEtdsOtherSources As Double
        Dim dblEtdsOthers As Double
        Dim dblEtdsSalesImmovable As Double
        Dim decLTCG112A_B As Double
        Dim decLTCG10 As Double
        Dim decTaxLTCG10 As Double
        Dim decLTCG20 As Double
        Dim decTaxLTCG20 As Double
        Dim decLTCG125 As Double
        Dim decTaxLTCG125 As Double
        Dim decTaxOnLTCG As Double
        Dim decTaxOnInvestIncome As Double
        Dim decLoss20 As Double
        Dim decSetOff As Double
        Dim decTotalLoss As Double
        Dim decInterestPayable As Double
        Dim decTaxPayableSAPaid As Double
        Dim decRefundABal As Double
        Dim decSAPaid As Double
        Dim dblAdvanceTax As Double
        Dim dblTotalCYearLossBF As Double
        Dim dblHP As Double
        Dim dblSpec As Double
        Dim dblBusiness As Double
        Dim dblDepreciation As Double
        Dim dblBussAllowance As Double
        Dim dblSpecified As Double
        Dim dblSTCG15 As Double
        Dim dblSTCG20 As Double
        Dim dblSTCG30 As Double
        Dim dblSTCGOthers As Double
        Dim dblLTCG10 As Double
        Dim dblLTCG125 As Double
        Dim dblLTCG20 As Double
        Dim dblRaceHorseIncome As Double

        ' Collects the enclosure descriptions saved for this assessee and year. ReDim Preserve
        ' grows the array by one slot per row, so after three rows it holds indices 0 to 2 in
        ' query order, keeping the earlier texts.
        StrSql = "Select EnclosureDes From Enclosure where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtTable = GetTable(StrSql)
        If dtTable.Rows.Count > 0 Then
            blnAnnexure = True
            For i = 0 To dtTable.Rows.Count - 1
                ReDim Preserve aryEnclosure(i)
                aryEnclosure(i) = dtTable.Rows(i)("EnclosureDes").ToString
            Next i
        End If
        dtTable.Reset()

        ' Sec starts at 6 for the income lines added first. The delete removes the rows of
        ' sections 6, 8, 9, 10 and 12 for this assessee and year, so running the routine again
        ' does not duplicate lines.
        Sec = 6
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10,12) AND AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
        RunSql(StrSql)

        ' Because this select runs straight after the delete, it returns the table's columns but
        ' no rows for these sections. That gives dtReport the schema the enclosure rows built with
        ' NewRow rely on. The same query text is handed to UpdateDataSet at the end to write
        ' dtReport back.
        strReportSql = "SELECT * FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10) AND AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
        dtReport.Clear()
        dtReport = GetTable(strReportSql)

        ' Takes the precomputed totals from the first dtTaxDetails row. Several variables differ
        ' from their columns, and later lines use them with the column meaning: dblTaxAfterTDS
        ' receives TDSTCS, dblNetTaxLiability receives TaxAfterTDS, dblRebate receives Rebate88E,
        ' and dblTaxLTCG12ONew receives DeductibleAmtTotal.
        dblIncomeBeforeAdjustment = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString)
        dblTotLossSetOff = Val(dtTaxDetails.Rows(0).Item("TotLossSetOff").ToString)
        dblDeduction = Val(dtTaxDetails.Rows(0).Item("Deduction").ToString)
        dblCasualIncome = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString)
        dblBussIncome = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
        dblLTCG112A = Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
        dblTaxLTCG12ONew = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
        dblSTCG111A = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
        dblSTCG111A20 = Val(dtTaxDetails.Rows(0).Item("STCG20").ToString)
        dblAgriIncome = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
        dblAgriRec = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
        dblAgriExp = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)
        dblTaxOnRevisedIncome = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
        dblLTCGTax = Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString)
        dblRebate = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString)
        dblTaxAfterRebate = Val(dtTaxDetails.Rows(0).Item("TaxAfterRebate").ToString)
        dblSurchargeTotal = Val(dtTaxDetails.Rows(0).Item("Surcharge").ToString)
        dblTaxPayableOnTotalIncome = Val(dtTaxDetails.Rows(0).Item("TaxPlusSurcharge").ToString)
        dblEducessTax = Val(dtTaxDetails.Rows(0).Item("EduCess").ToString)
        dblTaxPlusCess = Val(dtTaxDetails.Rows(0).Item("TaxPlusCess").ToString)
        dblRelief = Val(dtTaxDetails.Rows(0).Item("Relief").ToString)
        dblTaxAfterRelief = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
        dblTaxAfterTDS = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString)
        dblNetTaxLiability = Val(dtTaxDetails.Rows(0).Item("TaxAfterTDS").ToString)
        dblAdvanceTax = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
        dblNetTaxPayable = Val(dtTaxDetails.Rows(0).Item("NetTaxPayable").ToString)
        decTaxPayableSAPaid = Val(dtTaxDetails.Rows(0).Item("SAPayable").ToString)
        decSAPaid = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
        ' The S.A. tax shown near the end is the sum of SAPaid and TaxPaidBeforeSA. For example,
        ' 15000 and 5000 give 20000.
        decSAPaid = decSAPaid + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)
        decRefundABal = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
        dblCredit = Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)
        dblTaxAfterReliefAndCredit = Val(dtTaxDetails.Rows(0).Item("TaxAftReliefAndCredit").ToString)
        decInterestPayable = Val(dtTaxDetails.Rows(0).Item("InterestPayable").ToString)
        ' Gross income starts from the sum of CurrYearIncome across the CurrSetOff rows, plus
        ' casual income. Val turns a null SUM, which happens when there are no rows, into 0. The
        ' special-rate loop below adds more income to this figure.
        StrSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo=" & intAssesseeNo & " AND AY = '" & strAY & "'"
        dblIncomeAfterAdjustment = Val(GetSqlvalue(StrSql, Nothing))
        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + dblCasualIncome

        ' TaxDetailsOther holds one Income/Tax pair per special-rate description. The Select Case
        ' matches exact description strings, so a row whose text differs in spelling or spacing is
        ' ignored. Only some cases add their Income to gross income: VDA, 115BBDA dividends,
        ' 115BBE deemed income, the foreign dividend and interest heads, and DTAA income. STCG,
        ' winnings, 115BBD, 115BBF, 115A(1)(b)(A), 115E(a) and carbon credits contribute only
        ' their tax.
        StrSql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo=" & intAssesseeNo & " AND AY = '" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(StrSql)

        If dtTable.Rows.Count > 0 Then
            For i = 0 To dtTable.Rows.Count - 1
                Select Case dtTable.Rows(i)("Description").ToString()
                    Case "Regular Income"
                        dblRegularIncome = Val(dtTable.Rows(i)("Income").ToString()) 'Regular Income
                        dblTaxOnRegularIncome = Val(dtTable.Rows(i)("Tax").ToString()) 'Regular Income Tax
                    Case "STCG Taxable@15%"
                        dblSTCG15Income = Val(dtTable.Rows(i)("Income").ToString())
                        dblTaxSTCG15 = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "STCG Taxable@20%"
                        dblSTCG20DRR = Val(dtTable.Rows(i)("Income").ToString())
                        dblTaxSTCG20DDR = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "STCG Taxable@30%"
                        dblSTCG30Income = Val(dtTable.Rows(i)("Income").ToString())
                        dblTaxSTCG30 = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "Virtual Asset u/s 115BBH"
                        dblVDAIncome = Val(dtTable.Rows(i)("Income").ToString())
                        dblVDAIncTax = Val(dtTable.Rows(i)("Tax").ToString())
                        ' Worked example: with CurrSetOff income of 500000, casual income of 20000
                        ' and a VDA row of 100000, gross income becomes 620000 at this point.
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Winning Receipts"
                        dblWinningTax = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "u/s 115BBD"
                        dblTax115BBD = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "Dividend u/s 115BBDA"
                        dblDividendFromDomesticCompanyTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Deemed Income u/s 115BBE"
                        dblTax115BBE = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Income u/s 115BBF"
                        dblTax115BBF = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "u/s 115A(1)(b)(A)"
                        dblLTCG115AT1 = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "Investment Income u/s 115E(a)"
                        decTaxOnInvestIncome = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "Carbon Credits u/s 115BBG"
                        dblCarbonCredit = Val(dtTable.Rows(i)("Tax").ToString())
                    Case "Dividends u/s 115A(1)(a)(i)"
                        dblDividends115A1aiTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "OS income chargeable @ DTAA rates"
                        dblTaxOnForeignInterestAndIncome = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Dividends u/s 115AC"
                        dblDividendsACTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Dividends u/s 115A(1)(a)(A)"
                        dblDividendsACATax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Dividends u/s 115ACA(1)(a)"
                        dblDividendsADTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Dividends u/s 115AD(1)(i)"
                        dblInvestIncome115ADTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Interest Recieved u/s 115A(1)(a)(ii)"
                        dblInterestRecivedSec115A1aiiTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Interest Recieved u/s 115A(1)(a)(iia)"
                        dblInterestRecivedSec115A1aiiaTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Interest Recieved u/s 115A(1)(a)(iiaa)"
                        dblInterestRecivedSec115A1aiiaaTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                    Case "Interest Recieved u/s 115A(1)(a)(iiab)"
                        dblInterestRecivedSec115A1aiiabTax = Val(dtTable.Rows(i)("Tax").ToString())
                        dblIncomeAfterAdjustment = dblIncomeAfterAdjustment + Val(dtTable.Rows(i)("Income").ToString())
                End Select
            Next i
        End If

        dtTable.Reset()
        ' TaxLTCGDetails may hold several rows per description; the column is spelled Desctiption
        ' in the table. Most heads add up across rows, so two LTCG10 rows of 40000 and 60000 give
        ' 100000. LTCG20 instead keeps only the last matching row's values.
        StrSql = "select Desctiption,LTCG,Tax from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo & " AND AY = '" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(StrSql)
        For i = 0 To dtTable.Rows.Count - 1
            If dtTable.Rows(i)("Desctiption").ToString() = "LTCG112A" Then
                dblLTCGWithIndex = dblLTCGWithIndex + Val(dtTable.Rows(i)("LTCG").ToString())
                dblTaxLTCGWithIndex = dblTaxLTCGWithIndex + Val(dtTable.Rows(i)("Tax").ToString())
            ElseIf dtTable.Rows(i)("Desctiption").ToString() = "LTCG10" Then
                decLTCG10 = decLTCG10 + Val(dtTable.Rows(i)("LTCG").ToString())
                decTaxLTCG10 = decTaxLTCG10 + Val(dtTable.Rows(i)("Tax").ToString)
            ElseIf dtTable.Rows(i)("Desctiption").ToString() = "LTCG20" Then
                decLTCG20 = Val(dtTable.Rows(i)("LTCG").ToString())
                decTaxLTCG20 = Val(dtTable.Rows(i)("Tax").ToString())
            ElseIf dtTable.Rows(i)("Desctiption").ToString() = "LTCG112A125" Then
                decLTCG112A_B = decLTCG112A_B + Val(dtTable.Rows(i)("LTCG").ToString())
                decTaxOnLTCG = decTaxOnLTCG + Val(dtTable.Rows(i)("Tax").ToString)
            ElseIf dtTable.Rows(i)("Desctiption").ToString() = "LTCG125" Then
                decLTCG125 = decLTCG125 + Val(dtTable.Rows(i)("LTCG").ToString())
                decTaxLTCG125 = decTaxLTCG125 + Val(dtTable.Rows(i)("Tax").ToString)
            End If
        Next i

        dtTable.Reset()
        ' A negative regular income is shown as 0, both in the income breakdown and in the
        ' exemption-limit working below.
        dblRegularIncome = IIf(dblRegularIncome > 0, dblRegularIncome, 0)
        ' For an AOP or BOI, reads whether member shares are determined, plus the total
        ' remuneration and interest allocated to members. These appear later as deductions from
        ' regular income, but only when bnlAnnexure is True.
        If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            StrSql = "select AOPSharesDetermined from AOPBOIConfig where AssesseeNo=" & intAssesseeNo & " AND AY = '" & strAY & "'"
            strAOPBOISharesDetermined = GetSqlvalue(StrSql, Nothing).ToString()
            ' An empty config value becomes the text False. The assignment below then converts the
            ' text True or False into the Boolean flag through late conversion.
            If strAOPBOISharesDetermined = "" Then strAOPBOISharesDetermined = "False"
            bnlAnnexure = IIf(strAOPBOISharesDetermined = "", False, strAOPBOISharesDetermined)
            StrSql = "Select sum(Remuneration) as Remuneration,sum(Interest)as Interest from AOPIncomeAllocation where AssesseeNo=" & intAssesseeNo & " AND AY = '" & strAY & "'"
            dtTable = New DataTable
            dtTable = GetTable(StrSql)
            If dtTable.Rows.Count > 0 Then
                dblAOPRemuniration = Val(dtTable.Rows(0).Item("Remuneration").ToString)
                dblAOPIntrest = Val(dtTable.Rows(0).Item("Interest").ToString)
            End If
            dtTable.Reset()
        End If

        ' For trust statuses, strEnclo and strEnclo2 take ReturnFurnished and Us10ExemptDesc1 from
        ' the first AOPTrustDetails row. The whole table is passed to the year-specific AOP_Trust
        ' routine.
        Dim dtEncSaved As New DataTable
        Dim strEnclo, strEnclo2 As String
        strEnclo = ""
        strEnclo2 = ""


        ' The block is chosen by assessment year using ordinal string comparison, which orders
        ' correctly only while strAY keeps the same year-dash-two-digit form as the literals. For
        ' example, 2022-23 is not below 2022-23 but is below 2023-24, so it goes to AOP_Trust2022.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            StrSql = "Select * From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"
            dtEncSaved = GetTable(StrSql)
            If dtEncSaved.Rows.Count > 0 Then
                strEnclo = dtEncSaved.Rows(0)("ReturnFurnished").ToString
                strEnclo2 = dtEncSaved.Rows(0)("Us10ExemptDesc1").ToString
                If strAY < "2022-23" Then
                    AOP_Trust(dtEncSaved)
                ElseIf strAY < "2023-24" Then
                    AOP_Trust2022(dtEncSaved)
                Else
                    AOP_Trust2023(dtEncSaved)
                End If

            End If
        End If

        ' BfLosses rows whose LossAY equals the current year carry this year's loss for each head.
        ' If several rows match, each pass overwrites the variables, so the last row wins. With no
        ' match, every head stays 0.
        StrSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
        Dim dtLss As DataTable
        dtLss = GetTable(StrSql)
        Dim drowsc() As DataRow
        drowsc = dtLss.Select("LossAY='" & strAY & "'")
        For Each dr As DataRow In drowsc
            dblHP = Val(dr.Item("HPLoss").ToString)
            dblSpec = Val(dr.Item("SpeculationLoss").ToString)
            dblBusiness = Val(dr.Item("BussLoss").ToString)
            dblDepreciation = Val(dr.Item("DepreciationLoss").ToString)
            dblBussAllowance = Val(dr.Item("BussAllowanceLoss").ToString)
            dblSpecified = Val(dr.Item("SpecifiedLoss").ToString)
            dblSTCG15 = Val(dr.Item("STCG15").ToString)
            dblSTCG20 = Val(dr.Item("STCG20").ToString)
            dblSTCG30 = Val(dr.Item("STCG30").ToString)
            dblSTCGOthers = Val(dr.Item("STCGOther").ToString)
            dblLTCG10 = Val(dr.Item("LTCG10").ToString)
            dblLTCG125 = Val(dr.Item("LTCG125").ToString)
            dblLTCG20 = Val(dr.Item("LTCG20").ToString)
            dblRaceHorseIncome = Val(dr.Item("RaceHorseLoss").ToString)
        Next
        ' Only house property, business and the shared dblDepCurrentYear form this total. When
        ' gross income is exactly 0, the negative of this total is shown instead. For example,
        ' 50000 + 30000 + 20000 shows -100000.
        dblTotalCYearLossBF = dblHP + dblBusiness + dblDepCurrentYear
        dblIncomeAfterAdjustment = If(dblIncomeAfterAdjustment = 0, -dblTotalCYearLossBF, dblIncomeAfterAdjustment)

        ' One specific licensed user id always gets the Gross Total Income line, even when the
        ' amount is zero or negative. For every other user the line appears only when the amount
        ' is positive.
        If LicenseUserId = "client.user@mail.example" Then
            AddRow("Gross Total Income", "", "", dblIncomeAfterAdjustment, "", "", 4, "")
        Else
            If dblIncomeAfterAdjustment > 0 Then
                AddRow("Gross Total Income", "", "", dblIncomeAfterAdjustment, "", "", 4, "")
            End If
        End If
        ' Brought-forward set-off is shown only when it is positive. It is subtracted from gross
        ' income here, so the loss test below sees the reduced figure; for example, 400000 less
        ' 150000 leaves 250000.
        If dblTotLossSetOff > 0 Then
            AddRow("Less: Total brought forward losses adjusted", "", "", dblTotLossSetOff, "", "", "", "")
            If dblDeduction > 0 Or dblTotLossSetOff > 0 Then
                dblIncomeAfterAdjustment = dblIncomeAfterAdjustment - dblTotLossSetOff
                AddRow("Gross Total Income (After setoff of losses)", "", "", dblIncomeAfterAdjustment, "", "", 4, "")
            End If
        End If

        Dim dtInterestDetails As DataTable
        ' strDueDate comes from the first InterestDetails row, which must exist for the assessee
        ' and year. The same table later supplies the 234A to 234F interest amounts.
        strDueDate = ""
        StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
        dtInterestDetails = GetTable(StrSql)
        strDueDate = dtInterestDetails.Rows(0).Item("DueDate").ToString
        ' A negative income after set-off, or any current-year depreciation, switches to the loss
        ' presentation under Sec 8. Otherwise, the else branch shows total income according to
        ' residential status.
        If (dblIncomeAfterAdjustment < 0 Or dblDepCurrentYear > 0) Then
            Sec = 8

            ' The current-year losses carried forward are listed only in the on-time branch. When
            ' the return date is after the due date, only the income or loss line is shown,
            ' without the list. Once either date parses, both columns are converted to Date.
            If IsDate(dtInterestDetails.Rows(0).Item("ReturnFileOn").ToString) Or IsDate(dtInterestDetails.Rows(0).Item("DueDate").ToString) Then
                Dim ReturnFileOnDate As Date = dtInterestDetails.Rows(0).Item("ReturnFileOn").ToString
                Dim DueDates As Date = dtInterestDetails.Rows(0).Item("DueDate").ToString
                If ReturnFileOnDate > DueDates Then
                    If dblIncomeAfterAdjustment > 0 Then
                        ' Total income adds LTCG u/s 112A back to the income after set-off and
                        ' rounds to the nearest 10. Math.Round defaults to banker's rounding:
                        ' 123455 becomes 123460 because 12345.5 goes to the even 12346, and 123465
                        ' also becomes 123460 because 12346.5 goes to 12346.
                        AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblIncomeBeforeAdjustment + dblLTCG112A) / 10) * 10, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    Else
                        ' A non-positive amount is printed as Total Loss with its sign kept, for
                        ' example -100000. The empty row after it carries 8 in the seventh
                        ' argument position, as on the income path.
                        AddRow("Total Loss", "", "", dblIncomeAfterAdjustment, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    End If
                Else
                    If dblIncomeAfterAdjustment > 0 Then
                        AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblIncomeBeforeAdjustment + dblLTCG112A) / 10) * 10, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    Else
                        AddRow("Total Loss", "", "", dblIncomeAfterAdjustment, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    End If

                    ' Sums every head read from the current-year BfLosses row, plus
                    ' dblDepCurrentYear. The list is printed if either this sum or the three-head
                    ' total above is positive.
                    Dim dblCLossComputedRule As Double = dblHP + dblBusiness + dblSpec + dblSpecified + dblDepCurrentYear + dblBussAllowance + dblSTCG15 + dblSTCG30 + dblSTCGOthers + dblLTCG10 + dblLTCG20 + dblSTCG20 + dblLTCG125 + dblRaceHorseIncome
                    If dblTotalCYearLossBF > 0 Or dblCLossComputedRule > 0 Then
                        ' i is reused here to count printed bullets. A subtotal row follows only
                        ' when two or more heads were listed, so a single loss is not repeated as
                        ' its own total.
                        i = 0
                        AddRow("Current Years Losses Carried Forward ", "", "", "", "", "", "", "")
                        If dblHP > 0 Then
                            AddRow("•  House Property Loss Rs.", dblHP.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblBusiness > 0 Then
                            AddRow("•  Business/Profession Loss Rs.", dblBusiness.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblSpec > 0 Then
                            AddRow("•  Speculation Business Loss Rs.", dblSpec.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblSpecified > 0 Then
                            AddRow("•  Specified Business Loss Rs.", dblSpecified.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If
                        If dblDepCurrentYear > 0 Then
                            AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblBussAllowance > 0 Then
                            AddRow("•  Allowance u/s 35(4) Rs.", dblBussAllowance.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblSTCG15 > 0 Then
                            AddRow("•  STCG (@ 15%) Loss Rs.", dblSTCG15.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblSTCG20 > 0 Then
                            AddRow("•  STCG (@ 20%) Loss Rs.", dblSTCG20.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblSTCG30 > 0 Then
                            AddRow("•  STCG (@ 30%) Loss Rs.", dblSTCG30.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblSTCGOthers > 0 Then
                            AddRow("•  STCG (Applicable Rate) Loss Rs.", dblSTCGOthers.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblLTCG10 > 0 Then
                            AddRow("•  LTCG (@ 10%) Loss Rs.", dblLTCG10.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblLTCG125 > 0 Then
                            AddRow("•  LTCG (@ 12.5%) Loss Rs.", dblLTCG125.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblLTCG20 > 0 Then
                            AddRow("•  LTCG (@ 20%) Loss Rs.", dblLTCG20.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If dblRaceHorseIncome > 0 Then
                            AddRow("•  Race Horses Loss Rs. ", dblRaceHorseIncome.ToString, "", "", "", "", "", "")
                            i = i + 1
                        End If

                        If i >= 2 Then
                            ' The subtotal goes in the second argument position, the same one the
                            ' bullet amounts use, and repeats the rule sum. For example, house
                            ' property 50000 and business 30000 give 80000.
                            AddRow("", dblHP + dblBusiness + dblSpec + dblSpecified + dblDepCurrentYear + dblBussAllowance + dblSTCG15 + dblSTCG30 + dblSTCGOthers + dblLTCG10 + dblLTCG20 + dblSTCG20 + dblLTCG125 + dblRaceHorseIncome, "", "", 4, "", "", "")

                        End If
                    End If

                End If
            End If
        Else
            ' This is the positive-income path. Residents and R-NOR add LTCG 112A back to the
            ' income after set-off. Other statuses take gross income after brought-forward
            ' set-off, less DeductibleAmtTotal. Both are rounded to the nearest 10 with banker's
            ' rounding.
            Sec = 8
            If strResStatus = "Resident" Or strResStatus = "R-NOR" Then
                AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblIncomeBeforeAdjustment + dblLTCG112A) / 10) * 10, "", "", 4, "")
                AddRow("", "", "", "", "", "", 8, "")
            Else
                AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblIncomeAfterAdjustment - dblTaxLTCG12ONew) / 10) * 10, "", "", 4, "")
                AddRow("", "", "", "", "", "", 8, "")
            End If


            ' This sum includes the BfLosses row's DepreciationLoss value (dblDepreciation), and
            ' the subtotal below uses the same variable. The depreciation bullet itself prints
            ' dblDepCurrentYear.
            Dim dblCLossComputedRule As Double = dblHP + dblBusiness + dblSpec + dblSpecified + dblDepreciation + dblBussAllowance + dblSTCG15 + dblSTCG30 + dblSTCGOthers + dblLTCG10 + dblLTCG20 + dblSTCG20 + dblLTCG125 + dblRaceHorseIncome
            ' The list also appears when any of LTCG10, STCG15, LTCG125 or STCG20 is positive.
            ' Bullets are counted in i as in the loss branch, so the subtotal needs at least two
            ' printed heads.
            If dblTotalCYearLossBF > 0 Or dblLTCG10 > 0 Or dblSTCG15 > 0 Or dblLTCG125 > 0 Or dblSTCG20 > 0 Or dblCLossComputedRule > 0 Then
                i = 0
                AddRow("Current Years Losses Carried Forward ", "", "", "", "", "", "", "")
                If dblHP > 0 Then
                    AddRow("•  House Property Loss Rs.", dblHP.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblBusiness > 0 Then
                    AddRow("•  Business/Profession Loss Rs.", dblBusiness.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblSpec > 0 Then
                    AddRow("•  Speculation Business Loss Rs.", dblSpec.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblSpecified > 0 Then
                    AddRow("•  Specified Business Loss Rs.", dblSpecified.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If
                If dblDepCurrentYear > 0 Then
                    AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If
                If dblBussAllowance > 0 Then
                    AddRow("•  Allowance u/s 35(4) Rs.", dblBussAllowance.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblSTCG15 > 0 Then
                    AddRow("•  STCG (@ 15%) Loss Rs.", dblSTCG15.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblSTCG20 > 0 Then
                    AddRow("•  STCG (@ 20%) Loss Rs.", dblSTCG20.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblSTCG30 > 0 Then
                    AddRow("•  STCG (@ 30%) Loss Rs.", dblSTCG30.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblSTCGOthers > 0 Then
                    AddRow("•  STCG (Applicable Rate) Loss Rs.", dblSTCGOthers.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblLTCG10 > 0 Then
                    AddRow("•  LTCG (@ 10%) Loss Rs.", dblLTCG10.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblLTCG125 > 0 Then
                    AddRow("•  LTCG (@ 12.5%) Loss Rs.", dblLTCG125.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblLTCG20 > 0 Then
                    AddRow("•  LTCG (@ 20%) Loss Rs.", dblLTCG20.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If

                If dblRaceHorseIncome > 0 Then
                    AddRow("•  Race Horses Loss Rs. ", dblRaceHorseIncome.ToString, "", "", "", "", "", "")
                    i = i + 1
                End If
                If i >= 2 Then
                    AddRow("", dblHP + dblBusiness + dblSpec + dblSpecified + dblDepreciation + dblBussAllowance + dblSTCG15 + dblSTCG30 + dblSTCGOthers + dblLTCG10 + dblLTCG20 + dblSTCG20 + dblLTCG125 + dblRaceHorseIncome, "", "", 4, "", "", "")
                End If

            End If
        End If


        ' The income breakdown under total income appears only when there is LTCG 112A, or STCG
        ' 111A at either rate. Otherwise, only the AOP/BOI member deductions may be shown, in the
        ' else branch.
        If dblLTCG112A > 0 Or dblSTCG111A > 0 Or dblSTCG111A20 > 0 Then
            AddRow("   Regular Income", "", "", dblRegularIncome, "", "", "", "")
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                If bnlAnnexure = True Then
                    AddRow("   Less: Remuneration to Members:", "", "", dblAOPRemuniration, "", "", "", "")
                    AddRow("   Less: Interest to Members:", "", "", dblAOPIntrest, "", "", "", "")
                    ' Regular income after member interest and remuneration is floored at 0 and
                    ' rounded. For example, 500000 - 80000 - 120000 gives 300000, while a negative
                    ' result prints 0.
                    AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf((dblRegularIncome - dblAOPIntrest - dblAOPRemuniration) > 0, Math.Round(dblRegularIncome - dblAOPIntrest - dblAOPRemuniration), 0), "", "", "", "")
                End If
            End If
            If dblSTCG111A > 0 Or dblSTCG111A20 > 0 Then
                ' When the 15% and 20% STCG left after adjustment add up to 0, the gross u/s 111A
                ' amount is shown in the inner column beside an adjusted value of 0. Otherwise,
                ' only the adjusted amount is shown.
                If dblSTCG15Income + dblSTCG20DRR = 0 Then
                    AddRow("   Short Term Capital Gain u/s 111A", dblSTCG111A + dblSTCG111A20, "", "", "", "", "", "")
                    AddRow("  # Short Term Capital Gain u/s 111A (*After Adjusment)", "", "", dblSTCG15Income + dblSTCG20DRR, "", "", "", "")
                Else
                    AddRow("   Short Term Capital Gain u/s 111A Income", "", "", dblSTCG15Income + dblSTCG20DRR, "", "", "", "")

                End If
            End If

            If dblTaxSTCG30 > 0 Then
                AddRow("   Short Term Capital Gain @30% ", "", "", dblSTCG30Income, "", "", "", "")

            End If
            If dblVDAIncTax > 0 Then
                AddRow("  Virtual Asset u/s 115BBH @30% ", "", "", dblVDAIncome, "", "", "", "")
            End If

            ' Anonymous donations are summed over OthIncOfRelative rows, and Val turns an empty
            ' sum into 0. The amount is printed only under the LTCG 112A line.
            StrSql = "select sum(AnonymousDonation) from OthIncOfRelative where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY.ToString & "'"
            Dim decAmonyousTemp As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
            If dblINRIncome > 0 Then
                AddRow("   NRI Income u/s 115A ", "", "", dblINRIncome, "", "", "", "")
            End If
            If dblLTCG112A > 0 Then
                AddRow("   Long Term Capital Gain(including LTCG 112A)", "", "", dblLTCG112A, "", "", "", "")
                ' And binds tighter than Or, so this reads as (donation > 0 And status AOP(Trust))
                ' Or status registered u/s 12A. A registered trust therefore gets the line
                ' whatever the donation amount.
                If decAmonyousTemp > 0 And strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    AddRow("   Anonymous Donation u/s 115BBC", "", "", decAmonyousTemp, "", "", "", "")
                End If
            End If
        Else
            If (strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI") And bnlAnnexure = True Then
                AddRow("   Less: Remuneration to Members:", "", "", dblAOPRemuniration, "", "", "", "")
                AddRow("   Less: Interest to Members:", "", "", dblAOPIntrest, "", "", "", "")
                AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf((dblRegularIncome - dblAOPIntrest - dblAOPRemuniration) > 0, Math.Round(dblRegularIncome - dblAOPIntrest - dblAOPRemuniration), 0), "", "", "", "")
            End If
        End If

        ' The exemption-limit working is shown only for resident Individuals and HUFs whose
        ' regular income is below dblBasicExemptionLimit. The unused balance is applied in a fixed
        ' order: STCG at 30% first, then STCG u/s 111A at both rates together, then LTCG 112A.
        ' Each step shows what remains.
        If blnShowSlabRate = True Then
            If strResStatus = "Resident" Then
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                    If dblRegularIncome < dblBasicExemptionLimit Then
                        ' Worked example: with a limit of 300000 and regular income of 200000, the
                        ' balance is 100000. STCG 30% income of 40000 is absorbed, leaving 60000.
                        ' STCG 111A of 150000 then shows 90000 remaining and the balance becomes
                        ' 0, so the LTCG step prints nothing.
                        Dim dblAdjustBasicLimit As Double = dblBasicExemptionLimit - dblRegularIncome
                        AddRow(" • Adjustment of Basic Exemption Limit with Special Rate Income", "", "", "", "", "", "", "")
                        AddRow("    Regular Income ", dblRegularIncome, "", "", "", "", "", "")
                        AddRow("    Basic Exemption Limit ", dblBasicExemptionLimit, "", "", "", "", "", "")
                        AddRow("    Balance basic exemption Amount " & dblBasicExemptionLimit.ToString & "-" & dblRegularIncome.ToString, dblAdjustBasicLimit, "", "", "", "", "", "")
                        AddRow(" ", "", "", "", "", "", "", "")

                        AddRow(" • Adjustment Allowed From Higher Rate to Lower Rate (you can use Balance basic exemption limit):", "", "", "", "", "", "", "")
                        Dim dblSTCG30Adj As Double = dblSTCG30Income
                        ' This step does not test that a balance remains, but the balance is
                        ' always positive on entry, because regular income is below the limit
                        ' whenever this block runs.
                        If dblSTCG30Adj > 0 Then
                            If dblSTCG30Income > dblAdjustBasicLimit Then
                                dblSTCG30Adj = dblSTCG30Adj - dblAdjustBasicLimit
                                AddRow("    STCG Income-@30%-" & dblSTCG30Income.ToString & "-" & dblAdjustBasicLimit.ToString, dblSTCG30Adj, "", "", "", "", "", "")
                                dblAdjustBasicLimit = 0
                            Else
                                AddRow("    STCG Income-@30% Adjust with Balance Basic exemption limit Amount-    " & dblAdjustBasicLimit.ToString & "-" & dblSTCG30Income.ToString, "", "", "", "", "", "", "")
                                dblAdjustBasicLimit = dblAdjustBasicLimit - dblSTCG30Income
                                AddRow("    Balance Basic exemption Amount -", dblAdjustBasicLimit, "", "", "", "", "", "")
                                dblSTCG30Adj = 0
                            End If
                        End If
                        Dim dblSTCG111Aadj As Double = dblSTCG111A + dblSTCG111A20
                        Dim dblSTCG111AadjTemp As Double = dblSTCG111A + dblSTCG111A20
                        If dblSTCG111Aadj > 0 Then
                            If dblAdjustBasicLimit > 0 Then
                                If dblSTCG111Aadj > dblAdjustBasicLimit Then
                                    dblSTCG111Aadj = dblSTCG111Aadj - dblAdjustBasicLimit
                                    AddRow("    STCG Income (u/s 111A)-" & dblSTCG111AadjTemp.ToString & "-" & dblAdjustBasicLimit.ToString, dblSTCG111Aadj, "", "", "", "", "", "")
                                    dblAdjustBasicLimit = 0
                                Else
                                    AddRow("    STCG Income-(u/s 111A)- Adjust with Balance Basic exemption limit Amount-    " & dblAdjustBasicLimit.ToString & "-" & dblSTCG111AadjTemp.ToString, "", "", "", "", "", "", "")
                                    ' The balance is reduced by the unadjusted 111A total. At this
                                    ' point that total equals dblSTCG111Aadj, since nothing has
                                    ' been subtracted from it yet.
                                    dblAdjustBasicLimit = dblAdjustBasicLimit - dblSTCG111AadjTemp
                                    AddRow("    Balance Basic exemption Amount -", dblAdjustBasicLimit, "", "", "", "", "", "")
                                    dblSTCG111Aadj = 0
                                End If
                            End If

                        End If

                        Dim dblLTCG112Aadj As Double = dblLTCG112A
                        If dblLTCG112Aadj > 0 Then
                            If dblAdjustBasicLimit > 0 Then
                                If dblLTCG112A > dblAdjustBasicLimit Then
                                    dblLTCG112Aadj = dblLTCG112Aadj - dblAdjustBasicLimit
                                    AddRow("    LTCG Income (including LTCG 112A)-" & dblLTCG112A.ToString & "-" & dblAdjustBasicLimit.ToString, dblLTCG112Aadj, "", "", "", "", "", "")
                                    dblAdjustBasicLimit = 0
                                Else
                                    AddRow("    LTCG Income (including LTCG 112A) Adjust with Balance Basic exemption limit Amount-    " & dblAdjustBasicLimit.ToString & "-" & dblLTCG112A.ToString, "", "", "", "", "", "", "")
                                    dblAdjustBasicLimit = dblAdjustBasicLimit - dblLTCG112A
                                    AddRow("    Balance Basic exemption Amount -", dblAdjustBasicLimit, "", "", "", "", "", "")
                                    dblLTCG112Aadj = 0
                                End If
                            End If
                        End If
                        ' The lines that follow are fixed text listing incomes that cannot use the
                        ' exemption limit. No amounts are attached to them.
                        AddRow(" ", "", "", "", "", "", "", "")
                        AddRow(" • Not Allowed (basic exemption limit cannot be used):", "", "", "", "", "", "", "")
                        AddRow("    (i)  Winnings from lottery, crossword, betting, gambling", "", "", "", "", "", "", "")
                        AddRow("    (ii) Income from horse races", "", "", "", "", "", "", "")
                        AddRow("    (iii)Crypto or Virtual Digital Asset (VDA) income", "", "", "", "", "", "", "")
                        AddRow("    (iv) Casual income (card games, gambling, etc.)", "", "", "", "", "", "", "")
                    End If
                End If

            End If
        End If


        'Add agri income after regular income
        If dblAgriRec <> 0 Then
            ' Agricultural income is shown only when gross receipts are non-zero. With expenses
            ' recorded, the breakdown subtracts the expenses and any unabsorbed agricultural loss,
            ' so 80000 - 20000 - 5000 gives 55000. Without expenses, the stored AgriIncome is
            ' shown as a single line.
            AddRow("", "", "", "", "", "", "", "")
            If Val(dblAgriExp) <> 0 Then
                AddRow("• Agricultural Income", "", "", "", "", "", "", "")
                AddRow("   Gross Receipts", "", dblAgriRec, "", "", "", "", "")
                If Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString) > 0 Then
                    AddRow("   Less: Agricultural Expenses", "", dblAgriExp, "", "", "", "", "")
                    ' The Line underline is placed on whichever deduction line comes last, so it
                    ' always sits directly above the total.
                    AddRow("   Less: Unabsorbed Agricultural Loss ", "", Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString), "", "", Line, "", "")
                Else
                    AddRow("   Less: Agricultural Expenses", "", dblAgriExp, "", "", Line, "", "")
                End If
                AddRow("• Total Agricultural Income", "", "", dblAgriRec - dblAgriExp - Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString), "", "", "", "")

            Else
                AddRow("• Agricultural Income", "", "", dblAgriIncome, "", "", "", "")
            End If
        End If

        'Show Preceding Year Losses
        bolTaxPreceding = True
        ' Preceding-year losses are listed unless the option row keyed PeviousYearLoss (spelled as
        ' stored) has KeyValue True. A missing option row leaves the list enabled.
        If dtOption.Select("KeyName = 'PeviousYearLoss'").Length > 0 Then
            If dtOption.Select("KeyName = 'PeviousYearLoss'")(0)("KeyValue").ToString() = "True" Then
                bolTaxPreceding = False
            End If
        End If

        If bolTaxPreceding = True Then
            'Preceding Years losses Carried Forward 
            dblHP = 0
            dblSpec = 0
            dblBusiness = 0
            dblDepreciation = 0
            dblSpecified = 0
            dblSTCG15 = 0
            dblSTCG20 = 0
            dblSTCG30 = 0
            dblSTCGOthers = 0
            dblLTCG10 = 0
            dblLTCG125 = 0
            dblLTCG20 = 0
            dblRaceHorseIncome = 0
            dblBussAllowance = 0
            decLoss20 = 0
            ' The row with an empty LossAY and RowID 11 supplies the total carried forward for
            ' each head. These totals decide which heads are examined below and feed the final
            ' subtotal.
            drowsc = dtLss.Select("LossAY='' and RowID=11")
            For Each dr As DataRow In drowsc
                dblHP = Val(dr.Item("HPLoss").ToString)
                dblSpec = Val(dr.Item("SpeculationLoss").ToString)
                dblBusiness = Val(dr.Item("BussLoss").ToString)
                dblBussAllowance = Val(dr.Item("BussAllowanceLoss").ToString)
                dblSpecified = Val(dr.Item("SpecifiedLoss").ToString)
                dblSTCG15 = Val(dr.Item("STCG15").ToString)
                dblSTCG30 = Val(dr.Item("STCG30").ToString)
                dblSTCGOthers = Val(dr.Item("STCGOther").ToString)
                dblLTCG10 = Val(dr.Item("LTCG10").ToString)
                dblLTCG20 = Val(dr.Item("LTCG20").ToString)
                dblRaceHorseIncome = Val(dr.Item("RaceHorseLoss").ToString)
                dblSTCG20 = Val(dr.Item("STCG20").ToString)
                dblLTCG125 = Val(dr.Item("LTCG125").ToString)
            Next
            ' intRowscnt counts printed lines across all heads, so the combined subtotal appears
            ' only when two or more lines were printed.
            intRowscnt = 0
            If dtLss.Rows.Count > 0 Then
                decSetOff = 0
                decTotalLoss = 0
                ' Nothing is printed unless some head total or dblDepCarryForwad is positive.
                If dblDepCarryForwad > 0 Or dblHP > 0 Or dblBusiness > 0 Or dblSpec > 0 _
                  Or dblSpecified > 0 Or dblBussAllowance > 0 Or dblSTCG15 > 0 Or dblSTCG30 > 0 Or dblSTCGOthers > 0 _
                  Or dblLTCG10 > 0 Or dblLTCG20 > 0 Or dblRaceHorseIncome > 0 Or dblSTCG20 > 0 Or dblLTCG125 > 0 Then
                    AddRow("Preceding Years Losses Carried Forward  ", "", "", "", "", "", "", "")
                    If dblHP > 0 Then
                        ' Every head follows the same FIFO scheme. The set-off used this year is
                        ' the column sum over rows whose LossAY is SetOffCY. It is consumed
                        ' against the year rows (LossAY not empty, RowID below 9) in table order,
                        ' and only the unabsorbed part of each year is printed.
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(HPLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("HPLoss").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("HPLoss").ToString)
                                ' For example, with a set-off of 70000 and year losses of 50000
                                ' then 40000, the first year is fully absorbed with 20000 set-off
                                ' left, and the second year prints 20000.
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                'FIFO Order setoff loss from preceding year
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblHP = dblHP - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  House Property Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblBusiness > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(BussLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("BussLoss").ToString) > 0 Then
                                ' decTotalLoss is reassigned for each year row, so a fully
                                ' absorbed year contributes nothing to the rows after it. Only
                                ' decSetOff carries over from row to row.
                                decTotalLoss = Val(dr.Item("BussLoss").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblBusiness = dblBusiness - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  Business/Profession Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblSpec > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(SpeculationLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("SpeculationLoss").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("SpeculationLoss").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                ' For speculation losses, the not-printed rule covers every row
                                ' with RowId up to 5, not just RowId 0. The remainder of each such
                                ' row is taken off the speculation total.
                                If Val(dr.Item("RowId").ToString) <= 5 And decTotalLoss > 0 Then
                                    dblSpec = dblSpec - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  Speculation Business Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblSpecified > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(SpecifiedLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("SpecifiedLoss").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("SpecifiedLoss").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblSpecified = dblSpecified - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  Specified Business Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblBussAllowance > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(BussAllowanceLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("BussAllowanceLoss").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("BussAllowanceLoss").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblBussAllowance = dblBussAllowance - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then

                                        AddRow("•  Allowance u/s 35(4) of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblSTCG15 > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(STCG15)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("STCG15").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("STCG15").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblSTCG15 = dblSTCG15 - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  STCG (@ 15%) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblSTCG20 > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(STCG20)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("STCG20").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("STCG20").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblSTCG20 = dblSTCG20 - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  STCG (@ 20%) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' Each head reloads decSetOff from its own column, so set-off left over from
                    ' one head never carries into the next head.
                    If dblSTCG30 > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(STCG30)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("STCG30").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("STCG30").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblSTCG30 = dblSTCG30 - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  STCG (@ 30%) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblSTCGOthers > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(STCGOther)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("STCGOther").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("STCGOther").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblSTCGOthers = dblSTCGOthers - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  STCG (Applicable Rate) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblLTCG10 > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(LTCG10)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("LTCG10").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("LTCG10").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblLTCG10 = dblLTCG10 - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  LTCG @ 10% Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblLTCG125 > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(LTCG125)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("LTCG125").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("LTCG125").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblLTCG125 = dblLTCG125 - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  LTCG @ 12.5% Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblLTCG20 > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(LTCG20)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("LTCG20").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("LTCG20").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblLTCG20 = dblLTCG20 - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  LTCG (@ 20%) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblRaceHorseIncome > 0 Then
                        drowsc = dtLss.Select("LossAY<>'' and RowID<9")
                        decSetOff = dtLss.Compute("sum(RaceHorseLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drowsc
                            If Val(dr.Item("RaceHorseLoss").ToString) > 0 Then
                                decTotalLoss = Val(dr.Item("RaceHorseLoss").ToString)
                                If decSetOff > 0 Then
                                    If decSetOff >= decTotalLoss Then
                                        decSetOff = decSetOff - decTotalLoss
                                        decTotalLoss = 0
                                    Else
                                        decTotalLoss = decTotalLoss - decSetOff
                                        decSetOff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 0 And decTotalLoss > 0 Then
                                    dblRaceHorseIncome = dblRaceHorseIncome - decTotalLoss
                                Else
                                    If decTotalLoss > 0 Then
                                        AddRow("•  Race Horses Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(decTotalLoss), "", "", "", "", "", "")
                                        intRowscnt = intRowscnt + 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Unabsorbed depreciation comes from its own table. Each earlier year with a
                    ' positive carried-forward amount gets one bullet, and the current year is
                    ' excluded. intRowscnt rises by one for the whole block however many years
                    ' print.
                    If dblDepCarryForwad > 0 Then
                        StrSql = "Select DepYear,DepAmtCarriedForward from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "' and DepYear<>'" & strAY & "' and DepAmtCarriedForward > 0"
                        dtUnAbsorbDepSC = GetTable(StrSql)
                        For dblCnt As Short = 0 To dtUnAbsorbDepSC.Rows.Count - 1
                            AddRow("•  Business Depreciation of A.Y. " & dtUnAbsorbDepSC.Rows(dblCnt).Item("DepYear").ToString & " Rs.", Val(dtUnAbsorbDepSC.Rows(dblCnt).Item("DepAmtCarriedForward").ToString).ToString, "", "", "", "", "", "")
                        Next

                        intRowscnt = intRowscnt + 1
                    End If
                    If intRowscnt >= 2 Then
                        ' The subtotal adds dblDepCarryForwad to the head totals as reduced by the
                        ' RowId rule above. It appears only when at least two lines were counted.
                        AddRow("", dblHP + dblDepCarryForwad + dblBusiness + dblSpec + dblSpecified + dblDepreciation + dblBussAllowance + dblSTCG15 + dblSTCG30 + dblSTCGOthers + dblLTCG10 + dblLTCG20 + dblLTCG125 + dblSTCG20 + dblRaceHorseIncome, "", "", 4, "", "", "")
                    End If
                End If
            End If
        End If

        ' Book profit, the MAT amount and net profit come from AOPCoTrustGenInfo; without a row
        ' they stay 0. The caption of frmTaxDetail.btnMAT, compared without regard to case,
        ' decides whether the MAT, AMT or normal presentation follows.
        intRowscnt = 0
        StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
        dtTable = New DataTable
        dtTable = GetTable(StrSql)
        If dtTable.Rows.Count > 0 Then
            dblWAProfit = Val(dtTable.Rows(0).Item("CoBookProfit").ToString)
            dblMATAmt = Val(dtTable.Rows(0).Item("CoMat").ToString)
            dblCoNetProfit = Val(dtTable.Rows(0).Item("CoNetProfit").ToString)
        End If
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 8
            ' Under MAT or AMT, book profit is shown as deemed income in Sec 8, with 2 in the
            ' seventh argument position, before the tax lines start in Sec 9.
            AddRow("Book Profit u/s 115JB (Deemed Income)", "", "", dblWAProfit, "", "", 2, "")
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 8
            AddRow("Adjusted Total Income under section 115JC(1) (Deemed Income)", "", "", dblWAProfit, "", "", 2, "")
        End If


        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 9
            ' Under MAT, the tax at normal rates (tax on total income plus LTCG tax) is listed for
            ' comparison. The rate label reads 15% from 2020-21 onward and 18.5% before that. The
            ' gross payable is the MAT amount.
            AddRow("Tax @ Normal Rates", "", "", dblTaxOnRevisedIncome + dblLTCGTax, "", "", "", "")
            If strAY >= "2020-21" Then
                AddRow("Tax @ 15% of Book Profit", "", "", dblMATAmt, "", "", Line, strAnnexure)
            Else
                AddRow("Tax @ 18.5% of Book Profit", "", "", dblMATAmt, "", "", Line, strAnnexure)
            End If
            AddRow("Gross Tax Payable", "", "", dblMATAmt, "", "", "", "")
            strAnnexure = ""
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 9
            AddRow("Tax Payable u/s 115JC", "", "", dblMATAmt, "", "", "", "")

        Else
            ' This is the normal path. The label for the regular-income tax line depends on
            ' status. For Individuals, HUFs and the listed co-operative and society statuses, it
            ' also depends on whether the new regime is chosen from 2021-22 on. Companies name the
            ' section held in frmTaxDetail.str115BA when MAT credit is not allowable.
            i = 1
            Sec = 9
            If strAssesseeStatus.Contains("Company") Then
                If frmTaxDetail.bnlMATCreditNotAllowable = True Then
                    strTaxApplicable = "Tax u/s " & frmTaxDetail.str115BA
                Else
                    strTaxApplicable = "Tax"
                End If
            ElseIf strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                If strAY >= "2021-22" And blnNewTaxRegime = True Then
                    strTaxApplicable = "Tax on Regular Income(as per New Tax Regime u/s 115BAC )"
                Else
                    strTaxApplicable = "Tax"
                End If
            ElseIf strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                If strAY >= "2021-22" And blnNewTaxRegime = True Then
                    strTaxApplicable = "Tax (as per New Tax Regime u/s 115BAD )"
                Else
                    strTaxApplicable = "Tax"
                End If
            Else
                strTaxApplicable = "Tax"
            End If

            Dim bolAddWithLTCG125 As Boolean
            ' AOP and BOI get the maximum-marginal-rate label, and neither the slab working nor
            ' the regime comparison line.
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                AddRow(strTaxApplicable & " (at Maximum Marginal Rate)", "", "", dblTaxOnRegularIncome, "", "", "", "")
            Else
                AddRow(strTaxApplicable, "", "", dblTaxOnRegularIncome, "", "", "", "")
                If blnShowSlabRate = True Then

                    Dim dblAgriTax As Double = frmTaxDetail.dblAgriTax
                    ' A slab-rate working label is added only when tax on total income is
                    ' positive. If frmTaxDetail reports tax on agricultural income, the label
                    ' refers to that working instead of the slab string for the chosen regime.
                    If dblTaxOnRevisedIncome > 0 Then
                        If blnNewTaxRegime = True Then
                            If dblAgriTax > 0 Then
                                AddRow("Tax Calculation -*Refer Tax working of Agriculture Income", "", "", "", "", "", "", "")
                            Else
                                AddRow("Tax Calculation " & strTaxSlabRateCalcNewRegime, "", "", "", "", "", "", "")
                            End If
                        ElseIf blnNewTaxRegime = False Then
                            If dblAgriTax > 0 Then
                                AddRow("Tax Calculation -*Refer Tax working of Agriculture Income", "", "", "", "", "", "", "")
                            Else
                                AddRow("Tax Calculation " & strTaxSlabRateCalc, "", "", "", "", "", "", "")
                            End If
                        End If
                    End If
                End If
                ' For Individuals and HUFs from 2021-22, a bracketed line shows income and tax
                ' under the other regime, taken from frmTaxDetail, unless the NewTaxRegime option
                ' is True. From 2023-24 the line is left out when the new regime is chosen. The
                ' label names the regime opposite to blnNewTaxRegime.
                If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                    bnlShowCreditDetails = False
                    If dtOption.Select("KeyName = 'NewTaxRegime'").Length > 0 Then
                        If dtOption.Select("KeyName = 'NewTaxRegime'")(0)("KeyValue").ToString() = "True" Then
                            bnlShowCreditDetails = True
                        End If
                    End If
                    If bnlShowCreditDetails = False Then

                        If strAY >= "2023-24" And blnNewTaxRegime = True Then

                        Else
                            If blnNewTaxRegime = True Then
                                AddRow("[Taxable income as per Old Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", "", "", "", "", "", "", "")
                            Else
                                AddRow("[Taxable income as per New Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", "", "", "", "", "", "", "")
                            End If
                        End If
                    End If
                End If
            End If
            ' VDA tax is 30% of TaxBeforeDet, rounded with banker's rounding. 100000 gives 30000,
            ' and 12345 gives 3704 because 3703.5 rounds to the even whole number.
            If Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) > 0 Then 'VDA Income
                ' Every special-rate line below follows this enclosure pattern: while enclosures
                ' remain, the line takes the next one and advances icnt, and strAnnexure is
                ' cleared afterwards. The three STCG lines prefix the text with its position. With
                ' enclosures A, B and C, a casual-income line gets A, an STCG 15% line gets "2.
                ' B", and C is listed at the end as "3. C".
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on Virtual Digital Asset u/s 115BBH @30%", "", "", Math.Round(Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) * 0.3), "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblWinningTax > 0 Then 'Casual Income
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on Casual Income", "", "", dblWinningTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblTaxSTCG15 > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = (icnt + 1).ToString & ". " & aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                ' The taxed STCG income is embedded in the label next to the rate. The tax amount
                ' itself is the stored figure read from TaxDetailsOther.
                AddRow("Tax on STCG 111A (" & dblSTCG15Income.ToString & ") @ 15%", "", "", dblTaxSTCG15, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblTaxSTCG20DDR > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = (icnt + 1).ToString & ". " & aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on STCG 111A (" & dblSTCG20DRR.ToString & ") @ 20%", "", "", dblTaxSTCG20DDR, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblTaxSTCG30 > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = (icnt + 1).ToString & ". " & aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on STCG " & dblSTCG30Income.ToString & " @ 30%", "", "", dblTaxSTCG30, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblTaxDTAA > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on NRI Income @ 20%", "", "", dblTaxDTAA, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If decTaxLTCG20 > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on LTCG (" & decLTCG20.ToString & ") @ 20%", "", "", decTaxLTCG20, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            ' bolAddWithLTCG125 records whether either LTCG 112A line was printed, so the
            ' exemption note appears once, after both of them.
            bolAddWithLTCG125 = False
            If decTaxOnLTCG > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                bolAddWithLTCG125 = True
                AddRow("Tax on LTCG-112A (" & decLTCG112A_B.ToString & ") @ 12.5%", "", "", decTaxOnLTCG, "", "", "", strAnnexure)
                AddRow("*Tax on LTCG income u/s 112A Exempted upto 1.25 Lakh", "", "", "", "", "", "", "")

                strAnnexure = ""
            End If
            ' The line for LTCG other than 112A also appears when there is income but the stored
            ' tax is 0. It then prints a tax of 0 and still consumes an enclosure.
            If decTaxLTCG125 > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If

                AddRow("Tax on LTCG (Other than 112A) (" & decLTCG125.ToString & ") @ 12.5%", "", "", decTaxLTCG125, "", "", "", strAnnexure)
                AddRow("*Tax on LTCG income u/s 112A Exempted upto 1.25 Lakh", "", "", "", "", "", "", "")
                strAnnexure = ""
            Else
                If decLTCG125 > 0 Then
                    If blnAnnexure = True Then
                        If aryEnclosure.Length > icnt Then
                            strAnnexure = aryEnclosure(icnt)
                            icnt = icnt + 1
                        End If
                    End If
                    AddRow("Tax on LTCG (Other than 112A) (" & decLTCG125.ToString & ") @ 12.5%", "", "", decTaxLTCG125, "", "", "", strAnnexure)
                    AddRow("*Tax on LTCG income u/s 112A Exempted upto 1.25 Lakh", "", "", "", "", "", "", "")
                End If
            End If

            ' The 10% LTCG 112A line uses the LTCGWithIndex totals summed over every LTCG112A row
            ' read earlier.
            If dblTaxLTCGWithIndex > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                bolAddWithLTCG125 = True
                AddRow("Tax on LTCG-112A(" & dblLTCGWithIndex.ToString & ") @ 10%", "", "", dblTaxLTCGWithIndex, "", "", "", strAnnexure)
                strAnnexure = ""
            End If

            If bolAddWithLTCG125 Then
                AddRow("Note: Tax on LTCG u/s 112A is applicable after reducing the 1.25 lakh exemption.", "", "", "", "", "", "", "")
            End If

            If decTaxLTCG10 > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on LTCG (" & decLTCG10.ToString & ") @ 10%", "", "", decTaxLTCG10, "", "", "", strAnnexure)
                strAnnexure = ""
            End If

            If dblTax115BBD > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on u/s 115BBD @ 15%", "", "", dblTax115BBD, "", "", "", strAnnexure)
                strAnnexure = ""
            End If

            If dblDividendFromDomesticCompanyTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax on dividend u/s 115BBDA @ 10%", "", "", dblDividendFromDomesticCompanyTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If

            If dblTax115BBE > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax u/s 115BBE @ 60%", "", "", dblTax115BBE, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblTax115BBF > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax u/s 115BBF @ 10%", "", "", dblTax115BBF, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblLTCG115AT1 > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax u/s 115A(1)(b)(A) @ 10%", "", "", dblLTCG115AT1, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If decTaxOnInvestIncome > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax u/s 115E(a) @ 20%", "", "", decTaxOnInvestIncome, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblCarbonCredit > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Tax u/s 115BBG @ 10%", "", "", dblCarbonCredit, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblDividends115A1aiTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Dividends u/s 115A(1)(a)(i) @ 20%", "", "", dblDividends115A1aiTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If

            If dblTaxOnForeignInterestAndIncome > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("OS income chargeable @ DTAA rates", "", "", dblTaxOnForeignInterestAndIncome, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblDividendsACTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Dividends u/s 115AC @ 10%", "", "", dblDividendsACTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblDividendsACATax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Dividends u/s 115A(1)(a)(A) @ 10%", "", "", dblDividendsACATax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblDividendsADTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Dividends u/s 115ACA(1)(a) @ 10%", "", "", dblDividendsADTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblInvestIncome115ADTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Dividends u/s 115AD(1)(i)) @ 20%", "", "", dblInvestIncome115ADTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblInterestRecivedSec115A1aiiTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Interest Recieved u/s 115A(1)(a)(ii) @20%", "", "", dblInterestRecivedSec115A1aiiTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblInterestRecivedSec115A1aiiaTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Interest Recieved u/s 115A(1)(a)(iia) @5%", "", "", dblInterestRecivedSec115A1aiiaTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblInterestRecivedSec115A1aiiaaTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Interest Recieved u/s 115A(1)(a)(iiaa) @5%", "", "", dblInterestRecivedSec115A1aiiaaTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If
            If dblInterestRecivedSec115A1aiiabTax > 0 Then
                If blnAnnexure = True Then
                    If aryEnclosure.Length > icnt Then
                        strAnnexure = aryEnclosure(icnt)
                        icnt = icnt + 1
                    End If
                End If
                AddRow("Interest Recieved u/s 115A(1)(a)(iiab) @5%", "", "", dblInterestRecivedSec115A1aiiabTax, "", "", "", strAnnexure)
                strAnnexure = ""
            End If


        End If
        'Total of all above Tax
        dblTaxTotal = dblWinningTax + dblTaxSTCG15 + dblTaxSTCG30 + dblTaxDTAA + decTaxLTCG20 + decTaxLTCG125 + decTaxLTCG10 + dblTaxLTCGWithIndex + decTaxOnLTCG + dblTax115BBD + dblTax115BBE + dblLTCG115AT1 + decTaxOnInvestIncome + dblCarbonCredit + dblDividends115A1aiTax + dblTaxOnForeignInterestAndIncome + dblDividendsADTax + dblDividendsACTax + dblInvestIncome115ADTax + dblDividendsACATax + dblLTCG125 + dblSTCG20 + dblInterestRecivedSec115A1aiiaTax + dblInterestRecivedSec115A1aiiTax + dblInterestRecivedSec115A1aiiaaTax + dblInterestRecivedSec115A1aiiabTax
        ' dblTaxTotal only decides whether the total line is printed. The amount shown comes from
        ' frmTaxDetail.txtTaxOnReturnedIncome. Before the total, the previous row gets an
        ' underline in Und3, so the total reads as the sum of the lines above it.
        If dblTaxTotal > 0 Then
            dtReport.Rows(dtReport.Rows.Count - 1).Item("Und3") = Line
            AddRow("Total Of All Above Tax", "", "", Val(frmTaxDetail.txtTaxOnReturnedIncome.Text), "", "", "", "")
        End If

        ' Rebate u/s 87A lines appear only when the rebate is positive. Both amounts are stored
        ' figures and are not recomputed here.
        If dblRebate > 0 Then
            AddRow("Less: Rebate u/s 87A", "", "", dblRebate, "", "", Line, "")
            AddRow("Tax After Rebate", "", "", dblTaxAfterRebate, "", "", "", "")
        End If

        ' Surcharge lines also appear when tax u/s 115BBE exists; its 25% surcharge is read as
        ' text from frmTaxDetail. With marginal relief, the label shows the relief as the full
        ' surcharge less the net, so 110000 and 95000 give 15000. The subtotal line after it is
        ' labelled by the MAT/AMT caption and shows frmTaxDetail.txtTaxPlusSC.
        If dblSurchargeTotal > 0 Or dblTax115BBE > 0 Then
            Dim Ratio As Double = Math.Round((dblSurchargeTotal / dblTaxAfterRebate) * 100)
            If dblTax115BBE > 0 Then
                AddRow("   Surcharge @ 25% on u/s 115BBE ", "", "", frmTaxDetail.txtSurcharge115BBE.Text, "", "", "", "")
            End If
            If blnMarginalReliefOnSurcharge = True Then
                AddRow("Add: Surcharge@ " & strSCRate.ToString & " (Marginal Relief " & Math.Round(dblTempTotalSurCharge - dblSurchargeTotal).ToString & ")", "", "", dblSurchargeTotal, "", "", Line, "")
            Else
                AddRow("Add: Surcharge @ " & strSCRate.ToString & "", "", "", dblSurchargeTotal, "", "", Line, "")
            End If

            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                AddRow("Minimum Alternative Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
            Else
                If UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                    AddRow("Alternative Minimum Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
                Else
                    AddRow("", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
                End If
            End If

        End If
        ' Cess is labelled Health and Education Cess at 4% from 2019-20 onward, and Education Cess
        ' at 3% before that. The amount is always the stored EduCess.
        If dblEducessTax > 0 And strAY >= "2019-20" Then
            AddRow("Add: Health and Education Cess @ 4%", "", "", dblEducessTax, "", "", Line, "")
            AddRow("", "", "", dblTaxPlusCess, "", "", "", "")
        ElseIf dblEducessTax > 0 Then
            AddRow("Add: Education Cess @ 3%", "", "", dblEducessTax, "", "", Line, "")
            AddRow("", "", "", dblTaxPlusCess, "", "", "", "")
        End If

        If dblRelief > 0 Then
            ' The relief section shown in the label is taken from the first cell of the relief
            ' grid on frmTaxDetail.
            AddRow("Less: Relief u/s " & frmTaxDetail.sprReliefDetails_Sheet1.Cells(0, 0).Text, "", "", dblRelief, "", "", Line, "")
            AddRow("", "", "", dblTaxAfterRelief, "", "", "", "")
        End If

        If dblCredit > 0 Then
            ' Statuses ending in Company get the 115 JAA label; every other status gets 115 JD.
            If strAssesseeStatus.EndsWith("Company") Then
                AddRow("Less: Tax Credit u/s " & "115 JAA", "", "", dblCredit, "", "", Line, "")
            Else
                AddRow("Less: Tax Credit u/s " & "115 JD", "", "", dblCredit, "", "", Line, "")
            End If
            AddRow("", "", "", dblTaxAfterRelief, "", "", "", "")
        End If

        ' dblTaxAfterTDS holds the TDS/TCS claimed. With exactly one description group, a single
        ' line is printed. Otherwise, the claims are grouped by description into fixed heads, and
        ' any unknown description is collected under Other than above.
        If dblTaxAfterTDS > 0 Then
            StrSql = "select Description,sum(AmountClaimed) as AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY.ToString & "' group by Description"
            dtTable = New DataTable
            dtTable = GetTable(StrSql)
            If dtTable.Rows.Count = 1 Then
                AddRow("Less: TDS / TCS", "", "", dblTaxAfterTDS, "", "", Line, "")
            Else

                i = 0
                Do While i <= dtTable.Rows.Count - 1
                    Select Case dtTable.Rows(i)("Description").ToString()
                        Case "from Salary"
                            dblEtdsSalary = Val(dtTable.Rows(i)("AmountClaimed").ToString)
                        Case "from Rent", "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                            dblEtdsResidentialProperty = Val(dtTable.Rows(i)("AmountClaimed").ToString)
                        Case "from Business / Profession"
                            dblEtdsBussProfession = Val(dtTable.Rows(i)("AmountClaimed").ToString)
                        Case "from Capital Gain"
                            dblEtdsCapitalGain = Val(dtTable.Rows(i)("AmountClaimed").ToString)
                        Case "Sales of Immovable Property u/s 194IA"
                            dblEtdsSalesImmovable = Val(dtTable.Rows(i)("AmountClaimed").ToString)
                        Case "from Other Sources"
                            dblEtdsOtherSources = dblEtdsOtherSources + Val(dtTable.Rows(i)("AmountClaimed").ToString)
                        Case Else
                            dblEtdsOthers = dblEtdsOthers + Val(dtTable.Rows(i)("AmountClaimed").ToString)
                    End Select

                    i = i + 1
                Loop
                AddRow("Less: TDS / TCS", "", "", "", "", "", "", "")

                If dblEtdsSalary > 0 Then
                    AddRow("from Salary", "", dblEtdsSalary, "", "", "", "", "")
                End If

                If dblEtdsResidentialProperty > 0 Then
                    AddRow("from House Property", "", dblEtdsResidentialProperty, "", "", "", "", "")
                End If

                If dblEtdsBussProfession > 0 Then
                    AddRow("from Business / Profession", "", dblEtdsBussProfession, "", "", "", "", "")
                End If

                If dblEtdsCapitalGain > 0 Then
                    AddRow("from Capital Gain", "", dblEtdsCapitalGain, "", "", "", "", "")
                End If
                If dblEtdsOtherSources > 0 Then
                    AddRow("from Other Sources", "", dblEtdsOtherSources, "", "", "", "", "")
                End If
                If dblEtdsSalesImmovable > 0 Then
                    AddRow("from Sales of Immovable Property u/s 194IA", "", dblEtdsSalesImmovable, "", "", "", "", "")
                End If
                If dblEtdsOthers > 0 Then
                    AddRow("Other than above", "", dblEtdsOthers, "", "", "", "", "")
                End If


                ' The total goes into Col3 of the row just added, with an underline, so the
                ' breakdown closes with one figure. With no TDS rows at all, the loop does nothing
                ' and the total lands on the Less: TDS / TCS header row itself.
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Col3") = dblTaxAfterTDS
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und3") = Line
            End If

            ' Followed by the net liability after TDS, read from the TaxAfterTDS column.
            AddRow("", "", "", dblNetTaxLiability, "", "", "", "")
        End If

        If dblAdvanceTax > 0 Then
            ' Only installments with a positive amount are fetched, in installment-number order.
            StrSql = "SELECT InstallmentNo, InstallmentPaid FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "' and InstallmentPaid>0 order by InstallmentNo"
            dtAdvTax.Clear()
            dtAdvTax = New DataTable
            dtAdvTax = GetTable(StrSql)
            ' Installments are itemised only when more than one was paid; a single payment is
            ' shown as one line. From 2017-18, installment numbers run 0 to 4, where 4 means paid
            ' after 15th March; before that they run 1 to 4. The column text is converted for the
            ' numeric Case tests, and an unmatched number keeps the previous label.
            If dtAdvTax.Rows.Count > 1 Then
                AddRow("Less: Advance Tax ", "", "", dblAdvanceTax, "", "", "", "")
                For i = 0 To dtAdvTax.Rows.Count - 1
                    If strAY >= "2017-18" Then
                        Select Case (dtAdvTax.Rows(i)("InstallmentNo").ToString)
                            Case 0
                                strAnnexure = "1st"
                            Case 1
                                strAnnexure = "2nd"
                            Case 2
                                strAnnexure = "3rd"
                            Case 3
                                strAnnexure = "4th"
                            Case 4
                                strAnnexure = "Paid after 15th March"
                        End Select
                    Else
                        Select Case (dtAdvTax.Rows(i)("InstallmentNo").ToString)
                            Case 1
                                strAnnexure = "1st"
                            Case 2
                                strAnnexure = "2nd"
                            Case 3
                                strAnnexure = "3rd"
                            Case 4
                                strAnnexure = "4th"
                        End Select
                    End If
                    ' The last installment is underlined and followed by the net tax payable.
                    If i = dtAdvTax.Rows.Count - 1 Then
                        AddRow(strAnnexure & " Installment", "", dtAdvTax.Rows(i)("InstallmentPaid"), "", "", "", Line, "")
                        AddRow("", "", "", dblNetTaxPayable, "", "", "", "")
                    Else
                        AddRow(strAnnexure & " Installment", "", dtAdvTax.Rows(i)("InstallmentPaid"), "", "", "", "", "")
                    End If
                Next

            Else
                ' A single installment shows the advance tax total in the outer column, followed
                ' by the net tax payable.
                AddRow("Less: Advance Tax ", "", "", dblAdvanceTax, "", "", 1, "")
                AddRow("", "", "", dblNetTaxPayable, "", "", "", "")
            End If
        End If

        'Add Interest
        If decInterestPayable > 0 Then
            AddRow("Add: Interest ", "", "", decInterestPayable, "", "", "", "")
            If dtInterestDetails.Rows.Count > 0 Then
                Dim dbl234ATotal As Double
                Dim dbl234BTotal As Double
                Dim dbl234CTotal As Double
                Dim dbl234FTotal As Double
                ' For each of 234A, 234B, 234C and 234F, a Tic value of 1 or more selects the
                ' user-entered amount; otherwise the system amount is used. For example,
                ' Int234BTic 1 with a user amount of 4500 and a system amount of 4800 prints 4500.
                If Val(dtInterestDetails.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                    dbl234ATotal = Val(dtInterestDetails.Rows(0).Item("Int234AUser").ToString)
                Else
                    dbl234ATotal = Val(dtInterestDetails.Rows(0).Item("Int234ASystem").ToString)
                End If
                If Val(dtInterestDetails.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                    dbl234BTotal = Val(dtInterestDetails.Rows(0).Item("Int234BUser").ToString)
                Else
                    dbl234BTotal = Val(dtInterestDetails.Rows(0).Item("Int234BSystem").ToString)
                End If
                If Val(dtInterestDetails.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                    dbl234CTotal = Val(dtInterestDetails.Rows(0).Item("Int234CUser").ToString)
                Else
                    dbl234CTotal = Val(dtInterestDetails.Rows(0).Item("Int234CSystem").ToString)
                End If
                If Val(dtInterestDetails.Rows(0).Item("Int234FTic").ToString) >= 1 Then
                    dbl234FTotal = Val(dtInterestDetails.Rows(0).Item("Int234FUser").ToString)
                Else
                    dbl234FTotal = Val(dtInterestDetails.Rows(0).Item("Int234FSystem").ToString)
                End If
                If dbl234ATotal > 0 Then
                    ' The 234A line needs an Interest234A row with a positive interest amount. Its
                    ' month count comes from NoOfMonth.
                    StrSql = "Select IntrestAmount,NoOfMonth FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
                    dtTable = New DataTable
                    dtTable = GetTable(StrSql)

                    If dtTable.Rows.Count > 0 Then
                        If Val(dtTable.Rows(0).Item("IntrestAmount").ToString) > 0 Then
                            AddRow("u/s 234A" & "(for " & Val(dtTable.Rows(0).Item("NoOfMonth").ToString).ToString & " months)", "", dbl234ATotal, "", "", "", "", "")
                        End If
                    End If

                End If
                If dbl234BTotal > 0 Then
                    ' The 234B month count is the number of rows in Interest234B, so five rows
                    ' print "for 5 months".
                    StrSql = "Select Count(Month) FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
                    Dim dblIntOn234B As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    AddRow("u/s 234B" & "(for " & dblIntOn234B.ToString & " months)", "", dbl234BTotal, "", "", "", "", "")
                End If
                If dbl234CTotal > 0 Then
                    AddRow("u/s 234C", "", dbl234CTotal, "", "", "", "", "")
                End If
                If dbl234FTotal > 0 Then
                    AddRow("u/s 234F", "", dbl234FTotal, "", "", "", "", "")
                End If
            End If
        End If

        ' The detailed interest working in Sec 10 is added only when blnShowInterestAgriWorking is
        ' set. It always uses the system-computed amounts, even where the summary above printed
        ' user amounts, so its total can differ from the Add: Interest line.
        If decInterestPayable > 0 And blnShowInterestAgriWorking Then
            If dtInterestDetails.Rows.Count > 0 Then
                Dim dblIntU234A As Double
                Dim dblIntU234B As Double
                Dim dblIntU234C As Double
                dblIntU234A = dtInterestDetails.Rows(0).Item("Int234ASystem").ToString
                dblIntU234B = dtInterestDetails.Rows(0).Item("Int234BSystem").ToString
                dblIntU234C = dtInterestDetails.Rows(0).Item("Int234CSystem").ToString

                Sec = 10
                If dblIntU234A > 0 Then
                    dtTable.Clear()
                    dtTable = New DataTable
                    StrSql = "Select * FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
                    dtTable = GetTable(StrSql)
                    ' Rows with a null interest amount are skipped. A missing month count prints
                    ' as 0 and a missing rate as 1. The last row's amount goes in the outer column
                    ' and the others in the inner one.
                    For i = 0 To dtTable.Rows.Count - 1
                        If Not IsDBNull(dtTable.Rows(i).Item("IntrestAmount")) Then
                            Dim strNoOfMonths = IIf(IsDBNull(dtTable.Rows(i).Item("NoOfMonth")), "0", dtTable.Rows(i).Item("NoOfMonth").ToString)
                            Dim strRate = IIf(IsDBNull(dtTable.Rows(i).Item("Rate")), "1", dtTable.Rows(i).Item("Rate").ToString)
                            If i = dtTable.Rows.Count - 1 Then
                                AddRow("Interest u/s 234A on Rs." & dtTable.Rows(i).Item("TaxAmount").ToString & " @ " & strRate + "% for " + strNoOfMonths.ToString + " month(s)", "", "", dtTable.Rows(i).Item("IntrestAmount"), "", "", "", "")
                            Else
                                AddRow("Interest u/s 234A on Rs." & dtTable.Rows(i).Item("TaxAmount").ToString & " @ " & strRate + "% for " + strNoOfMonths.ToString + " month(s)", "", dtTable.Rows(i).Item("IntrestAmount"), "", "", "", "", "")
                            End If
                        End If
                    Next
                End If
                If dblIntU234B > 0 Then
                    dtTable.Clear()
                    dtTable = New DataTable
                    StrSql = "Select * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
                    dtTable = GetTable(StrSql)
                    ' Only the last Interest234B row is used, for its balance payable. The month
                    ' count equals the row count, so six rows print 6 month(s).
                    i = dtTable.Rows.Count - 1
                    AddRow("Interest u/s 234B on Rs." & dtTable.Rows(i).Item("BalTaxPayable").ToString & " @ 1% for " & (i + 1).ToString & " month(s)", "", "", dblIntU234B, "", "", "", "")
                End If
                If dblIntU234C > 0 Then
                    Dim intAdvanceTax234c As Integer = 0
                    ' The 234C working is read from the advance-tax grid on frmTaxDetail, skipping
                    ' rows whose column 5 value is 0. Rows at index 3 and 4 print 1 month; the
                    ' others print 3 months. The column 6 amounts are summed into an Integer, and
                    ' the total is written into Col3 of the last row added.
                    For i = 0 To frmTaxDetail.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                        Dim dblDate As Object
                        dblDate = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 5).Value
                        If Val(dblDate) = 0 Then
                            Continue For
                        End If
                        Dim dblTax As Object
                        dblTax = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 6).Value
                        Dim strInstallement As Object
                        strInstallement = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 2).Value
                        If i = 4 Or i = 3 Then
                            AddRow("Interest u/s 234C on Rs." & dblDate.ToString & " @ 1% for 1 month(s)", "", dblTax, "", "", "", "", "")
                        Else
                            AddRow("Interest u/s 234C on Rs." & dblDate.ToString & " @ 1% for 3 month(s)", "", dblTax, "", "", "", "", "")
                        End If
                        intAdvanceTax234c = intAdvanceTax234c + dblTax
                    Next
                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Col3") = intAdvanceTax234c
                End If

                ' The closing line adds the three system amounts, so a user override of 234A, 234B
                ' or 234C is not reflected in this total.
                AddRow("Interest", "", "", dblIntU234A + dblIntU234B + dblIntU234C, "", "", "", "")
            End If

        End If
        ' Sec returns to 9 for the closing payable lines. Whether S.A. tax appears before or after
        ' the payable line depends on TaxPaidBeforeSA: when it is non-zero the tax is deducted
        ' first, and when it is zero the tax is listed afterwards.
        Sec = 9
        If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) <> 0 Then
            If decSAPaid > 0 Then
                AddRow("Less S.A. Tax Paid", "", "", decSAPaid, "", "", 1, "")
            End If
        End If

        ' A non-negative SAPayable prints as payable and a negative one as refundable. Both are
        ' passed through RoundNumberToNearest10 with their sign.
        If decTaxPayableSAPaid >= 0 Then
            AddRow("Tax Payable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(decTaxPayableSAPaid), "", "", "", "")
        Else

            AddRow("Tax Refundable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(decTaxPayableSAPaid), "", "", "", "")
        End If
        If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) = 0 Then
            If decSAPaid > 0 Then
                AddRow("S.A. Tax Paid", "", "", decSAPaid, "", "", "", "")
            End If
        End If

        ' The balance line is chosen by the sign of TaxOrRefund, and 0 counts as payable.
        If decRefundABal >= 0 Then
            AddRow("Balance Tax Payable", "", "", decRefundABal, "", "", "", "")
        End If
        If decRefundABal < 0 Then
            AddRow("Balance Tax Refundable", "", "", decRefundABal, "", "", "", "")
        End If

        ' From 2026-27, with a rebate under the new regime and regular income above 1200000, a
        ' marginal-relief working is appended, e.g. income 1210000 gives an excess of 10000. When
        ' agricultural income exceeds 5000, the second item is derived instead: tax 70000, tax
        ' after rebate 15000 and excess 10000 give 65000.
        If dblRebate > 0 Then
            If blnNewTaxRegime = True Then
                If strAY >= "2026-27" And dblRegularIncome > 1200000 Then
                    If dblAgriIncome > 5000 Then
                        AddRow("• Rebate u/s 87A Applicable on Tax on Regular Income only" & vbCrLf & "                                 (If Agriculture income more than 5000)", "", "", "", "", "", "", "")
                        AddRow("1) Regular Income", dblRegularIncome, "", "", "", "", "", "")
                        AddRow("2) Tax on Regular Income", (dblTaxOnRegularIncome - (dblTaxAfterRebate - (dblRegularIncome - 1200000))), "", "", "", "", "", "")
                        AddRow("3) Excess income above Rs.12,00,000", (dblRegularIncome - 1200000), "", "", "", "", "", "")
                        AddRow("4) Rebate available u/s. 87A[2-3] ", (dblRebate), "", "", "", "", "", "")
                    Else
                        AddRow("• Marginal Relief u/s 87A for New Tax Regime u/s 115BAC (1A)", "", "", "", "", "", "", "")
                        AddRow("1)Regular Income", (dblRegularIncome), "", "", "", "", "", "")
                        AddRow("2) Tax Liability before claiming rebate u/s. 87A", dblTaxOnRegularIncome, "", "", "", "", "", "")
                        AddRow("3) Excess income above Rs.12,00,000", dblRegularIncome - 1200000, "", "", "", "", "", "")
                        AddRow("4) Rebate available u/s. 87A [2-3]", (dblRebate), "", "", "", "", "", "")
                        AddRow("5) Net tax payable after rebate [2-4]", (dblTaxAfterRebate), "", "", "", "", "", "")
                    End If
                End If
            End If

        End If
        ' The surcharge working is shown only when blnShowSurchargeCalc is set. The
        ' marginal-relief table repeats total income rounded to the nearest 10, the tax after
        ' rebate, the full surcharge, the relief (full minus net) and the net surcharge.
        If blnShowSurchargeCalc = True Then
            If strSurchargesCalculation <> "" And dblSurchargeTotal > 0 Then
                AddRow("# Surcharge Calculation" & "-[ " & strSurchargesCalculation & "]", "", "", "", "", "", "", "")
            End If

            If blnMarginalReliefOnSurcharge = True Then
                AddRow("# Surcharge Calculation As Per Marginal Relief", "", "", "", "", "", "", "")
                AddRow("Total Income", "", Math.Round((dblIncomeBeforeAdjustment + dblLTCG112A) / 10) * 10, "", "", "", "", "")
                AddRow("Total tax", "", dblTaxAfterRebate, "", "", "", "", "")
                AddRow("Surcharge@" & strSCRate.ToString & "on Total Tax ", "", Math.Round(dblTempTotalSurCharge).ToString, "", "", "", "", "")
                AddRow("Marginal Relief", "", Math.Round(dblTempTotalSurCharge - dblSurchargeTotal).ToString, "", "", Line, "", "")
                AddRow("Net Surcharge ", "", dblSurchargeTotal.ToString, "", "", "", "", "")
                ' The note is fixed text. ChrW(160) inserts non-breaking spaces so its words stay
                ' together when the line wraps.
                AddRow("Note-Marginal Relief=Calculated" & ChrW(160) & "Surcharge−70%×(Total Income−Threshold" & ChrW(160) & "for" & ChrW(160) & "surcharge*)" & vbCrLf & "*Threshold for Surcharge: The income level at which the surcharge starts (e.g., ₹50 lakh, ₹1 crore, etc.)", "", "", "", "", "", "", "")
            End If
        End If

        Dim dblTotalExcessTax As Double
        Dim dblLTCG20WithIndexIncome As Double
        Dim dblLTCG20WithIndexIncomeTax As Double
        Dim dblLTCG125WithoutIndexIncome As Double
        Dim dblLTCG125WithoutIndexIncomeTax As Double

        ' Five separate sums over capitalGain rows with a positive LTCGApplicable feed the
        ' comparison table. Each sum returns 0 through Val when there are no rows.
        StrSql = "Select Sum(LTCGApplicable) As ExcessTax from capitalGain where LTCGApplicable > 0 and AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dblTotalExcessTax = Val(GetSqlvalue(StrSql, Nothing))

        StrSql = "Select Sum(LTCG20WithIndex) As LTCG20IncomeWithIndex from capitalGain where LTCGApplicable > 0 and AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dblLTCG20WithIndexIncome = Val(GetSqlvalue(StrSql, Nothing))

        StrSql = "Select Sum(LTCG20WithIndexTax) As LTCG20IncomeWithIndexTax from capitalGain where LTCGApplicable > 0 and AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dblLTCG20WithIndexIncomeTax = Val(GetSqlvalue(StrSql, Nothing))

        StrSql = "Select Sum(LTCG125WithoutIndex) As LTCG125IncomeWithoutIndex from capitalGain where LTCGApplicable > 0 and AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dblLTCG125WithoutIndexIncome = Val(GetSqlvalue(StrSql, Nothing))

        StrSql = "Select Sum(LTCG125WithoutIndexTax) As LTCG125IncomeWithoutIndexTax from capitalGain where LTCGApplicable > 0 and AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dblLTCG125WithoutIndexIncomeTax = Val(GetSqlvalue(StrSql, Nothing))

        If blnShowSlabRate = True Then
            ' The table is shown only when the summed LTCGApplicable is positive. It recomputes
            ' 12.5% of decLTCG125, rounded (400000 gives 50000), and lists the excess as a
            ' deduction. The final payable line prints the stored decTaxLTCG125 rather than the
            ' difference.
            If dblTotalExcessTax > 0 Then
                AddRow("", "", "", "", "", "", "", "")
                AddRow("•Tax Calculation For Land/Building-Where acquisition is before 23rd July 2024 and transfer is on or after 23rd July 2024 (for resident Individual/HUF only)", "", "", "", "", "", "", "")
                AddRow("----As per Capital Gain Head----", "", "", "", "", "", "", "")
                AddRow("", "", "", "", "", "", "", "")
                AddRow("(A) Tax on LTCG Income without Indexation(" & dblLTCG125WithoutIndexIncome.ToString & ")@12.5%", dblLTCG125WithoutIndexIncomeTax, "", "", "", "", "", "")
                AddRow("", "", "", "", "", "", "", "")
                AddRow("(B) Tax on LTCG Income with Indexation(" & dblLTCG20WithIndexIncome.ToString & ")@20%", dblLTCG20WithIndexIncomeTax, "", "", "", "", "", "")
                AddRow("", "", "", "", "", "", "", "")
                ' Und1 underlines the inner column of the blank row just added, separating the two
                ' figures above from the excess amount.
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                AddRow("(C) Excess Tax amount to be ignore, If (A)>(B) then [(A)-(B)]", dblTotalExcessTax, "", "", "", "", "", "")
                AddRow("", "", "", "", "", "", "", "")
                AddRow("---As per Tax Details----", "", "", "", "", "", "", "")
                AddRow("", "", "", "", "", "", "", "")
                AddRow(" Actual Tax on LTCG (" & decLTCG125.ToString & ") @ 12.5%", IIf(Math.Round(decLTCG125 * 0.125) > 0, Math.Round(decLTCG125 * 0.125), 0), "", "", "", "", "", "")
                AddRow("", "", "", "", "", "", "", "")
                AddRow(" Less:Excess Tax(C) amount", dblTotalExcessTax, "", "", "", "", "", "")
                AddRow("", "", "", "", "", "", "", "")
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                AddRow("• Actual Tax payable on LTCG (" & decLTCG125.ToString & ") @ 12.5%", decTaxLTCG125, "", "", "", "", "", "")

            End If
        End If

        ' Enclosures not taken by any tax line are appended as numbered rows built directly on
        ' dtReport and tagged with the current Sec, which is 9 by now. With five enclosures of
        ' which two were used, items 3 to 5 are added.
        If Not aryEnclosure Is Nothing Then

            For intSlNo As Integer = icnt To aryEnclosure.Length - 1
                drReport = dtReport.NewRow
                drReport.Item("Sec") = Sec
                drReport.Item("AssesseeNo") = intAssesseeNo
                drReport.Item("AY") = strAY
                drReport.Item("Encloser") = (intSlNo + 1).ToString & ". " & aryEnclosure(intSlNo)
                dtReport.Rows.Add(drReport)
            Next
        End If

        'ITR-U report
        StrSql = "select Incsal,Inchp,IncBp,Inccg,Incothe,TotaddInc,Updretu,Totinc,TotBTI,Amtpay,Amtref,Amtvalidret,Refuclaime,Totrefissue,Retofinc,Regasstax,Refuissue ,Refunotissue,Addinc,Netmt,Taxpaid,Taxdue,IntUS234B from ITRU where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        ' ITR-U figures come from a single ITRU row. The first character of Updretu picks the
        ' percentage shown in the additional-tax label: 1, 2 and 3 give 25%, 50% and 60%, and
        ' anything else gives 70%. The amount itself is the stored Addinc.
        dtITRU = GetTable(StrSql)
        If dtITRU.Rows.Count > 0 Then
            If dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("1") Then
                AddRow("Additional Tax u/s 140B [25% *( Tax payable - penalty u/s 234F)] ", "", "", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            ElseIf dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("2") Then
                AddRow("Additional Tax u/s 140B [50% *( Tax payable - penalty u/s 234F)] ", "", "", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            ElseIf dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("3") Then
                AddRow("Additional Tax u/s 140B [60% *( Tax payable - penalty u/s 234F)] ", "", "", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            Else
                AddRow("Additional Tax u/s 140B [70% *( Tax payable - penalty u/s 234F)] ", "", "", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            End If
            AddRow("Total Tax Payable", "", "", dtITRU.Rows(0).Item("Netmt").ToString, "", "", "", "")
            AddRow("Tax paid u/s 140B", "", "", dtITRU.Rows(0).Item("Taxpaid").ToString, "", "", Line, "")
            AddRow("Tax due", "", "", dtITRU.Rows(0).Item("Taxdue").ToString, "", "", "", "")
            ' The detailed working in Sec 12 is added only once frmITR_U has a window handle, that
            ' is, after that form has been created.
            If frmITR_U.IsHandleCreated Then
                Sec = 12
                ' With no additional income, the block prints a single zero line. Otherwise, each
                ' non-zero head is listed, then the total additional income and the income as per
                ' the last valid return.
                If Val(dtITRU.Rows(0).Item("TotaddInc").ToString) <> 0 Then
                    AddRow("1. Additional Income -", "", "", "", "", "", "", "")
                    If Val(dtITRU.Rows(0).Item("Incsal").ToString) <> 0 Then
                        AddRow("Income From Salary", dtITRU.Rows(0).Item("Incsal").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("Inchp").ToString) <> 0 Then
                        AddRow("Income From House Property", dtITRU.Rows(0).Item("Inchp").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("IncBp").ToString) <> 0 Then
                        AddRow("Income From Business Or Profession", dtITRU.Rows(0).Item("IncBp").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("Inccg").ToString) <> 0 Then
                        AddRow("Income From Capital Gains", dtITRU.Rows(0).Item("Inccg").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("Incothe").ToString) <> 0 Then
                        AddRow("Income From Other Sources", dtITRU.Rows(0).Item("Incothe").ToString, "", "", "", "", "", "")
                    End If
                    AddRow("Total Additional Income", "", dtITRU.Rows(0).Item("TotaddInc").ToString, "", "", "", "", "")
                    AddRow("B) Total income as per last valid return", "", dtITRU.Rows(0).Item("Totinc").ToString, "", "", "", "", "")
                Else
                    AddRow("1. Additional Income", 0, "", "", "", "", "", "")
                End If
                AddRow("2.Total income", "", dtITRU.Rows(0).Item("TotBTI").ToString, "", "", "", "", "")
                ' When interest u/s 234B on refunds is positive, the payable and refundable
                ' figures carry explanatory notes. decRefundABal is negated for the refund note,
                ' so a refundable balance of -5000 reads as 5000.
                If Val(dtITRU.Rows(0).Item("IntUS234B").ToString) > 0 Then
                    If Val(dtITRU.Rows(0).Item("Amtpay").ToString) > 0 Then
                        AddRow("3. Tax payable on Total Income*", dtITRU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                        AddRow("* Balance Tax Payable(" & decRefundABal.ToString & ")+Int u/s 234B on Refund issued by DIT( " & dtITRU.Rows(0).Item("IntUS234B").ToString & ")", "", "", "", "", "", "", "")
                        AddRow("4. Amount refundable", dtITRU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("Amtref").ToString) > 0 Then
                        AddRow("3. Tax payable On Total Income", dtITRU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                        AddRow("4. Amount refundable*", dtITRU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")
                        decRefundABal = -decRefundABal
                        AddRow("* Balance Tax Refundable(" & decRefundABal.ToString & ")- Int u/s 234B on Refund issued by DIT( " & dtITRU.Rows(0).Item("IntUS234B").ToString & ")", "", "", "", "", "", "", "")
                    End If
                Else
                    AddRow("3. Tax payable On Total Income", dtITRU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                    AddRow("4. Amount refundable", dtITRU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")
                End If


                ' Items 5 to 8 are printed from the ITRU columns without any test, so zero values
                ' also appear.
                AddRow("5. Tax payable on the basis of last valid Return", dtITRU.Rows(0).Item("Amtvalidret").ToString, "", "", "", "", "", "")
                AddRow("6.(i) Refund claimed as per last valid return", dtITRU.Rows(0).Item("Refuclaime").ToString, "", "", "", "", "", "")
                AddRow("6.(ii)Total Refund issued as per last valid return, if any (including interest u/s 244A received)", dtITRU.Rows(0).Item("Totrefissue").ToString, "", "", "", "", "", "")
                AddRow("7. Fee for default in furnishing return of income u/s 234F", dtITRU.Rows(0).Item("Retofinc").ToString, "", "", "", "", "", "")
                AddRow("8. Regular Assessment Tax", dtITRU.Rows(0).Item("Regasstax").ToString, "", "", "", "", "", "")
                ' Item 9 shows Refuissue when it is positive, and Refunotissue otherwise.
                If Val(dtITRU.Rows(0).Item("Refuissue").ToString) > 0 Then
                    AddRow("9i. Aggregate Tax liability on additional income [3+6ii-(5+8+4)])", dtITRU.Rows(0).Item("Refuissue").ToString, "", "", "", "", "", "")
                Else
                    AddRow("9ii. Aggregate Tax liability on additional income [3+6i–(5+8+4)])", dtITRU.Rows(0).Item("Refunotissue").ToString, "", "", "", "", "", "")
                End If
                ' Item 10 repeats the additional tax using the same Updretu percentage rule, here
                ' with the underline in the fifth argument position.
                If dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("1") Then
                    AddRow("10. Additional Tax liability on updated income [25% of (9-7)]", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                ElseIf dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("2") Then
                    AddRow("10. Additional Tax liability on updated income [50% of (9-7)]", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                ElseIf dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("3") Then
                    AddRow("10. Additional Tax liability on updated income [60% of (9-7)]", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                Else
                    AddRow("10. Additional Tax liability on updated income [70% of (9-7)]", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                End If
                AddRow("11. Net Tax payable (9+10)", "", dtITRU.Rows(0).Item("Netmt").ToString, "", "", "", "", "")
                AddRow("12. Tax paid u/s 140B", "", dtITRU.Rows(0).Item("Taxpaid").ToString, "", "", Line, "", "")
                AddRow("13. Tax due (11-12)", "", dtITRU.Rows(0).Item("Taxdue").ToString, "", "", Line, "", "")
            End If
        End If
        dtITRU.Clear()
        ' dtReport, now holding every section added above, is passed to UpdateDataSet with the
        ' same select text that loaded it.
        UpdateDataSet(strReportSql, dtReport)

    End Sub

End Class
