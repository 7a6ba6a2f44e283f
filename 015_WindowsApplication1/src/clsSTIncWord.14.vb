' Builds the tax-computation section of a Word report for one assessee and assessment year by
' appending rows to a DocIO table through AddRowWithData. STTaxDetails reads figures already
' computed into the shared dtTaxDetails row, and looks up further detail in database tables keyed
' by intAssesseeNo and strAY. It also reads some values straight from frmTaxDetail and frmITR_U.
' Rows go out in a fixed order: enclosures heading, income and losses, regular and special-rate
' tax, rebate, surcharge, cess, relief, credit, TDS, advance tax, interest, self-assessment,
' marginal relief and updated-return figures. Shared state such as Sec, strSql and dtReport is
' overwritten along the way. Enclosure texts loaded first are used up one per special-rate tax
' line, and the ones left over become report rows at the end.
Imports System.Data.OleDb
Imports BriteRex
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports WindowsApplication1.BriteRexMain


Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Appends every computation row to ComputationTable, which is passed ByRef but only added to.
    ''' Preconditions: dtTaxDetails must hold a row at index 0, and InterestDetails must hold a row
    ''' for this assessee and AY, because both are read through Rows(0) without a count check. Most
    ''' amounts go through Val, so a blank or non-numeric column reads as 0 and its row is skipped
    ''' by the "&gt; 0" tests that guard most lines below.
    ''' </summary>
    Private Shared Sub STTaxDetails(ByRef ComputationTable As IWTable)
        ' Tax figures for the special-rate heads, filled from TaxDetailsOther by description. Any
        ' head that has no matching row stays at the Double default of 0, so its tax line is never
        ' written.
        Dim dblaTx, dblaTaxAtCG15, dblaTaxAtCG30 As Double
        Dim dblaTaxBBE, dblaTaxBBF, dblaTaxA, dblaTaxE As Double
        Dim dblaTaxBBG As Double
        Dim dblaTaxBBDA, dblTaxBBD, dblaTxA As Double
        Dim dblBookProfit, dblMat As Double
        Dim dblaIncomeCG15, dblaIncomeCG30, dblaIncomeA As Double
        Dim dblAgriRecp As Double
        Dim dblAgriExp As Double
        Dim dblAgriInc As Double
        Dim sngNetProfit As Double
        Dim dblTaxOnAOPIncome As Double, dblTaxLTCG As Double, dblTaxFromOtherIncome As Double
        Dim dblTaxOnTotalIncome As Double, dblTaxLTCG20 As Double, dblTaxLTCG112A As Double, dblTaxPlusSurcharge As Double
        Dim dblSurcharge As Double, dblEduCess As Double, dblTaxPlusSurchargePlusCess As Double, dblRelief As Double, dblTaxAftRelief As Double, dblTDSTCS As Double, dblTaxAfterTDS As Double
        Dim dblAdvTaxPaid As Double, dblSAPayable As Double, dblSAPaid As Double, dblNetTaxPayable As Double, dblInterestPayable As Double
        Dim dblRebate88E As Double, dblTaxAfterRebate As Double, dblCasualInc, dblTaxOrRefund, dblTaxCredit As Double
        Dim dblTaxAftReliefAndCredit As Double
        Dim dblTotalOtherTDS As Double
        Dim dblTaxFromSalary As Double
        Dim dblTaxFromHP As Double
        Dim dblTaxFromBP As Double
        Dim dbltaxfromcapgain As Double
        Dim dblotherTDS As Double
        Dim dblTaxBeforeDeByCharge As Double
        Dim dblStcTaxOnCasualInc As Double
        Dim i As Integer
        ' Loss totals are held as positive amounts; each one only produces a row when it is above
        ' zero.
        Dim totalBroughtFwdLossAdjusted As Double
        Dim totalIncome As Double
        Dim rowResults() As DataRow
        Dim dblTaxableIncomeAftrSetoff As Double
        Dim dblDeductionTot As Double
        Dim dblsbiBusinessInc44AD As Double
        Dim dblLTCGAfter As Double
        Dim dblDeductibleAmtTotal As Double
        Dim dblSTCG111A As Double
        Dim dblIncTrust As Double
        ' Holds several unrelated strings over its lifetime: the AOP shares flag, then the
        ' regular-tax label prefix, then the advance-tax installment ordinal.
        Dim rti As String
        Dim strReportSql As String
        Dim dt As DataTable
        Dim dtIntDetails As DataTable
        Dim dblBussinessLoss As Double
        Dim dblHPLoss As Double
        Dim dblSplLoss As Double
        Dim dblRHLoss As Double
        Dim dblDepLoss As Double
        Dim dblBussAllowance As Double
        Dim dbl10Loss As Double
        Dim dbl20Loss As Double
        Dim dblSC15Loss As Double
        Dim dblSC30Loss As Double
        Dim dblSCOtherLoss As Double
        Dim BusinessLoss As Double
        Dim dblSpeulativeLoss As Double
        Dim dtARN As DataTable
        Dim blnAOPShared As Boolean
        Dim dblRemuneration As Double
        Dim dblAOPInterest As Double
        ' Written just before each special-rate tax row and cleared right after it. It holds the
        ' enclosure text that goes with that row.
        Dim strVDATaxClause = String.Empty
        Dim dtTaxEncloser As DataTable
        ' Grown one slot per enclosure row by ReDim Preserve. It stays Nothing when the assessee
        ' has no enclosures, and the check just before the final loop relies on that.
        Dim strEnclosure() As String
        ' Index of the next unused enclosure. Each special-rate tax row that is written moves it
        ' forward by one, and the final loop writes only the enclosures from this index onward.
        Dim j As Short = 0
        Dim blnEnclEx As Boolean = False
        Dim drRow As DataRow
        ' Loads the enclosure descriptions for this assessee and AY. AddRowWithData writes the
        ' section heading first, whether or not any enclosures exist.
        strSql = "Select EnclosureDes From Enclosure where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        dtTaxEncloser = GetTable(strSql)
        AddRowWithData(ComputationTable, "Enclosures And Tax Computation", , , , False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        If dtTaxEncloser.Rows.Count > 0 Then
            blnEnclEx = True
            For i = 0 To dtTaxEncloser.Rows.Count - 1
                ' ReDim Preserve keeps earlier entries while growing the array to i + 1 elements.
                ' Three rows give indexes 0, 1 and 2.
                ReDim Preserve strEnclosure(i)
                strEnclosure(i) = dtTaxEncloser.Rows(i)("EnclosureDes").ToString
            Next
        End If
        ' Reset drops the rows and columns of the enclosure table once its texts are copied into
        ' strEnclosure.
        dtTaxEncloser.Reset()

        ' Sec marks which report section the rows that follow belong to. It is changed before
        ' later groups, and the enclosure rows at the end take whatever value it holds at that
        ' point.
        Sec = 6
        ' Deletes earlier report rows for sections 6, 8, 9, 10 and 12 of this assessee and AY, so
        ' that a second run does not pile up duplicates.
        strSql = "DELETE FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10,12)" &
                 " AND AssesseeNo = " & intAssesseeNo.ToString &
                 " AND AY = '" & strAY & "';"
        RunSql(strSql)

        ' Runs after the delete, so it returns no rows for these sections. Its purpose is to give
        ' dtReport the report table's columns, which NewRow relies on when the leftover enclosures
        ' are added at the end.
        strReportSql = "SELECT * FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10)" &
                 " AND AssesseeNo = " & intAssesseeNo.ToString &
                 " AND AY = '" & strAY & "';"
        dtReport.Clear()
        dtReport = GetTable(strReportSql)

        ' Copies the precomputed income and loss figures from row 0 of dtTaxDetails. Val turns a
        ' blank or DBNull-derived "" into 0.
        dblTaxableIncomeAftrSetoff = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString)
        totalBroughtFwdLossAdjusted = Val(dtTaxDetails.Rows(0)("TotLossSetOff").ToString)
        dblDeductionTot = Val(dtTaxDetails.Rows(0)("Deduction").ToString)
        dblCasualInc = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString)
        dblsbiBusinessInc44AD = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
        dblLTCGAfter = Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
        dblDeductibleAmtTotal = Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString)
        dblSTCG111A = Val(dtTaxDetails.Rows(0)("STCG111A").ToString)
        dblAgriInc = Val(dtTaxDetails.Rows(0)("AgriIncome").ToString)
        dblAgriRecp = Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString)
        dblAgriExp = Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString)

        ' Copies the tax chain in the order it is computed: tax on income, rebate, surcharge,
        ' cess, relief, TDS, advance tax and net payable. These totals are displayed as stored;
        ' they are not worked out again here.
        dblTaxOnTotalIncome = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString)
        dblTaxLTCG = Val(dtTaxDetails.Rows(0)("LTCGTax").ToString)
        dblRebate88E = Val(dtTaxDetails.Rows(0)("Rebate88E").ToString)
        dblTaxAfterRebate = Val(dtTaxDetails.Rows(0)("TaxAfterRebate").ToString)
        dblSurcharge = Val(dtTaxDetails.Rows(0)("Surcharge").ToString)
        dblTaxPlusSurcharge = Val(dtTaxDetails.Rows(0)("TaxPlusSurcharge").ToString)
        dblEduCess = Val(dtTaxDetails.Rows(0)("EduCess").ToString)
        dblTaxPlusSurchargePlusCess = Val(dtTaxDetails.Rows(0)("TaxPlusCess").ToString)
        dblRelief = Val(dtTaxDetails.Rows(0)("Relief").ToString)
        dblTaxAftRelief = Val(dtTaxDetails.Rows(0)("TaxAftRelief").ToString)
        dblTDSTCS = Val(dtTaxDetails.Rows(0)("TDSTCS").ToString)
        dblTaxAfterTDS = Val(dtTaxDetails.Rows(0)("TaxAfterTDS").ToString)
        dblAdvTaxPaid = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
        dblNetTaxPayable = Val(dtTaxDetails.Rows(0)("NetTaxPayable").ToString)
        ' The self-assessment amount goes through RoundNumberToNearest10 before it is shown as
        ' "Tax Payable (rounded off u/s 288B)". Its sign later decides between the payable and
        ' refundable labels.
        dblSAPayable = RoundNumberToNearest10(Val(dtTaxDetails.Rows(0)("SAPayable").ToString))
        dblSAPaid = Val(dtTaxDetails.Rows(0)("SAPaid").ToString.ToString)
        ' S.A. paid shown in the report includes TaxPaidBeforeSA. For example, SAPaid 4,000 plus
        ' TaxPaidBeforeSA 1,000 is shown as 5,000.
        dblSAPaid = dblSAPaid + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
        dblTaxOrRefund = Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
        dblTaxCredit = Val(dtTaxDetails.Rows(0)("TaxCredit").ToString)
        dblTaxAftReliefAndCredit = Val(dtTaxDetails.Rows(0)("TaxAftReliefAndCredit").ToString)
        dblInterestPayable = Val(dtTaxDetails.Rows(0)("InterestPayable").ToString)
        ' Gross total income starts as the sum of current-year income from CurrSetOff plus casual
        ' income. The TaxDetailsOther loop below then adds three special-rate incomes to it.
        strSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        totalIncome = Val(GetSqlvalue(strSql))
        totalIncome = totalIncome + dblCasualInc

        strSql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strSql)
        Dim strincomeTaxDetOther As String
        ' Maps each TaxDetailsOther row to a variable by its exact Description text. A description
        ' with different spelling matches no Case and is ignored. Only the 115BBDA, 115BBE and
        ' 115A(1)(a)(i) cases add their Income to totalIncome; the other cases keep only the tax
        ' (and the income for the two STCG rates).
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                strincomeTaxDetOther = dt.Rows(i)("Description").ToString
                Select Case strincomeTaxDetOther
                    Case "Regular Income"
                        ' For "Regular Income", the income goes into dblTaxOnAOPIncome and the tax
                        ' into dblTaxFromOtherIncome. These two feed the "Regular Income" row and
                        ' the regular tax row.
                        dblTaxOnAOPIncome = Val(dt.Rows(i)("Income").ToString)
                        dblTaxFromOtherIncome = Val(dt.Rows(i)("Tax").ToString)
                    Case "STCG Taxable@15%"
                        dblaIncomeCG15 = Val(dt.Rows(i)("Income").ToString)
                        dblaTaxAtCG15 = Val(dt.Rows(i)("Tax").ToString)
                    Case "STCG Taxable@30%"
                        dblaIncomeCG30 = Val(dt.Rows(i)("Income").ToString)
                        dblaTaxAtCG30 = Val(dt.Rows(i)("Tax").ToString)
                    Case "Winning Receipts"
                        dblStcTaxOnCasualInc = Val(dt.Rows(i)("Tax").ToString)
                    Case "u/s 115BBD"
                        dblTaxBBD = Val(dt.Rows(i)("Tax").ToString)
                    Case "Dividend u/s 115BBDA"
                        dblaTaxBBDA = Val(dt.Rows(i)("Tax").ToString)
                        totalIncome = totalIncome + Val(Val(dt.Rows(i)("Income").ToString))
                    Case "Deemed Income u/s 115BBE"
                        dblaTaxBBE = Val(dt.Rows(i)("Tax").ToString)
                        totalIncome = totalIncome + Val(Val(dt.Rows(i)("Income").ToString))
                    Case "Income u/s 115BBF"
                        dblaTaxBBF = Val(dt.Rows(i)("Tax").ToString)
                    Case "u/s 115A(1)(b)(A)"
                        dblaTx = Val(dt.Rows(i)("Tax").ToString)
                    Case "Investment Income u/s 115E(a)"
                        dblaTaxE = Val(dt.Rows(i)("Tax").ToString)
                    Case "Carbon Credits u/s 115BBG"
                        dblaTaxBBG = Val(dt.Rows(i)("Tax").ToString)
                    Case "Dividends u/s 115A(1)(a)(i)"
                        dblaTaxA = Val(dt.Rows(i)("Tax").ToString)
                        totalIncome = totalIncome + Val(Val(dt.Rows(i)("Income").ToString))
                End Select
            Next
        End If
        dt.Reset()
        ' The column name is spelled Desctiption in the query and must match the table. LTCG10 and
        ' LTCG112A rows are added together into one "@ 10%" tax. An LTCG20 row is assigned, so if
        ' several are present the last one read wins.
        strSql = "select Desctiption,Tax from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strSql)
        For i = 0 To dt.Rows.Count - 1

            If dt.Rows(i)("Desctiption").ToString = "LTCG10" Or dt.Rows(i)("Desctiption").ToString = "LTCG112A" Then
                dblTaxLTCG112A = dblTaxLTCG112A + Val(dt.Rows(i)("Tax").ToString)
            ElseIf dt.Rows(i)("Desctiption").ToString = "LTCG20" Then
                dblTaxLTCG20 = Val(dt.Rows(i)("Tax").ToString)
            End If
        Next
        dt.Reset()

        ' Negative regular income is shown as 0 in the income breakdown.
        dblTaxOnAOPIncome = IIf(dblTaxOnAOPIncome > 0, dblTaxOnAOPIncome, 0)

        ' The AOP and BOI statuses need the shares flag and the member remuneration and interest.
        ' These are deducted from regular income in the rows written later.
        If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            strSql = "select AOPSharesDetermined from AOPBOIConfig" &
                               " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            rti = GetSqlvalue(strSql).ToString
            ' An empty flag is treated as "False". The string is then converted to Boolean by IIf,
            ' so the stored value must read as True or False.
            If rti = "" Then
                rti = "False"
            End If
            blnAOPShared = IIf(rti = "", False, rti)
            ' The SUM query returns one row even when there are no allocations. In that case the
            ' sums are DBNull, their ToString is "", and Val gives 0.
            strSql = "Select sum(Remuneration) as Remuneration,sum(Interest)as Interest from AOPIncomeAllocation" &
                        " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dt = New DataTable
            dt = GetTable(strSql)
            If dt.Rows.Count > 0 Then
                dblRemuneration = Val(dt.Rows(0)("Remuneration").ToString)
                dblAOPInterest = Val(dt.Rows(0)("Interest").ToString)
            End If
            dt.Reset()
        End If

        Dim dtTDS As DataTable = New DataTable
        Dim strRetTrue As String = ""
        Dim strUS10ExemptionDescTrue As String = ""
        ' For trust statuses, the first AOPTrustDetails row is passed to AOP_Trust before AY
        ' 2022-23 and to AOP_Trust2022 from then on. strAY is compared as text, which orders
        ' correctly because every AY label has the same "YYYY-YY" shape.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            strSql = "Select * From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"
            dtTDS = GetTable(strSql)
            If dtTDS.Rows.Count > 0 Then
                strRetTrue = dtTDS.Rows(0)("ReturnFurnished").ToString
                strUS10ExemptionDescTrue = dtTDS.Rows(0)("Us10ExemptDesc1").ToString
                If strAY < "2022-23" Then
                    AOP_Trust(dtTDS)
                Else
                    AOP_Trust2022(dtTDS)
                End If
            End If
        End If

        Dim BFdt As DataTable

        strSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString &
                                   " AND AY = '" & strAY & "'"

        BFdt = GetTable(strSql)
        ' Picks the current-year loss row, whose LossAY equals strAY. If several rows match, each
        ' pass overwrites the variables and the last one wins. With none, every loss stays 0.
        rowResults = BFdt.Select("LossAY='" & strAY & "'")

        For Each dr As DataRow In rowResults

            dblHPLoss = Val(dr.Item("HPLoss").ToString)
            dblSpeulativeLoss = Val(dr.Item("SpeculationLoss").ToString)
            dblBussinessLoss = Val(dr.Item("BussLoss").ToString)
            dblDepLoss = Val(dr.Item("DepreciationLoss").ToString)
            dblBussAllowance = Val(dr.Item("BussAllowanceLoss").ToString)
            dblSplLoss = Val(dr.Item("SpecifiedLoss").ToString)
            dblSC15Loss = Val(dr.Item("STCG15").ToString)
            dblSC30Loss = Val(dr.Item("STCG30").ToString)
            dblSCOtherLoss = Val(dr.Item("STCGOther").ToString)
            dbl10Loss = Val(dr.Item("LTCG10").ToString)
            dbl20Loss = Val(dr.Item("LTCG20").ToString)
            dblRHLoss = Val(dr.Item("RaceHorseLoss").ToString)

        Next
        ' Current-year loss used below is house property plus business plus dblDepCurrentYear,
        ' which is set outside this method. For example, 20,000 + 30,000 + 0 gives 50,000.
        BusinessLoss = dblHPLoss + dblBussinessLoss + dblDepCurrentYear

        ' When no income was found, gross total income is shown as the negative of that loss. With
        ' the example above it becomes -50,000, which sends control into the loss branch further
        ' down.
        If totalIncome = 0 Then
            totalIncome = -BusinessLoss
        End If

        ' For one particular LicenseUserId value, Gross Total Income is written even when it is
        ' zero or negative. For everyone else it is written only when positive.
        If LicenseUserId = "customer@mail.example" Then
            AddRowWithData(ComputationTable, "Gross Total Income", , , totalIncome, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, True)
        Else
            If totalIncome > 0 Then
                AddRowWithData(ComputationTable, "Gross Total Income", , , totalIncome, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, True)
            End If
        End If

        ' Brought-forward losses are printed and subtracted only when positive. For example, gross
        ' 800,000 less 150,000 adjusted prints "After setoff" as 650,000, and this reduced
        ' totalIncome is used for any later Total Loss or non-resident total.
        If totalBroughtFwdLossAdjusted > 0 Then
            AddRowWithData(ComputationTable, "Less: Total brought forward losses adjusted", , totalBroughtFwdLossAdjusted, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            If dblDeductionTot > 0 Or totalBroughtFwdLossAdjusted > 0 Then
                totalIncome = totalIncome - totalBroughtFwdLossAdjusted
                AddRowWithData(ComputationTable, "Gross Total Income (After setoff of losses)", , , totalIncome, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
            End If
        End If
        strDueDate = ""
        strReturnDate = ""
        ' The due date and filing date are kept in shared strings for the interest footnote near
        ' the end. Rows(0) assumes the InterestDetails row exists.
        strSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString &
                " AND AY = '" & strAY & "' ;"
        dtIntDetails = GetTable(strSql)
        strDueDate = dtIntDetails.Rows(0)("DueDate").ToString
        strReturnDate = dtIntDetails.Rows(0)("ReturnFileOn").ToString

        ' The loss branch runs when income is negative or current-year depreciation exists. Inside
        ' it, both dates are converted with CDate as soon as either one looks like a date, so both
        ' must then be valid dates. When neither is a date, this branch writes no total at all.
        If totalIncome < 0 Or dblDepCurrentYear > 0 Then
            Sec = 8
            If IsDate(dtIntDetails.Rows(0)("ReturnFileOn").ToString) Or IsDate(dtIntDetails.Rows(0)("DueDate").ToString) Then
                Dim dtrFiled As Date = CDate(dtIntDetails.Rows(0)("ReturnFileOn").ToString)
                Dim dtdudate As Date = CDate(dtIntDetails.Rows(0)("DueDate").ToString)
                ' A return filed after its due date shows only the total or the loss. A return
                ' filed on or before the due date also lists current-year losses carried forward.
                If dtrFiled > dtdudate Then
                    If totalIncome > 0 Then
                        ' The Chapter VI-A deduction comes from the text box on frmTaxDetail, not
                        ' from dtTaxDetails. It is shown only when Val of that text is positive.
                        If Val(frmTaxDetail.txtAllowableDeduction.Text) > 0 Then
                            AddRowWithData(ComputationTable, "Deductions Claimed under CHAPTER VI A", , , frmTaxDetail.txtAllowableDeduction.Text, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
                        End If
                        ' Total income is IncomeAfterSetOff plus LTCGAfterSetOff, rounded to the
                        ' nearest 10 by dividing, rounding and multiplying. For example, 487,654 +
                        ' 12,000 = 499,654 becomes 49,965.4, which rounds to 49,965 and gives
                        ' 499,650. Math.Round rounds halves to even, so 123,445 becomes 123,440.
                        AddRowWithData(ComputationTable, "Total Income (rounded off u/s 288A)", , , Math.Round((dblTaxableIncomeAftrSetoff + dblLTCGAfter) / 10) * 10, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Total Loss", , , totalIncome, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If

                Else
                    If totalIncome > 0 Then
                        If Val(frmTaxDetail.txtAllowableDeduction.Text) > 0 Then
                            AddRowWithData(ComputationTable, "Deductions Claimed under CHAPTER VI A", , , frmTaxDetail.txtAllowableDeduction.Text, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
                        End If
                        AddRowWithData(ComputationTable, "Total Income (rounded off u/s 288A)", , , Math.Round((dblTaxableIncomeAftrSetoff + dblLTCGAfter) / 10) * 10, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Total Loss", , , totalIncome, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If

                    If (BusinessLoss > 0 Or dblDepCurrentYear) <> 0 Then
                        ' i counts how many loss categories were listed. A total line is added
                        ' only when two or more appear, so a single category never gets a separate
                        ' total.
                        i = 0
                        AddRowWithData(ComputationTable, "Current Years Losses Carried Forward ", , , , True)
                        If dblHPLoss > 0 Then
                            AddRowWithData(ComputationTable, "•  House Property Loss Rs. ", dblHPLoss.ToString)
                            i = i + 1
                        End If
                        If dblBussinessLoss > 0 Then
                            AddRowWithData(ComputationTable, "•  Business/Profession Loss Rs. ", dblBussinessLoss.ToString)
                            i = i + 1
                        End If
                        If dblSpeulativeLoss > 0 Then
                            AddRowWithData(ComputationTable, "•  Speculation Business Loss Rs. ", dblSpeulativeLoss.ToString)
                            i = i + 1
                        End If
                        If dblSplLoss > 0 Then
                            AddRowWithData(ComputationTable, "•  Specified Business Loss Rs.", dblSplLoss.ToString)
                            i = i + 1
                        End If
                        If dblDepCurrentYear > 0 Then
                            AddRowWithData(ComputationTable, "•  Business Depreciation Rs.", dblDepCurrentYear.ToString)
                            i = i + 1
                        End If
                        If dblBussAllowance > 0 Then
                            AddRowWithData(ComputationTable, "•  Allowance u/s 35(4) Rs.", dblBussAllowance.ToString)
                            i = i + 1
                        End If
                        If dblSC15Loss > 0 Then
                            AddRowWithData(ComputationTable, "•  STCG (@ 15%) Loss Rs.", dblSC15Loss.ToString)
                            i = i + 1
                        End If
                        If dblSC30Loss > 0 Then
                            AddRowWithData(ComputationTable, "•  STCG (@ 30%) Loss Rs.", dblSC30Loss.ToString)
                            i = i + 1
                        End If
                        If dblSCOtherLoss > 0 Then
                            AddRowWithData(ComputationTable, "•  STCG (Applicable Rate) Loss Rs.", dblSCOtherLoss.ToString)
                            i = i + 1
                        End If
                        If dbl10Loss > 0 Then
                            AddRowWithData(ComputationTable, "•  LTCG (@ 10%) Loss Rs.", dbl10Loss.ToString)
                            i = i + 1
                        End If
                        If dbl20Loss > 0 Then
                            AddRowWithData(ComputationTable, "•  LTCG (@ 20%) Loss Rs.", dbl20Loss.ToString)
                            i = i + 1
                        End If
                        If dblRHLoss > 0 Then
                            AddRowWithData(ComputationTable, "•  Race Horses Loss Rs. ", dblRHLoss.ToString)
                            i = i + 1
                        End If
                        ' The total adds every category listed above, including dblDepCurrentYear.
                        ' For example, house property 10,000 and business 25,000 give i = 2 and a
                        ' total of 35,000.
                        If i >= 2 Then
                            AddRowWithData(ComputationTable, "Total Current Years Losses Carried Forward", dblHPLoss + dblBussinessLoss + dblSpeulativeLoss + dblSplLoss + dblDepCurrentYear + dblBussAllowance + dblSC15Loss + dblSC30Loss + dblSCOtherLoss + dbl10Loss + dbl20Loss + dblRHLoss, , , True, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
                        End If
                    End If

                End If
            End If
        Else

            ' Non-loss branch: shows the deduction, then the rounded total income. Resident and
            ' R-NOR use IncomeAfterSetOff plus LTCG after set-off. Other residential statuses use
            ' totalIncome minus DeductibleAmtTotal, again rounded to the nearest 10.
            If Val(frmTaxDetail.txtAllowableDeduction.Text) > 0 Then
                AddRowWithData(ComputationTable, "Deductions Claimed under CHAPTER VI A", , , frmTaxDetail.txtAllowableDeduction.Text, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            End If
            If strResStatus = "Resident" Or strResStatus = "R-NOR" Then
                AddRowWithData(ComputationTable, "Total Income (rounded off u/s 288A)", , , Math.Round((dblTaxableIncomeAftrSetoff + dblLTCGAfter) / 10) * 10, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            Else
                AddRowWithData(ComputationTable, "Total Income (rounded off u/s 288A)", , , Math.Round((totalIncome - dblDeductibleAmtTotal) / 10) * 10, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            End If
            ' Here the carried-forward list appears only when there is a current-year business
            ' loss, an LTCG @10% loss or an STCG @15% loss. Once the list appears, every category
            ' with a positive amount is printed.
            If BusinessLoss > 0 Or dbl10Loss > 0 Or dblSC15Loss > 0 Then
                i = 0
                AddRowWithData(ComputationTable, "Current Years Losses Carried Forward  ", , , , True)
                If dblHPLoss > 0 Then
                    AddRowWithData(ComputationTable, "•  House Property Loss Rs.", dblHPLoss.ToString)
                    i = i + 1
                End If
                If dblBussinessLoss > 0 Then
                    AddRowWithData(ComputationTable, "•  Business/Profession Loss Rs.", dblBussinessLoss.ToString)
                    i = i + 1
                End If
                If dblSpeulativeLoss > 0 Then
                    AddRowWithData(ComputationTable, "•  Speculation Business Loss Rs.", dblSpeulativeLoss.ToString)
                    i = i + 1
                End If
                If dblSplLoss > 0 Then
                    AddRowWithData(ComputationTable, "•  Specified Business Loss Rs.", dblSplLoss.ToString)
                    i = i + 1
                End If
                If dblDepCurrentYear > 0 Then
                    AddRowWithData(ComputationTable, "•  Business Depreciation Rs.", dblDepCurrentYear.ToString)
                    i = i + 1
                End If
                If dblBussAllowance > 0 Then
                    AddRowWithData(ComputationTable, "•  Allowance u/s 35(4) Rs.", dblBussAllowance.ToString)
                    i = i + 1
                End If
                If dblSC15Loss > 0 Then
                    AddRowWithData(ComputationTable, "•  STCG (@ 15%) Loss Rs.", dblSC15Loss.ToString)
                    i = i + 1
                End If
                If dblSC30Loss > 0 Then
                    AddRowWithData(ComputationTable, "•  STCG (@ 30%) Loss Rs.", dblSC30Loss.ToString)
                    i = i + 1
                End If
                If dblSCOtherLoss > 0 Then
                    AddRowWithData(ComputationTable, "•  STCG (Applicable Rate) Loss Rs.", dblSCOtherLoss.ToString)
                    i = i + 1
                End If
                If dbl10Loss > 0 Then
                    AddRowWithData(ComputationTable, "•  LTCG (@ 10%) Loss Rs.", dbl10Loss.ToString)
                    i = i + 1
                End If
                If dbl20Loss > 0 Then
                    AddRowWithData(ComputationTable, "•  LTCG (@ 20%) Loss Rs.", dbl20Loss.ToString)
                    i = i + 1
                End If
                If dblRHLoss > 0 Then
                    AddRowWithData(ComputationTable, "•  Race Horses Loss Rs. ", dblRHLoss.ToString)
                    i = i + 1
                End If
                ' This total uses dblDepLoss from the BfLosses row, while the loss-branch total
                ' uses dblDepCurrentYear.
                If i >= 2 Then
                    AddRowWithData(ComputationTable, "Total Current Years Losses Carried Forward", dblHPLoss + dblBussinessLoss + dblSpeulativeLoss + dblSplLoss + dblDepLoss + dblBussAllowance + dblSC15Loss + dblSC30Loss + dblSCOtherLoss + dbl10Loss + dbl20Loss + dblRHLoss, , , True, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
                End If
            End If

        End If

        ' The itemised income breakdown (regular income, STCG, LTCG) is printed only when LTCG
        ' after set-off or STCG u/s 111A is positive. Otherwise only the AOP member deductions can
        ' appear, through the Else part.
        If dblLTCGAfter > 0 Or dblSTCG111A > 0 Then
            AddRowWithData(ComputationTable, "• Regular Income", , dblTaxOnAOPIncome)
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                If blnAOPShared = True Then
                    AddRowWithData(ComputationTable, "Less: Remuneration to Members:", , dblRemuneration)
                    AddRowWithData(ComputationTable, "Less: Interest to Members:", , dblAOPInterest)
                    ' Regular income after member interest and remuneration, floored at 0 and
                    ' rounded. For example, 500,000 - 50,000 - 100,000 = 350,000, while 100,000 -
                    ' 80,000 - 60,000 shows 0.
                    AddRowWithData(ComputationTable, "Total Regular Income after Interest and Remuneration:", , IIf(dblTaxOnAOPIncome - dblAOPInterest - dblRemuneration > 0, Math.Round(dblTaxOnAOPIncome - dblAOPInterest - dblRemuneration), 0), , False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
                End If
            End If
            If dblSTCG111A > 0 Then
                ' The row is gated by dblSTCG111A but shows dblaIncomeCG15, the income read from
                ' the "STCG Taxable@15%" row of TaxDetailsOther.
                AddRowWithData(ComputationTable, "• Short Term Capital Gain u/s 111A ", , , dblaIncomeCG15)
            End If
            If dblaTaxAtCG30 > 0 Then
                AddRowWithData(ComputationTable, "• Short Term Capital Gain @30% ", , , dblaIncomeCG30)
            End If

            ' Sum of AnonymousDonation from OthIncOfRelative. It is printed under the LTCG row for
            ' the trust statuses.
            strSql = "select sum(AnonymousDonation) from OthIncOfRelative where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            dblIncTrust = Val(GetSqlvalue(strSql).ToString)

            If dblaIncomeA > 0 Then
                AddRowWithData(ComputationTable, "• NRI Income u/s 115A ", , dblaIncomeA)
            End If
            If dblLTCGAfter > 0 Then
                AddRowWithData(ComputationTable, "• Long Term Capital Gain", , dblLTCGAfter)
                If dblIncTrust > 0 And strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    AddRowWithData(ComputationTable, "   Anonymous Donation u/s 115BBC", , dblIncTrust)
                End If
            End If
        Else
            If ((strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI") And blnAOPShared = True) Then
                AddRowWithData(ComputationTable, "Less: Remuneration to Members:", , dblRemuneration)
                AddRowWithData(ComputationTable, "Less: Interest to Members:", , dblAOPInterest)
                AddRowWithData(ComputationTable, "Total Regular Income after Interest and Remuneration:", , IIf(dblTaxOnAOPIncome - dblAOPInterest - dblRemuneration > 0, Math.Round(dblTaxOnAOPIncome - dblAOPInterest - dblRemuneration), 0), , False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
            End If
        End If
        ' Agricultural income is itemised only when both receipts and expenses are non-zero. The
        ' total is receipts less expenses less unabsorbed agricultural loss; for example, 200,000
        ' - 50,000 - 30,000 = 120,000. When expenses are zero, a single row shows AgriIncome from
        ' dtTaxDetails.
        If dblAgriRecp <> 0 Then
            If Val(dblAgriExp) <> 0 Then
                AddRowWithData(ComputationTable, "• Agricultural Income", , , , True)
                AddRowWithData(ComputationTable, " Gross Receipts", dblAgriRecp)
                If Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString) > 0 Then
                    AddRowWithData(ComputationTable, "Less: Agricultural Expenses", dblAgriExp)
                    AddRowWithData(ComputationTable, "Less: Unabsorbed Agricultural Loss ", Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString))

                Else
                    AddRowWithData(ComputationTable, "Less: Agricultural Expenses", dblAgriExp)
                End If
                AddRowWithData(ComputationTable, "• Total Agricultural Income", , dblAgriRecp - dblAgriExp - Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString), True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True, False)
            Else
                AddRowWithData(ComputationTable, "• Agricultural Income", , dblAgriInc, True)
            End If
        End If

        ' Preceding-year losses are listed by default. An option row keyed exactly
        ' 'PeviousYearLoss' with value "True" turns the list off.
        Dim blnPreviousLoss As Boolean = True
        If dtOption.Select("KeyName = 'PeviousYearLoss'").Length > 0 Then
            If dtOption.Select("KeyName = 'PeviousYearLoss'")(0)("KeyValue").ToString = "True" Then
                blnPreviousLoss = False
            End If
        End If
        If blnPreviousLoss = True Then
            ' Zeroes the current-year loss variables so they can be reloaded with brought-forward
            ' amounts. Depreciation is not reloaded in the loop below, so dblDepLoss stays 0 in
            ' this block.
            dblSpeulativeLoss = 0
            dblHPLoss = 0
            dblBussinessLoss = 0
            dblDepLoss = 0
            dblBussAllowance = 0
            dblSplLoss = 0
            dblSC15Loss = 0
            dblSC30Loss = 0
            dblSCOtherLoss = 0
            dbl10Loss = 0
            dbl20Loss = 0
            dblRHLoss = 0
            Dim dblSpeculationLoss As Double = 0
            Dim rowResult() As DataRow
            ' The row with an empty LossAY and RowID 11 gives the per-category brought-forward
            ' amounts. These decide which categories are walked below and make up the final total.
            rowResult = BFdt.Select("LossAY='' and RowID=11")

            For Each dr As DataRow In rowResult
                dblHPLoss = Val(dr.Item("HPLoss").ToString)
                dblSpeulativeLoss = Val(dr.Item("SpeculationLoss").ToString)
                dblBussinessLoss = Val(dr.Item("BussLoss").ToString)
                dblBussAllowance = Val(dr.Item("BussAllowanceLoss").ToString)
                dblSplLoss = Val(dr.Item("SpecifiedLoss").ToString)
                dblSC15Loss = Val(dr.Item("STCG15").ToString)
                dblSC30Loss = Val(dr.Item("STCG30").ToString)
                dblSCOtherLoss = Val(dr.Item("STCGOther").ToString)
                dbl10Loss = Val(dr.Item("LTCG10").ToString)
                dbl20Loss = Val(dr.Item("LTCG20").ToString)
                dblRHLoss = Val(dr.Item("RaceHorseLoss").ToString)

            Next
            i = 0
            If BFdt.Rows.Count > 0 Then
                Dim BFCYSetoff As Double = 0
                Dim totalBFLossAvlSetOff As Double = 0
                ' The heading is written only when at least one category has an amount. Each
                ' category block below repeats the same set-off walk for its own column.
                If dblDepCarryForwad > 0 Or dblHPLoss > 0 Or dblBussinessLoss > 0 Or dblSpeulativeLoss > 0 Or dblSplLoss > 0 Or dblBussAllowance > 0 Or dblSC15Loss > 0 Or dblSC30Loss > 0 Or dblSCOtherLoss > 0 Or dbl10Loss > 0 Or dbl20Loss > 0 Or dblRHLoss > 0 Then
                    AddRowWithData(ComputationTable, "Preceding Years Losses Carried Forward  ", , , , True)
                    If dblHPLoss > 0 Then
                        ' Rows with a non-empty LossAY and RowID below 9 are the per-year losses.
                        ' Compute sums this column over the 'SetOffCY' rows, giving the amount
                        ' used this year. The loop uses that amount against each year's loss in
                        ' the order Select returns the rows. The first years are used up before
                        ' later ones, and only what remains is printed.
                        rowResult = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(HPLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResult
                            If Val(dr.Item("HPLoss").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("HPLoss").ToString)
                                If BFCYSetoff > 0 Then
                                    ' Worked example: the years hold 40,000 and 30,000 and set-off
                                    ' is 50,000. The first year is fully absorbed (set-off left
                                    ' 10,000, nothing printed). The second prints 30,000 - 10,000
                                    ' = 20,000.
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                ' When the row with RowId 1 still has a balance, that balance is
                                ' taken off the category total instead of being printed as a year
                                ' line. Every other year with a balance gets its own line and
                                ' increments i.
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dblHPLoss = dblHPLoss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  House Property Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblBussinessLoss > 0 Then
                        rowResult = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(BussLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResult
                            If Val(dr.Item("BussLoss").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("BussLoss").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dblBussinessLoss = dblBussinessLoss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  Business/Profession Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblSpeulativeLoss > 0 Then
                        rowResult = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(SpeculationLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResult
                            If Val(dr.Item("SpeculationLoss").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("SpeculationLoss").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                ' Unlike the other categories, speculation loss treats every RowId
                                ' up to 5 the way RowId 1 is treated elsewhere: the balance
                                ' reduces the total and no year line is printed.
                                If Val(dr.Item("RowId").ToString) <= 5 And totalBFLossAvlSetOff > 0 Then
                                    dblSpeulativeLoss = dblSpeulativeLoss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  Speculation Business Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblSplLoss > 0 Then
                        rowResult = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(SpecifiedLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResult
                            If Val(dr.Item("SpecifiedLoss").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("SpecifiedLoss").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dblSplLoss = dblSplLoss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  Specified Business Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblBussAllowance > 0 Then
                        rowResults = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(BussAllowanceLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResults
                            If Val(dr.Item("BussAllowanceLoss").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("BussAllowanceLoss").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dblBussAllowance = dblBussAllowance - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  Allowance u/s 35(4) of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblSC15Loss > 0 Then
                        rowResults = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(STCG15)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResults
                            If Val(dr.Item("STCG15").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("STCG15").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dblSC15Loss = dblSC15Loss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  STCG (@ 15%) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblSC30Loss > 0 Then
                        rowResults = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(STCG30)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResults
                            If Val(dr.Item("STCG30").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("STCG30").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dblSC30Loss = dblSC30Loss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  STCG (@ 30%) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblSCOtherLoss > 0 Then
                        rowResults = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(STCGOther)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResults
                            If Val(dr.Item("STCGOther").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("STCGOther").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dblSCOtherLoss = dblSCOtherLoss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  STCG (Applicable Rate) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If

                        Next
                    End If
                    If dbl10Loss > 0 Then
                        rowResults = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(LTCG10)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResults
                            If Val(dr.Item("LTCG10").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("LTCG10").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dbl10Loss = dbl10Loss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  LTCG @ 10% Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If

                        Next
                    End If
                    If dbl20Loss > 0 Then
                        rowResults = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(LTCG20)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResults
                            If Val(dr.Item("LTCG20").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("LTCG20").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dbl20Loss = dbl20Loss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        AddRowWithData(ComputationTable, "•  LTCG (@ 20%) Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(totalBFLossAvlSetOff))
                                        i = i + 1
                                    End If
                                End If
                            End If

                        Next
                    End If

                    If dblRHLoss > 0 Then
                        rowResults = BFdt.Select("LossAY<>'' and RowID<9")
                        BFCYSetoff = BFdt.Compute("sum(RaceHorseLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In rowResults
                            If Val(dr.Item("RaceHorseLoss").ToString) > 0 Then
                                totalBFLossAvlSetOff = Val(dr.Item("RaceHorseLoss").ToString)
                                If BFCYSetoff > 0 Then
                                    If BFCYSetoff >= totalBFLossAvlSetOff Then
                                        BFCYSetoff = BFCYSetoff - totalBFLossAvlSetOff
                                        totalBFLossAvlSetOff = 0
                                    Else
                                        totalBFLossAvlSetOff = totalBFLossAvlSetOff - BFCYSetoff
                                        BFCYSetoff = 0
                                    End If
                                End If
                                If Val(dr.Item("RowId").ToString) = 1 And totalBFLossAvlSetOff > 0 Then
                                    dblRHLoss = dblRHLoss - totalBFLossAvlSetOff
                                Else
                                    If totalBFLossAvlSetOff > 0 Then
                                        ' The race-horse line prints the row's full RaceHorseLoss,
                                        ' not the balance left after set-off.
                                        AddRowWithData(ComputationTable, "•  Race Horses Loss of A.Y. " & dr.Item("LossAY").ToString & " Rs.", Val(dr.Item("RaceHorseLoss").ToString))
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Depreciation carried forward from earlier years comes from
                    ' UnabsorbedDepreciation, excluding the current DepYear and any zero amounts.
                    ' Each year gets a line, but i goes up only once for the whole group.
                    If dblDepCarryForwad > 0 Then
                        strSql = "Select DepYear,DepAmtCarriedForward from UnabsorbedDepreciation" &
                            " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'" &
                            " and DepYear<>'" & strAY & "' and DepAmtCarriedForward>0"

                        Dim dtDepreciationCF As DataTable
                        dtDepreciationCF = GetTable(strSql)
                        For DepI As Int16 = 0 To dtDepreciationCF.Rows.Count - 1
                            AddRowWithData(ComputationTable, "•  Business Depreciation of A.Y. " & dtDepreciationCF.Rows(DepI)("DepYear").ToString & " Rs.", Val(dtDepreciationCF.Rows(DepI)("DepAmtCarriedForward").ToString).ToString)

                        Next
                        i = i + 1
                    End If
                    ' A total is written only when i reaches 2. It adds dblDepCarryForwad to the
                    ' category amounts after the RowId adjustments above.
                    If i >= 2 Then
                        AddRowWithData(ComputationTable, "Total Preceding Years Losses Carried Forward", dblHPLoss + dblDepCarryForwad + dblBussinessLoss + dblSpeulativeLoss + dblSplLoss + dblDepLoss + dblBussAllowance + dblSC15Loss + dblSC30Loss + dblSCOtherLoss + dbl10Loss + dbl20Loss + dblRHLoss, , , True, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
                    End If

                End If

            End If
        End If

        i = 0
        ' Reads book profit, MAT and net profit for the MAT or AMT rows. If no row is found they
        ' stay 0.
        strSql = "SELECT CoNetProfit,CoMat,CoBookProfit" &
                 " FROM AOPCoTrustGenInfo" &
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString &
                " AND AY = '" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strSql)
        If dt.Rows.Count > 0 Then
            dblBookProfit = Val(dt.Rows(0)("CoBookProfit").ToString)
            dblMat = Val(dt.Rows(0)("CoMat").ToString)
            sngNetProfit = Val(dt.Rows(0)("CoNetProfit").ToString)
        End If
        ' The caption of frmTaxDetail.btnMAT, compared without regard to case, decides the tax
        ' layout. "MAT" shows the book profit u/s 115JB, "AMT" shows the adjusted total income u/s
        ' 115JC, and any other caption gives the regular computation.
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 8
            AddRowWithData(ComputationTable, "Book Profit u/s 115JB (Deemed Income)", , , dblBookProfit, True)
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 8
            AddRowWithData(ComputationTable, "Adjusted Total Income under section 115JC(1) (Deemed Income)", , , dblBookProfit, True)
        End If
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 9
            AddRowWithData(ComputationTable, "Tax @ Normal Rates", , , dblTaxOnTotalIncome + dblTaxLTCG, True)
            ' Only the label changes with the AY: 15% from AY 2020-21 on, 18.5% before. The amount
            ' in both cases is CoMat as stored, and it is also shown as Gross Tax Payable.
            If Not strAY < "2020-21" Then
                AddRowWithData(ComputationTable, "Tax @ 15% of Book Profit", , , dblMat, True)
            Else
                AddRowWithData(ComputationTable, "Tax @ 18.5% of Book Profit", , , dblMat, True)
            End If

            AddRowWithData(ComputationTable, "Gross Tax Payable", , , dblMat, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)
            strVDATaxClause = ""
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 9
            AddRowWithData(ComputationTable, "Tax Payable u/s 115JC", , dblMat, , True, False, False, False, False, False, False, False, False, False, True, False, False, False, False, False, True)
        Else
            ' Regular path. rti becomes the label prefix for the regular tax row. Companies may
            ' get "Tax u/s" plus frmTaxDetail.str115BA. From AY 2021-22, individuals and HUFs
            ' under the new regime get 115BAC, and the listed co-operative and society statuses
            ' get 115BAD.
            i = 1
            Sec = 9
            If strAssesseeStatus.Contains("Company") Then
                If frmTaxDetail.bnlMATCreditNotAllowable Then
                    rti = "Tax u/s " & frmTaxDetail.str115BA
                Else
                    rti = "Tax"
                End If
            Else
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                    If strAY >= "2021-22" And blnNewTaxRegime Then
                        rti = "Tax (as per New Tax Regime u/s 115BAC )"
                    Else
                        rti = "Tax"
                    End If

                Else
                    If strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                        If strAY >= "2021-22" And blnNewTaxRegime Then
                            rti = "Tax (as per New Tax Regime u/s 115BAD )"
                        Else
                            rti = "Tax"
                        End If
                    Else
                        rti = "Tax"
                    End If
                End If

            End If
            ' AOP and BOI tax is labelled at the maximum marginal rate and has no slab working.
            ' All other statuses get "On Regular Income" and may have the slab breakdown below.
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                AddRowWithData(ComputationTable, rti & " (at Maximum Marginal Rate)", , dblTaxFromOtherIncome, , True, False, False, False, True)

            Else
                AddRowWithData(ComputationTable, rti & " On Regular Income", , dblTaxFromOtherIncome, , True)

                ' The slab working strings are stripped of square brackets and rebuilt by
                ' TaxCalculationAsPerSlabRate. The new-regime working is shown when that regime
                ' applies and tax is positive, and the old-regime working only when it does not
                ' apply. Under the new regime with zero tax, neither is printed.
                If blnShowSlabRate = True Then
                    If strTaxSlabRateCalc <> "" Then
                        AddRowWithData(ComputationTable, "Tax Calculation As Per Income Tax Slab", , , , False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        strTaxSlabRateCalc = strTaxSlabRateCalc.Replace("[", "")
                        strTaxSlabRateCalc = strTaxSlabRateCalc.Replace("]", "")
                        strTaxSlabRateCalc = TaxCalculationAsPerSlabRate(strTaxSlabRateCalc)
                    End If

                    If strTaxSlabRateCalcNewRegime <> "" Then
                        strTaxSlabRateCalcNewRegime = strTaxSlabRateCalcNewRegime.Replace("[", "")
                        strTaxSlabRateCalcNewRegime = strTaxSlabRateCalcNewRegime.Replace("]", "")
                        strTaxSlabRateCalcNewRegime = TaxCalculationAsPerSlabRate(strTaxSlabRateCalcNewRegime)
                    End If
                    If blnNewTaxRegime = True And dblTaxOnTotalIncome > 0 Then
                        AddRowWithData(ComputationTable, strTaxSlabRateCalcNewRegime)
                    Else
                        If blnNewTaxRegime = False Then
                            AddRowWithData(ComputationTable, strTaxSlabRateCalc)
                        End If
                    End If

                End If

                ' From AY 2021-22, individuals and HUFs get a bracketed note with the other
                ' regime's income and tax. blnPreviousLoss is reused here as a flag: the note is
                ' suppressed when the 'NewTaxRegime' option is "True". Both figures come from
                ' frmTaxDetail.
                If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                    blnPreviousLoss = False
                    If dtOption.Select("KeyName = 'NewTaxRegime'").Length > 0 Then
                        If dtOption.Select("KeyName = 'NewTaxRegime'")(0)("KeyValue").ToString = "True" Then
                            blnPreviousLoss = True
                        End If
                    End If
                    If blnPreviousLoss = False Then
                        If blnNewTaxRegime Then
                            AddRowWithData(ComputationTable, "[Taxable income as per Old Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString, , , , False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                            AddRowWithData(ComputationTable, "Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", , , , False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "[Taxable income as per New Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString, , , , False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                            AddRowWithData(ComputationTable, "Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", , , , False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        End If
                    End If
                End If
            End If
            ' Each special-rate tax row follows the same pattern: if enclosures exist and one is
            ' left, take strEnclosure(j) into strVDATaxClause, move j forward, write the row, then
            ' clear the clause.
            If Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                ' Tax on virtual digital assets is TaxBeforeDet times 0.3, rounded. For example,
                ' 100,000 gives 30,000.
                AddRowWithData(ComputationTable, "Tax on Virtual Digital Asset u/s 115BBH", , Math.Round(Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) * 0.3), , True)
                strVDATaxClause = ""
            End If
            If dblStcTaxOnCasualInc > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax on Casual Income", , dblStcTaxOnCasualInc, , True)
                strVDATaxClause = ""
            End If
            If dblaTaxAtCG15 > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        ' For the two STCG rates, the clause also carries a 1-based number: with j
                        ' = 0 the text becomes "1. " followed by the first enclosure.
                        strVDATaxClause = (j + 1).ToString & ". " & strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax on STCG @ 15%", , dblaTaxAtCG15, , True)
                strVDATaxClause = ""
            End If
            If dblaTaxAtCG30 > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = (j + 1).ToString & ". " & strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax on STCG @ 30%", , dblaTaxAtCG30, , True)
                strVDATaxClause = ""
            End If
            If dblaTxA > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax on NRI Income @ 20%", , dblaTxA, , True)
                strVDATaxClause = ""

            End If
            If dblTaxLTCG20 > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax on LTCG", , dblTaxLTCG20, , True)
                strVDATaxClause = ""
            End If
            If dblTaxLTCG112A > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax on LTCG @ 10%", , dblTaxLTCG112A, , True)
                strVDATaxClause = ""
            End If

            If dblTaxBBD > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If

                AddRowWithData(ComputationTable, "Tax on u/s 115BBD @ 15%", , dblTaxBBD, , True)
                strVDATaxClause = ""
            End If
            If dblaTaxBBDA > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax on dividend u/s 115BBDA @ 10%", , dblaTaxBBDA, , True)
                strVDATaxClause = ""
            End If

            If dblaTaxBBE > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax u/s 115BBE @ 60%", , dblaTaxBBE, , True)
                strVDATaxClause = ""
            End If
            If dblaTaxBBF > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax u/s 115BBF @ 10%", , dblaTaxBBF, , True)
                strVDATaxClause = ""
            End If
            If dblaTx > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax u/s 115A(1)(b)(A) @ 10%", , dblaTx, , True)
                strVDATaxClause = ""
            End If
            If dblaTaxE > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax u/s 115E(a) @ 20%", , dblaTaxE, , True)
                strVDATaxClause = ""
            End If
            If dblaTaxBBG > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Tax u/s 115BBG @ 10%", , dblaTaxBBG, , True)
                strVDATaxClause = ""
            End If
            If dblaTaxA > 0 Then
                If blnEnclEx = True Then
                    If strEnclosure.Length > j Then
                        strVDATaxClause = strEnclosure(j)
                        j += 1
                    End If
                End If
                AddRowWithData(ComputationTable, "Dividends u/s 115A(1)(a)(i) @ 20%", , dblaTaxA, , True)
                strVDATaxClause = ""
            End If

        End If

        ' Rebate88E is displayed under the 87A label, followed by the stored tax after rebate.
        If dblRebate88E > 0 Then
            AddRowWithData(ComputationTable, "Less: Rebate u/s 87A", , dblRebate88E, , True)
            AddRowWithData(ComputationTable, "Tax After Rebate", , dblTaxAfterRebate, , True)
        End If

        ' The surcharge block also runs when there is 115BBE tax but no surcharge, so in that case
        ' a zero surcharge row still prints. The 115BBE surcharge amount is taken from the
        ' frmTaxDetail text box.
        If dblSurcharge > 0 Or dblaTaxBBE > 0 Then
            If dblaTaxBBE > 0 Then
                AddRowWithData(ComputationTable, "Surcharge @ 25% on u/s 115BBE ", , frmTaxDetail.txtSurcharge115BBE.Text)
            End If
            If blnMarginalReliefOnSurcharge Then
                ' With marginal relief, the label shows the relief as dblTempTotalSurCharge minus
                ' the surcharge actually charged. For example, 120,000 - 95,000 shows as 25,000.
                AddRowWithData(ComputationTable, "Add: Surcharge@ " & strSCRate.ToString & " (Marginal Relief " & Math.Round(dblTempTotalSurCharge - dblSurcharge).ToString & ")", , dblSurcharge)
            Else
                AddRowWithData(ComputationTable, "Add: Surcharge @ " & strSCRate.ToString & "%", , dblSurcharge)
            End If
            ' The tax-plus-surcharge figure is read from frmTaxDetail.txtTaxPlusSC. Its label
            ' depends on the same MAT/AMT caption used earlier.
            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                AddRowWithData(ComputationTable, "Minimum Alternative Tax", , Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, , True)
            ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                AddRowWithData(ComputationTable, "Alternative Minimum Tax", , Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, , True)
            Else
                AddRowWithData(ComputationTable, "Tax", , Val(frmTaxDetail.txtTaxPlusSC.Text).ToString)
            End If

        End If
        ' From AY 2019-20, cess is labelled Health and Education Cess @ 4%. Before that it is
        ' labelled Education Cess @ 3% and passed in a different argument position. Either way, a
        ' blank-label row with the tax plus surcharge plus cess follows.
        If dblEduCess > 0 And strAY >= "2019-20" Then
            AddRowWithData(ComputationTable, "Add: Health and Education Cess @ 4%", , dblEduCess)
            AddRowWithData(ComputationTable, "", , dblTaxPlusSurchargePlusCess, , False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True, False)
        Else
            If dblEduCess > 0 Then
                AddRowWithData(ComputationTable, "Add: Education Cess @ 3%", , , dblEduCess)
                AddRowWithData(ComputationTable, "", , dblTaxPlusSurchargePlusCess, , False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True, False)
            End If
        End If

        If dblRelief > 0 Then
            ' The relief section named in the label is the first cell of the relief sheet on
            ' frmTaxDetail.
            AddRowWithData(ComputationTable, "Less: Relief u/s " & frmTaxDetail.sprReliefDetails_Sheet1.Cells(0, 0).Text, , dblRelief, , True)
            AddRowWithData(ComputationTable, "", , dblTaxAftRelief, , False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True, False)
        End If
        If dblTaxCredit > 0 Then
            ' Statuses ending in "Company" get the 115JAA credit label, and all others get 115JD.
            If strAssesseeStatus.EndsWith("Company") Then
                AddRowWithData(ComputationTable, "Less: Tax Credit u/s 115 JAA", , dblTaxCredit, , True)
            Else
                AddRowWithData(ComputationTable, "Less: Tax Credit u/s 115 JD", , dblTaxCredit, , True)
            End If
            AddRowWithData(ComputationTable, "Tax After Tax Credit", , dblTaxAftRelief, , True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
        End If

        ' TDS is grouped by Description. When there is exactly one group, a single line shows the
        ' total. Otherwise each known description fills its own variable and is itemised, followed
        ' by Total TDS/TCS from dtTaxDetails.
        If dblTDSTCS > 0 Then
            strSql = "select Description,sum(AmountClaimed) as AmountClaimed from TDSDetails where AssesseeNo=" &
                       intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' group by Description"
            dtTDS = New DataTable
            dtTDS = GetTable(strSql)
            If dtTDS.Rows.Count = 1 Then
                AddRowWithData(ComputationTable, "Less: TDS / TCS", , dblTDSTCS)
            Else

                For i = 0 To dtTDS.Rows.Count - 1
                    Select Case dtTDS.Rows(i)("Description").ToString
                        Case "from Salary"
                            dblTaxFromSalary = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        ' Rent, house property and 194IB rows all set dblTaxFromHP by assignment.
                        ' When more than one is present, the one read last is the value shown.
                        Case "from Rent"
                            dblTaxFromHP = Val(dtTDS.Rows(i)("AmountClaimed").ToString)

                        Case "from House Property"
                            dblTaxFromHP = Val(dtTDS.Rows(i)("AmountClaimed").ToString)

                        Case "Rent Paid by Ind/HUF u/s 194IB"
                            dblTaxFromHP = Val(dtTDS.Rows(i)("AmountClaimed").ToString)

                        Case "from Business / Profession"
                            dblTaxFromBP = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        Case "from Capital Gain"
                            dbltaxfromcapgain = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        Case "Sales of Immovable Property u/s 194IA"
                            dblotherTDS = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        Case "from Other Sources"
                            ' Other-source amounts and every unrecognised description add up
                            ' across rows. Unrecognised ones are shown as "Other than above".
                            dblTotalOtherTDS = dblTotalOtherTDS + Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        Case Else
                            dblTaxBeforeDeByCharge = dblTaxBeforeDeByCharge + Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                    End Select
                Next
                AddRowWithData(ComputationTable, "Less: TDS / TCS")
                If dblTaxFromSalary > 0 Then
                    AddRowWithData(ComputationTable, "from Salary", dblTaxFromSalary)
                End If
                If dblTaxFromHP > 0 Then
                    AddRowWithData(ComputationTable, "from House Property", dblTaxFromHP)
                End If

                If dblTaxFromBP > 0 Then
                    AddRowWithData(ComputationTable, "from Business / Profession", dblTaxFromBP)
                End If

                If dbltaxfromcapgain > 0 Then
                    AddRowWithData(ComputationTable, "from Capital Gain", dbltaxfromcapgain)
                End If

                If dblTotalOtherTDS > 0 Then
                    AddRowWithData(ComputationTable, "from Other Sources", dblTotalOtherTDS)
                End If

                If dblotherTDS > 0 Then
                    AddRowWithData(ComputationTable, "from Sales of Immovable Property u/s 194IA", dblotherTDS)
                End If

                If dblTaxBeforeDeByCharge > 0 Then
                    AddRowWithData(ComputationTable, "Other than above", dblTaxBeforeDeByCharge)
                End If
                AddRowWithData(ComputationTable, "Total TDS/TCS", , dblTDSTCS, , False, False, False, False, True)
            End If

            AddRowWithData(ComputationTable, "Tax After TDS/TCS", , dblTaxAfterTDS, , True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)

        End If

        ' Only installments actually paid are read, in installment order. With two or more, each
        ' is itemised and Net Tax Payable follows the last one. With one or none, a single
        ' advance-tax line and Net Tax Payable are written.
        If dblAdvTaxPaid > 0 Then
            strSql = "SELECT InstallmentNo, InstallmentPaid FROM AdvTax" &
                     " WHERE AssesseeNo = " & intAssesseeNo.ToString &
                     " AND AY = '" & strAY & "'" &
                     " and InstallmentPaid>0 order by InstallmentNo"

            dtTDS.Clear()
            dtTDS = New DataTable
            dtTDS = GetTable(strSql)
            If dtTDS.Rows.Count > 1 Then
                AddRowWithData(ComputationTable, "Less: Advance Tax ", , dblAdvTaxPaid, , True)

                For i = 0 To dtTDS.Rows.Count - 1

                    ' From AY 2017-18, installment numbers 0 to 4 map to 1st to 4th and "Paid
                    ' after 15th March". For earlier years, 1 to 4 map to 1st to 4th. A number
                    ' outside these leaves rti with its previous value.
                    If strAY >= "2017-18" Then
                        Select Case dtTDS.Rows(i)("InstallmentNo").ToString
                            Case 0
                                rti = "1st"
                            Case 1
                                rti = "2nd"
                            Case 2
                                rti = "3rd"
                            Case 3
                                rti = "4th"
                            Case 4
                                rti = "Paid after 15th March"
                        End Select
                    Else
                        Select Case dtTDS.Rows(i)("InstallmentNo").ToString
                            Case 1
                                rti = "1st"
                            Case 2
                                rti = "2nd"
                            Case 3
                                rti = "3rd"
                            Case 4
                                rti = "4th"
                        End Select

                    End If

                    If i = dtTDS.Rows.Count - 1 Then
                        AddRowWithData(ComputationTable, rti & " Installment", dtTDS.Rows(i)("InstallmentPaid"))
                        AddRowWithData(ComputationTable, "Net Tax Payable", , dblNetTaxPayable, , True, , , , True)
                    Else
                        AddRowWithData(ComputationTable, rti & " Installment", dtTDS.Rows(i)("InstallmentPaid"))
                    End If
                Next
            Else
                AddRowWithData(ComputationTable, "Less: Advance Tax ", , dblAdvTaxPaid, , True, , , , True)
                AddRowWithData(ComputationTable, "Net Tax Payable", , dblNetTaxPayable, , True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
            End If
        End If
        'Interest
        If dblInterestPayable > 0 Then
            AddRowWithData(ComputationTable, "Add: Interest ", , dblInterestPayable, , True)
            If dtIntDetails.Rows.Count > 0 Then
                Dim US234ATIC As Double
                If Val(dtIntDetails.Rows(0)("Int234ATic").ToString) >= 1 Then
                    US234ATIC = Val(dtIntDetails.Rows(0)("Int234AUser").ToString)
                Else
                    US234ATIC = Val(dtIntDetails.Rows(0)("Int234ASystem").ToString)
                End If
                Dim US234BTIC As Double
                If Val(dtIntDetails.Rows(0)("Int234BTic").ToString) >= 1 Then
                    US234BTIC = Val(dtIntDetails.Rows(0)("Int234BUser").ToString)
                Else
                    US234BTIC = Val(dtIntDetails.Rows(0)("Int234BSystem").ToString)
                End If

                Dim US234CTIC As Double
                If Val(dtIntDetails.Rows(0)("Int234CTic").ToString) >= 1 Then
                    US234CTIC = Val(dtIntDetails.Rows(0)("Int234CUser").ToString)
                Else
                    US234CTIC = Val(dtIntDetails.Rows(0)("Int234CSystem").ToString)
                End If
                Dim US234FTIC As Double
                If Val(dtIntDetails.Rows(0)("Int234FTic").ToString) >= 1 Then
                    US234FTIC = Val(dtIntDetails.Rows(0)("Int234FUser").ToString)
                Else
                    US234FTIC = Val(dtIntDetails.Rows(0)("Int234FSystem").ToString)
                End If
                If US234ATIC > 0 Then
                    ' The 234A month count comes from the first Interest234A row. The line is
                    ' written only when that row's interest is positive.
                    strSql = "Select IntrestAmount,NoOfMonth" &
                              " FROM Interest234A" &
                              " WHERE AssesseeNo = " & intAssesseeNo.ToString &
                              " AND AY = '" & strAY & "' ;"
                    dt = New DataTable
                    dt = GetTable(strSql)
                    If dt.Rows.Count > 0 Then
                        If Val(dt.Rows(0)("IntrestAmount").ToString) > 0 Then
                            AddRowWithData(ComputationTable, "u/s 234A(for " & Val(dt.Rows(0)("NoOfMonth").ToString).ToString & " months)", US234ATIC)
                        End If
                    End If
                End If
                If US234BTIC > 0 Then
                    ' The 234B month count is the number of rows in Interest234B for this assessee
                    ' and AY.
                    strSql = "Select Count(Month)" &
                             " FROM Interest234B" &
                             " WHERE AssesseeNo = " & intAssesseeNo.ToString &
                             " AND AY = '" & strAY & "' ;"
                    AddRowWithData(ComputationTable, "u/s 234B(for " & Val(GetSqlvalue(strSql).ToString).ToString & " months)", US234BTIC)
                End If
                If US234CTIC > 0 Then
                    AddRowWithData(ComputationTable, "u/s 234C", US234CTIC)
                End If
                If US234FTIC > 0 Then
                    AddRowWithData(ComputationTable, "u/s 234F", US234FTIC)
                End If
            End If
            ' Footnote that uses the dates read from InterestDetails earlier. It is written
            ' whenever interest is payable.
            AddRowWithData(ComputationTable, "# Interest calculated upto-" & strReturnDate & " , Due Date for filing of Return-" & strDueDate, , , , True)

        End If
        ' The interest working appears only when blnShowInterestAgriWorking is set. Its rows are
        ' written under Sec 10 and use the system interest figures, not the user overrides.
        If dblInterestPayable > 0 And blnShowInterestAgriWorking Then
            If dtIntDetails.Rows.Count > 0 Then
                AddRowWithData(ComputationTable, "# Interest Calculation Details:", , , , False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                Dim US234ATICSys As Double = dtIntDetails.Rows(0)("Int234ASystem").ToString
                Dim US234BTICSys As Double = dtIntDetails.Rows(0)("Int234BSystem").ToString
                Dim US234CTICSys As Double = dtIntDetails.Rows(0)("Int234CSystem").ToString
                Sec = 10
                If US234ATICSys > 0 Then
                    dtTDS.Clear()
                    dtTDS = New DataTable
                    strSql = "Select * FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString &
                          " AND AY = '" & strAY & "' ;"
                    dtTDS = GetTable(strSql)
                    For i = 0 To dtTDS.Rows.Count - 1
                        If Not IsDBNull(dtTDS.Rows(i)("IntrestAmount")) Then
                            ' Missing month or rate values fall back to "0" and "1" for the label.
                            ' The last 234A row is passed with an extra True flag.
                            Dim Month = IIf(IsDBNull(dtTDS.Rows(i)("NoOfMonth")), "0", dtTDS.Rows(i)("NoOfMonth").ToString)
                            Dim rate = IIf(IsDBNull(dtTDS.Rows(i)("Rate")), "1", dtTDS.Rows(i)("Rate").ToString)
                            If i = dtTDS.Rows.Count - 1 Then
                                AddRowWithData(ComputationTable, "Interest u/s 234A on Rs." + dtTDS.Rows(i)("TaxAmount").ToString + " @ " + rate + "% for " + Month.ToString + " month(s)", dtTDS.Rows(i)("IntrestAmount"), True)
                            Else
                                AddRowWithData(ComputationTable, "Interest u/s 234A on Rs." + dtTDS.Rows(i)("TaxAmount").ToString + " @ " + rate + "% for " + Month.ToString + " month(s)", dtTDS.Rows(i)("IntrestAmount"))
                            End If
                        End If
                    Next
                End If
                If US234BTICSys > 0 Then
                    dtTDS.Clear()
                    dtTDS = New DataTable
                    strSql = "Select * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString &
                    " AND AY = '" & strAY & "' ;"
                    dtTDS = GetTable(strSql)
                    ' Only the last Interest234B row is printed, and its month count is the row
                    ' count. For example, five rows give i = 4 and "for 5 month(s)".
                    i = dtTDS.Rows.Count - 1

                    AddRowWithData(ComputationTable, "Interest u/s 234B on Rs." & dtTDS.Rows(i)("BalTaxPayable").ToString & " @ 1% for " & (i + 1).ToString & " month(s)", dtTDS.Rows(i)("BalInterest"), True)
                End If
                If US234CTICSys > 0 Then
                    Dim ui = 0
                    ' The 234C working is read from the advance-tax sheet on frmTaxDetail: column
                    ' 5 holds the shortfall and column 6 the interest. Rows 3 and 4 are labelled
                    ' one month and the earlier rows three months. ui adds up the interest shown.
                    For i = 0 To frmTaxDetail.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                        Dim dblTax = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 5).Value
                        If Val(dblTax) <> 0 Then
                            Dim dbl = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 6).Value
                            Dim Quar = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 2).Value
                            If i = 4 Or i = 3 Then
                                AddRowWithData(ComputationTable, "Interest u/s 234C on Rs." & dblTax.ToString & " @ 1% for 1 month(s)", dbl)
                            Else
                                AddRowWithData(ComputationTable, "Interest u/s 234C on Rs." & dblTax.ToString & " @ 1% for 3 month(s)", dbl)

                            End If
                            ui = ui + dbl
                        End If
                    Next
                    AddRowWithData(ComputationTable, "TotalAmount", , ui)
                End If
                AddRowWithData(ComputationTable, "Total Interest", dblInterestPayable.ToString, , , True, False, False, False, False, False, False, False, False, True)
            End If
        End If
        ' Sec goes back to 9 for the closing rows, and the leftover enclosure rows below also take
        ' this value.
        Sec = 9
        ' When tax was paid before self-assessment, "Less S.A. Tax Paid" comes before the rounded
        ' payable. Otherwise "S.A. Tax Paid" comes after it. Both show dblSAPaid, which already
        ' includes TaxPaidBeforeSA.
        If Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString) <> 0 Then
            If dblSAPaid > 0 Then
                AddRowWithData(ComputationTable, "Less S.A. Tax Paid", , dblSAPaid, , True)
            End If
        End If
        ' Zero or a positive amount is labelled payable, and a negative amount refundable. The
        ' rounded value is shown as signed text.
        If dblSAPayable >= 0 Then
            AddRowWithData(ComputationTable, "Tax Payable (rounded off u/s 288B)", , dblSAPayable.ToString, , True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
        Else
            AddRowWithData(ComputationTable, "Tax Refundable (rounded off u/s 288B)", , dblSAPayable.ToString, , True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
        End If
        If Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString) = 0 Then
            If dblSAPaid > 0 Then
                AddRowWithData(ComputationTable, "S.A. Tax Paid", , dblSAPaid, , True, , , , True)
            End If
        End If
        ' The closing balance uses TaxOrRefund as stored in dtTaxDetails. Exactly one of the two
        ' rows is written, depending on its sign.
        If dblTaxOrRefund >= 0 Then
            AddRowWithData(ComputationTable, "Balance Tax Payable", , dblTaxOrRefund.ToString, , True, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True, False)
        End If
        If dblTaxOrRefund < 0 Then
            AddRowWithData(ComputationTable, "Balance Tax Refundable", , dblTaxOrRefund.ToString, , True, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True, False)
        End If
        ' The surcharge working is printed only when the option is on and the shared text is not
        ' empty.
        If blnShowSurchargeCalc Then
            If strSurchargesCalculation <> "" Then
                AddRowWithData(ComputationTable, "Surcharge Calculation", , , , True)
                AddRowWithData(ComputationTable, "[ " & strSurchargesCalculation & "]")
            End If
        End If
        ' The marginal-relief working repeats total income with the same resident or non-resident
        ' rule and rounding used for the earlier total. It then shows tax after rebate, the full
        ' surcharge, the relief (full surcharge less net surcharge) and the net surcharge.
        If blnMarginalReliefOnSurcharge Then
            AddRowWithData(ComputationTable, "Surcharge Calculation As Per Marginal Relief", , , , True)

            If strResStatus = "Resident" Or strResStatus = "R-NOR" Then
                AddRowWithData(ComputationTable, "Total Income", Math.Round((dblTaxableIncomeAftrSetoff + dblLTCGAfter) / 10) * 10)
            Else
                AddRowWithData(ComputationTable, "Total Income", Math.Round((totalIncome - dblDeductibleAmtTotal) / 10) * 10)
            End If

            AddRowWithData(ComputationTable, "Total tax", dblTaxAfterRebate)
            AddRowWithData(ComputationTable, "Surcharge@" & strSCRate.ToString & "on Total Tax", Math.Round(dblTempTotalSurCharge))

            AddRowWithData(ComputationTable, "Marginal Relief", Math.Round(dblTempTotalSurCharge - dblSurcharge).ToString, , , False, False, False, True)
            AddRowWithData(ComputationTable, "Net Surcharge", dblSurcharge)
            AddRowWithData(ComputationTable, "Note-Marginal Relief=Calculated" & ChrW(160) & "Surcharge−70%×(Total Income−Threshold" & ChrW(160) & "for" & ChrW(160) & "surcharge#) #Threshold for Surcharge: The income level at which the surcharge starts (e.g., ₹50 lakh, ₹1 crore, etc.)")
        End If

        ' Enclosures not used by a tax row become report rows numbered from their 1-based
        ' position. If two of five were used, j = 2 and rows "3. ", "4. " and "5. " are added to
        ' dtReport under the current Sec.
        If Not strEnclosure Is Nothing Then
            For i = j To strEnclosure.Length - 1
                drRow = dtReport.NewRow
                drRow("Sec") = Sec
                drRow("AssesseeNo") = intAssesseeNo
                drRow("AY") = strAY
                drRow("Encloser") = (i + 1).ToString & ". " & strEnclosure(i)
                dtReport.Rows.Add(drRow)
            Next
        End If
        ' Reads the updated-return (ITR-U) figures. Nothing in this block runs when the assessee
        ' has no ITRU row for the AY.
        strSql = "select Incsal,Inchp,IncBp,Inccg,Incothe,TotaddInc,Updretu,Totinc,TotBTI,Amtpay,Amtref,Amtvalidret,Refuclaime,Totrefissue,Retofinc,Regasstax,Refuissue ,Refunotissue,Addinc,Netmt,Taxpaid,Taxdue,IntUS234B" &
                " from ITRU" &
                " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtARN = GetTable(strSql)


        If dtARN.Rows.Count > 0 Then
            ' The first character of Updretu picks the percentage shown in the label: 1 gives 25%,
            ' 2 gives 50%, 3 gives 60%, and anything else 70%. The amount is Addinc as stored; it
            ' is not recalculated.
            If dtARN.Rows(0)("Updretu").ToString.StartsWith("1") Then
                AddRowWithData(ComputationTable, "Additional Tax u/s 140B [25% *( Tax payable - penalty u/s 234F)] ", , , dtARN.Rows(0)("Addinc").ToString, True)
            ElseIf dtARN.Rows(0)("Updretu").ToString.StartsWith("2") Then
                AddRowWithData(ComputationTable, "Additional Tax u/s 140B [50% *( Tax payable - penalty u/s 234F)] ", , , dtARN.Rows(0)("Addinc").ToString, True)
            ElseIf dtARN.Rows(0)("Updretu").ToString.StartsWith("3") Then
                AddRowWithData(ComputationTable, "Additional Tax u/s 140B [60% *( Tax payable - penalty u/s 234F)] ", , , dtARN.Rows(0)("Addinc").ToString, True)
            Else
                AddRowWithData(ComputationTable, "Additional Tax u/s 140B [70% *( Tax payable - penalty u/s 234F)] ", , , dtARN.Rows(0)("Addinc").ToString, True)
            End If
            AddRowWithData(ComputationTable, "Total Tax Payable", , , dtARN.Rows(0)("Netmt").ToString, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
            AddRowWithData(ComputationTable, "Tax paid u/s 140B", , , dtARN.Rows(0)("Taxpaid").ToString, True)
            AddRowWithData(ComputationTable, "Tax due", , , dtARN.Rows(0)("Taxdue").ToString, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True)
            ' The numbered ITR-U schedule under Sec 12 is written only when frmITR_U's window
            ' handle has been created.
            If frmITR_U.IsHandleCreated Then
                Sec = 12
                ' When there is additional income, each non-zero head is itemised and then
                ' totalled. Otherwise a single zero line is written.
                If Val(dtARN.Rows(0)("TotaddInc").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "1. Additional Income -")
                    If Val(dtARN.Rows(0)("Incsal").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, "Income From Salary", dtARN.Rows(0)("Incsal").ToString)
                    End If
                    If Val(dtARN.Rows(0)("Inchp").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, "Income From House Property", dtARN.Rows(0)("Inchp").ToString)
                    End If
                    If Val(dtARN.Rows(0)("IncBp").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, "Income From Business Or Profession", dtARN.Rows(0)("IncBp").ToString)
                    End If
                    If Val(dtARN.Rows(0)("Inccg").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, "Income From Capital Gains", dtARN.Rows(0)("Inccg").ToString)
                    End If
                    If Val(dtARN.Rows(0)("Incothe").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, "Income From Other Sources", dtARN.Rows(0)("Incothe").ToString)
                    End If
                    AddRowWithData(ComputationTable, "Total Additional Income", , dtARN.Rows(0)("TotaddInc").ToString, , False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True, False)
                    AddRowWithData(ComputationTable, "(B) Total income As per last valid Return", , dtARN.Rows(0)("Totinc").ToString)


                Else
                    AddRowWithData(ComputationTable, "1. Additional Income", 0)
                End If

                AddRowWithData(ComputationTable, "2.Total income", , dtARN.Rows(0)("TotBTI").ToString)
                ' When interest u/s 234B on a refund exists, the payable or refundable item is
                ' starred and explained with the balance from dblTaxOrRefund. For a refund, the
                ' sign is flipped for display, so -5,000 is shown as 5,000.
                If Val(dtARN.Rows(0)("IntUS234B").ToString) > 0 Then
                    If Val(dtARN.Rows(0)("Amtpay").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "3. Tax payable On Total Income*", dtARN.Rows(0)("Amtpay").ToString)
                        AddRowWithData(ComputationTable, "* Balance Tax Payable(" & dblTaxOrRefund.ToString & ")+Int u/s 234B On Refund issued by DIT( " & dtARN.Rows(0)("IntUS234B").ToString & ")")
                        AddRowWithData(ComputationTable, "4. Amount refundable", dtARN.Rows(0)("Amtref").ToString)
                    End If
                    If Val(dtARN.Rows(0)("Amtref").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "3. Tax payable On Total Income", dtARN.Rows(0)("Amtpay").ToString)
                        AddRowWithData(ComputationTable, "4. Amount refundable*", dtARN.Rows(0)("Amtref").ToString)
                        dblTaxOrRefund = -dblTaxOrRefund
                        AddRowWithData(ComputationTable, "* Balance Tax Refundable(" & dblTaxOrRefund.ToString & ")-Int u/s 234B On Refund issued by DIT( " & dtARN.Rows(0)("IntUS234B").ToString & ")")
                    End If

                Else
                    AddRowWithData(ComputationTable, "3. Tax payable On Total Income", dtARN.Rows(0)("Amtpay").ToString)
                    AddRowWithData(ComputationTable, "4. Amount refundable", dtARN.Rows(0)("Amtref").ToString)
                End If
                AddRowWithData(ComputationTable, "5. Tax payable On the basis Of last valid Return", dtARN.Rows(0)("Amtvalidret").ToString)
                AddRowWithData(ComputationTable, "6.(i) Refund claimed As per last valid Return", dtARN.Rows(0)("Refuclaime").ToString)
                AddRowWithData(ComputationTable, "6.(ii)Total Refund issued As per last valid Return, If any (including interest u/s 244A received)", dtARN.Rows(0)("Totrefissue").ToString)
                AddRowWithData(ComputationTable, "7. Fee For Default In furnishing Return Of income u/s 234F", dtARN.Rows(0)("Retofinc").ToString)
                AddRowWithData(ComputationTable, "8. Regular Assessment Tax", dtARN.Rows(0)("Regasstax").ToString)
                ' Item 9 shows Refuissue when it is positive, and Refunotissue otherwise.
                If Val(dtARN.Rows(0)("Refuissue").ToString) > 0 Then
                    AddRowWithData(ComputationTable, "9I. Aggregate Tax liability On additional income [3+6Ii-(5+8+4)])", dtARN.Rows(0)("Refuissue").ToString)
                Else
                    AddRowWithData(ComputationTable, "9Ii. Aggregate Tax liability On additional income [3+6I–(5+8+4)])", dtARN.Rows(0)("Refunotissue").ToString)
                End If
                If dtARN.Rows(0)("Updretu").ToString.StartsWith("1") Then
                    AddRowWithData(ComputationTable, "10. Additional Tax liability On updated income [25% Of (9-7)]", dtARN.Rows(0)("Addinc").ToString)
                ElseIf dtARN.Rows(0)("Updretu").ToString.StartsWith("2") Then
                    AddRowWithData(ComputationTable, "10. Additional Tax liability On updated income [50% Of (9-7)]", dtARN.Rows(0)("Addinc").ToString)
                ElseIf dtARN.Rows(0)("Updretu").ToString.StartsWith("3") Then
                    AddRowWithData(ComputationTable, "10. Additional Tax liability On updated income [60% Of (9-7)]", dtARN.Rows(0)("Addinc").ToString)
                Else
                    AddRowWithData(ComputationTable, "10. Additional Tax liability On updated income [70% Of (9-7)]", dtARN.Rows(0)("Addinc").ToString)
                End If
                AddRowWithData(ComputationTable, "11. Net Tax payable (9+10) ", , dtARN.Rows(0)("Netmt").ToString, , False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True, False)
                AddRowWithData(ComputationTable, "12. Tax paid u/s 140B", , dtARN.Rows(0)("Taxpaid").ToString)
                AddRowWithData(ComputationTable, "13. Tax due (11-12)", , dtARN.Rows(0)("Taxdue").ToString, , False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True, False)
            End If
        End If
        ' Clears the ITRU rows once every figure has been written.
        dtARN.Clear()
    End Sub

End Class
