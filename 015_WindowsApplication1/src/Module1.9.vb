' Computes the income-tax surcharge for a return. The assessment year in a rate row picks the
' rules, and income picks the band. From AY 2020-21 on, total income is split into regular income,
' taxed through CalcIndividualTax, and special-rate heads read from frmTaxDetail and its
' SpecialRateTaxDetails. Each group is surcharged at its own rate, and tax plus surcharge is then
' recomputed at the band threshold to apply marginal relief. Earlier years work from one tax
' figure and fixed thresholds. The result is the return value plus flags and text on BriteRexMain,
' so the form fields and BriteRexMain's year, status, category and gender must be set first.
Imports System.Data.SqlClient
Imports System.Reflection
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Support.UI
Imports System.Threading.Thread

Partial Module Module1

    ''' <summary>
    ''' Works out the surcharge on income tax for the assessment year in TaxSlabAndRate("AY") and
    ''' returns it. dblTaxAfterRebate is the tax before surcharge and dblRetIncome is the total
    ''' income. Besides the return value, it writes strSCRate, dblTempTotalSurCharge,
    ''' blnMarginalReliefOnSurcharge, blnRebateApplicable, strSurchargesCalculation and, in most
    ''' bands, strSurchargDesc on BriteRexMain. It reads every income and tax head from frmTaxDetail
    ''' and its SpecialRateTaxDetails, so those must hold the current return's figures before the
    ''' call.
    ''' </summary>
    Private Function IndRateScCalculationFromAY2025(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double, ByRef TaxSlabAndRate As DataRow, Optional ByVal IsAOP As Boolean = False, Optional ByVal IsMMR As Boolean = False) As Double
        ' Used only by the branches for years before AY 2020-21, where it holds the figure built
        ' from the income above a fixed threshold.
        Dim dblMarginalSurcharge As Double
        Dim dblActSurChrage_Income4C As Double
        ' The value returned. It is assigned only inside the year and band branches. A path that
        ' assigns nothing returns the Double default of 0, for example income of 5,000,000 or less
        ' from AY 2023-24, or a year string that none of the year tests matches.
        Dim dblActSurCharge As Double
        ' Share of the regular-income tax that falls on StcgLtcgEtc.DividendInc: the dividend
        ' times the average regular rate, rounded. In the AY 2020-21 branch it is 10% of the
        ' dividend instead when 115BBDA income is present.
        Dim dblScDTA As Double = 0
        ' Average rate of tax on regular income, held as a fraction such as 0.28 and not as a
        ' percentage. Each band sets it twice: first at the actual income, then again at the band
        ' threshold for the marginal relief comparison.
        Dim dblScDTARate As Double
        ' Regular income: dblRetIncome less every head that has its own tax figure, so that only
        ' this part is fed to CalcIndividualTax.
        Dim dblIncomeAfter4C As Double
        ' Tax on regular income from CalcIndividualTax. It is overwritten later in each band by
        ' the tax on the regular income left at the threshold.
        Dim dblTaxOnScDTA As Double
        ' dblScope2And3 and the dblIncAbove_Rate variables hold the band edges, and dblScRate2 to
        ' dblScOR hold the matching percentages. They are set only in the two branches from AY
        ' 2020-21; the older branches use literal amounts.
        Dim dblScope2And3 As Double
        Dim dblScRate2 As Double
        Dim dblIncAbove_Rate2 As Double
        Dim dblScRate3 As Double
        Dim dblIncAbove_Rate3 As Double
        Dim dblScRate4 As Double
        Dim dblIncAbove_Rate4 As Double
        Dim dblScOR As Double
        ' Income used to pick the band in the AY 2020-21 to 2022-23 branch. The newer branch uses
        ' its own local IncOtherthanCapitalGains instead.
        Dim dblTotalScDTA As Double
        Dim StcgLtcgEtc As clsSpecialRateTaxDetails
        ' Its meaning changes within a band. In the upper bands it first holds the surcharge on
        ' the dividend share and the capital-gain taxes; in the flat-rate bands it first holds
        ' their plain sum. Later it holds the plain sum of special-rate taxes at the threshold.
        Dim dblTaxOnDTA As Double
        Dim dblTaxOnOtherDTA As Double
        ' Full surcharge before marginal relief. It is also copied to
        ' BriteRexMain.dblTempTotalSurCharge, so callers can see the unrelieved amount next to the
        ' relieved return value.
        Dim dblTempTax As Double
        ' Tax plus full surcharge, the figure the marginal relief test compares against the
        ' threshold total plus the excess income.
        Dim dblTaxAfterRebateLessDTATax As Double
        ' Regular income that would remain if total income sat exactly on the current band's edge
        ' with the same special-rate heads. Each band recomputes it with its own edge, not only
        ' the 50,000,000 one.
        Dim dbl4Crore As Double
        ' Surcharge rate, as a fraction, that applies at the threshold. It stays 0 when the
        ' regular income left at the threshold is 5,000,000 or less, because then no If arm
        ' matches.
        Dim dblScRateMR As Double
        ' Surcharge on the special-rate taxes as they would stand at the band threshold, with each
        ' head at a lower band's rate.
        Dim dblMarginalRelief_LowerTax As Double
        Dim dblTempTotalTaxDTA As Double
        Dim dblTempTotalTaxOtherDTA As Double
        ' Threshold total: regular tax, special-rate taxes and the surcharge on both, all worked
        ' out at the band edge.
        Dim dblTempTotalMargrelDTA As Double
        ' Income above the band edge. After relief, tax plus surcharge exceeds the threshold total
        ' by no more than this amount.
        Dim dblMrReliefMaxLimitExceedAmtDTA As Double
        ' How far tax plus surcharge exceeds the threshold total. Relief applies only when this is
        ' larger than the excess income.
        Dim dblIncReglessMarRelCalc As Double

        ' Shared BriteRexMain outputs are reset on every call, so a call that takes no surcharge
        ' path does not keep the previous return's rate label, total or flags. strSurchargDesc is
        ' not reset here; each band that reports it clears or sets it itself, and the others leave
        ' it untouched.
        BriteRexMain.strSCRate = ""
        BriteRexMain.dblTempTotalSurCharge = 0
        BriteRexMain.blnMarginalReliefOnSurcharge = False
        BriteRexMain.blnRebateApplicable = False
        ' Val reads the leading numeric part of the rebate box text, so text that does not start
        ' with a number counts as 0 and leaves blnRebateApplicable False. The rebate amount itself
        ' is used only for this flag and not in any arithmetic below.
        Dim dblRebate88 As Double = Val(frmTaxDetail.txtRebate88.Text)
        If dblRebate88 > 0 Then BriteRexMain.blnRebateApplicable = True
        ' Every band test, threshold and excess amount below works from the value
        ' BriteRexMain.RoundNumberToNearest10 returns, not from the raw argument. The caller's
        ' variable is unaffected because the parameter is ByVal.
        dblRetIncome = BriteRexMain.RoundNumberToNearest10(dblRetIncome)

        ' The year tests compare strings, which orders correctly because every year has the same
        ' yyyy-yy shape. For example, "2025-26" >= "2023-24" holds because the fourth character 5
        ' sorts after 3. A year that matches no test falls through every branch and returns 0.
        Dim strAY As String = TaxSlabAndRate.Item("AY").ToString
        If strAY >= "2023-24" Then
            dblScDTARate = 0
            ' The bands below read these values as follows: above dblScope2And3, 10%; above
            ' dblIncAbove_Rate2, 15%; above dblIncAbove_Rate3, 25%; above dblIncAbove_Rate4,
            ' dblScOR. The new-regime arm of the top band replaces dblScOR with a literal 25%.
            dblScope2And3 = 5000000 : dblScRate2 = 10 : dblIncAbove_Rate2 = 10000000 : dblScRate3 = 15 : dblIncAbove_Rate3 = 20000000 : dblScRate4 = 25 : dblIncAbove_Rate4 = 50000000 : dblScOR = 37
            ' StcgLtcgEtc is the form's SpecialRateTaxDetails object. Every special-rate income
            ' and its tax in this branch is read from it, alongside the fields held directly on
            ' frmTaxDetail.
            StcgLtcgEtc = frmTaxDetail.SpecialRateTaxDetails
            Dim IncOtherthanCapitalGains As Double = 0
            ' The two top bands are chosen on income net of the special-rate heads. When DTAA
            ' income is present, it is taken out in place of DividendInc. Example: 60,000,000
            ' total with 8,000,000 of 112A gains and no DTAA income gives 52,000,000, which lands
            ' in the top band.
            If frmTaxDetail.dblincDTAA > 0 Then
                IncOtherthanCapitalGains = dblRetIncome - (frmTaxDetail.dblincDTAA + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
            Else
                IncOtherthanCapitalGains = dblRetIncome - (StcgLtcgEtc.DividendInc + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
            End If

            ' Only the two top bands test the net figure; the 15% and 10% bands test the full
            ' dblRetIncome. Example: 60,000,000 total with 45,000,000 of listed gains nets to
            ' 15,000,000. That fails both net tests, and because dblRetIncome is above 10,000,000
            ' the 15% band is used.
            If IncOtherthanCapitalGains > dblIncAbove_Rate4 Then ' Income above 5 Cr
                BriteRexMain.strSurchargDesc = ""
                ' Total income less every head whose tax is held separately on the form or in
                ' StcgLtcgEtc. Each band section below builds its own copy of this list, including
                ' the copies used for dbl4Crore, so a new special-rate head has to be added to
                ' each of them.
                dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                ' With agricultural income, tax on regular income is the difference between two
                ' CalcIndividualTax calls: one on regular income plus AgriInc, one on
                ' BriteRexMain.GetIncTaxSlab() plus AgriInc. Without it, a single call on the
                ' regular income is used. The same pattern repeats at every threshold below.
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                ' Guards the division. In .NET, Double division by zero gives NaN or Infinity, and
                ' that would spread into every later figure. The * 100 / 100 leaves the quotient
                ' unchanged. Example: tax 14,000,000 on regular income 50,000,000 gives 0.28.
                If dblTaxOnScDTA = 0 Or dblIncomeAfter4C = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dblIncomeAfter4C) * 100 / 100
                End If
                ' When both IsAOP and IsMMR are True, the average rate is forced to a flat 0.3 in
                ' place of the computed ratio. The same override follows each ratio in this
                ' branch, so the threshold figures use 0.3 too.
                If IsAOP And IsMMR Then
                    dblScDTARate = 0.3
                End If
                ' This test reads BriteRexMain.strAY, not the row's AY that chose the outer
                ' branch. Under the new regime from AY 2024-25 the top band is charged at 25%,
                ' otherwise at 37%. The two arms differ only in that rate.
                If BriteRexMain.strAY >= "2024-25" And BriteRexMain.blnNewTaxRegime = True Then
                    ' New-regime top band. The dividend share and the DTAA, 112A, indexed,
                    ' unindexed, 15%, 12.5% and 20% gain taxes take 15%. The other special-rate
                    ' taxes take 25%, and so does the average-rate tax on regular income less
                    ' dividend. Example: regular income 50,000,000, dividend 2,000,000, rate 0.3
                    ' gives 48,000,000 x 0.3 x 0.25 = 3,600,000, plus the other two parts.
                    BriteRexMain.strSCRate = "25%"
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                    dblTaxOnDTA = (dblScDTA + frmTaxDetail.dblincDTAATax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax) * 0.15
                    dblTaxOnOtherDTA = (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax) * 0.25
                    ' The dividend is taken out of regular income here because its tax share,
                    ' dblScDTA, is already surcharged at 15% inside dblTaxOnDTA. Leaving it in
                    ' would surcharge the same tax twice.
                    dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate * 0.25) + dblTaxOnDTA + dblTaxOnOtherDTA
                    dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                    ' Display text describing the formula. It is built from the same numbers but
                    ' does not feed back into the result.
                    BriteRexMain.strSurchargesCalculation = "((" & dblIncomeAfter4C.ToString() & "(Regular Income)-" & StcgLtcgEtc.DividendInc.ToString() & "(Dividend Income))*" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income)* 25%)" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax)" & " +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax @10%)" & " +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax @20%)" & " +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax @10%)" & " +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax))" & "+" & dblTaxOnOtherDTA.ToString() & "(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax)" & " +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax)" & " +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax)" & " +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG 112A Tax@12.5%)" & " +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%)" & " + " & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%))"
                    BriteRexMain.dblTempTotalSurCharge = dblTempTax
                Else
                    ' Top band in every other case: the same three-part formula as the new-regime
                    ' arm, with 37% in place of 25% for the regular part and the other
                    ' special-rate taxes.
                    BriteRexMain.strSCRate = "37%"
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                    dblTaxOnDTA = (dblScDTA + frmTaxDetail.dblincDTAATax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax) * 0.15
                    dblTaxOnOtherDTA = (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax) * 0.37
                    dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate * 0.37) + dblTaxOnDTA + dblTaxOnOtherDTA
                    dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                    BriteRexMain.strSurchargesCalculation = "((" & dblIncomeAfter4C.ToString() & "(Regular Income)-" & StcgLtcgEtc.DividendInc.ToString() & "(Dividend Income))" & " *" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income) * 37%)" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax)" & " +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax @10%)" & " +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax @20%)" & " +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax @10%)" & " +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax))" & "+" & dblTaxOnOtherDTA.ToString() & "(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax)" & " +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax)" & " +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax)" & " +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG 112A Tax@12.5%)" & " +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%)" & " +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%))"
                    BriteRexMain.dblTempTotalSurCharge = dblTempTax
                End If

                ' Marginal relief starts here. dbl4Crore is the regular income that would remain
                ' if total income were exactly 50,000,000 with the same special-rate heads; for
                ' example, 8,000,000 of special income leaves 42,000,000. Tax and surcharge are
                ' then worked out on that figure.
                dbl4Crore = dblIncAbove_Rate4 - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                ' The threshold rate follows where that remainder sits. With 8,000,000 of special
                ' income, 42,000,000 is above 20,000,000, so 25% applies. With 35,000,000 of
                ' special income, 15,000,000 is above 10,000,000, so 15% applies.
                If dbl4Crore > dblIncAbove_Rate4 Then
                    dblScRateMR = dblScOR / 100
                ElseIf dbl4Crore > dblIncAbove_Rate3 Then
                    dblScRateMR = dblScRate4 / 100
                ElseIf dbl4Crore > dblIncAbove_Rate2 Then
                    dblScRateMR = dblScRate3 / 100
                ElseIf dbl4Crore > dblScope2And3 Then
                    dblScRateMR = dblScRate2 / 100
                End If
                ' The average rate is recomputed at the threshold, so the threshold surcharge uses
                ' the rate the threshold income would bear rather than the actual one.
                If dblTaxOnScDTA = 0 Or dbl4Crore = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dbl4Crore) * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblScDTARate = 0.3
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                ' At the threshold, dblTaxOnDTA is the plain sum of special-rate taxes. The
                ' surcharge on them is built separately in dblMarginalRelief_LowerTax below.
                dblTaxOnDTA = frmTaxDetail.dblincDTAATax + StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax
                ' Surcharge on the regular tax at the threshold, with the dividend excluded as
                ' above. Example: (42,000,000 - 2,000,000) x 0.28 x 0.25 = 2,800,000.
                dblTaxOnOtherDTA = (dbl4Crore - StcgLtcgEtc.DividendInc) * dblScDTARate * dblScRateMR

                'Surcharge on the tax at the 5 Cr threshold
                dblMarginalRelief_LowerTax = dblScDTA * 0.15
                ' The lines below apply 15% to the dividend share and to the 112A, indexed,
                ' unindexed, 15%, 20% and 12.5% gain taxes. The 25% rate of dblScRate4 goes to the
                ' DTAA remainder and every other special-rate tax. The total is rounded once, at
                ' the last addition.
                dblMarginalRelief_LowerTax += (frmTaxDetail.dblincDTAATax - dblScDTA) * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.BBC115Tax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112ATax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWIndexTax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWOIndexTax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg15Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg20Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112A125Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg125Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg30Tax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115A1AATax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115AC1BTax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115ACA1ATax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115AD1ITax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncomeNonResTax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome115A1A2Tax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome115A1A2ATax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome194LCTax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome194LDTax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblVDATax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax = System.Math.Round(dblMarginalRelief_LowerTax + StcgLtcgEtc.WinningRecTax * (dblScRate4 / 100))
                ' Threshold total = regular tax + special-rate taxes + surcharge on the regular
                ' part + surcharge on the special-rate part.
                dblTempTotalTaxDTA = dblTaxOnScDTA + dblTaxOnDTA
                dblTempTotalTaxOtherDTA = dblTaxOnOtherDTA + dblMarginalRelief_LowerTax
                dblTempTotalMargrelDTA = dblTempTotalTaxDTA + dblTempTotalTaxOtherDTA
                ' Example: income of 50,200,000 gives 200,000 of excess.
                dblMrReliefMaxLimitExceedAmtDTA = dblRetIncome - dblIncAbove_Rate4
                dblIncReglessMarRelCalc = dblTaxAfterRebateLessDTATax - dblTempTotalMargrelDTA
                ' Relief applies when tax plus surcharge exceeds the threshold total by more than
                ' the excess income. Example: actual total 18,000,000, threshold total 17,500,000
                ' and excess 200,000 give a relief of 300,000. The surcharge drops by that amount
                ' and blnMarginalReliefOnSurcharge is set.
                If dblIncReglessMarRelCalc > dblMrReliefMaxLimitExceedAmtDTA Then
                    dblActSurChrage_Income4C = dblTaxAfterRebateLessDTATax - (dblTempTotalMargrelDTA + dblMrReliefMaxLimitExceedAmtDTA)
                    dblActSurCharge = dblTempTax - dblActSurChrage_Income4C
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    ' A relief larger than the surcharge would drive it below zero. In that case
                    ' the full surcharge dblTempTax is used instead, and the flag is cleared
                    ' again.
                    If dblActSurCharge < 0 Then
                        dblActSurCharge = dblTempTax
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    ' No relief: the full surcharge from the band formula stands.
                    dblActSurCharge = dblTempTax
                End If

            ElseIf IncOtherthanCapitalGains > dblIncAbove_Rate3 Then ' Income above 2 Cr
                ' 25% band, reached when net income is above 20,000,000 but not above 50,000,000.
                ' strSurchargDesc is not written anywhere in this band.
                BriteRexMain.strSCRate = "25%"
                dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                If dblTaxOnScDTA = 0 Or dblIncomeAfter4C = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dblIncomeAfter4C) * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblScDTARate = 0.3
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                ' Unlike the top band, dblincDTAATax is not part of the 15% group here. It is
                ' added after dblTempTax, less the dividend share, at 25%, and only when DTAA
                ' income is present.
                dblTaxOnDTA = (dblScDTA + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax) * 0.15
                dblTaxOnOtherDTA = (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax) * (dblScRate4 / 100)
                dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate * (dblScRate4 / 100)) + dblTaxOnDTA + dblTaxOnOtherDTA
                ' Example: a DTAA tax of 1,000,000 with a dividend share of 200,000 adds 800,000 x
                ' 0.25 = 200,000 to the surcharge.
                If frmTaxDetail.dblincDTAA > 0 Then dblTempTax += (frmTaxDetail.dblincDTAATax - dblScDTA) * (dblScRate4 / 100)
                dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                BriteRexMain.strSurchargesCalculation = "((" & dblIncomeAfter4C.ToString() & "(Regular Income)-" & StcgLtcgEtc.DividendInc.ToString() & "(Dividend Income))*" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income) *(" & dblScRate4.ToString() & "%))" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax)" & " +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax @10%)" & " +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG with Index Tax @20%)" & " +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax @ 10%)" & " +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15 % Tax))" & "+" & dblTaxOnOtherDTA.ToString() & "(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax)" & " +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax)" & " +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax)" & " +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%)" & " +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%)" & " +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%))"
                BriteRexMain.dblTempTotalSurCharge = dblTempTax

                ' This band's threshold is 20,000,000. The regular income at that point is
                ' 20,000,000 less the same special-rate heads.
                dbl4Crore = dblIncAbove_Rate3 - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                ' Example: 3,000,000 of special income leaves 17,000,000 at the 20,000,000
                ' threshold. That is above 10,000,000, so 15% applies.
                If dbl4Crore > dblIncAbove_Rate3 Then
                    dblScRateMR = dblScRate4 / 100
                ElseIf dbl4Crore > dblIncAbove_Rate2 Then
                    dblScRateMR = dblScRate3 / 100
                ElseIf dbl4Crore > dblScope2And3 Then
                    dblScRateMR = dblScRate2 / 100
                End If
                If dblTaxOnScDTA = 0 Or dbl4Crore = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dbl4Crore) * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblScDTARate = 0.3
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                ' Plain sum of special-rate taxes at the 20,000,000 threshold. Their surcharge is
                ' added separately in the lines that follow.
                dblTaxOnDTA = StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax
                dblTaxOnOtherDTA = (dbl4Crore - StcgLtcgEtc.DividendInc) * dblScDTARate * dblScRateMR

                'Surcharge on the tax at the 2 Cr threshold
                dblMarginalRelief_LowerTax = dblScDTA * 0.15
                ' One band down, both the literal 0.15 and dblScRate3 mean 15%, so every
                ' special-rate tax at this threshold is surcharged at 15%. The DTAA remainder
                ' counts only when DTAA income is present.
                If frmTaxDetail.dblincDTAA > 0 Then dblMarginalRelief_LowerTax += (frmTaxDetail.dblincDTAATax - dblScDTA) * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.BBC115Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112ATax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWIndexTax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWOIndexTax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg15Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg20Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112A125Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg125Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg30Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.WinningRecTax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115A1AATax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115AC1BTax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115ACA1ATax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115AD1ITax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncomeNonResTax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome115A1A2Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome115A1A2ATax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome194LCTax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome194LDTax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblVDATax * (dblScRate3 / 100)
                dblTempTotalTaxDTA = dblTaxOnScDTA + dblTaxOnDTA
                dblTempTotalTaxOtherDTA = dblTaxOnOtherDTA + dblMarginalRelief_LowerTax
                dblTempTotalMargrelDTA = dblTempTotalTaxDTA + dblTempTotalTaxOtherDTA
                ' Excess over 20,000,000. The relief test that follows works the same way as in
                ' the top band.
                dblMrReliefMaxLimitExceedAmtDTA = dblRetIncome - dblIncAbove_Rate3
                dblIncReglessMarRelCalc = dblTaxAfterRebateLessDTATax - dblTempTotalMargrelDTA
                If dblIncReglessMarRelCalc > dblMrReliefMaxLimitExceedAmtDTA Then
                    dblActSurChrage_Income4C = dblTaxAfterRebateLessDTATax - (dblTempTotalMargrelDTA + dblMrReliefMaxLimitExceedAmtDTA)
                    dblActSurCharge = dblTempTax - dblActSurChrage_Income4C
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblActSurCharge < 0 Then
                        dblActSurCharge = dblTempTax
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    dblActSurCharge = dblTempTax
                End If

            ElseIf dblRetIncome > dblIncAbove_Rate2 Then ' Income above 1 Cr
                ' 15% band, chosen on the full dblRetIncome. One flat rate applies here, so the
                ' dividend share, the DTAA tax and every special-rate tax are summed in
                ' dblTaxOnDTA and multiplied by 0.15 together with the regular part.
                BriteRexMain.strSCRate = "15%"
                BriteRexMain.strSurchargDesc = ""
                dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                If dblTaxOnScDTA = 0 Or dblIncomeAfter4C = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dblIncomeAfter4C) * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblScDTARate = 0.3
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                dblTaxOnDTA = dblScDTA + frmTaxDetail.dblincDTAATax + (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax)
                ' Example: regular income 12,000,000, dividend 1,000,000, rate 0.3. The regular
                ' part is 3,300,000. A dividend share of 300,000 plus 500,000 of special taxes
                ' makes dblTaxOnDTA 800,000. The sum, 4,100,000, times 0.15 gives 615,000.
                dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate + dblTaxOnDTA) * 0.15
                dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                BriteRexMain.strSurchargesCalculation = "(((" & dblIncomeAfter4C.ToString() & "(Regular Income)-" & StcgLtcgEtc.DividendInc.ToString() & "(Dividend Income)) *" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income))" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax)+(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax)" & "+" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG112A Tax @10%)" & "+" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax@ 20%)" & "+" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax @ 10%)" & "+" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax)" & "+" & StcgLtcgEtc.Stcg30Tax.ToString() & "+" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax)" & " +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%)" & " +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%)" & " +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%) )) * 15%"
                ' In every band, dblTempTotalSurCharge holds the unrelieved surcharge. The
                ' relieved amount exists only as the return value.
                BriteRexMain.dblTempTotalSurCharge = dblTempTax

                ' The threshold is 10,000,000 less the special-rate heads. With no special income
                ' this is 10,000,000 itself, which is not above 10,000,000, so the threshold rate
                ' below comes out at 10%.
                dbl4Crore = dblIncAbove_Rate2 - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                ' Example: 2,000,000 of special income leaves 8,000,000, which is above 5,000,000,
                ' so 10% applies. A remainder of 5,000,000 or less leaves dblScRateMR at 0.
                If dbl4Crore > dblIncAbove_Rate2 Then
                    dblScRateMR = dblScRate3 / 100
                ElseIf dbl4Crore > dblScope2And3 Then
                    dblScRateMR = dblScRate2 / 100
                End If
                If dblTaxOnScDTA = 0 Or dbl4Crore = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dbl4Crore) * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblScDTARate = 0.3
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                dblTaxOnDTA = frmTaxDetail.dblincDTAATax + StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax
                dblTaxOnOtherDTA = (dbl4Crore - StcgLtcgEtc.DividendInc) * dblScDTARate * dblScRateMR

                'Surcharge on the tax at the 1 Cr threshold
                dblMarginalRelief_LowerTax = dblScDTA * dblScRateMR
                ' At this threshold, the dividend share and the DTAA remainder use dblScRateMR,
                ' and every other special-rate tax uses the 10% of dblScRate2. The DTAA remainder
                ' is added only when the DTAA tax is above zero.
                If frmTaxDetail.dblincDTAATax > 0 Then dblMarginalRelief_LowerTax += (frmTaxDetail.dblincDTAATax - dblScDTA) * dblScRateMR
                dblMarginalRelief_LowerTax += StcgLtcgEtc.BBC115Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112ATax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWIndexTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWOIndexTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg15Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg20Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112A125Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg125Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg30Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.WinningRecTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115A1AATax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115AC1BTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115ACA1ATax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncome115AD1ITax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblDividendIncomeNonResTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome115A1A2Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome115A1A2ATax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome194LCTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblInterestIncome194LDTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += frmTaxDetail.dblVDATax * (dblScRate2 / 100)
                ' The threshold total and relief test follow the upper bands, with the excess
                ' measured over 10,000,000. Example: income 10,050,000, no special income, tax
                ' 2,842,500, and 2,827,500 taken as the tax on 10,000,000. That gives a surcharge
                ' of 426,375, a threshold total of 3,110,250, excess of 50,000 and relief of
                ' 108,625, so 317,750 is returned.
                dblTempTotalTaxDTA = dblTaxOnScDTA + dblTaxOnDTA
                dblTempTotalTaxOtherDTA = dblTaxOnOtherDTA + dblMarginalRelief_LowerTax
                dblTempTotalMargrelDTA = dblTempTotalTaxDTA + dblTempTotalTaxOtherDTA
                dblMrReliefMaxLimitExceedAmtDTA = dblRetIncome - dblIncAbove_Rate2
                dblIncReglessMarRelCalc = dblTaxAfterRebateLessDTATax - dblTempTotalMargrelDTA
                If dblIncReglessMarRelCalc > dblMrReliefMaxLimitExceedAmtDTA Then
                    dblActSurChrage_Income4C = dblTaxAfterRebateLessDTATax - (dblTempTotalMargrelDTA + dblMrReliefMaxLimitExceedAmtDTA)
                    dblActSurCharge = dblTempTax - dblActSurChrage_Income4C
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblActSurCharge < 0 Then
                        dblActSurCharge = dblTempTax
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    dblActSurCharge = dblTempTax
                End If

            ElseIf dblRetIncome > dblScope2And3 Then ' Income above 50 Lacs
                ' 10% band, for dblRetIncome above 5,000,000 up to 10,000,000. It uses the same
                ' flat-rate formula as the 15% band, with 0.1.
                BriteRexMain.strSCRate = "10%"
                BriteRexMain.strSurchargDesc = ""
                dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                If dblTaxOnScDTA = 0 Or dblIncomeAfter4C = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dblIncomeAfter4C) * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblScDTARate = 0.3
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                dblTaxOnDTA = dblScDTA + frmTaxDetail.dblincDTAATax + (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Stcg20Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Ltcg112A125Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax)
                ' Example: regular income 7,000,000 at rate 0.25 with no dividend and 200,000 of
                ' special-rate taxes gives (1,750,000 + 200,000) x 0.1 = 195,000.
                dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate + dblTaxOnDTA) * 0.1
                dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                BriteRexMain.strSurchargesCalculation = "(((" & dblIncomeAfter4C.ToString() & "(Regular Income) -" & StcgLtcgEtc.DividendInc.ToString() & "(Dividend Income)) *" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income))" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax)+(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax)" & "+" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax @10%)" & "+" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG 112A Tax @12.5%)" & "+" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax @20%)" & "+" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax@10%)" & "+" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax)" & "+" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax)" & "+" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax)" & "+" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%)" & " +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%))) * 10%"
                BriteRexMain.dblTempTotalSurCharge = dblTempTax

                ' No surcharge is charged below 5,000,000, so the threshold total here is tax
                ' alone: the regular tax on 5,000,000 less the special heads, plus the
                ' special-rate taxes. That is why no threshold rate or surcharge term is worked
                ' out in this band.
                dbl4Crore = dblScope2And3 - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Stcg20Income + StcgLtcgEtc.Ltcg125Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                dblTaxOnDTA = frmTaxDetail.dblincDTAATax + StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Stcg20Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Ltcg112A125Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax
                ' Example: income 5,010,000 with tax 1,203,000, and 1,200,000 taken as the tax at
                ' 5,000,000. The surcharge is 120,300, giving a total of 1,323,300. The difference
                ' of 123,300 exceeds the 10,000 excess, so relief is 113,300 and the surcharge
                ' becomes 7,000.
                dblTempTotalMargrelDTA = dblTaxOnScDTA + dblTaxOnDTA
                dblMrReliefMaxLimitExceedAmtDTA = dblRetIncome - dblScope2And3
                dblIncReglessMarRelCalc = dblTaxAfterRebateLessDTATax - dblTempTotalMargrelDTA
                If dblIncReglessMarRelCalc > dblMrReliefMaxLimitExceedAmtDTA Then
                    dblActSurChrage_Income4C = dblTaxAfterRebateLessDTATax - (dblTempTotalMargrelDTA + dblMrReliefMaxLimitExceedAmtDTA)
                    dblActSurCharge = dblTempTax - dblActSurChrage_Income4C
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblActSurCharge < 0 Then
                        dblActSurCharge = dblTempTax
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    dblActSurCharge = dblTempTax
                End If
            End If

        ElseIf strAY >= "2020-21" Then
            ' Branch for AY 2020-21 to 2022-23. Its band edges match the newer branch. The
            ' differences are the band test, the 115BBDA dividend handling, and a shorter list of
            ' special heads: no DTAA, VDA or 115A and 194L dividend and interest heads.
            dblScDTARate = 0
            dblScope2And3 = 5000000 : dblScRate2 = 10 : dblIncAbove_Rate2 = 10000000 : dblScRate3 = 15 : dblIncAbove_Rate3 = 20000000 : dblScRate4 = 25 : dblIncAbove_Rate4 = 50000000 : dblScOR = 37
            StcgLtcgEtc = frmTaxDetail.SpecialRateTaxDetails
            ' Example: 55,000,000 total with 6,000,000 of 112A gains gives 49,000,000, so the case
            ' falls to the 25% band rather than the top one.
            dblTotalScDTA = dblRetIncome - (StcgLtcgEtc.DividendInc + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg20Income)

            If dblTotalScDTA > dblIncAbove_Rate4 Then ' Income above 5 Cr
                ' The top band here is always 37%; this branch has no new-regime arm.
                BriteRexMain.strSCRate = "37%"
                BriteRexMain.strSurchargDesc = ""
                ' Here DividendInc stays inside regular income. Only when dbl115BBDAIncome is
                ' above zero is the dividend taken out as well, and each band of this branch then
                ' switches its surcharge formula and text to match.
                dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.DividendInc + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                End If
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                If dblTaxOnScDTA = 0 Or dblIncomeAfter4C = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dblIncomeAfter4C) * 100 / 100
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                'Dividend taxed under 115BBDA is taken at 10%
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * 0.1)
                End If
                ' In this branch the 15% group is the dividend share plus the 112A, 15%, 112A
                ' 12.5% and 20% gain taxes. Indexed LTCG, unindexed LTCG and the 12.5% LTCG go
                ' with the 37% group instead.
                dblTaxOnDTA = (dblScDTA + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Stcg20Tax) * 0.15
                dblTaxOnOtherDTA = (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg125Tax) * 0.37
                dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate * 0.37) + dblTaxOnDTA + dblTaxOnOtherDTA
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    ' With 115BBDA dividend already removed from regular income, the average rate
                    ' is applied to the whole of dblIncomeAfter4C, with nothing subtracted again.
                    dblTempTax = (dblIncomeAfter4C * dblScDTARate * 0.37) + dblTaxOnDTA + dblTaxOnOtherDTA
                End If
                dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                BriteRexMain.strSurchargesCalculation = "((" & dblIncomeAfter4C.ToString() & "(Regular Income)-" & StcgLtcgEtc.DividendInc.ToString() & "(Dividend Income)) *" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income) * 37%)" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax) +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax@10%) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG 112A Tax@12.5%) +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax))" & "+" & dblTaxOnOtherDTA.ToString() & "(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax) +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax@20%) +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax@10%) +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax) +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%) +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%) +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%))"
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    BriteRexMain.strSurchargesCalculation = "((" & dblIncomeAfter4C.ToString() & "(Regular Income) *" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income) * 37%)" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax) +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax@10%) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG 112A Tax@12.5%) +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax))" & "+" & dblTaxOnOtherDTA.ToString() & "(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax) +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax@20%) +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax@10%) +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax) +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%) +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%) +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%))"
                End If
                BriteRexMain.dblTempTotalSurCharge = dblTempTax

                ' The dividend stays in this threshold remainder and is subtracted only when the
                ' threshold surcharge on regular tax is taken just below.
                dbl4Crore = dblIncAbove_Rate4 - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                ' Example: 12,000,000 of special income leaves 38,000,000 at the 50,000,000
                ' threshold, which is above 20,000,000, so 25% applies.
                If dbl4Crore > dblIncAbove_Rate4 Then
                    dblScRateMR = dblScOR / 100
                ElseIf dbl4Crore > dblIncAbove_Rate3 Then
                    dblScRateMR = dblScRate4 / 100
                ElseIf dbl4Crore > dblIncAbove_Rate2 Then
                    dblScRateMR = dblScRate3 / 100
                ElseIf dbl4Crore > dblScope2And3 Then
                    dblScRateMR = dblScRate2 / 100
                End If
                If dblTaxOnScDTA = 0 Or dbl4Crore = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dbl4Crore) * 100 / 100
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * 0.1)
                End If
                dblTaxOnDTA = StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax
                dblTaxOnOtherDTA = (dbl4Crore - StcgLtcgEtc.DividendInc) * dblScDTARate * dblScRateMR
                ' At the 50,000,000 threshold, the dividend share and the 112A, 15%, 20% and 112A
                ' 12.5% gain taxes take 15%. 115BBC, indexed, unindexed, 12.5% LTCG, 30% STCG and
                ' winnings take 25%. The sum is rounded after the dividend part and again after
                ' the last addition.
                dblMarginalRelief_LowerTax = System.Math.Round(dblScDTA * (dblScRate3 / 100))
                dblMarginalRelief_LowerTax += StcgLtcgEtc.BBC115Tax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112ATax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWIndexTax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWOIndexTax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg15Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg20Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112A125Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg125Tax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg30Tax * (dblScRate4 / 100)
                dblMarginalRelief_LowerTax = System.Math.Round(dblMarginalRelief_LowerTax + StcgLtcgEtc.WinningRecTax * (dblScRate4 / 100))
                dblTempTotalTaxDTA = dblTaxOnScDTA + dblTaxOnDTA
                dblTempTotalTaxOtherDTA = dblTaxOnOtherDTA + dblMarginalRelief_LowerTax
                dblTempTotalMargrelDTA = dblTempTotalTaxDTA + dblTempTotalTaxOtherDTA
                dblMrReliefMaxLimitExceedAmtDTA = dblRetIncome - dblIncAbove_Rate4
                dblIncReglessMarRelCalc = dblTaxAfterRebateLessDTATax - dblTempTotalMargrelDTA
                ' Same relief test as the newer branch. The excess is measured over 50,000,000,
                ' and a negative result falls back to the full surcharge.
                If dblIncReglessMarRelCalc > dblMrReliefMaxLimitExceedAmtDTA Then
                    dblActSurChrage_Income4C = dblTaxAfterRebateLessDTATax - (dblTempTotalMargrelDTA + dblMrReliefMaxLimitExceedAmtDTA)
                    dblActSurCharge = dblTempTax - dblActSurChrage_Income4C
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblActSurCharge < 0 Then
                        dblActSurCharge = dblTempTax
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    dblActSurCharge = dblTempTax
                End If

            ElseIf dblTotalScDTA > dblIncAbove_Rate3 Then ' Income above 2 Cr
                ' 25% band of this branch. dblScRate4 is applied to the regular part and to the
                ' special-rate taxes outside the 15% group.
                BriteRexMain.strSCRate = "25%"
                dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblIncomeAfter4C = dblRetIncome - (StcgLtcgEtc.DividendInc + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                End If
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                If dblTaxOnScDTA = 0 Or dblIncomeAfter4C = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dblIncomeAfter4C) * 100 / 100
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                'Dividend taxed under 115BBDA is taken at 10%
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * 0.1)
                End If
                dblTaxOnDTA = (dblScDTA + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Stcg20Tax) * 0.15
                dblTaxOnOtherDTA = (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg125Tax) * (dblScRate4 / 100)
                ' The regular part is regular income less dividend, times the average rate, times
                ' 25%. Example: (30,000,000 - 1,000,000) x 0.3 x 0.25 = 2,175,000.
                dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate * (dblScRate4 / 100)) + dblTaxOnDTA + dblTaxOnOtherDTA
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblTempTax = (dblIncomeAfter4C * dblScDTARate * (dblScRate4 / 100)) + dblTaxOnDTA + dblTaxOnOtherDTA
                End If
                dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                BriteRexMain.strSurchargesCalculation = "((" & dblIncomeAfter4C.ToString() & "(Regular Income)-" & StcgLtcgEtc.DividendInc.ToString() & "(Dividend Income))*" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income)*(" & dblScRate4.ToString() & "%))" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax) +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax@10%) +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax))" & "+" & dblTaxOnOtherDTA.ToString() & "(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax) +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG with Index Tax@20%) +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG without Index Tax@10%) +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax) +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Wiining Income Tax) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%) +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%) +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%))"
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    BriteRexMain.strSurchargesCalculation = "((" & dblIncomeAfter4C.ToString() & "(Regular Income)*" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income)*(" & dblScRate4.ToString() & "%))" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax) +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax@10%) +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax))" & "+" & dblTaxOnOtherDTA.ToString() & "(" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax) +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG with Index Tax@20%) +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG without Index Tax@10%) +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax) +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Wiining Income Tax) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%) +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%) +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%))"
                End If
                BriteRexMain.dblTempTotalSurCharge = dblTempTax

                dbl4Crore = dblIncAbove_Rate3 - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.DividendInc + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                ' Example: 4,000,000 of special income and dividend leaves 16,000,000 at the
                ' 20,000,000 threshold, so 15% applies.
                If dbl4Crore > dblIncAbove_Rate3 Then
                    dblScRateMR = dblScRate4 / 100
                ElseIf dbl4Crore > dblIncAbove_Rate2 Then
                    dblScRateMR = dblScRate3 / 100
                ElseIf dbl4Crore > dblScope2And3 Then
                    dblScRateMR = dblScRate2 / 100
                End If
                If dblTaxOnScDTA = 0 Or dbl4Crore = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dbl4Crore) * 100 / 100
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * 0.1)
                End If
                dblTaxOnDTA = StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax
                dblTaxOnOtherDTA = (dbl4Crore - StcgLtcgEtc.DividendInc) * dblScDTARate * dblScRateMR
                ' At the 20,000,000 threshold every special-rate tax is surcharged at 15%, whether
                ' through the literal 0.15 or through dblScRate3.
                dblMarginalRelief_LowerTax = dblScDTA * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.BBC115Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112ATax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWIndexTax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWOIndexTax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg15Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112A125Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg20Tax * 0.15
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg125Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg30Tax * (dblScRate3 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.WinningRecTax * (dblScRate3 / 100)
                dblTempTotalTaxDTA = dblTaxOnScDTA + dblTaxOnDTA
                dblTempTotalTaxOtherDTA = dblTaxOnOtherDTA + dblMarginalRelief_LowerTax
                dblTempTotalMargrelDTA = dblTempTotalTaxDTA + dblTempTotalTaxOtherDTA
                ' Excess over 20,000,000; for example, income of 20,300,000 gives 300,000.
                dblMrReliefMaxLimitExceedAmtDTA = dblRetIncome - dblIncAbove_Rate3
                dblIncReglessMarRelCalc = dblTaxAfterRebateLessDTATax - dblTempTotalMargrelDTA
                If dblIncReglessMarRelCalc > dblMrReliefMaxLimitExceedAmtDTA Then
                    dblActSurChrage_Income4C = dblTaxAfterRebateLessDTATax - (dblTempTotalMargrelDTA + dblMrReliefMaxLimitExceedAmtDTA)
                    dblActSurCharge = dblTempTax - dblActSurChrage_Income4C
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblActSurCharge < 0 Then
                        dblActSurCharge = dblTempTax
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    dblActSurCharge = dblTempTax
                End If

            ElseIf dblRetIncome > dblIncAbove_Rate2 Then ' Income above 1 Cr
                ' 15% band of this branch. This band and the last one write a readable
                ' strSurchargDesc of actual tax plus surcharge, which the relief test then extends
                ' or clears.
                BriteRexMain.strSCRate = "15%"
                BriteRexMain.strSurchargDesc = ""
                dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.DividendInc + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                End If
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                If dblTaxOnScDTA = 0 Or dblIncomeAfter4C = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dblIncomeAfter4C) * 100 / 100
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                'Dividend taxed under 115BBDA is taken at 10%
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * 0.1)
                End If
                dblTaxOnDTA = dblScDTA + (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax)
                ' A single flat 15% applies to regular tax less the dividend share plus
                ' dblTaxOnDTA, which already contains the dividend share and every special-rate
                ' tax.
                dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate + dblTaxOnDTA) * 0.15
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    ' With 115BBDA dividend removed from regular income, the average rate applies
                    ' to the whole regular income.
                    dblTempTax = (dblIncomeAfter4C * dblScDTARate + dblTaxOnDTA) * 0.15
                End If
                dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                BriteRexMain.strSurchargesCalculation = "(((" & dblIncomeAfter4C.ToString() & "(Regular Income)-" & StcgLtcgEtc.DividendInc.ToString() & "(Dividend Income)) *" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income))" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax) +" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax) +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax@10%) +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax@20%) +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax@10%) +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax) +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax) +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%) +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%) +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%)) * 15%"
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    BriteRexMain.strSurchargesCalculation = "(((" & dblIncomeAfter4C.ToString() & "(Regular Income) *" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income))" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax) +" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax) +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax) +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax@20%) +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax@10%) +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax) +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax) +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%) +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%) +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%)) * 15%"
                End If
                ' Records tax plus surcharge, the tax and the full surcharge before relief. If
                ' relief applies, the text is extended with the relief formula and the final
                ' surcharge; otherwise it is cleared.
                BriteRexMain.strSurchargDesc = " (Actual Tax + Surcharge) " & dblTaxAfterRebateLessDTATax.ToString() & " = Actual Tax " & dblTaxAfterRebate.ToString() & " + Actual Surcharge " & dblTempTax.ToString()
                BriteRexMain.dblTempTotalSurCharge = dblTempTax

                ' The threshold for this band is 10,000,000 less the special-rate heads. The
                ' dividend is left in and subtracted in the threshold surcharge term.
                dbl4Crore = dblIncAbove_Rate2 - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                ' Example: 1,000,000 of special income leaves 9,000,000, which is above 5,000,000,
                ' so 10% applies.
                If dbl4Crore > dblIncAbove_Rate2 Then
                    dblScRateMR = dblScRate3 / 100
                ElseIf dbl4Crore > dblScope2And3 Then
                    dblScRateMR = dblScRate2 / 100
                End If
                If dblTaxOnScDTA = 0 Or dbl4Crore = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dbl4Crore) * 100 / 100
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * 0.1)
                End If
                dblTaxOnDTA = StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax
                dblTaxOnOtherDTA = (dbl4Crore - StcgLtcgEtc.DividendInc) * dblScDTARate * dblScRateMR
                ' At 10,000,000, the dividend share uses dblScRateMR and every other special-rate
                ' tax uses the 10% of dblScRate2.
                dblMarginalRelief_LowerTax = dblScDTA * dblScRateMR
                dblMarginalRelief_LowerTax += StcgLtcgEtc.BBC115Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112ATax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWIndexTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.LtcgWOIndexTax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg15Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg20Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg112A125Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Ltcg125Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.Stcg30Tax * (dblScRate2 / 100)
                dblMarginalRelief_LowerTax += StcgLtcgEtc.WinningRecTax * (dblScRate2 / 100)
                dblTempTotalTaxDTA = dblTaxOnScDTA + dblTaxOnDTA
                dblTempTotalTaxOtherDTA = dblTaxOnOtherDTA + dblMarginalRelief_LowerTax
                dblTempTotalMargrelDTA = dblTempTotalTaxDTA + dblTempTotalTaxOtherDTA
                ' Excess over 10,000,000. Together with the threshold total, it bounds how far tax
                ' plus surcharge can rise after relief.
                dblMrReliefMaxLimitExceedAmtDTA = dblRetIncome - dblIncAbove_Rate2
                dblIncReglessMarRelCalc = dblTaxAfterRebateLessDTATax - dblTempTotalMargrelDTA
                If dblIncReglessMarRelCalc > dblMrReliefMaxLimitExceedAmtDTA Then
                    dblActSurChrage_Income4C = dblTaxAfterRebateLessDTATax - (dblTempTotalMargrelDTA + dblMrReliefMaxLimitExceedAmtDTA)
                    ' Appends the relief formula using the totals just computed. The later append
                    ' states the surcharge left after relief, or the full surcharge if relief
                    ' would have turned it negative.
                    BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Marginal Relief = ActualTax & Surcharge " & dblTaxAfterRebateLessDTATax.ToString() & " - (Tax On Slab2 " & dblTempTotalMargrelDTA.ToString() & " + Income Above Slab2 " & dblMrReliefMaxLimitExceedAmtDTA.ToString() & ")"
                    dblActSurCharge = dblTempTax - dblActSurChrage_Income4C
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblActSurCharge < 0 Then
                        dblActSurCharge = dblTempTax
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                    BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Surcharge " & dblActSurCharge.ToString() & " = Actual Surcharge " & dblTempTax.ToString() & " -  Marginal Relief " & dblActSurChrage_Income4C.ToString()
                Else
                    dblActSurCharge = dblTempTax
                    ' Without relief the description is cleared, so it ends empty rather than
                    ' showing the breakdown written before the test.
                    BriteRexMain.strSurchargDesc = ""
                End If

            Else ' Income up to 1 Cr
                ' Last band of this branch, entered for any dblRetIncome not above 10,000,000. The
                ' surcharge is 10% of tax, and relief is measured against the 5,000,000 threshold.
                BriteRexMain.strSCRate = "10%"
                BriteRexMain.strSurchargDesc = ""
                dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblIncomeAfter4C = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.DividendInc + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                End If
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblIncomeAfter4C + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                If dblTaxOnScDTA = 0 Or dblIncomeAfter4C = 0 Then
                    dblScDTARate = 0
                Else
                    dblScDTARate = (dblTaxOnScDTA / dblIncomeAfter4C) * 100 / 100
                End If
                dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * dblScDTARate)
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    dblScDTA = System.Math.Round(StcgLtcgEtc.DividendInc * 0.1)
                End If
                dblTaxOnDTA = dblScDTA + (StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax)
                dblTempTax = ((dblIncomeAfter4C - StcgLtcgEtc.DividendInc) * dblScDTARate + dblTaxOnDTA) * 0.1
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    ' With 115BBDA dividend removed from regular income, the 10% applies to the
                    ' whole regular tax plus dblTaxOnDTA.
                    dblTempTax = (dblIncomeAfter4C * dblScDTARate + dblTaxOnDTA) * 0.1
                End If
                dblTaxAfterRebateLessDTATax = dblTaxAfterRebate + dblTempTax
                BriteRexMain.strSurchargesCalculation = "(((" & dblIncomeAfter4C.ToString() & "(Regular Income)-" & StcgLtcgEtc.DividendInc.ToString() & ")*" & dblScDTARate.ToString() & "(Dividend Income))" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax) +" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax) +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax@10%) +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax@20%) +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax@10%) +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax) +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax) +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%) +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%) +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%)) * 10%"
                If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                    BriteRexMain.strSurchargesCalculation = "(((" & dblIncomeAfter4C.ToString() & "(Regular Income)*" & dblScDTARate.ToString() & "(Regular Inc Tax/Regular Income)" & "+" & dblTaxOnDTA.ToString() & "(" & dblScDTA.ToString() & "(Dividend Tax) +" & StcgLtcgEtc.BBC115Tax.ToString() & "(115BBC Tax) +" & StcgLtcgEtc.Ltcg112ATax.ToString() & "(LTCG 112A Tax@10%) +" & StcgLtcgEtc.LtcgWIndexTax.ToString() & "(LTCG With Index Tax@20%) +" & StcgLtcgEtc.LtcgWOIndexTax.ToString() & "(LTCG Without Index Tax@10%) +" & StcgLtcgEtc.Stcg15Tax.ToString() & "(STCG 15% Tax) +" & StcgLtcgEtc.Stcg30Tax.ToString() & "(STCG 30% Tax) +" & StcgLtcgEtc.WinningRecTax.ToString() & "(Winning Income Tax) +" & StcgLtcgEtc.Ltcg112A125Tax.ToString() & "(LTCG112A Tax@12.5%) +" & StcgLtcgEtc.Ltcg125Tax.ToString() & "(LTCG Tax@12.5%) +" & StcgLtcgEtc.Stcg20Tax.ToString() & "(STCG Tax@20%)) * 10%"
                End If
                BriteRexMain.dblTempTotalSurCharge = dblTempTax
                ' Written after the total is known. The relief test below extends it with the
                ' relief and final surcharge, or clears it when there is no relief.
                BriteRexMain.strSurchargDesc = " (Actual Tax + Surcharge) " & dblTaxAfterRebateLessDTATax.ToString() & " = Actual Tax " & dblTaxAfterRebate.ToString() & " + Actual Surcharge " & dblTempTax.ToString()

                ' As in the newer branch's 10% band, the threshold total at 5,000,000 is tax
                ' alone, with no surcharge term.
                dbl4Crore = dblScope2And3 - (frmTaxDetail.dbl115BBEIncome + StcgLtcgEtc.BBC115Income + StcgLtcgEtc.Ltcg112AIncome + StcgLtcgEtc.LtcgWIndexIncome + StcgLtcgEtc.LtcgWOIndexIncome + StcgLtcgEtc.Stcg15Income + StcgLtcgEtc.Stcg30Income + StcgLtcgEtc.WinningRecIncome + StcgLtcgEtc.Ltcg125Income + StcgLtcgEtc.Stcg20Income)
                If StcgLtcgEtc.AgriInc > 0 Then
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + StcgLtcgEtc.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblTaxOnScDTA = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dbl4Crore, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If
                dblTaxOnDTA = StcgLtcgEtc.BBC115Tax + StcgLtcgEtc.Ltcg112ATax + StcgLtcgEtc.LtcgWIndexTax + StcgLtcgEtc.LtcgWOIndexTax + StcgLtcgEtc.Stcg15Tax + StcgLtcgEtc.Stcg30Tax + StcgLtcgEtc.WinningRecTax + StcgLtcgEtc.Ltcg112A125Tax + StcgLtcgEtc.Ltcg125Tax + StcgLtcgEtc.Stcg20Tax
                dblTempTotalMargrelDTA = dblTaxOnScDTA + dblTaxOnDTA
                dblMrReliefMaxLimitExceedAmtDTA = dblRetIncome - dblScope2And3
                dblIncReglessMarRelCalc = dblTaxAfterRebateLessDTATax - dblTempTotalMargrelDTA
                ' Relief applies when tax plus surcharge exceeds the tax at 5,000,000 by more than
                ' the income above 5,000,000. Example: a 12,000 difference against a 10,000 excess
                ' gives 2,000 of relief.
                If dblIncReglessMarRelCalc > dblMrReliefMaxLimitExceedAmtDTA Then
                    dblActSurChrage_Income4C = dblTaxAfterRebateLessDTATax - (dblTempTotalMargrelDTA + dblMrReliefMaxLimitExceedAmtDTA)
                    BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Marginal Relief = ActualTax & Surcharge " & dblTaxAfterRebateLessDTATax.ToString() & " - (Tax On Slab1 " & dblTempTotalMargrelDTA.ToString() & " + Income Above Slab1 " & dblMrReliefMaxLimitExceedAmtDTA.ToString() & ")"
                    dblActSurCharge = dblTempTax - dblActSurChrage_Income4C
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblActSurCharge < 0 Then
                        dblActSurCharge = dblTempTax
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                    BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Surcharge " & dblActSurCharge.ToString() & " = Actual Surcharge " & dblTempTax.ToString() & " -  Marginal Relief " & dblActSurChrage_Income4C.ToString()
                Else
                    dblActSurCharge = dblTempTax
                    BriteRexMain.strSurchargDesc = ""
                End If
                ' Clamps this band's result at zero after the relief step.
                If dblActSurCharge < 0 Then
                    dblActSurCharge = 0
                End If
            End If

        ElseIf strAY >= "2018-19" Then
            ' Branch for AY 2018-19 and 2019-20. Above 10,000,000 the surcharge starts at 15% of
            ' dblTaxAfterRebate. It is lowered to 10% of the tax on exactly 10,000,000 plus 70% of
            ' the income above it when that is smaller. Example: income 10,100,000 with 2,830,000
            ' taken as the threshold tax gives a cap of 283,000 + 70,000 = 353,000.
            If dblRetIncome > 10000000 Then
                dblActSurCharge = dblTaxAfterRebate * 0.15
                Dim dblTaxSlabEnd As Double = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, 10000000, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Dim dblTaxOnTax As Double = dblTaxSlabEnd * 0.1
                ' Subtracting 0.3 of the excess from the excess leaves 70% of it.
                dblMarginalSurcharge = dblTaxOnTax + (dblRetIncome - 10000000) - (dblRetIncome - 10000000) * 0.3
                If dblMarginalSurcharge < dblActSurCharge Then
                    dblActSurCharge = dblMarginalSurcharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                End If
                BriteRexMain.strSCRate = "15%"
            Else
                ' At or below 10,000,000, the figure is 70% of the income above 5,000,000; for
                ' example, 5,100,000 gives 70,000. strSCRate is not given a new value here, so it
                ' keeps the empty text from the reset.
                dblMarginalSurcharge = (dblRetIncome - 5000000) * 0.7
                If dblMarginalSurcharge < dblActSurCharge Then
                    dblActSurCharge = dblMarginalSurcharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    BriteRexMain.strSCRate = BriteRexMain.strSCRate
                End If
            End If
        ElseIf strAY >= "2014-15" Then
            ' AY 2014-15 to 2017-18: the figure is 70% of the income above 10,000,000; for
            ' example, 10,200,000 gives 140,000.
            dblMarginalSurcharge = (dblRetIncome - 10000000) * 0.7
            If dblMarginalSurcharge < dblActSurCharge Then
                dblActSurCharge = dblMarginalSurcharge
                BriteRexMain.blnMarginalReliefOnSurcharge = True
                BriteRexMain.strSCRate = BriteRexMain.strSCRate
            End If
        ElseIf strAY >= "2010-11" Then
            ' AY 2010-11 to 2013-14 return no surcharge.
            dblActSurCharge = 0
        ElseIf strAY >= "2006-07" Then
            ' AY 2006-07 to 2009-10: only incomes inside this inclusive range get a figure, 70% of
            ' the income above 1,000,000; for example, 1,010,000 gives 7,000. strSCRate shows
            ' (Marginal Rate) when the figure is used.
            If dblRetIncome >= 1000010 And dblRetIncome <= 1037310 Then
                dblMarginalSurcharge = (dblRetIncome - 1000000) * 0.7
                If dblMarginalSurcharge < dblActSurCharge Then
                    dblActSurCharge = dblMarginalSurcharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    BriteRexMain.strSCRate = "(Marginal Rate)"
                End If
            End If
        ElseIf strAY = "2004-05" OrElse strAY = "2005-06" Then
            ' AY 2004-05 and 2005-06 only, matched by equality: 70% of the income above 850,000
            ' inside the inclusive range; for example, 860,000 gives 7,000.
            If dblRetIncome >= 850010 And dblRetIncome <= 884170 Then
                dblMarginalSurcharge = (dblRetIncome - 850000) * 0.7
                If dblMarginalSurcharge < dblActSurCharge Then
                    dblActSurCharge = dblMarginalSurcharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    BriteRexMain.strSCRate = "(Marginal Rate)"
                End If
            End If
        ElseIf strAY = "2003-04" Then
            ' AY 2003-04: 80% of the income above 60,000 inside a narrow inclusive range; for
            ' example, 60,050 gives 40.
            If dblRetIncome >= 60010 And dblRetIncome <= 60060 Then
                dblMarginalSurcharge = (dblRetIncome - 60000) * 0.8
                If dblMarginalSurcharge < dblActSurCharge Then
                    dblActSurCharge = dblMarginalSurcharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    BriteRexMain.strSCRate = "(Marginal Rate)"
                End If
            End If
        ElseIf strAY = "2002-03" Then
            ' AY 2002-03: the same 80% figure over a range ending at 60,020; for example, 60,020
            ' gives 16.
            If dblRetIncome >= 60010 And dblRetIncome <= 60020 Then
                dblMarginalSurcharge = (dblRetIncome - 60000) * 0.8
                If dblMarginalSurcharge < dblActSurCharge Then
                    dblActSurCharge = dblMarginalSurcharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    BriteRexMain.strSCRate = "(Marginal Rate)"
                End If
            End If
        End If
        ' Only the surcharge is returned. The unrelieved surcharge, relief flag, rate label and
        ' explanatory texts reach callers through BriteRexMain.
        Return dblActSurCharge

    End Function

End Module
