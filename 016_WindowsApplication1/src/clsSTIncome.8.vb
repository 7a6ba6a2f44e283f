' Builds the tax-computation part of a report for one assessee and assessment year, and saves it
' as report rows. It first deletes the old rows for sections 6, 8, 9, 10 and 12 and reloads
' dtReport. It then reads precomputed totals from the first row of dtTaxDetails, plus several
' detail tables and controls on frmTaxDetail. It appends labelled lines through AddRow in a fixed
' order: income, current and earlier losses carried forward, MAT/AMT or tax by head, rebate,
' surcharge, cess, relief, credit, TDS, advance tax, interest, self-assessment, leftover
' enclosures, trust notes and ITR-U figures. Sec is switched between groups so later rows fall
' under the right section, and enclosure texts are handed out one per printed tax head. Most
' amounts are printed as stored rather than recalculated, so dtTaxDetails, the forms and the
' detail tables must be filled before the call, and UpdateDataSet at the end writes the rows back.
Imports System.Math
Imports System.Data.OleDb
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports Excel = Microsoft.Office.Interop.Excel
Imports WAProAPI.Controls
Imports System.Text.RegularExpressions

Partial Public Class clsSTIncome

    '---------------------------Tax Computation  START -------------------------------

    Private Shared Sub STTaxDetails()

        ' These hold the separately taxed heads. A head that no TaxDetailsOther or TaxLTCGDetails
        ' row matches stays 0, and the later "> 0" tests then skip its report line.
        Dim dblSTCG15, dblSTCG30, dblNRIIncome, dblSA, dblRelief As Double
        Dim dbTaxOnNRIIncome, dbTaxOnLTCG, dbTaxOn112A, dblTaxOn115BBD, dblTaxOn115BBF, dbTaxOn115A, dbTaxOn115E, dbTaxOn115BBG As Double
        ' Loss buckets are filled twice: first from the BfLosses row for the current AY, then
        ' reset and refilled from the aggregate row. The column each variable holds is fixed by
        ' the reads below, for example dblBfLTCG10 holds the STCG15 column.
        Dim dblBfHpLoss, dblBfSpecLoss, dblBfNSPLoss, dblBfBusDep, dblBfBusAllow, dblBfSpcLoss As Double
        Dim dblBfLTCG10, dblBfSTCG30Per, dblBfLTCG, dblBfSTCGAppRate, dblBfSTCGNon, dblBfStcgNoApp As Double
        Dim aopshare As Boolean
        Dim aopremun, aopint As Double
        Dim strTaxLabel, var115 As String
        Dim drNew As DataRow

        ' nEncloser indexes the next unused enclosure text. Each printed tax head takes one and
        ' moves it on, and the final loop appends whatever is left as numbered rows.
        Dim nEncloser As Integer = 0
        Dim strEncloser As String = ""
        Dim blnEncloser As Boolean = False

        ' Enclosure texts keep the order the query returns them in. That order alone decides which
        ' tax head gets which text.
        StrSql = "Select EnclosureDes From Enclosure where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtEncloser As DataTable = GetTable(StrSql)
        Dim strarr() As String
        ' strarr stays Nothing when no enclosure exists. So blnEncloser guards every later index,
        ' and the final loop checks for Nothing.
        If dtEncloser.Rows.Count > 0 Then
            blnEncloser = True
            For i As Integer = 0 To dtEncloser.Rows.Count - 1
                ' ReDim Preserve grows the array by one slot per row and keeps earlier entries.
                ' Three rows end as indexes 0 to 2.
                ReDim Preserve strarr(i)
                strarr(i) = dtEncloser.Rows(i)("EnclosureDes").ToString()
            Next
        End If
        ' Reset drops both rows and schema. The texts are already copied into strarr, so the table
        ' is no longer needed.
        dtEncloser.Reset()

        ' Sec tags the section of rows added after it is set. This first group, the gross income
        ' lines, goes under 6.
        Sec = 6

        ' Old rows for these sections are removed first, so running the computation again replaces
        ' the report instead of adding a second copy.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10,12) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        ' UpdateDataSet at the end reuses this same select text to write dtReport back. It selects
        ' sections 6, 8, 9 and 10.
        Dim strReportSql As String = "SELECT * FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        ' Clear runs before the reassignment because dtReport is shared state and may still hold
        ' rows from an earlier call.
        dtReport.Clear()
        dtReport = GetTable(strReportSql)

        Dim IncomeAfterSetOff As Double
        ' Every summary figure comes from row 0 of dtTaxDetails, which must already be filled. Val
        ' turns an empty or non-numeric cell, including a null shown as "", into 0.
        IncomeAfterSetOff = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString)
        Dim lossSetOff As Double
        lossSetOff = Val(dtTaxDetails.Rows(0)("TotLossSetOff").ToString)
        Dim deduction As Double
        deduction = Val(dtTaxDetails.Rows(0)("Deduction").ToString)
        Dim CasualIncome, BussIncome, LTCGAfterSetOff, Deductible As Double
        CasualIncome = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString)
        BussIncome = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
        LTCGAfterSetOff = Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
        Deductible = Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString)

        Dim dblSTCG111A As Double
        dblSTCG111A = Val(dtTaxDetails.Rows(0)("STCG111A").ToString)

        Dim AgriIncome, AgriReceipts, AgriExpenses As Double
        AgriIncome = Val(dtTaxDetails.Rows(0)("AgriIncome").ToString)
        AgriReceipts = Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString)
        AgriExpenses = Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString)

        Dim TaxOnRegIncome As Double
        ' Tax, rebate, surcharge, cess and the final balances are read as already computed. The
        ' report prints them, so changing a tax rule means changing the code that fills
        ' dtTaxDetails, not this method.
        TaxOnRegIncome = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString)
        Dim TaxOnLTCG, dbRebateLTCG, TaxAfterRebateLTCG, dblSurchargeLTCG As Double

        TaxOnLTCG = Val(dtTaxDetails.Rows(0)("LTCGTax").ToString)
        dbRebateLTCG = Val(dtTaxDetails.Rows(0)("Rebate88E").ToString)
        TaxAfterRebateLTCG = Val(dtTaxDetails.Rows(0)("TaxAfterRebate").ToString)
        dblSurchargeLTCG = Val(dtTaxDetails.Rows(0)("Surcharge").ToString)


        Dim TaxPlusSCLTCG, EduCessLTCG, TaxAfterCessLTCG As Double
        TaxPlusSCLTCG = Val(dtTaxDetails.Rows(0)("TaxPlusSurcharge").ToString)
        EduCessLTCG = Val(dtTaxDetails.Rows(0)("EduCess").ToString)
        TaxAfterCessLTCG = Val(dtTaxDetails.Rows(0)("TaxPlusCess").ToString)


        Dim relif, TaxAftRelief, TDS, TaxAfterTDS, advTax, netTaxPayable, dblTaxOrRefund, TaxCredit, TaxAftReliefAndCredit As Double
        relif = Val(dtTaxDetails.Rows(0)("Relief").ToString)
        TaxAftRelief = Val(dtTaxDetails.Rows(0)("TaxAftRelief").ToString)
        TDS = Val(dtTaxDetails.Rows(0)("TDSTCS").ToString)
        TaxAfterTDS = Val(dtTaxDetails.Rows(0)("TaxAfterTDS").ToString)
        advTax = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
        netTaxPayable = Val(dtTaxDetails.Rows(0)("NetTaxPayable").ToString)

        Dim dblSAPayable, dblSAPaid As Double
        dblSAPayable = Val(dtTaxDetails.Rows(0)("SAPayable").ToString)
        ' The self-assessment amount printed near the end is SAPaid plus TaxPaidBeforeSA. For
        ' example, 5000 paid plus 2000 paid before self-assessment gives 7000.
        dblSAPaid = Val(dtTaxDetails.Rows(0)("SAPaid").ToString.ToString)
        dblSAPaid = dblSAPaid + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)

        dblTaxOrRefund = Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
        TaxCredit = Val(dtTaxDetails.Rows(0)("TaxCredit").ToString)
        TaxAftReliefAndCredit = Val(dtTaxDetails.Rows(0)("TaxAftReliefAndCredit").ToString)
        ' IntPayble is typed as Double from Val. A positive value opens the interest block further
        ' down.
        Dim IntPayble = Val(dtTaxDetails.Rows(0)("InterestPayable").ToString)

        ' The gross total starts as the sum of CurrYearIncome in CurrSetOff. Casual income is then
        ' added, and three special heads in TaxDetailsOther add their income below.
        StrSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim DblIncrs As Double = Val(GetSqlvalue(StrSql, Nothing))
        DblIncrs += CasualIncome

        ' TaxDetailsOther has one row per income head, keyed by Description, with that head's
        ' income and tax.
        StrSql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim dtTaxDetailsOther As New DataTable
        Dim RegIncome, regTax As Double
        Dim StrOther As String

        Dim dblTaxOnSal92C, dblTaxOn115BBDA, dblTaxOn12BB As Double
        Dim dblTaxOn115BBE As Double
        dtTaxDetailsOther = GetTable(StrSql)
        If dtTaxDetailsOther.Rows.Count > 0 Then
            For j As Integer = 0 To dtTaxDetailsOther.Rows.Count - 1
                StrOther = (dtTaxDetailsOther.Rows(j)("Description").ToString)
                ' Each known Description sends its Income and/or Tax into one variable, and
                ' unknown descriptions are ignored. If a description repeats, the last row wins
                ' for the plain assignments, while DblIncrs adds up every matching row.
                Select Case StrOther
                    Case "Regular Income"
                        RegIncome = Val(dtTaxDetailsOther.Rows(j)("Income").ToString)
                        regTax = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "STCG Taxable@15%"
                        dblSTCG15 = Val(dtTaxDetailsOther.Rows(j)("Income").ToString)
                        dblTaxOnSal92C = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "STCG Taxable@30%"
                        dblSTCG30 = Val(dtTaxDetailsOther.Rows(j)("Income").ToString)
                        ' The tax on 30% STCG lands in dblSA. Later it gates both the STCG@30%
                        ' income line and its tax line.
                        dblSA = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "Winning Receipts"
                        dblTaxOn12BB = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "u/s 115BBD"
                        dblTaxOn115BBD = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "Dividend u/s 115BBDA"
                        dblTaxOn115BBDA = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                        ' Val(Val(x)) gives the same number as one Val. Only the 115BBDA, 115BBE
                        ' and 115A(1)(a)(i) rows add their income to DblIncrs; the other heads
                        ' only supply tax.
                        DblIncrs += Val(Val(dtTaxDetailsOther.Rows(j)("Income").ToString))
                    Case "Deemed Income u/s 115BBE"
                        dblTaxOn115BBE = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                        DblIncrs += Val(Val(dtTaxDetailsOther.Rows(j)("Income").ToString))
                    Case "Income u/s 115BBF"
                        dblTaxOn115BBF = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "u/s 115A(1)(b)(A)"
                        dbTaxOn115A = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "Investment Income u/s 115E(a)"
                        dbTaxOn115E = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "Carbon Credits u/s 115BBG"
                        dbTaxOn115BBG = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                    Case "Dividends u/s 115A(1)(a)(i)"
                        ' The 115A(1)(a)(i) dividend tax is kept in dblRelief and printed as the
                        ' last tax head.
                        dblRelief = Val(dtTaxDetailsOther.Rows(j)("Tax").ToString)
                        DblIncrs += Val(Val(dtTaxDetailsOther.Rows(j)("Income").ToString))
                End Select
            Next
        End If
        dtTaxDetailsOther.Reset()

        ' The column is written Desctiption here and in the lookups below, so the query and the
        ' comparisons must keep the same spelling as the table.
        StrSql = "select Desctiption,Tax from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetailsOther = New DataTable
        dtTaxDetailsOther = GetTable(StrSql)
        For i As Integer = 0 To dtTaxDetailsOther.Rows.Count - 1
            ' LTCG10 and LTCG112A rows add into dbTaxOn112A, so 1200 and 800 give 2000. An LTCG20
            ' row overwrites dbTaxOnLTCG instead of adding.
            If dtTaxDetailsOther.Rows(i)("Desctiption").ToString = "LTCG10" Or dtTaxDetailsOther.Rows(i)("Desctiption").ToString = "LTCG112A" Then
                dbTaxOn112A += Val(dtTaxDetailsOther.Rows(i)("Tax").ToString)
            ElseIf dtTaxDetailsOther.Rows(i)("Desctiption").ToString = "LTCG20" Then
                dbTaxOnLTCG = Val(dtTaxDetailsOther.Rows(i)("Tax").ToString)
            End If
        Next
        dtTaxDetailsOther.Reset()

        ' Negative regular income is shown as 0. For example, -5000 prints 0 on the Regular Income
        ' line.
        RegIncome = IIf(RegIncome > 0, RegIncome, 0)

        ' Only AOP and BOI assessees read whether member shares are determined, and the summed
        ' remuneration and interest paid to members. Those values feed the "Less:" lines later.
        If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then

            StrSql = "select AOPSharesDetermined from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            Dim var As String = GetSqlvalue(StrSql, Nothing).ToString
            ' An empty config value becomes "False". Any other text is converted to Boolean by the
            ' assignment, so it must read as True or False or the conversion raises an error.
            If var = "" Then var = "False"
            aopshare = IIf(var = "", False, var)
            StrSql = "Select sum(Remuneration) as Remuneration,sum(Interest)as Interest from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            Dim aopaop As New DataTable
            aopaop = GetTable(StrSql)
            If aopaop.Rows.Count > 0 Then
                ' A SUM over no matching rows still returns one row holding nulls, and Val turns
                ' those into 0.
                aopremun = Val(aopaop.Rows(0)("Remuneration").ToString)
                aopint = Val(aopaop.Rows(0)("Interest").ToString)
            End If
            aopaop.Reset()

        End If

        Dim dtTrustDetails As New DataTable
        Dim return_03_115BBC As String = ""
        Dim Exemption_Sec As String = ""
        ' For the two trust statuses, the first AOPTrustDetails row gives the return-furnished
        ' section and the exemption text. It also runs the year-specific trust routine.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then

            StrSql = "Select * From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"
            dtTrustDetails = GetTable(StrSql)
            If dtTrustDetails.Rows.Count > 0 Then
                return_03_115BBC = dtTrustDetails.Rows(0)("ReturnFurnished").ToString()
                Exemption_Sec = dtTrustDetails.Rows(0)("Us10ExemptDesc1").ToString()

                ' AY values are compared as text. With the fixed "yyyy-yy" format this sorts
                ' correctly, so "2023-24" is not less than "2022-23" and takes AOP_Trust2022.
                If Not strAY < "2022-23" Then
                    AOP_Trust2022(dtTrustDetails)
                Else
                    AOP_Trust(dtTrustDetails)
                End If

            End If
        End If

        StrSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtBfLoss As DataTable = GetTable(StrSql)
        Dim drBF() As DataRow
        ' Rows whose LossAY equals the current AY hold this year's losses to carry forward. If
        ' more than one matches, each field keeps the last row's value.
        drBF = dtBfLoss.Select("LossAY='" & strAY & "'")
        For Each dr As DataRow In drBF
            dblBfHpLoss = Val(dr("HPLoss").ToString)
            dblBfSpecLoss = Val(dr("SpeculationLoss").ToString)
            dblBfNSPLoss = Val(dr("BussLoss").ToString)
            dblBfBusDep = Val(dr("DepreciationLoss").ToString)
            dblBfBusAllow = Val(dr("BussAllowanceLoss").ToString)
            dblBfSpcLoss = Val(dr("SpecifiedLoss").ToString)
            dblBfLTCG10 = Val(dr("STCG15").ToString)
            dblBfSTCG30Per = Val(dr("STCG30").ToString)
            dblBfLTCG = Val(dr("STCGOther").ToString)
            dblBfSTCGAppRate = Val(dr("LTCG10").ToString)
            dblBfSTCGNon = Val(dr("LTCG20").ToString)
            dblBfStcgNoApp = Val(dr("RaceHorseLoss").ToString)
        Next
        ' BFLoss adds house property loss, business loss and the shared dblDepCurrentYear. It
        ' becomes the (negative) gross total when no income was found.
        Dim BFLoss As Double = dblBfHpLoss + dblBfNSPLoss + dblDepCurrentYear

        ' When no income exists, say HP loss 20000, business loss 0 and depreciation 5000,
        ' DblIncrs becomes -25000 and the loss branch below is taken.
        If DblIncrs = 0 Then
            DblIncrs = -BFLoss
        End If

        'GROSS TOTAL INCOME

        If LicenseUserId = "client@firm.example" Then
            ' For one specific licensed user the gross total is printed even when it is zero or
            ' negative. For all other users it is printed only when positive.
            AddRow("Gross Total Income", "", "", DblIncrs, "", "", 4, "")
        Else
            If DblIncrs > 0 Then AddRow("Gross Total Income", "", "", DblIncrs, "", "", 4, "")
        End If

        ' Brought-forward set-off lowers the displayed gross total. For example, 300000 gross with
        ' 50000 set off prints 250000 after set-off, and DblIncrs keeps that reduced figure for
        ' the tests below.
        If lossSetOff > 0 Then
            AddRow("Less: Total brought forward losses adjusted", "", "", lossSetOff, "", "", "", "")
            If deduction > 0 Or lossSetOff > 0 Then
                DblIncrs = DblIncrs - lossSetOff
                AddRow("Gross Total Income (After setoff of losses)", "", "", DblIncrs, "", "", 4, "")
            End If
        End If
        ' InterestDetails must have a row for this assessee and year, because Rows(0) is read
        ' without a count check. Its DueDate is kept in the shared strDueDate.
        strDueDate = ""
        StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        Dim dtInterest As DataTable = GetTable(StrSql)
        strDueDate = dtInterest.Rows(0)("DueDate").ToString
        ' A loss year, or any current-year depreciation, goes through the filing-date check.
        ' Otherwise the else branch prints total income according to residential status.
        If DblIncrs < 0 Or dblDepCurrentYear > 0 Then
            Sec = 8
            ' Once either value is a date, both are converted with CDate. So both columns need
            ' parseable dates whenever this branch is entered.
            If IsDate(dtInterest.Rows(0)("ReturnFileOn").ToString) Or IsDate(dtInterest.Rows(0)("DueDate").ToString) Then
                Dim ReturnFile As Date = CDate(dtInterest.Rows(0)("ReturnFileOn").ToString)
                Dim DueDate As Date = CDate(dtInterest.Rows(0)("DueDate").ToString)

                ' If the return was filed after the due date, only the total or loss line is
                ' printed. The current-year carry-forward list appears only when filing is on or
                ' before the due date.
                If ReturnFile > DueDate Then

                    If DblIncrs > 0 Then
                        ' Total income is rounded to the nearest 10 with Math.Round, which rounds
                        ' halves to even. For example, 133465 / 10 = 13346.5, which rounds to
                        ' 13346 and prints 133460, while 133466 prints 133470.
                        AddRow("Total Income (rounded off u/s 288A)", "", "", Round((IncomeAfterSetOff + LTCGAfterSetOff) / 10) * 10, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    Else
                        AddRow("Total Loss", "", "", DblIncrs, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    End If
                Else
                    If DblIncrs > 0 Then
                        AddRow("Total Income (rounded off u/s 288A)", "", "", Round((IncomeAfterSetOff + LTCGAfterSetOff) / 10) * 10, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    Else
                        AddRow("Total Loss", "", "", DblIncrs, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    End If
                    ' CBool(Math.Round(dep)) is True for any depreciation that rounds to a
                    ' non-zero value. A value of 0.4 rounds to 0 and does not open the list on its
                    ' own.
                    If BFLoss > 0 Or CBool(Math.Round(dblDepCurrentYear)) Then
                        ' TmpCount counts the loss lines printed. A total row is added only when
                        ' there are two or more, so a single loss is not repeated as its own
                        ' total.
                        Dim TmpCount As Integer = 0
                        AddRow("Current Years Losses Carried Forward ", "", "", "", "", "", "", "")
                        If dblBfHpLoss > 0 Then
                            AddRow("•  House Property Loss Rs.", dblBfHpLoss.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfNSPLoss > 0 Then
                            AddRow("•  Business/Profession Loss Rs.", dblBfNSPLoss.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfSpecLoss > 0 Then
                            AddRow("•  Speculation Business Loss Rs.", dblBfSpecLoss.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfSpcLoss > 0 Then
                            AddRow("•  Specified Business Loss Rs.", dblBfSpcLoss.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblDepCurrentYear > 0 Then
                            AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfBusAllow > 0 Then
                            AddRow("•  Allowance u/s 35(4) Rs.", dblBfBusAllow.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfLTCG10 > 0 Then
                            AddRow("•  STCG (@ 15%) Loss Rs.", dblBfLTCG10.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfSTCG30Per > 0 Then
                            AddRow("•  STCG (@ 30%) Loss Rs.", dblBfSTCG30Per.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfLTCG > 0 Then
                            AddRow("•  STCG (Applicable Rate) Loss Rs.", dblBfLTCG.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfSTCGAppRate > 0 Then
                            AddRow("•  LTCG (@ 10%) Loss Rs.", dblBfSTCGAppRate.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfSTCGNon > 0 Then
                            AddRow("•  LTCG (@ 20%) Loss Rs.", dblBfSTCGNon.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If dblBfStcgNoApp > 0 Then
                            AddRow("•  Race Horses Loss Rs. ", dblBfStcgNoApp.ToString, "", "", "", "", "", "")
                            TmpCount += 1
                        End If
                        If TmpCount >= 2 Then
                            ' The total adds all twelve buckets, using dblDepCurrentYear for
                            ' depreciation to match the depreciation line above; zero buckets add
                            ' nothing. For example, HP 10000 and business 15000 print 25000.
                            AddRow("", dblBfHpLoss + dblBfNSPLoss + dblBfSpecLoss + dblBfSpcLoss + dblDepCurrentYear + dblBfBusAllow + dblBfLTCG10 + dblBfSTCG30Per + dblBfLTCG + dblBfSTCGAppRate + dblBfSTCGNon + dblBfStcgNoApp, "", "", 4, "", "", "")
                        End If
                    End If
                End If
            End If
        Else
            Sec = 8
            ' Residents and R-NOR show IncomeAfterSetOff plus LTCGAfterSetOff. Other statuses show
            ' the gross total less DeductibleAmtTotal, for example 500000 - 150000 = 350000,
            ' rounded the same way.
            If strResStatus = "Resident" Or strResStatus = "R-NOR" Then
                AddRow("Total Income (rounded off u/s 288A)", "", "", Round((IncomeAfterSetOff + LTCGAfterSetOff) / 10) * 10, "", "", 4, "")
                AddRow("", "", "", "", "", "", 8, "")
            Else
                AddRow("Total Income (rounded off u/s 288A)", "", "", Round((DblIncrs - Deductible) / 10) * 10, "", "", 4, "")
                AddRow("", "", "", "", "", "", 8, "")
            End If


            ' In this positive-income branch the list has no due-date test. Besides BFLoss, it
            ' also opens on the LTCG10 column (dblBfSTCGAppRate) or the STCG15 column
            ' (dblBfLTCG10) alone.
            If BFLoss > 0 Or dblBfSTCGAppRate > 0 Or dblBfLTCG10 > 0 Then
                Dim TmpCount As Integer = 0
                AddRow("Current Years Losses Carried Forward ", "", "", "", "", "", "", "")
                If dblBfHpLoss > 0 Then
                    AddRow("•  House Property Loss Rs.", dblBfHpLoss.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfNSPLoss > 0 Then
                    AddRow("•  Business/Profession Loss Rs.", dblBfNSPLoss.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfSpecLoss > 0 Then
                    AddRow("•  Speculation Business Loss Rs.", dblBfSpecLoss.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfSpcLoss > 0 Then
                    AddRow("•  Specified Business Loss Rs.", dblBfSpcLoss.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblDepCurrentYear > 0 Then
                    AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfBusAllow > 0 Then
                    AddRow("•  Allowance u/s 35(4) Rs.", dblBfBusAllow.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfLTCG10 > 0 Then
                    AddRow("•  STCG (@ 15%) Loss Rs.", dblBfLTCG10.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfSTCG30Per > 0 Then
                    AddRow("•  STCG (@ 30%) Loss Rs.", dblBfSTCG30Per.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfLTCG > 0 Then
                    AddRow("•  STCG (Applicable Rate) Loss Rs.", dblBfLTCG.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfSTCGAppRate > 0 Then
                    AddRow("•  LTCG (@ 10%) Loss Rs.", dblBfSTCGAppRate.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfSTCGNon > 0 Then
                    AddRow("•  LTCG (@ 20%) Loss Rs.", dblBfSTCGNon.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If dblBfStcgNoApp > 0 Then
                    AddRow("•  Race Horses Loss Rs. ", dblBfStcgNoApp.ToString, "", "", "", "", "", "")
                    TmpCount += 1
                End If
                If TmpCount >= 2 Then
                    ' This total uses dblBfBusDep, read from the DepreciationLoss column, for the
                    ' depreciation term. The line printed above shows dblDepCurrentYear.
                    AddRow("", dblBfHpLoss + dblBfNSPLoss + dblBfSpecLoss + dblBfSpcLoss + dblBfBusDep + dblBfBusAllow + dblBfLTCG10 + dblBfSTCG30Per + dblBfLTCG + dblBfSTCGAppRate + dblBfSTCGNon + dblBfStcgNoApp, "", "", 4, "", "", "")
                End If
            End If
        End If
        ' Income is broken down by head only when there is LTCG after set-off or section 111A
        ' STCG. Otherwise only the AOP member deductions may be shown.
        If LTCGAfterSetOff > 0 Or dblSTCG111A > 0 Then

            AddRow("   Regular Income", "", "", RegIncome, "", "", "", "")
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then

                If aopshare = True Then
                    AddRow("   Less: Remuneration to Members:", "", "", aopremun, "", "", "", "")
                    AddRow("   Less: Interest to Members:", "", "", aopint, "", "", "", "")
                    ' Regular income after member interest and remuneration is rounded and never
                    ' shown below 0. For example, 100000 - 30000 - 20000 prints 50000, while 40000
                    ' - 30000 - 20000 prints 0.
                    AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf(RegIncome - aopint - aopremun > 0, Math.Round(RegIncome - aopint - aopremun), 0), "", "", "", "")
                End If
            End If
            If dblSTCG111A > 0 Then
                ' The test uses STCG111A from dtTaxDetails, but the printed amount is the income
                ' of the "STCG Taxable@15%" row.
                AddRow("   Short Term Capital Gain u/s 111A ", "", "", dblSTCG15, "", "", "", "")
            End If
            ' The 30% STCG income line is gated on its tax (dblSA), not on the income itself.
            If dblSA > 0 Then

                AddRow("   Short Term Capital Gain @30% ", "", "", dblSTCG30, "", "", "", "")
            End If



            ' Anonymous donations summed from OthIncOfRelative are shown only for trust statuses,
            ' and only inside the LTCG branch.
            StrSql = "select sum(AnonymousDonation) from OthIncOfRelative where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            Dim AnonymousDonation As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
            If dblNRIIncome > 0 Then
                AddRow("   NRI Income u/s 115A ", "", "", dblNRIIncome, "", "", "", "")
            End If
            If LTCGAfterSetOff > 0 Then
                AddRow("   Long Term Capital Gain", "", "", LTCGAfterSetOff, "", "", "", "")
                If AnonymousDonation > 0 And (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") Then
                    AddRow("   Anonymous Donation u/s 115BBC", "", "", AnonymousDonation, "", "", "", "")
                End If
            End If

        Else
            If (strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI") And aopshare = True Then
                AddRow("   Less: Remuneration to Members:", "", "", aopremun, "", "", "", "")
                AddRow("   Less: Interest to Members:", "", "", aopint, "", "", "", "")
                AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf(RegIncome - aopint - aopremun > 0, Math.Round(RegIncome - aopint - aopremun), 0), "", "", "", "")
            End If


        End If


        ' Agricultural income is itemised only when receipts are non-zero and expenses exist. The
        ' total is receipts less expenses less unabsorbed loss, for example 200000 - 50000 - 10000
        ' = 140000.
        If AgriReceipts <> 0 Then
            AddRow("", "", "", "", "", "", "", "")
            If Val(AgriExpenses) <> 0 Then
                AddRow("• Agricultural Income", "", "", "", "", "", "", "")
                AddRow("   Gross Receipts", "", AgriReceipts, "", "", "", "", "")
                If Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString) > 0 Then
                    AddRow("   Less: Agricultural Expenses", "", AgriExpenses, "", "", "", "", "")
                    ' When there is unabsorbed loss, the Line marker moves from the expenses line
                    ' to this line, so it sits under the last item before the total.
                    AddRow("   Less: Unabsorbed Agricultural Loss ", "", Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString), "", "", Line, "", "")
                Else
                    AddRow("   Less: Agricultural Expenses", "", AgriExpenses, "", "", Line, "", "")
                End If
                AddRow("• Total Agricultural Income", "", "", AgriReceipts - AgriExpenses - Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString), "", "", "", "")
            Else
                ' With no expenses, only the stored AgriIncome figure is printed.
                AddRow("• Agricultural Income", "", "", AgriIncome, "", "", "", "")
            End If
        End If

        Dim blnIsShow As Boolean = True
        ' An option row with KeyName "PeviousYearLoss" and KeyValue "True" hides the whole
        ' preceding-years section. The key text must match exactly for the option to take effect.
        If dtOption.Select("KeyName = 'PeviousYearLoss'").Length > 0 Then
            If dtOption.Select("KeyName = 'PeviousYearLoss'")(0)("KeyValue").ToString = "True" Then
                blnIsShow = False

            End If
        End If
        If blnIsShow = True Then

            Dim drBF1() As DataRow
            ' The buckets are zeroed so current-year values cannot carry into the preceding-years
            ' figures. dblBfBusDep is zeroed but not refilled here.
            dblBfHpLoss = 0.0 : dblBfSpecLoss = 0.0 : dblBfNSPLoss = 0.0 : dblBfBusDep = 0.0 : dblBfBusAllow = 0.0 : dblBfSpcLoss = 0.0
            dblBfLTCG10 = 0.0 : dblBfSTCG30Per = 0.0 : dblBfLTCG = 0.0 : dblBfSTCGAppRate = 0.0 : dblBfSTCGNon = 0.0 : dblBfStcgNoApp = 0.0
            Dim dblAllSetOff As Double = 0.0
            ' The row with empty LossAY and RowID 11 holds the aggregate balance of each loss
            ' type. A positive aggregate opens that type's list by year below.
            drBF1 = dtBfLoss.Select("LossAY='' and RowID=11")
            For Each dr As DataRow In drBF1
                dblBfHpLoss = Val(dr("HPLoss").ToString)
                dblBfSpecLoss = Val(dr("SpeculationLoss").ToString)
                dblBfNSPLoss = Val(dr("BussLoss").ToString)
                dblBfBusAllow = Val(dr("BussAllowanceLoss").ToString)
                dblBfSpcLoss = Val(dr("SpecifiedLoss").ToString)
                dblBfLTCG10 = Val(dr("STCG15").ToString)
                dblBfSTCG30Per = Val(dr("STCG30").ToString)
                dblBfLTCG = Val(dr("STCGOther").ToString)
                dblBfSTCGAppRate = Val(dr("LTCG10").ToString)
                dblBfSTCGNon = Val(dr("LTCG20").ToString)
                dblBfStcgNoApp = Val(dr("RaceHorseLoss").ToString)
            Next

            Dim iCount As Integer = 0
            If dtBfLoss.Rows.Count > 0 Then


                Dim dblCYBF As Double = 0.0
                ' Any positive aggregate, or the shared dblDepCarryForwad, opens the section. Each
                ' type then runs the same first-in set-off walk.
                If dblDepCarryForwad > 0 Or dblBfHpLoss > 0 Or dblBfNSPLoss > 0 Or dblBfSpecLoss > 0 Or dblBfSpcLoss > 0 Or dblBfBusAllow > 0 Or dblBfLTCG10 > 0 Or dblBfSTCG30Per > 0 Or dblBfLTCG > 0 Or dblBfSTCGAppRate > 0 Or dblBfSTCGNon > 0 Or dblBfStcgNoApp > 0 Then

                    AddRow("Preceding Years Losses Carried Forward  ", "", "", "", "", "", "", "")


                    'House Property

                    If dblBfHpLoss > 0 Then
                        ' Year rows (non-empty LossAY, RowID below 9) are walked in the order
                        ' Select returns them. The amount set off this year, the sum over LossAY
                        ' "SetOffCY" rows, is used up from the first rows onward. For example,
                        ' years of 40000 and 30000 with 50000 set off print 0 and 20000.
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' Compute returns DBNull when no "SetOffCY" row exists, and DBNull cannot
                        ' be converted to Double. Such a row is therefore expected whenever this
                        ' bucket is positive.
                        dblAllSetOff = dtBfLoss.Compute("sum(HPLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("HPLoss").ToString) > 0 Then
                                dblCYBF = Val(dr("HPLoss").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                ' A balance left on RowID 1 is not listed. It is subtracted from
                                ' the bucket instead, so the closing total covers only the years
                                ' actually printed.
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfHpLoss = dblBfHpLoss - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  House Property Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If


                    'Business/Profession
                    If dblBfNSPLoss > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same first-in set-off as for house property, applied to the BussLoss
                        ' column.
                        dblAllSetOff = dtBfLoss.Compute("sum(BussLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("BussLoss").ToString) > 0 Then
                                dblCYBF = Val(dr("BussLoss").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else

                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfNSPLoss = dblBfNSPLoss - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  Business/Profession Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'Speculation Business Loss
                    If dblBfSpecLoss > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over SpeculationLoss.
                        dblAllSetOff = dtBfLoss.Compute("sum(SpeculationLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("SpeculationLoss").ToString) > 0 Then
                                dblCYBF = Val(dr("SpeculationLoss").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                ' For speculation loss, RowIDs 1 to 5 are folded out of the total,
                                ' not only RowID 1.
                                If Val(dr("RowId").ToString) <= 5 And dblCYBF > 0 Then
                                    dblBfSpecLoss = dblBfSpecLoss - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  Speculation Business Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'Specified Business Loss
                    If dblBfSpcLoss > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over SpecifiedLoss, with only RowID 1 folded out.
                        dblAllSetOff = dtBfLoss.Compute("sum(SpecifiedLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("SpecifiedLoss").ToString) > 0 Then
                                dblCYBF = Val(dr("SpecifiedLoss").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfSpcLoss = dblBfSpcLoss - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  Specified Business Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'Allowance U/s 35(4)
                    If dblBfBusAllow > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over BussAllowanceLoss for the 35(4) allowance.
                        dblAllSetOff = dtBfLoss.Compute("sum(BussAllowanceLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("BussAllowanceLoss").ToString) > 0 Then
                                dblCYBF = Val(dr("BussAllowanceLoss").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfBusAllow = dblBfBusAllow - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  Allowance u/s 35(4) of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'STCG 15%
                    If dblBfLTCG10 > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over the STCG15 column, whose aggregate sits in
                        ' dblBfLTCG10.
                        dblAllSetOff = dtBfLoss.Compute("sum(STCG15)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("STCG15").ToString) > 0 Then
                                dblCYBF = Val(dr("STCG15").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfLTCG10 = dblBfLTCG10 - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  STCG (@ 15%) Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'STCG 30%
                    If dblBfSTCG30Per > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over STCG30.
                        dblAllSetOff = dtBfLoss.Compute("sum(STCG30)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("STCG30").ToString) > 0 Then
                                dblCYBF = Val(dr("STCG30").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfSTCG30Per = dblBfSTCG30Per - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  STCG (@ 30%) Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'STCG Others
                    If dblBfLTCG > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over STCGOther, whose aggregate sits in dblBfLTCG.
                        dblAllSetOff = dtBfLoss.Compute("sum(STCGOther)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("STCGOther").ToString) > 0 Then
                                dblCYBF = Val(dr("STCGOther").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfLTCG = dblBfLTCG - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  STCG (Applicable Rate) Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'LTCG @ 10%
                    If dblBfSTCGAppRate > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over the LTCG10 column, whose aggregate sits in
                        ' dblBfSTCGAppRate.
                        dblAllSetOff = dtBfLoss.Compute("sum(LTCG10)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("LTCG10").ToString) > 0 Then
                                dblCYBF = Val(dr("LTCG10").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfSTCGAppRate = dblBfSTCGAppRate - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  LTCG @ 10% Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'LTCG @ 20%
                    If dblBfSTCGNon > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over LTCG20, whose aggregate sits in dblBfSTCGNon.
                        dblAllSetOff = dtBfLoss.Compute("sum(LTCG20)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("LTCG20").ToString) > 0 Then
                                dblCYBF = Val(dr("LTCG20").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfSTCGNon = dblBfSTCGNon - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  LTCG (@ 20%) Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    'Race Horses
                    If dblBfStcgNoApp > 0 Then
                        drBF = dtBfLoss.Select("LossAY<>'' and RowID<9")
                        ' The same walk over RaceHorseLoss, whose aggregate sits in
                        ' dblBfStcgNoApp.
                        dblAllSetOff = dtBfLoss.Compute("sum(RaceHorseLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBF
                            If Val(dr("RaceHorseLoss").ToString) > 0 Then
                                dblCYBF = Val(dr("RaceHorseLoss").ToString)
                                If dblAllSetOff > 0 Then
                                    If dblAllSetOff >= dblCYBF Then
                                        dblAllSetOff = dblAllSetOff - dblCYBF
                                        dblCYBF = 0.0
                                    Else
                                        dblCYBF = dblCYBF - dblAllSetOff
                                        dblAllSetOff = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblCYBF > 0 Then
                                    dblBfStcgNoApp = dblBfStcgNoApp - dblCYBF

                                Else
                                    If dblCYBF > 0 Then
                                        AddRow("•  Race Horses Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblCYBF), "", "", "", "", "", "")
                                        iCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblDepCarryForwad > 0 Then

                        ' Every earlier DepYear with a positive carried balance in
                        ' UnabsorbedDepreciation is listed. The current AY is excluded.
                        StrSql = "Select DepYear,DepAmtCarriedForward from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DepYear<>'" & strAY & "' and DepAmtCarriedForward>0"

                        Dim dtDepYear As DataTable = GetTable(StrSql)
                        For i As Int16 = 0 To dtDepYear.Rows.Count - 1
                            AddRow("•  Business Depreciation of A.Y. " & dtDepYear.Rows(i)("DepYear").ToString & " Rs.", Val(dtDepYear.Rows(i)("DepAmtCarriedForward").ToString).ToString, "", "", "", "", "", "")
                        Next
                        ' iCount goes up once for the whole depreciation list, however many years
                        ' print.
                        iCount += 1

                    End If
                    If iCount >= 2 Then
                        ' The closing total uses the buckets as reduced by the RowID-1 folding,
                        ' plus dblDepCarryForwad.
                        AddRow("", dblBfHpLoss + dblDepCarryForwad + dblBfNSPLoss + dblBfSpecLoss + dblBfSpcLoss + dblBfBusAllow + dblBfLTCG10 + dblBfSTCG30Per + dblBfLTCG + dblBfSTCGAppRate + dblBfSTCGNon + dblBfStcgNoApp, "", "", 4, "", "", "")

                    End If

                End If
            End If
        End If

        'MAT / AMT
        StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtBookprofit As New DataTable
        ' Book profit, MAT and net profit come from AOPCoTrustGenInfo. With no row they stay 0 and
        ' the MAT lines print 0.
        dtBookprofit = GetTable(StrSql)
        Dim BookProfit, MAT, NetProfit As Double
        If dtBookprofit.Rows.Count > 0 Then
            BookProfit = Val(dtBookprofit.Rows(0)("CoBookProfit").ToString)
            MAT = Val(dtBookprofit.Rows(0)("CoMat").ToString)
            NetProfit = Val(dtBookprofit.Rows(0)("CoNetProfit").ToString)
        End If
        ' The caption of frmTaxDetail.btnMAT picks the mode, compared through UCase. "MAT" and
        ' "AMT" print deemed income and the alternative tax; any other caption prints normal tax
        ' by head.
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 8
            AddRow("Book Profit u/s 115JB (Deemed Income)", "", "", BookProfit, "", "", 2, "")
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 8
            AddRow("Adjusted Total Income under section 115JC(1) (Deemed Income)", "", "", BookProfit, "", "", 2, "")
        End If
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 9
            AddRow("Tax @ Normal Rates", "", "", TaxOnRegIncome + TaxOnLTCG, "", "", "", "")

            ' The MAT rate caption follows the AY text: before "2020-21" it says 18.5%, from then
            ' on 15%. The amount is the stored CoMat either way.
            If strAY < "2020-21" Then
                AddRow("Tax @ 18.5% of Book Profit", "", "", MAT, "", "", Line, strEncloser)
            Else
                AddRow("Tax @ 15% of Book Profit", "", "", MAT, "", "", Line, strEncloser)
            End If

            AddRow("Gross Tax Payable", "", "", MAT, "", "", "", "")
            strEncloser = ""
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 9
            AddRow("Tax Payable u/s 115JC", "", "", MAT, "", "", "", "")
        Else
            Sec = 9

            If strAssesseeStatus.Contains("Company") = True Then
                ' For companies the caption names the section in frmTaxDetail.str115BA when the
                ' form's MAT-credit-not-allowable flag is set.
                If frmTaxDetail.bnlMATCreditNotAllowable Then

                    strTaxLabel = "Tax u/s " & frmTaxDetail.str115BA
                Else
                    strTaxLabel = "Tax"
                End If
            Else
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                    ' The new-regime caption needs both AY "2021-22" or later and blnNewTaxRegime;
                    ' otherwise it is plain "Tax".
                    If strAY >= "2021-22" And blnNewTaxRegime Then
                        strTaxLabel = "Tax (as per New Tax Regime u/s 115BAC )"
                    Else
                        strTaxLabel = "Tax"
                    End If

                ElseIf strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                    If strAY >= "2021-22" And blnNewTaxRegime Then
                        strTaxLabel = "Tax (as per New Tax Regime u/s 115BAD )"
                    Else
                        strTaxLabel = "Tax"
                    End If
                Else
                    strTaxLabel = "Tax"
                End If
            End If
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                ' AOP and BOI label their regular tax as at maximum marginal rate and skip the
                ' slab and other-regime lines.
                AddRow(strTaxLabel & " (at Maximum Marginal Rate)", "", "", regTax, "", "", "", "")
            Else
                AddRow(strTaxLabel, "", "", regTax, "", "", "", "")

                If blnShowSlabRate = True Then
                    ' An empty slab text adds nothing. Otherwise the slab working for the old or
                    ' new regime is chosen by blnNewTaxRegime.
                    If strTaxSlabRateCalc = "" Then
                    Else
                        AddRow("Tax Calculation " & IIf(blnNewTaxRegime = False, strTaxSlabRateCalc, strTaxSlabRateCalcNewRegime), "", "", "", "", "", "", "")
                    End If
                End If
                'Information line on the other tax regime
                If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                    Dim BlnSlab As Boolean = False
                    ' An option NewTaxRegime = "True" suppresses the comparison line. Otherwise
                    ' the other regime's income and tax from frmTaxDetail are printed, labelled as
                    ' the regime not chosen.
                    If dtOption.Select("KeyName = 'NewTaxRegime'").Length > 0 Then
                        If dtOption.Select("KeyName = 'NewTaxRegime'")(0)("KeyValue").ToString = "True" Then
                            BlnSlab = True
                        End If
                    End If
                    If BlnSlab = False Then

                        If blnNewTaxRegime Then
                            AddRow("[Taxable income as per Old Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", "", "", "", "", "", "", "")
                        Else
                            AddRow("[Taxable income as per New Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", "", "", "", "", "", "", "")
                        End If
                    End If
                End If
            End If


            ' The virtual digital asset tax is worked out here as 30% of TaxBeforeDet, rounded.
            ' For example, 10001 × 0.3 = 3000.3, which prints 3000.
            If Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) > 0 Then
                ' Each printed tax head takes the next unused enclosure text, if any is left.
                ' strEncloser is blanked after the row so the text does not attach to the next
                ' head.
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax on Virtual Digital Asset u/s 115BBH", "", "", Round(Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) * 0.3), "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dblTaxOn12BB > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax on Casual Income", "", "", dblTaxOn12BB, "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dblTaxOnSal92C > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        ' The two STCG heads put the enclosure's 1-based number in front, so index
                        ' 0 becomes "1. text". The other heads pass the bare text.
                        strEncloser = nEncloser + 1 & ". " & strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax on STCG @ 15%", "", "", dblTaxOnSal92C, "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dblSA > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = nEncloser + 1 & ". " & strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax on STCG @ 30%", "", "", dblSA, "", "", "", strEncloser)
                strEncloser = ""
            End If
            If dbTaxOnNRIIncome > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                ' dbTaxOnNRIIncome is printed only when positive, following the same enclosure
                ' handling as the other heads.
                AddRow("Tax on NRI Income @ 20%", "", "", dbTaxOnNRIIncome, "", "", "", strEncloser)
                strEncloser = ""
            End If
            If dbTaxOnLTCG > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax on LTCG", "", "", dbTaxOnLTCG, "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dbTaxOn112A > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                ' This amount is the LTCG10 plus LTCG112A total built from TaxLTCGDetails.
                AddRow("Tax on LTCG @ 10%", "", "", dbTaxOn112A, "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dblTaxOn115BBD > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax on u/s 115BBD @ 15%", "", "", dblTaxOn115BBD, "", "", "", strEncloser)
                strEncloser = ""
            End If
            If dblTaxOn115BBDA > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax on dividend u/s 115BBDA @ 10%", "", "", dblTaxOn115BBDA, "", "", "", strEncloser)
                strEncloser = ""
            End If
            If dblTaxOn115BBE > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                ' 115BBE tax also opens the surcharge block below, even when the general surcharge
                ' is 0.
                AddRow("Tax u/s 115BBE @ 60%", "", "", dblTaxOn115BBE, "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dblTaxOn115BBF > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax u/s 115BBF @ 10%", "", "", dblTaxOn115BBF, "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dbTaxOn115A > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax u/s 115A(1)(b)(A) @ 10%", "", "", dbTaxOn115A, "", "", "", strEncloser)
                strEncloser = ""
            End If
            If dbTaxOn115E > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax u/s 115E(a) @ 20%", "", "", dbTaxOn115E, "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dbTaxOn115BBG > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax u/s 115BBG @ 10%", "", "", dbTaxOn115BBG, "", "", "", strEncloser)
                strEncloser = ""
            End If

            If dbTaxOn115BBG > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                AddRow("Tax u/s 115BBG @ 10%", "", "", dbTaxOn115BBG, "", "", "", strEncloser)
                strEncloser = ""
            End If
            If dblRelief > 0 Then
                If blnEncloser = True Then
                    If strarr.Length > nEncloser Then
                        strEncloser = strarr(nEncloser)
                        nEncloser = nEncloser + 1
                    End If
                End If
                ' The dividend tax kept in dblRelief is printed as the last tax head.
                AddRow("Dividends u/s 115A(1)(a)(i) @ 20%", "", "", dblRelief, "", "", "", strEncloser)
                strEncloser = ""
            End If
        End If

        'Rebate
        If dbRebateLTCG > 0 Then
            ' The rebate appears only when positive, followed by the stored tax after rebate.
            AddRow("Less: Rebate u/s 87A", "", "", dbRebateLTCG, "", "", Line, "")
            AddRow("Tax After Rebate", "", "", TaxAfterRebateLTCG, "", "", "", "")
        End If

        ' The block also opens for 115BBE tax alone. Its 25% surcharge is shown from the text of
        ' frmTaxDetail.txtSurcharge115BBE.
        If dblSurchargeLTCG > 0 Or dblTaxOn115BBE > 0 Then
            If dblTaxOn115BBE > 0 Then
                AddRow("   Surcharge @ 25% on u/s 115BBE ", "", "", frmTaxDetail.txtSurcharge115BBE.Text, "", "", "", "")
            End If
            AddRow("Add: Surcharge " & frmTaxDetail.lblSecRate.Text.ToString, "", "", dblSurchargeLTCG, "", "", Line, "")

            ' The subtotal after surcharge is read from frmTaxDetail.txtTaxPlusSC through Val and
            ' captioned according to the MAT/AMT mode.
            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                AddRow("Minimum Alternative Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
            ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                AddRow("Alternative Minimum Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
            Else
                AddRow("", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
            End If

        End If
        '----------------------CESS
        If EduCessLTCG > 0 And strAY >= "2019-20" Then
            AddRow("Add: Health and Education Cess @ 4%", "", "", EduCessLTCG, "", "", Line, "")
            AddRow("", "", "", TaxAfterCessLTCG, "", "", "", "")
        ElseIf EduCessLTCG > 0 Then
            AddRow("Add: Education Cess @ 3%", "", "", EduCessLTCG, "", "", Line, "")
            AddRow("", "", "", TaxAfterCessLTCG, "", "", "", "")
        End If
        '----------------------
        'Relief
        If relif > 0 Then
            ' The relief section text is the first cell of the relief sheet on frmTaxDetail.
            AddRow("Less: Relief u/s " & frmTaxDetail.sprReliefDetails_Sheet1.Cells(0, 0).Text, "", "", relif, "", "", Line, "")
            AddRow("", "", "", TaxAftRelief, "", "", "", "")
        End If
        If TaxCredit > 0 Then
            ' Statuses ending in "Company" cite 115JAA, all others 115JD. The line after the
            ' credit shows TaxAftRelief.
            If strAssesseeStatus.EndsWith("Company") = True Then
                AddRow("Less: Tax Credit u/s 115 JAA", "", "", TaxCredit, "", "", Line, "")
            Else
                AddRow("Less: Tax Credit u/s 115 JD", "", "", TaxCredit, "", "", Line, "")
            End If
            AddRow("", "", "", TaxAftRelief, "", "", "", "")
        End If
        'TDS
        If TDS > 0 Then

            ' TDS claimed is grouped by Description, so each description appears in one row.
            StrSql = "select Description,sum(AmountClaimed) as AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' group by Description"
            dtTaxDetailsOther = New DataTable
            dtTaxDetailsOther = GetTable(StrSql)
            ' A single group prints one TDS line. With several groups, each goes into a bucket;
            ' "from Other Sources" and any unlisted description add up, while the others are
            ' assigned.
            If dtTaxDetailsOther.Rows.Count = 1 Then
                AddRow("Less: TDS / TCS", "", "", TDS, "", "", Line, "")
            Else
                Dim c, TDS26ABC, TDS26B, TDS26C, TDS26CA, TDS26CE, TDS26NEW, TDS26OTHER As Double
                For c = 0 To dtTaxDetailsOther.Rows.Count - 1
                    Select Case dtTaxDetailsOther.Rows(c)("Description").ToString
                        Case "from Salary"
                            TDS26ABC = Val(dtTaxDetailsOther.Rows(c)("AmountClaimed").ToString)
                        Case "from Rent", "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                            TDS26B = Val(dtTaxDetailsOther.Rows(c)("AmountClaimed").ToString)
                        Case "from Business / Profession"
                            TDS26C = Val(dtTaxDetailsOther.Rows(c)("AmountClaimed").ToString)
                        Case "from Capital Gain"
                            TDS26CA = Val(dtTaxDetailsOther.Rows(c)("AmountClaimed").ToString)
                        Case "from Other Sources"
                            TDS26OTHER += Val(dtTaxDetailsOther.Rows(c)("AmountClaimed").ToString)
                        Case "Sales of Immovable Property u/s 194IA"
                            TDS26NEW = Val(dtTaxDetailsOther.Rows(c)("AmountClaimed").ToString)
                        Case Else
                            TDS26CE += Val(dtTaxDetailsOther.Rows(c)("AmountClaimed").ToString)
                    End Select
                Next
                AddRow("Less: TDS / TCS", "", "", "", "", "", "", "")
                If TDS26ABC > 0 Then
                    AddRow("from Salary", "", TDS26ABC, "", "", "", "", "")
                End If
                If TDS26B > 0 Then
                    AddRow("from House Property", "", TDS26B, "", "", "", "", "")
                End If
                If TDS26C > 0 Then
                    AddRow("from Business / Profession", "", TDS26C, "", "", "", "", "")
                End If
                If TDS26CA > 0 Then
                    AddRow("from Capital Gain", "", TDS26CA, "", "", "", "", "")
                End If
                If TDS26OTHER > 0 Then
                    AddRow("from Other Sources", "", TDS26OTHER, "", "", "", "", "")
                End If
                If TDS26NEW > 0 Then
                    AddRow("from Sales of Immovable Property u/s 194IA", "", TDS26NEW, "", "", "", "", "")
                End If
                If TDS26CE > 0 Then
                    AddRow("Other than above", "", TDS26CE, "", "", "", "", "")
                End If
                ' The TDS total and the Line marker are written onto the last row added, so the
                ' total sits beside the final breakdown line instead of on a row of its own.
                dtReport.Rows(dtReport.Rows.Count - 1)("Col3") = TDS
                dtReport.Rows(dtReport.Rows.Count - 1)("Und3") = Line
            End If
            AddRow("", "", "", TaxAfterTDS, "", "", "", "")

        End If

        If advTax > 0 Then
            ' Only installments with a positive payment are read, ordered by InstallmentNo, so the
            ' last loop row is the latest installment.
            StrSql = "SELECT InstallmentNo, InstallmentPaid FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' and InstallmentPaid>0 order by InstallmentNo"
            dtTaxDetailsOther.Clear()
            dtTaxDetailsOther = New DataTable
            dtTaxDetailsOther = GetTable(StrSql)
            If dtTaxDetailsOther.Rows.Count > 1 Then
                AddRow("Less: Advance Tax ", "", "", advTax, "", "", "", "")
                For i As Integer = 0 To dtTaxDetailsOther.Rows.Count - 1
                    ' From AY "2017-18" installments are numbered from 0, with 4 meaning paid
                    ' after 15th March; earlier years number them 1 to 4. A number that matches no
                    ' case leaves var115 at its previous text.
                    If strAY >= "2017-18" Then
                        Select Case dtTaxDetailsOther.Rows(i)("InstallmentNo").ToString
                            Case 0
                                var115 = "1st"
                            Case 1
                                var115 = "2nd"
                            Case 2
                                var115 = "3rd"
                            Case 3
                                var115 = "4th"
                            Case 4
                                var115 = "Paid after 15th March"
                        End Select
                    Else
                        Select Case dtTaxDetailsOther.Rows(i)("InstallmentNo").ToString
                            Case 1
                                var115 = "1st"
                            Case 2
                                var115 = "2nd"
                            Case 3
                                var115 = "3rd"
                            Case 4
                                var115 = "4th"
                        End Select
                    End If
                    ' The last installment carries the Line marker and is followed by the net tax
                    ' payable.
                    If i = dtTaxDetailsOther.Rows.Count - 1 Then
                        AddRow(var115 & " Installment", "", dtTaxDetailsOther.Rows(i)("InstallmentPaid"), "", "", "", Line, "")
                        AddRow("", "", "", netTaxPayable, "", "", "", "")
                    Else
                        AddRow(var115 & " Installment", "", dtTaxDetailsOther.Rows(i)("InstallmentPaid"), "", "", "", "", "")
                    End If
                Next
            Else
                ' With at most one paid installment, only the advance-tax total and the net
                ' payable appear.
                AddRow("Less: Advance Tax ", "", "", advTax, "", "", 1, "")
                AddRow("", "", "", netTaxPayable, "", "", "", "")
            End If
        End If

        If IntPayble > 0 Then
            AddRow("Add: Interest ", "", "", IntPayble, "", "", "", "")
            If dtInterest.Rows.Count > 0 Then
                Dim int234A, int234B, int234C, int234F As Double
                ' For each of 234A, 234B, 234C and 234F, a Tic value of 1 or more selects the
                ' user-entered amount; otherwise the system amount is used.
                If Val(dtInterest.Rows(0)("Int234ATic").ToString) >= 1 Then
                    int234A = Val(dtInterest.Rows(0)("Int234AUser").ToString)
                Else
                    int234A = Val(dtInterest.Rows(0)("Int234ASystem").ToString)
                End If

                If Val(dtInterest.Rows(0)("Int234BTic").ToString) >= 1 Then
                    int234B = Val(dtInterest.Rows(0)("Int234BUser").ToString)
                Else
                    int234B = Val(dtInterest.Rows(0)("Int234BSystem").ToString)
                End If

                If Val(dtInterest.Rows(0)("Int234CTic").ToString) >= 1 Then
                    int234C = Val(dtInterest.Rows(0)("Int234CUser").ToString)
                Else
                    int234C = Val(dtInterest.Rows(0)("Int234CSystem").ToString)
                End If

                If Val(dtInterest.Rows(0)("Int234FTic").ToString) >= 1 Then
                    int234F = Val(dtInterest.Rows(0)("Int234FUser").ToString)
                Else
                    int234F = Val(dtInterest.Rows(0)("Int234FSystem").ToString)
                End If


                If int234A > 0 Then
                    StrSql = "Select IntrestAmount,NoOfMonth FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    Dim dtIntMonth As New DataTable
                    dtIntMonth = GetTable(StrSql)
                    If dtIntMonth.Rows.Count > 0 Then
                        If Val(dtIntMonth.Rows(0)("IntrestAmount").ToString) > 0 Then
                            ' The 234A line prints with its month count only when the first
                            ' Interest234A row has a positive interest amount.
                            AddRow("u/s 234A" & "(for " & Val(dtIntMonth.Rows(0)("NoOfMonth").ToString).ToString & " months)", "", int234A, "", "", "", "", "")
                        End If
                    End If
                End If
                If int234B > 0 Then
                    StrSql = "Select Count(Month) FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    ' The 234B month count is the number of rows in Interest234B for this assessee
                    ' and year.
                    AddRow("u/s 234B" & "(for " & Val(GetSqlvalue(StrSql, Nothing).ToString).ToString & " months)", "", int234B, "", "", "", "", "")

                End If
                If int234C > 0 Then AddRow("u/s 234C", "", int234C, "", "", "", "", "")
                If int234F > 0 Then AddRow("u/s 234F", "", int234F, "", "", "", "", "")

            End If

        End If

        ' The detailed interest working needs blnShowInterestAgriWorking. It is built from the
        ' system amounts even when user overrides were printed above.
        If IntPayble > 0 And blnShowInterestAgriWorking = True Then
            If dtInterest.Rows.Count > 0 Then
                Dim int234A1, int234B1, int234C1 As Double
                ' The text is converted to Double implicitly, so the system columns must hold
                ' numbers; an empty value raises an error.
                int234A1 = dtInterest.Rows(0)("Int234ASystem").ToString
                int234B1 = dtInterest.Rows(0)("Int234BSystem").ToString
                int234C1 = dtInterest.Rows(0)("Int234CSystem").ToString

                Dim dtBifur As New DataTable
                Sec = 10
                If int234A1 > 0 Then
                    dtBifur.Clear()
                    dtBifur = New DataTable
                    StrSql = "Select * FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    dtBifur = GetTable(StrSql)
                    For i As Integer = 0 To dtBifur.Rows.Count - 1
                        If Not IsDBNull(dtBifur.Rows(i)("IntrestAmount")) Then
                            ' Null months default to "0" and a null rate to "1" in the caption.
                            Dim NoOfmonth = IIf(IsDBNull(dtBifur.Rows(i)("NoOfMonth")), "0", dtBifur.Rows(i)("NoOfMonth").ToString)
                            Dim Rate = IIf(IsDBNull(dtBifur.Rows(i)("Rate")), "1", dtBifur.Rows(i)("Rate").ToString)
                            ' The last 234A row's interest goes into the outer total column, and
                            ' earlier rows into the inner column.
                            If i = dtBifur.Rows.Count - 1 Then

                                AddRow("Interest u/s 234A" & " on Rs." & dtBifur.Rows(i)("TaxAmount").ToString & " @ " & Rate & "% for " & NoOfmonth.ToString & " month(s)", "", "", dtBifur.Rows(i)("IntrestAmount"), "", "", "", "")

                            Else
                                AddRow("Interest u/s 234A" & " on Rs." & dtBifur.Rows(i)("TaxAmount").ToString & " @ " & Rate & "% for " & NoOfmonth.ToString & " month(s)", "", dtBifur.Rows(i)("IntrestAmount"), "", "", "", "", "")
                            End If
                        End If
                    Next
                End If

                If int234B1 > 0 Then
                    dtBifur.Clear()
                    dtBifur = New DataTable
                    StrSql = "Select * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    dtBifur = GetTable(StrSql)
                    ' Only the last Interest234B row is printed, with months equal to the row
                    ' count. For example, 5 rows print "@ 1% for 5 month(s)" with that row's
                    ' balance and interest, so rows must exist whenever 234B is positive.
                    Dim intLastRow As Integer = dtBifur.Rows.Count - 1
                    AddRow("Interest u/s 234B on Rs." & dtBifur.Rows(intLastRow)("BalTaxPayable").ToString & " @ 1% for " & (intLastRow + 1).ToString & " month(s)", "", "", dtBifur.Rows(intLastRow)("BalInterest"), "", "", "", "")
                End If

                If int234C1 > 0 Then
                    Dim dblIntCOth As Integer = 0
                    ' 234C detail comes from the advance-tax grid on frmTaxDetail: column 5 is the
                    ' shortfall and column 6 the interest. Rows with no shortfall are skipped;
                    ' grid rows 3 and 4 print 1 month and the others 3 months.
                    For i As Int32 = 0 To frmTaxDetail.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                        Dim TaxCol1 = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 5).Value
                        If Val(TaxCol1) = 0 Then Continue For
                        Dim dblInt = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 6).Value
                        Dim Date3 = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 2).Value
                        If i = 4 Or i = 3 Then
                            AddRow("Interest u/s 234C on Rs." & TaxCol1.ToString & " @ 1% for 1 month(s)", "", dblInt, "", "", "", "", "")
                        Else
                            AddRow("Interest u/s 234C on Rs." & TaxCol1.ToString & " @ 1% for 3 month(s)", "", dblInt, "", "", "", "", "")
                        End If
                        ' dblIntCOth is an Integer, so each amount is rounded as it is added. The
                        ' sum then replaces Col3 of the last row added.
                        dblIntCOth += dblInt
                    Next
                    dtReport.Rows(dtReport.Rows.Count - 1)("Col3") = dblIntCOth
                End If

                ' The interest total here is the sum of the three system amounts (234A, 234B,
                ' 234C).
                AddRow("Interest", "", "", int234A1 + int234B1 + int234C1, "", "", "", "")
            End If
        End If

        ' The closing payable and refund lines, and any leftover enclosures, go under section 9.
        Sec = 9

        ' When TaxPaidBeforeSA is non-zero, the self-assessment payment is shown as a "Less" line
        ' before the payable. When it is zero, a plain "S.A. Tax Paid" line follows the payable
        ' instead.
        If Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString) <> 0 Then

            If dblSAPaid > 0 Then
                AddRow("Less S.A. Tax Paid", "", "", dblSAPaid, "", "", 1, "")
            End If
        End If

        ' RoundNumberToNearest10 rounds the figure, and a negative SAPayable takes the refundable
        ' caption.
        If dblSAPayable >= 0 Then
            AddRow("Tax Payable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(dblSAPayable), "", "", "", "")
        Else
            AddRow("Tax Refundable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(dblSAPayable), "", "", "", "")
        End If

        If Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString) = 0 Then
            If dblSAPaid > 0 Then
                AddRow("S.A. Tax Paid", "", "", dblSAPaid, "", "", "", "")
            End If
        End If

        ' Exactly one balance line prints, chosen by the sign of TaxOrRefund; zero counts as
        ' payable.
        If dblTaxOrRefund >= 0 Then
            AddRow("Balance Tax Payable", "", "", dblTaxOrRefund, "", "", "", "")
        End If
        If dblTaxOrRefund < 0 Then
            AddRow("Balance Tax Refundable", "", "", dblTaxOrRefund, "", "", "", "")
        End If

        If Not strarr Is Nothing Then
            ' Enclosures not used by a tax head become rows that carry only section, assessee, AY
            ' and numbered text. With 5 texts and 2 used, "3." to "5." are added.
            For i As Integer = nEncloser To strarr.Length - 1

                drNew = dtReport.NewRow
                drNew("Sec") = Sec
                drNew("AssesseeNo") = intAssesseeNo
                drNew("AY") = strAY
                drNew("Encloser") = Val(i + 1).ToString & ". " & strarr(i)
                dtReport.Rows.Add(drNew)

            Next
        End If

        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            Sec = 10
            ' Trust notes go under section 10 and show the return section read from
            ' AOPTrustDetails.
            AddRow("• Return Furnished u/s - " & return_03_115BBC.ToString, "", "", "", "", "", "", "")
            If Exemption_Sec.Contains(":") Then
                ' The exemption text is shown only when it contains a colon, and then without its
                ' first three characters.
                AddRow("• Exemption claimed u/s - " & Exemption_Sec.Substring(3), "", "", "", "", "", "", "")
            End If
        End If

        'Updated return (ITR-U)
        Dim dttmp As DataTable
        StrSql = "select Incsal,Inchp,IncBp,Inccg,Incothe,TotaddInc,Updretu,Totinc,TotBTI,Amtpay,Amtref,Amtvalidret,(Refuclaime + Totrefissue) as Refuclaime,Retofinc,Regasstax,Refuissue ,Refunotissue,Addinc,Netmt,Taxpaid,Taxdue from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttmp = GetTable(StrSql)
        If dttmp.Rows.Count > 0 Then
            ' Updretu starting with "1" selects the 25% caption, and anything else the 50%
            ' caption. Addinc is printed as stored in both cases.
            If dttmp.Rows(0)("Updretu").ToString.StartsWith("1") Then
                AddRow("Additional Tax u/s 140B [25% *( Tax payable - penalty u/s 234F)] ", "", "", dttmp.Rows(0)("Addinc").ToString, "", "", Line, "")
            Else
                AddRow("Additional Tax u/s 140B [50% *( Tax payable - penalty u/s 234F)] ", "", "", dttmp.Rows(0)("Addinc").ToString, "", "", Line, "")
            End If
            AddRow("Total Tax Payable", "", "", dttmp.Rows(0)("Netmt").ToString, "", "", "", "")
            AddRow("Tax paid u/s 140B", "", "", dttmp.Rows(0)("Taxpaid").ToString, "", "", Line, "")
            AddRow("Tax due", "", "", dttmp.Rows(0)("Taxdue").ToString, "", "", "", "")

            ' The numbered ITR-U schedule goes under section 12. It is added only when frmITR_U
            ' has a window handle.
            If frmITR_U.IsHandleCreated Then
                Sec = 12
                ' With no additional income, a single zero line replaces the per-head list.
                If Val(dttmp.Rows(0)("TotaddInc").ToString) <> 0 Then
                    AddRow("1. Additional Income -", "", "", "", "", "", "", "")
                    If Val(dttmp.Rows(0)("Incsal").ToString) <> 0 Then AddRow("Income From Salary", dttmp.Rows(0)("Incsal").ToString, "", "", "", "", "", "")
                    If Val(dttmp.Rows(0)("Inchp").ToString) <> 0 Then AddRow("Income From House Property", dttmp.Rows(0)("Inchp").ToString, "", "", "", "", "", "")
                    If Val(dttmp.Rows(0)("IncBp").ToString) <> 0 Then AddRow("Income From Business Or Profession", dttmp.Rows(0)("IncBp").ToString, "", "", "", "", "", "")
                    If Val(dttmp.Rows(0)("Inccg").ToString) <> 0 Then AddRow("Income From Capital Gains", dttmp.Rows(0)("Inccg").ToString, "", "", "", "", "", "")
                    If Val(dttmp.Rows(0)("Incothe").ToString) <> 0 Then AddRow("Income From Other Sources", dttmp.Rows(0)("Incothe").ToString, "", "", "", "", "", "")
                    AddRow("Total Additional Income", "", dttmp.Rows(0)("TotaddInc").ToString, "", "", "", "", "")
                    AddRow("B) Total income as per last valid return", "", dttmp.Rows(0)("Totinc").ToString, "", "", "", "", "")
                Else
                    AddRow("1. Additional Income", 0, "", "", "", "", "", "")
                End If
                AddRow("2.Total income", "", dttmp.Rows(0)("TotBTI").ToString, "", "", "", "", "")
                AddRow("3. Tax payable on Total Income", dttmp.Rows(0)("Amtpay").ToString, "", "", "", "", "", "")
                AddRow("4. Amount refundable", dttmp.Rows(0)("Amtref").ToString, "", "", "", "", "", "")
                AddRow("5. Tax payable on the basis of last valid Return", dttmp.Rows(0)("Amtvalidret").ToString, "", "", "", "", "", "")
                AddRow("6. Refund claimed as per last valid return", dttmp.Rows(0)("Refuclaime").ToString, "", "", "", "", "", "")
                AddRow("7. Fee for default in furnishing return of income u/s 234F", dttmp.Rows(0)("Retofinc").ToString, "", "", "", "", "", "")
                AddRow("8. Regular Assessment Tax", dttmp.Rows(0)("Regasstax").ToString, "", "", "", "", "", "")
                ' A positive Refuissue prints item 9i with that amount; otherwise item 9ii prints
                ' Refunotissue.
                If Val(dttmp.Rows(0)("Refuissue").ToString) > 0 Then
                    AddRow("9i. Aggregate Tax liability on additional income [3+6ii-(5+8+4)])", dttmp.Rows(0)("Refuissue").ToString, "", "", "", "", "", "")
                Else
                    AddRow("9ii. Aggregate Tax liability on additional income [3+6i–(5+8+4)])", dttmp.Rows(0)("Refunotissue").ToString, "", "", "", "", "", "")
                End If
                If dttmp.Rows(0)("Updretu").ToString.StartsWith("1") Then
                    AddRow("10. Additional Tax liability on updated income [25% of (9-7)]", dttmp.Rows(0)("Addinc").ToString, "", "", Line, "", "", "")
                Else
                    AddRow("10. Additional Tax liability on updated income [50% of (9-7)]", dttmp.Rows(0)("Addinc").ToString, "", "", Line, "", "", "")
                End If
                AddRow("11. Net Tax payable (9+10) ", "", dttmp.Rows(0)("Netmt").ToString, "", "", "", "", "")
                AddRow("12. Tax paid u/s 140B", "", dttmp.Rows(0)("Taxpaid").ToString, "", "", Line, "", "")
                AddRow("13. Tax due (11-12)", "", dttmp.Rows(0)("Taxdue").ToString, "", "", Line, "", "")
            End If

        End If
        dttmp.Clear()

        ' All rows collected in dtReport are written back here through the select saved at the
        ' start, so nothing added above is saved before this call.
        UpdateDataSet(strReportSql, dtReport)

    End Sub

    '---------------------------Tax Computation  END -------------------------------

End Class
