' Works out the surcharge on an individual's income tax. It picks the rules by assessment year and
' then by income band, and applies marginal relief so that tax plus surcharge above a band
' threshold rises by no more than the income over that threshold. Inputs are the caller's tax and
' income plus amounts already held on frmTaxDetail and its SpecialRateTaxDetails, and slab tax for
' any income figure comes from CalcIndividualTax. Results leave through the return value and
' through BriteRexMain fields: rate label, working text, description, unrelieved surcharge and the
' relief and rebate flags, so those fields describe only the latest call. From AY 2020-21 on,
' regular income is surcharged at its average slab rate, while special-rate taxes are surcharged
' either at a capped rate or at the band rate.
Partial Module Module1

    ''' <summary>
    ''' Returns the surcharge for an individual's return after any marginal relief, with the method
    ''' chosen by TaxSlabAndRate("AY"). dblTaxAfterRebate is the tax before surcharge. dblRetIncome
    ''' is rounded inside, so band tests never see the value as passed. The method also writes
    ''' BriteRexMain.strSCRate, strSurchargesCalculation, strSurchargDesc, dblTempTotalSurCharge,
    ''' blnMarginalReliefOnSurcharge and blnRebateApplicable. It reads many income and tax amounts
    ''' from frmTaxDetail and frmTaxDetail.SpecialRateTaxDetails, so those must be filled before the
    ''' call. IsAOP and IsMMR matter only when both are True, and only from AY 2023-24 on.
    ''' </summary>
    Private Function IndRateScCalculationFromAY2025DTAA(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double, ByRef TaxSlabAndRate As DataRow, Optional ByVal IsAOP As Boolean = False, Optional ByVal IsMMR As Boolean = False) As Double
        ' Cleared first so that any path that builds no working text, such as every year before
        ' 2020-21, leaves it empty rather than holding the text from an earlier call.
        BriteRexMain.strSurchargesCalculation = ""
        ' In the older-year Cases this holds the marginal-relief cap on surcharge, for example 70%
        ' of income above a threshold. It is compared with dblSurCharge, and the lower of the two
        ' is kept.
        Dim TaxAfterSurcharge50 As Double
        Dim MarginReliefSurcharge As Double
        ' The amount finally returned. Only the branches below assign it, so an assessment year
        ' that matches no Case returns its initial 0.
        Dim dblSurCharge As Double
        ' Tax share charged to dividend income. It is DividendInc times the regular average rate,
        ' rounded, or a flat 10% of DividendInc when dbl115BBDAIncome is positive in AY 2020-21 to
        ' 2022-23. Each band recomputes it at the threshold rate for marginal relief.
        Dim dblSC4 As Double = 0.0

        Dim SlabIncome As Double
        Dim IncomeSlab1Rate As Double
        Dim MaxLimit1 As Double
        Dim MarginRate As Double
        Dim MaxLimit2 As Double
        Dim MarginRateToSlab2 As Double
        Dim MaxLimit3 As Double
        Dim IncomeTaxMaxRate As Double
        Dim MinLimit As Double
        Dim MarginTaxActual As Double
        Dim MarginIncomeRate As Double
        Dim dblSurchargeAmount As Double
        ' Tax before surcharge plus the full, unrelieved surcharge from the band's formula. Every
        ' marginal relief test from AY 2020-21 on measures against this figure.
        Dim TaxAfterSurcharge150 As Double
        Dim dblSurchargeOnSpecial112ANew As Double
        Dim dblSurchargeOnSpecialWithoutBBC As Double
        Dim dblSurchargeOnIncomeWithoutSpecial As Double
        Dim dblSurcahrgeOnSpecialWithIndex As Double
        Dim dblSurchargeOnIncome As Double
        Dim TaxTotalIncomeAbove5 As Double
        Dim TaxTotalIncome As Double
        ' In most relief steps, the tax plus surcharge that income exactly at the band threshold
        ' would bear. In the 10% Else branch of AY 2020-21 it instead holds how far tax plus
        ' surcharge exceeds that threshold tax.
        Dim TaxSurchargeLimit As Double
        ' In the AY 2023-24 Case this is income above the band threshold. In the AY 2020-21 Case
        ' it first holds the income tested for the band and is then reused as regular income, so
        ' its meaning depends on where it is read.
        Dim dblSurchargeLimitIncome As Double
        ' How far tax plus surcharge rises above the threshold figure. Despite the name, every
        ' band uses it, not only the top one.
        Dim dblTempTaxAfterRebateAbove5Cr As Double
        ' Income above the band threshold in the AY 2020-21 Case, where dblSurchargeLimitIncome
        ' already holds regular income.
        Dim IncAboveSurcharge50 As Double
        Dim dblSurchargeOnIncomeAgri As Double
        Dim dblSurchargeOnSpecialWithoutIndexAndOtherIncome As Double
        Dim dblSurchargeOnSpecial01PercentIncome As Double
        ' Slab tax on exactly 1,00,00,000 for AY 2018-19 to 2019-20. A 10% surcharge on it forms
        ' part of the relief cap.
        Dim TaxActual As Double
        Dim TaxActualSurcharge50 As Double

        ' These shared outputs are reset on every call. strSurchargDesc is not reset, so it keeps
        ' its last value on any path that never assigns it.
        BriteRexMain.strSCRate = ""
        BriteRexMain.dblTempTotalSurCharge = 0
        BriteRexMain.blnMarginalReliefOnSurcharge = False
        BriteRexMain.blnRebateApplicable = False
        ' Val reads only the leading numeric part of the text, so an empty or non-numeric box
        ' gives 0 and the rebate flag stays False.
        Dim dblRebate88 As Double = Val(frmTaxDetail.txtRebate88.Text)
        If dblRebate88 > 0 Then BriteRexMain.blnRebateApplicable = True
        ' Every band test and every income-above-threshold figure below uses this rounded value,
        ' including the inclusive windows checked for AY 2002-03 to 2009-10.
        dblRetIncome = BriteRexMain.RoundNumberToNearest10(dblRetIncome)

        ' Cases are tried from the top and the first match wins. Is >= compares the AY strings as
        ' text, which orders years written as yyyy-yy the same way as numbers, so 2025-26 lands in
        ' the first Case. An AY before 2002-03 matches nothing and returns 0.
        Select Case TaxSlabAndRate("AY").ToString()
            ' The two top bands test dblRetIncomeRegular, which leaves out special-rate gains and
            ' either dividend or DTAA income. The 15% and 10% bands test the whole rounded income.
            ' Each band computes an actual surcharge and then a threshold figure for marginal
            ' relief.
            Case Is >= "2023-24" 'ANDC-1-6-7-2-5
                ' Average slab rate on regular income, as a fraction. Each band sets it twice:
                ' first from actual regular income for the surcharge, then from MinLimit for the
                ' threshold figure.
                Dim SurchargeAplRegIncPercent As Double = 0
                ' Band limits in rupees and rates in percent: above 50,00,000 at 10%, above
                ' 1,00,00,000 at 15%, above 2,00,00,000 at 25%, above 5,00,00,000 at 37%. During
                ' relief the same rates price the surcharge that the threshold income itself would
                ' bear.
                SlabIncome = 5000000
                IncomeSlab1Rate = 10
                MaxLimit1 = 10000000
                MarginRate = 15
                MaxLimit2 = 20000000
                MarginRateToSlab2 = 25

                MaxLimit3 = 50000000 '5crore
                IncomeTaxMaxRate = 37

                Dim SpecialRateTaxDetailsW As clsSpecialRateTaxDetails
                ' Read once so that every sum below uses the same object. Its income and tax
                ' amounts must already be filled by the time this runs.
                SpecialRateTaxDetailsW = frmTaxDetail.SpecialRateTaxDetails

                Dim SurchargeAplRegIncNotSplRate As Double
                Dim SurchargeAplRegIncDET As Double
                Dim dblRetIncomeRegular As Double = 0.0

                ' When DTAA income exists it is taken out in place of DividendInc, so dividends
                ' stay in the figure used for the band test. Example: total 6,00,00,000 with
                ' 50,00,000 DTAA income and 20,00,000 of 112A gains gives 5,30,00,000.
                If frmTaxDetail.dblincDTAA > 0 Then
                    dblRetIncomeRegular = dblRetIncome - (frmTaxDetail.dblincDTAA + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                Else
                    dblRetIncomeRegular = dblRetIncome - (SpecialRateTaxDetailsW.DividendInc + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                End If

                ' Top band. Regular income of 5,30,00,000 is above MaxLimit3 and lands here, while
                ' 4,50,00,000 falls to the 25% branch even when total income passes 5,00,00,000.
                If dblRetIncomeRegular > MaxLimit3 Then '5cr
                    ' Cleared because this band writes no description of its own.
                    BriteRexMain.strSurchargDesc = ""

                    ' Regular income is the rounded total less DTAA income and every special-rate,
                    ' dividend-section, interest-section and VDA amount. The same list of
                    ' deductions reappears in MinLimit, so the actual and threshold figures stay
                    ' comparable only while the two lists match.
                    SurchargeAplRegIncNotSplRate = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        ' With agricultural income, the regular-income tax is the difference of
                        ' two CalcIndividualTax results, each with AgriInc added: one on the
                        ' regular income and one on BriteRexMain.GetIncTaxSlab(). Every
                        ' MarginTaxActual and dblSurchargeOnIncomeAgri below follows the same
                        ' pattern, so a change to one should be carried to all.
                        SurchargeAplRegIncDET = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, SurchargeAplRegIncNotSplRate + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        ' Without agricultural income, the regular income is taxed on its own
                        ' through the slab table in TaxSlabAndRate.
                        SurchargeAplRegIncDET = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, SurchargeAplRegIncNotSplRate, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If
                    ' A zero tax or a zero income gives a rate of 0 instead of dividing by zero.
                    ' Otherwise the multiply by 100 and divide by 100 cancel, leaving the plain
                    ' ratio; for example, 1,80,00,000 tax on 6,00,00,000 gives 0.3.
                    If SurchargeAplRegIncDET = 0 Or SurchargeAplRegIncNotSplRate = 0 Then
                        SurchargeAplRegIncPercent = 0
                    Else
                        SurchargeAplRegIncPercent = ((SurchargeAplRegIncDET / SurchargeAplRegIncNotSplRate) * 100) / 100
                    End If

                    ' When both flags are True, a flat 0.3 replaces the computed ratio, so dblSC4
                    ' and the regular-income surcharge below use 0.3 whatever the slab tax was.
                    If IsAOP And IsMMR Then SurchargeAplRegIncPercent = 0.3
                    ' Under the new regime from 2024-25, even the top band is charged at 25%, and
                    ' strSCRate records that. This test reads BriteRexMain.strAY, while Select
                    ' Case reads the row's AY, so the two must name the same year. Any other
                    ' return in this band is charged at 37%.
                    If BriteRexMain.strAY >= "2024-25" And BriteRexMain.blnNewTaxRegime Then
                        BriteRexMain.strSCRate = "25%"
                        'Check Surcahrge Effective based on 25%
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * SurchargeAplRegIncPercent)
                        ' The dividend share and the capital-gains taxes are surcharged at 15%
                        ' even in this band. For example, 3,00,000 plus 7,00,000 of gains tax
                        ' gives 1,50,000.
                        dblSurchargeOnSpecial112ANew = (dblSC4 + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax) * (0.15)
                        ' The remaining special-rate taxes take the band's full 25%: 115BBC, 30%
                        ' STCG, winnings, the dividend and interest sections, and VDA.
                        dblSurchargeOnSpecialWithoutBBC = (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax) * (0.25)

                        ' Regular income net of dividends, times the average rate, gives its tax,
                        ' which is then surcharged at 25%. Example: (6,00,00,000 - 10,00,000) ×
                        ' 0.3 × 0.25 = 44,25,000. Dividends come out here because their share is
                        ' already in the 15% part.
                        dblSurchargeAmount = ((SurchargeAplRegIncNotSplRate - SpecialRateTaxDetailsW.DividendInc) * SurchargeAplRegIncPercent) * (0.25)
                        dblSurchargeAmount = dblSurchargeAmount + dblSurchargeOnSpecial112ANew + dblSurchargeOnSpecialWithoutBBC
                        ' Tax plus unrelieved surcharge, the figure that the marginal relief test
                        ' below compares against.
                        TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount
                        ' Display text of the working. It is built from the same values as the
                        ' amount, so a change to the formula above needs a matching change here.
                        BriteRexMain.strSurchargesCalculation = "((" + SurchargeAplRegIncNotSplRate.ToString() + "(Regular Income)-" + SpecialRateTaxDetailsW.DividendInc.ToString() + "(Dividend Income))*" + SurchargeAplRegIncPercent.ToString() + "(Regular Inc Tax/Regular Income)* 25%)+" + dblSurchargeOnSpecial112ANew.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax @10%) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax @20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax @10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax))+" + dblSurchargeOnSpecialWithoutBBC.ToString() + "(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG 112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) + " + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%))"
                        ' dblTempTotalSurCharge keeps the surcharge before relief. The return
                        ' value may be lower once relief is applied.
                        BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount
                    Else
                        ' Same steps as the new-regime branch, with 0.37 replacing 0.25 for
                        ' regular income and for the non-capped special taxes. The 15% cap on the
                        ' dividend share and capital-gains taxes is unchanged.
                        BriteRexMain.strSCRate = "37%"
                        'Check Surcahrge Effective based on 37%
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * SurchargeAplRegIncPercent)
                        dblSurchargeOnSpecial112ANew = (dblSC4 + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax) * (0.15)
                        dblSurchargeOnSpecialWithoutBBC = (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax) * (0.37)

                        ' Example: (6,00,00,000 - 10,00,000) × 0.3 × 0.37 = 65,49,000, before the
                        ' two special-rate parts are added.
                        dblSurchargeAmount = ((SurchargeAplRegIncNotSplRate - SpecialRateTaxDetailsW.DividendInc) * SurchargeAplRegIncPercent) * (0.37)
                        dblSurchargeAmount = dblSurchargeAmount + dblSurchargeOnSpecial112ANew + dblSurchargeOnSpecialWithoutBBC
                        TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount
                        BriteRexMain.strSurchargesCalculation = "((" + SurchargeAplRegIncNotSplRate.ToString() + "(Regular Income)-" + SpecialRateTaxDetailsW.DividendInc.ToString() + "(Dividend Income)) *" + SurchargeAplRegIncPercent.ToString() + "(Regular Inc Tax/Regular Income) * 37%)+" + dblSurchargeOnSpecial112ANew.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax @10%) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax @20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax @10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax))+" + dblSurchargeOnSpecialWithoutBBC.ToString() + "(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG 112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%))"
                        BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount
                    End If

                    'Marginal Relief Calculation
                    MinLimit = MaxLimit3 - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)

                    ' MinLimit is the regular income that brings total income to exactly MaxLimit3
                    ' once the same special-rate amounts are added back. Its slab tax is the base
                    ' tax at the threshold.
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        MarginTaxActual = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        MarginTaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If

                    ' The first test that passes wins. MinLimit is at most MaxLimit3 whenever the
                    ' deducted amounts are not negative, so 4,50,00,000 gets 0.25. At or below
                    ' SlabIncome nothing assigns, and MarginIncomeRate stays 0 because no earlier
                    ' step in the call sets it.
                    If MinLimit > MaxLimit3 Then
                        MarginIncomeRate = IncomeTaxMaxRate / 100
                    ElseIf MinLimit > MaxLimit2 Then
                        MarginIncomeRate = MarginRateToSlab2 / 100
                    ElseIf MinLimit > MaxLimit1 Then
                        MarginIncomeRate = MarginRate / 100
                    ElseIf MinLimit > SlabIncome Then
                        MarginIncomeRate = IncomeSlab1Rate / 100
                    End If

                    ' The average rate is recomputed at the threshold from MinLimit, with the same
                    ' zero guard and the same AOP and MMR override as for actual income.
                    If MarginTaxActual = 0 Or MinLimit = 0 Then
                        SurchargeAplRegIncPercent = 0
                    Else
                        SurchargeAplRegIncPercent = ((MarginTaxActual / MinLimit) * 100) / 100
                    End If

                    If IsAOP And IsMMR Then SurchargeAplRegIncPercent = 0.3

                    ' Dividend share at the threshold, using the threshold's average rate rather
                    ' than the actual one.
                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * SurchargeAplRegIncPercent)

                    ' Special-rate taxes, DTAA tax included, counted at their actual amounts
                    ' without surcharge as part of the tax at the threshold.
                    dblSurchargeOnIncomeWithoutSpecial = frmTaxDetail.dblincDTAATax + SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax
                    ' Surcharge at the threshold on regular income net of dividends, priced at
                    ' MarginIncomeRate. Example: (4,50,00,000 - 10,00,000) × 0.3 × 0.25 =
                    ' 33,00,000.
                    dblSurcahrgeOnSpecialWithIndex = (MinLimit - SpecialRateTaxDetailsW.DividendInc) * SurchargeAplRegIncPercent * (MarginIncomeRate)

                    ' Surcharge at the threshold on the special-rate taxes. The dividend share and
                    ' the capital-gains taxes take 15%. The DTAA tax net of the dividend share,
                    ' and every other special tax, take MarginRateToSlab2, the 25% of the band
                    ' just below. The last step rounds the whole sum.
                    dblSurchargeOnSpecialWithoutBBC = dblSC4 * 0.15
                    dblSurchargeOnSpecialWithoutBBC += ((frmTaxDetail.dblincDTAATax - dblSC4) * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.BBC115Tax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Ltcg112ATax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.LtcgWIndexTax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.LtcgWOIndexTax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Stcg15Tax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Stcg20Tax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Ltcg112A125Tax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Ltcg125Tax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Stcg30Tax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115A1AATax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115AC1BTax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115ACA1ATax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115AD1ITax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncomeNonResTax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome115A1A2Tax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome115A1A2ATax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome194LCTax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome194LDTax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblVDATax * (MarginRateToSlab2 / 100))
                    dblSurchargeOnSpecialWithoutBBC = Math.Round(dblSurchargeOnSpecialWithoutBBC + (SpecialRateTaxDetailsW.WinningRecTax * (MarginRateToSlab2 / 100)))

                    ' TaxSurchargeLimit is tax plus surcharge at exactly MaxLimit3: slab tax on
                    ' MinLimit, plus the special-rate taxes, plus the surcharge on each.
                    TaxTotalIncomeAbove5 = MarginTaxActual + dblSurchargeOnIncomeWithoutSpecial
                    TaxTotalIncome = dblSurcahrgeOnSpecialWithIndex + dblSurchargeOnSpecialWithoutBBC
                    TaxSurchargeLimit = TaxTotalIncomeAbove5 + TaxTotalIncome

                    ' Income above the threshold is the most that tax plus surcharge may rise
                    ' above TaxSurchargeLimit.
                    dblSurchargeLimitIncome = dblRetIncome - MaxLimit3
                    dblTempTaxAfterRebateAbove5Cr = TaxAfterSurcharge150 - TaxSurchargeLimit

                    ' Relief is how far the rise exceeds the income above the threshold. Example:
                    ' TaxAfterSurcharge150 2,20,00,000, TaxSurchargeLimit 2,15,00,000 and 1,00,000
                    ' over the limit give a rise of 5,00,000 and relief of 4,00,000, so a
                    ' 30,00,000 surcharge becomes 26,00,000.
                    If dblTempTaxAfterRebateAbove5Cr > dblSurchargeLimitIncome Then
                        MarginReliefSurcharge = TaxAfterSurcharge150 - (TaxSurchargeLimit + dblSurchargeLimitIncome)
                        dblSurCharge = dblSurchargeAmount - MarginReliefSurcharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        ' If relief would exceed the whole surcharge, relief is dropped: the full
                        ' surcharge is kept and the flag is cleared.
                        If dblSurCharge < 0 Then
                            dblSurCharge = dblSurchargeAmount
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                    Else
                        ' Rise within the income above the threshold, so the full surcharge stands
                        ' and the relief flag stays False.
                        dblSurCharge = dblSurchargeAmount
                    End If

                ElseIf dblRetIncomeRegular > MaxLimit2 Then '2cr
                    BriteRexMain.strSCRate = "25%"

                    SurchargeAplRegIncNotSplRate = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        SurchargeAplRegIncDET = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, SurchargeAplRegIncNotSplRate + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        ' Same regular income and slab tax as in the top band, and the
                        ' agricultural variant follows the pattern noted above.
                        SurchargeAplRegIncDET = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, SurchargeAplRegIncNotSplRate, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If
                    If SurchargeAplRegIncDET = 0 Or SurchargeAplRegIncNotSplRate = 0 Then
                        SurchargeAplRegIncPercent = 0
                    Else
                        SurchargeAplRegIncPercent = ((SurchargeAplRegIncDET / SurchargeAplRegIncNotSplRate) * 100) / 100
                    End If

                    If IsAOP And IsMMR Then SurchargeAplRegIncPercent = 0.3

                    ' Dividend share at the actual average rate. Together with the capital-gains
                    ' taxes it is surcharged at 15% in the next sum.
                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * SurchargeAplRegIncPercent)
                    dblSurchargeOnSpecial112ANew = (dblSC4 + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax) * (0.15)
                    dblSurchargeOnSpecialWithoutBBC = (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax) * (MarginRateToSlab2 / 100)

                    ' Example: regular 3,00,00,000, dividends 10,00,000 and rate 0.28 give
                    ' 2,90,00,000 × 0.28 × 0.25 = 20,30,000, before the 15% and 25% special-rate
                    ' parts are added.
                    dblSurchargeAmount = ((SurchargeAplRegIncNotSplRate - SpecialRateTaxDetailsW.DividendInc) * SurchargeAplRegIncPercent) * (MarginRateToSlab2 / 100)
                    dblSurchargeAmount = dblSurchargeAmount + dblSurchargeOnSpecial112ANew + dblSurchargeOnSpecialWithoutBBC
                    TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount
                    ' MarginRateToSlab2 prints as 25 here, so the text shows the same rate that
                    ' the formula used.
                    BriteRexMain.strSurchargesCalculation = "((" + SurchargeAplRegIncNotSplRate.ToString() + "(Regular Income)-" + SpecialRateTaxDetailsW.DividendInc.ToString() + "(Dividend Income))*" + SurchargeAplRegIncPercent.ToString() + "(Regular Inc Tax/Regular Income) *(" + MarginRateToSlab2.ToString() + "%))+" + dblSurchargeOnSpecial112ANew.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax @10%) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG with Index Tax @20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax @ 10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15 % Tax))+" + dblSurchargeOnSpecialWithoutBBC.ToString() + "(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%))"
                    BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount

                    ' Regular income that puts total income exactly at MaxLimit2. Its tax, the
                    ' special taxes and their surcharges form the threshold figure.
                    MinLimit = MaxLimit2 - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)

                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        MarginTaxActual = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        MarginTaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If

                    ' MinLimit is at most MaxLimit2 when the deductions are not negative, so it
                    ' usually gets 0.15 above 1,00,00,000 or 0.10 above 50,00,000. At or below
                    ' 50,00,000 MarginIncomeRate stays 0.
                    If MinLimit > MaxLimit2 Then
                        MarginIncomeRate = MarginRateToSlab2 / 100
                    ElseIf MinLimit > MaxLimit1 Then
                        MarginIncomeRate = MarginRate / 100
                    ElseIf MinLimit > SlabIncome Then
                        MarginIncomeRate = IncomeSlab1Rate / 100
                    End If

                    If MarginTaxActual = 0 Or MinLimit = 0 Then
                        SurchargeAplRegIncPercent = 0
                    Else
                        SurchargeAplRegIncPercent = ((MarginTaxActual / MinLimit) * 100) / 100
                    End If

                    If IsAOP And IsMMR Then SurchargeAplRegIncPercent = 0.3

                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * SurchargeAplRegIncPercent)

                    ' Special-rate taxes at their actual amounts, without surcharge, for the tax
                    ' at the threshold.
                    dblSurchargeOnIncomeWithoutSpecial = SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax
                    dblSurcahrgeOnSpecialWithIndex = (MinLimit - SpecialRateTaxDetailsW.DividendInc) * SurchargeAplRegIncPercent * (MarginIncomeRate)

                    ' At the 2-crore threshold the band below charges 15%, so every special tax is
                    ' surcharged at 15%: the capped items at the literal 0.15 and the rest at
                    ' MarginRate.
                    dblSurchargeOnSpecialWithoutBBC = dblSC4 * 0.15
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.BBC115Tax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Ltcg112ATax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.LtcgWIndexTax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.LtcgWOIndexTax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Stcg15Tax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Stcg20Tax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Ltcg112A125Tax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Ltcg125Tax * 0.15)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Stcg30Tax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115A1AATax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115AC1BTax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115ACA1ATax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115AD1ITax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncomeNonResTax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome115A1A2Tax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome115A1A2ATax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome194LCTax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome194LDTax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblVDATax * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC = dblSurchargeOnSpecialWithoutBBC + (SpecialRateTaxDetailsW.WinningRecTax * (MarginRate / 100))

                    TaxTotalIncomeAbove5 = MarginTaxActual + dblSurchargeOnIncomeWithoutSpecial
                    TaxTotalIncome = dblSurcahrgeOnSpecialWithIndex + dblSurchargeOnSpecialWithoutBBC
                    ' Tax plus surcharge at exactly MaxLimit2: slab tax, special taxes, and the
                    ' 15% surcharges on both.
                    TaxSurchargeLimit = TaxTotalIncomeAbove5 + TaxTotalIncome

                    ' Income above MaxLimit2. From here on, the relief test and the fallback when
                    ' relief exceeds the surcharge match the top band.
                    dblSurchargeLimitIncome = dblRetIncome - MaxLimit2
                    dblTempTaxAfterRebateAbove5Cr = TaxAfterSurcharge150 - TaxSurchargeLimit

                    If dblTempTaxAfterRebateAbove5Cr > dblSurchargeLimitIncome Then
                        MarginReliefSurcharge = TaxAfterSurcharge150 - (TaxSurchargeLimit + dblSurchargeLimitIncome)
                        dblSurCharge = dblSurchargeAmount - MarginReliefSurcharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblSurCharge < 0 Then
                            dblSurCharge = dblSurchargeAmount
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                    Else
                        dblSurCharge = dblSurchargeAmount
                    End If

                ElseIf dblRetIncome > MaxLimit1 Then '1cr 15%
                    BriteRexMain.strSCRate = "15%"
                    BriteRexMain.strSurchargDesc = ""
                    SurchargeAplRegIncNotSplRate = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        SurchargeAplRegIncDET = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, SurchargeAplRegIncNotSplRate + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        ' Slab tax on regular income, which sets the average rate for the dividend
                        ' share and the regular part.
                        SurchargeAplRegIncDET = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, SurchargeAplRegIncNotSplRate, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If
                    If SurchargeAplRegIncDET = 0 Or SurchargeAplRegIncNotSplRate = 0 Then
                        SurchargeAplRegIncPercent = 0
                    Else
                        SurchargeAplRegIncPercent = ((SurchargeAplRegIncDET / SurchargeAplRegIncNotSplRate) * 100) / 100
                    End If

                    If IsAOP And IsMMR Then SurchargeAplRegIncPercent = 0.3

                    ' Here one rate covers everything, so the dividend share is added straight
                    ' into dblSurchargeOnIncome rather than being surcharged separately.
                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * SurchargeAplRegIncPercent)
                    dblSurchargeOnIncome = dblSC4 + (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax)
                    ' Example: regular 1,20,00,000, dividends 5,00,000, rate 0.3 and other special
                    ' taxes 2,00,000 give dblSC4 1,50,000 and dblSurchargeOnIncome 3,50,000, so
                    ' the surcharge is (1,15,00,000 × 0.3 + 3,50,000) × 0.15 = 5,70,000.
                    dblSurchargeAmount = ((SurchargeAplRegIncNotSplRate - SpecialRateTaxDetailsW.DividendInc) * SurchargeAplRegIncPercent + dblSurchargeOnIncome) * (0.15)
                    TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount

                    ' The working text ends in a single 15% multiplier, matching the one rate in
                    ' the formula.
                    BriteRexMain.strSurchargesCalculation = "(((" + SurchargeAplRegIncNotSplRate.ToString() + "(Regular Income)-" + SpecialRateTaxDetailsW.DividendInc.ToString() + "(Dividend Income)) *" + SurchargeAplRegIncPercent.ToString() + "(Regular Inc Tax/Regular Income))+" + dblSurchargeOnIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax)+(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax)+" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG112A Tax @10%)+" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax@ 20%)+" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax @ 10%)+" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax)+" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "+" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%) )) * 15%"

                    BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount

                    'Marginal Relief Calculation
                    MinLimit = MaxLimit1 - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                    ' MinLimit here puts total income at MaxLimit1, below which only the 10% rate
                    ' applies.
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        MarginTaxActual = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        MarginTaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If

                    ' MinLimit is at most MaxLimit1 when the deductions are not negative, so the
                    ' usual outcome is 0.10 above 50,00,000, or 0 at or below it.
                    If MinLimit > MaxLimit1 Then
                        MarginIncomeRate = MarginRate / 100
                    ElseIf MinLimit > SlabIncome Then
                        MarginIncomeRate = IncomeSlab1Rate / 100
                    End If

                    If MarginTaxActual = 0 Or MinLimit = 0 Then
                        SurchargeAplRegIncPercent = 0
                    Else
                        SurchargeAplRegIncPercent = ((MarginTaxActual / MinLimit) * 100) / 100
                    End If

                    If IsAOP And IsMMR Then SurchargeAplRegIncPercent = 0.3

                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * SurchargeAplRegIncPercent)

                    ' At the threshold dblSurchargeOnIncome leaves out dblSC4, because the
                    ' dividend share is surcharged separately below.
                    dblSurchargeOnIncome = SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax
                    dblSurcahrgeOnSpecialWithIndex = (MinLimit - SpecialRateTaxDetailsW.DividendInc) * SurchargeAplRegIncPercent * (MarginIncomeRate)

                    ' Dividend share at MarginIncomeRate, and every special tax at
                    ' IncomeSlab1Rate, the 10% of the band below.
                    dblSurchargeOnSpecialWithoutBBC = dblSC4 * MarginIncomeRate
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.BBC115Tax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg112ATax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.LtcgWIndexTax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.LtcgWOIndexTax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg15Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg20Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg112A125Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg125Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += (SpecialRateTaxDetailsW.Stcg30Tax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115A1AATax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115AC1BTax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115ACA1ATax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncome115AD1ITax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblDividendIncomeNonResTax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome115A1A2Tax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome115A1A2ATax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome194LCTax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblInterestIncome194LDTax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC += (frmTaxDetail.dblVDATax * (IncomeSlab1Rate / 100))
                    dblSurchargeOnSpecialWithoutBBC = dblSurchargeOnSpecialWithoutBBC + (SpecialRateTaxDetailsW.WinningRecTax * (IncomeSlab1Rate / 100))

                    ' TaxTotalIncomeAbove5 here is the tax at the threshold without surcharge, and
                    ' TaxTotalIncome is the 10% surcharge on it. Their sum is the threshold
                    ' figure.
                    TaxTotalIncomeAbove5 = MarginTaxActual + dblSurchargeOnIncome
                    TaxTotalIncome = dblSurcahrgeOnSpecialWithIndex + dblSurchargeOnSpecialWithoutBBC
                    TaxSurchargeLimit = TaxTotalIncomeAbove5 + TaxTotalIncome

                    ' Income above MaxLimit1 that bounds the rise in tax plus surcharge.
                    dblSurchargeLimitIncome = dblRetIncome - MaxLimit1
                    dblTempTaxAfterRebateAbove5Cr = TaxAfterSurcharge150 - TaxSurchargeLimit

                    ' Example: income 1,00,50,000 is 50,000 above the limit. A rise of 1,00,000
                    ' gives relief of 50,000, so a 4,00,000 surcharge becomes 3,50,000.
                    If dblTempTaxAfterRebateAbove5Cr > dblSurchargeLimitIncome Then
                        MarginReliefSurcharge = TaxAfterSurcharge150 - (TaxSurchargeLimit + dblSurchargeLimitIncome)
                        dblSurCharge = dblSurchargeAmount - MarginReliefSurcharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblSurCharge < 0 Then
                            dblSurCharge = dblSurchargeAmount
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                    Else
                        dblSurCharge = dblSurchargeAmount
                    End If

                ElseIf dblRetIncome > SlabIncome Then '10%
                    BriteRexMain.strSCRate = "10%" 'ANDC-1-6-7-2-5
                    BriteRexMain.strSurchargDesc = ""
                    SurchargeAplRegIncNotSplRate = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)

                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        SurchargeAplRegIncDET = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, SurchargeAplRegIncNotSplRate + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        SurchargeAplRegIncDET = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, SurchargeAplRegIncNotSplRate + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If
                    If SurchargeAplRegIncDET = 0 Or SurchargeAplRegIncNotSplRate = 0 Then
                        SurchargeAplRegIncPercent = 0
                    Else
                        ' Average rate on regular income for this band, with the same zero guard
                        ' as above.
                        SurchargeAplRegIncPercent = ((SurchargeAplRegIncDET / SurchargeAplRegIncNotSplRate) * 100) / 100
                    End If

                    If IsAOP And IsMMR Then SurchargeAplRegIncPercent = 0.3

                    ' Dividend share at the actual rate, added into the single 10% base on the
                    ' next line.
                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * SurchargeAplRegIncPercent)
                    dblSurchargeOnIncome = dblSC4 + (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Stcg20Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Ltcg112A125Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax)

                    ' A single 10% rate. Example: (60,00,000 - 0) × 0.25 + 1,00,000 = 16,00,000,
                    ' and 10% of that is 1,60,000.
                    dblSurchargeAmount = ((SurchargeAplRegIncNotSplRate - SpecialRateTaxDetailsW.DividendInc) * SurchargeAplRegIncPercent + dblSurchargeOnIncome) * (0.1)
                    TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount
                    ' The working text ends in a single 10% multiplier, matching the formula.
                    BriteRexMain.strSurchargesCalculation = "(((" + SurchargeAplRegIncNotSplRate.ToString() + "(Regular Income) -" + SpecialRateTaxDetailsW.DividendInc.ToString() + "(Dividend Income)) *" + SurchargeAplRegIncPercent.ToString() + "(Regular Inc Tax/Regular Income))+" + dblSurchargeOnIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax)+(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax)+" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax @10%)+" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG 112A Tax @12.5%)+" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax @20%)+" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax@10%)+" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax)+" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax)+" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax)+" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%))) * 10%"
                    BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount

                    'Marginal Relief Calculation
                    MinLimit = SlabIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Stcg20Income + SpecialRateTaxDetailsW.Ltcg125Income + frmTaxDetail.dblDividendIncome115A1AA + frmTaxDetail.dblDividendIncome115AC1B + frmTaxDetail.dblDividendIncome115ACA1A + frmTaxDetail.dblDividendIncome115AD1I + frmTaxDetail.dblDividendIncomeNonRes + frmTaxDetail.dblInterestIncome115A1A2 + frmTaxDetail.dblInterestIncome115A1A2A + frmTaxDetail.dblInterestIncome194LC + frmTaxDetail.dblInterestIncome194LD + frmTaxDetail.dblVDA)
                    ' MinLimit puts total income at SlabIncome. Income there bears no surcharge,
                    ' so the threshold figure is tax alone.
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        MarginTaxActual = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        MarginTaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If

                    ' Special-rate taxes without dblSC4. Added to slab tax on MinLimit, they give
                    ' the tax at the threshold.
                    dblSurchargeOnIncome = SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Stcg20Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Ltcg112A125Tax + frmTaxDetail.dblDividendIncome115A1AATax + frmTaxDetail.dblDividendIncome115AC1BTax + frmTaxDetail.dblDividendIncome115ACA1ATax + frmTaxDetail.dblDividendIncome115AD1ITax + frmTaxDetail.dblDividendIncomeNonResTax + frmTaxDetail.dblInterestIncome115A1A2Tax + frmTaxDetail.dblInterestIncome115A1A2ATax + frmTaxDetail.dblInterestIncome194LCTax + frmTaxDetail.dblInterestIncome194LDTax + frmTaxDetail.dblVDATax

                    ' No surcharge part is added, since income at SlabIncome bears none. Example:
                    ' income 50,20,000, threshold tax 13,00,000, tax 13,10,000 and surcharge
                    ' 1,40,000 give a rise of 1,50,000 against 20,000 over the limit, so relief is
                    ' 1,30,000 and the surcharge becomes 10,000.
                    TaxSurchargeLimit = MarginTaxActual + dblSurchargeOnIncome
                    dblSurchargeLimitIncome = dblRetIncome - SlabIncome
                    dblTempTaxAfterRebateAbove5Cr = TaxAfterSurcharge150 - TaxSurchargeLimit

                    If dblTempTaxAfterRebateAbove5Cr > dblSurchargeLimitIncome Then
                        MarginReliefSurcharge = TaxAfterSurcharge150 - (TaxSurchargeLimit + dblSurchargeLimitIncome)
                        dblSurCharge = dblSurchargeAmount - MarginReliefSurcharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        ' Relief larger than the surcharge is dropped, as in the higher bands.
                        If dblSurCharge < 0 Then
                            dblSurCharge = dblSurchargeAmount
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                    Else
                        dblSurCharge = dblSurchargeAmount
                    End If
                End If

            ' The top two bands test income less dividends and the 112A, 15% and 20% short-term
            ' gains, and the lower two test the whole rounded income. DTAA income and the
            ' frmTaxDetail dividend and interest sections play no part in this Case.
            Case Is >= "2020-21"
                ' Average slab rate on regular income, in the same role as
                ' SurchargeAplRegIncPercent above. This Case has no AOP and MMR override.
                Dim dblSurchanrgeOnIncomePer As Double = 0
                SlabIncome = 5000000
                IncomeSlab1Rate = 10
                MaxLimit1 = 10000000
                MarginRate = 15
                MaxLimit2 = 20000000
                MarginRateToSlab2 = 25

                MaxLimit3 = 50000000 '5crore
                IncomeTaxMaxRate = 37

                '(3) AY 2020-21 to AY 2022-23

                Dim SpecialRateTaxDetailsW As clsSpecialRateTaxDetails
                SpecialRateTaxDetailsW = frmTaxDetail.SpecialRateTaxDetails
                ' Band test value. Each branch then overwrites dblSurchargeLimitIncome with
                ' regular income. Example: total 5,60,00,000 less 40,00,000 of 112A gains gives
                ' 5,20,00,000, which is the top band.
                dblSurchargeLimitIncome = dblRetIncome - (SpecialRateTaxDetailsW.DividendInc + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg20Income)

                If dblSurchargeLimitIncome > MaxLimit3 Then
                    BriteRexMain.strSCRate = "37%"
                    BriteRexMain.strSurchargDesc = ""
                    ' Regular income. When dbl115BBDAIncome is positive, the next line recomputes
                    ' it with DividendInc also removed, and the dividend share becomes a flat 10%
                    ' of DividendInc.
                    dblSurchargeLimitIncome = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then dblSurchargeLimitIncome = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.DividendInc + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)

                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        dblSurchargeOnIncomeAgri = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSurchargeLimitIncome + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    Else
                        dblSurchargeOnIncomeAgri = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSurchargeLimitIncome, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If
                    ' Zero guard and ratio as in the Case above; for example, 1,50,00,000 tax on
                    ' 5,00,00,000 gives 0.3.
                    If dblSurchargeOnIncomeAgri = 0 Or dblSurchargeLimitIncome = 0 Then
                        dblSurchanrgeOnIncomePer = 0
                    Else
                        dblSurchanrgeOnIncomePer = ((dblSurchargeOnIncomeAgri / dblSurchargeLimitIncome) * 100) / 100
                    End If

                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * dblSurchanrgeOnIncomePer)

                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * 0.1)
                    End If

                    ' The dividend share and the 112A and 15% and 20% short-term gain taxes are
                    ' capped at 15%. Indexed and unindexed LTCG, 115BBC, 30% STCG, winnings and
                    ' 12.5% LTCG take the full 37%.
                    dblSurchargeOnSpecialWithoutIndexAndOtherIncome = (dblSC4 + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Stcg20Tax) * 0.15
                    dblSurchargeOnSpecial01PercentIncome = (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg125Tax) * 0.37

                    ' Regular tax net of dividends at 37%; for example, (5,00,00,000 - 10,00,000)
                    ' × 0.3 × 0.37 = 54,39,000. With dbl115BBDAIncome positive, regular income
                    ' already excludes dividends, so the next block skips the subtraction.
                    dblSurchargeAmount = ((dblSurchargeLimitIncome - SpecialRateTaxDetailsW.DividendInc) * dblSurchanrgeOnIncomePer) * 0.37 + dblSurchargeOnSpecialWithoutIndexAndOtherIncome + dblSurchargeOnSpecial01PercentIncome
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSurchargeAmount = dblSurchargeLimitIncome * dblSurchanrgeOnIncomePer * 0.37 + dblSurchargeOnSpecialWithoutIndexAndOtherIncome + dblSurchargeOnSpecial01PercentIncome
                    End If
                    TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount
                    BriteRexMain.strSurchargesCalculation = "((" + dblSurchargeLimitIncome.ToString() + "(Regular Income)-" + SpecialRateTaxDetailsW.DividendInc.ToString() + "(Dividend Income)) *" + dblSurchanrgeOnIncomePer.ToString() + "(Regular Inc Tax/Regular Income) * 37%)+" + dblSurchargeOnSpecialWithoutIndexAndOtherIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax@10%) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG 112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax))+" + dblSurchargeOnSpecial01PercentIncome.ToString() + "(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax@20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax@10%) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%))"
                    ' The 115BBDA form of the working text drops the dividend subtraction to match
                    ' its formula.
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then BriteRexMain.strSurchargesCalculation = "((" + dblSurchargeLimitIncome.ToString() + "(Regular Income) *" + dblSurchanrgeOnIncomePer.ToString() + "(Regular Inc Tax/Regular Income) * 37%)+" + dblSurchargeOnSpecialWithoutIndexAndOtherIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax@10%) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG 112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax))+" + dblSurchargeOnSpecial01PercentIncome.ToString() + "(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax@20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax@10%) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%))"
                    ' Unrelieved surcharge kept in the shared field, before the relief below may
                    ' lower the returned amount.
                    BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount

                    ' MinLimit puts total income at MaxLimit3 once these special-rate amounts are
                    ' added back.
                    MinLimit = MaxLimit3 - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        MarginTaxActual = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        MarginTaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If

                    If MinLimit > MaxLimit3 Then
                        MarginIncomeRate = IncomeTaxMaxRate / 100
                    ElseIf MinLimit > MaxLimit2 Then
                        MarginIncomeRate = MarginRateToSlab2 / 100
                    ElseIf MinLimit > MaxLimit1 Then
                        MarginIncomeRate = MarginRate / 100
                    ElseIf MinLimit > SlabIncome Then
                        MarginIncomeRate = IncomeSlab1Rate / 100
                    End If

                    ' Threshold average rate from slab tax on MinLimit, guarded against zero as
                    ' before.
                    If MarginTaxActual = 0 Or MinLimit = 0 Then
                        dblSurchanrgeOnIncomePer = 0
                    Else
                        dblSurchanrgeOnIncomePer = ((MarginTaxActual / MinLimit) * 100) / 100
                    End If

                    ' Dividend share at the threshold rate, or a flat 10% of DividendInc under
                    ' 115BBDA, matching the actual surcharge.
                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * dblSurchanrgeOnIncomePer)

                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * 0.1)
                    End If

                    ' Special-rate taxes at their actual amounts, without surcharge, for the tax
                    ' at the threshold.
                    dblSurchargeOnIncomeWithoutSpecial = SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax
                    dblSurcahrgeOnSpecialWithIndex = (MinLimit - SpecialRateTaxDetailsW.DividendInc) * dblSurchanrgeOnIncomePer * MarginIncomeRate

                    ' Surcharge at the 5-crore threshold on the special taxes. The dividend share
                    ' and the capped gain taxes take MarginRate (15%), and the rest take
                    ' MarginRateToSlab2 (25%), the rate of the band just below. The dividend part
                    ' and the final total are each rounded.
                    dblSurchargeOnSpecialWithoutBBC = Math.Round(dblSC4 * (MarginRate / 100))
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.BBC115Tax * (MarginRateToSlab2 / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg112ATax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.LtcgWIndexTax * (MarginRateToSlab2 / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.LtcgWOIndexTax * (MarginRateToSlab2 / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg15Tax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg20Tax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg112A125Tax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg125Tax * (MarginRateToSlab2 / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg30Tax * (MarginRateToSlab2 / 100)
                    dblSurchargeOnSpecialWithoutBBC = Math.Round(dblSurchargeOnSpecialWithoutBBC + SpecialRateTaxDetailsW.WinningRecTax * (MarginRateToSlab2 / 100))

                    TaxTotalIncomeAbove5 = MarginTaxActual + dblSurchargeOnIncomeWithoutSpecial
                    TaxTotalIncome = dblSurcahrgeOnSpecialWithIndex + dblSurchargeOnSpecialWithoutBBC
                    TaxSurchargeLimit = TaxTotalIncomeAbove5 + TaxTotalIncome
                    ' Income above MaxLimit3. The relief test and fallback below match the other
                    ' bands.
                    IncAboveSurcharge50 = dblRetIncome - MaxLimit3
                    dblTempTaxAfterRebateAbove5Cr = TaxAfterSurcharge150 - TaxSurchargeLimit

                    If dblTempTaxAfterRebateAbove5Cr > IncAboveSurcharge50 Then
                        MarginReliefSurcharge = TaxAfterSurcharge150 - (TaxSurchargeLimit + IncAboveSurcharge50)
                        dblSurCharge = dblSurchargeAmount - MarginReliefSurcharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblSurCharge < 0 Then
                            dblSurCharge = dblSurchargeAmount
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                    Else
                        dblSurCharge = dblSurchargeAmount
                    End If

                ElseIf dblSurchargeLimitIncome > MaxLimit2 Then
                    ' 25% band, tested on the same adjusted income as the top band.
                    BriteRexMain.strSCRate = "25%"
                    dblSurchargeLimitIncome = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then dblSurchargeLimitIncome = dblRetIncome - (SpecialRateTaxDetailsW.DividendInc + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)

                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        dblSurchargeOnIncomeAgri = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSurchargeLimitIncome + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    Else
                        dblSurchargeOnIncomeAgri = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSurchargeLimitIncome, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If
                    If dblSurchargeOnIncomeAgri = 0 Or dblSurchargeLimitIncome = 0 Then
                        dblSurchanrgeOnIncomePer = 0
                    Else
                        dblSurchanrgeOnIncomePer = ((dblSurchargeOnIncomeAgri / dblSurchargeLimitIncome) * 100) / 100
                    End If

                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * dblSurchanrgeOnIncomePer)

                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * 0.1)
                    End If

                    ' 15% cap for the dividend share and the 112A and 15% and 20% short-term gain
                    ' taxes. The other special taxes take 25%.
                    dblSurchargeOnSpecialWithoutIndexAndOtherIncome = (dblSC4 + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Stcg20Tax) * (15 / 100)
                    dblSurchargeOnSpecial01PercentIncome = (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg125Tax) * (MarginRateToSlab2 / 100)
                    ' Example: (3,00,00,000 - 10,00,000) × 0.28 × 0.25 = 20,30,000, plus the two
                    ' special-rate parts.
                    dblSurchargeAmount = ((dblSurchargeLimitIncome - SpecialRateTaxDetailsW.DividendInc) * dblSurchanrgeOnIncomePer) * (MarginRateToSlab2 / 100) + dblSurchargeOnSpecialWithoutIndexAndOtherIncome + dblSurchargeOnSpecial01PercentIncome
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSurchargeAmount = (dblSurchargeLimitIncome * dblSurchanrgeOnIncomePer) * (MarginRateToSlab2 / 100) + dblSurchargeOnSpecialWithoutIndexAndOtherIncome + dblSurchargeOnSpecial01PercentIncome
                    End If
                    TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount
                    BriteRexMain.strSurchargesCalculation = "((" + dblSurchargeLimitIncome.ToString() + "(Regular Income)-" + SpecialRateTaxDetailsW.DividendInc.ToString() + "(Dividend Income))*" + dblSurchanrgeOnIncomePer.ToString() + "(Regular Inc Tax/Regular Income)*(" + MarginRateToSlab2.ToString() + "%))+" + dblSurchargeOnSpecialWithoutIndexAndOtherIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax@10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax))+" + dblSurchargeOnSpecial01PercentIncome.ToString() + "(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG with Index Tax@20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG without Index Tax@10%) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Wiining Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%))"
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then BriteRexMain.strSurchargesCalculation = "((" + dblSurchargeLimitIncome.ToString() + "(Regular Income)*" + dblSurchanrgeOnIncomePer.ToString() + "(Regular Inc Tax/Regular Income)*(" + MarginRateToSlab2.ToString() + "%))+" + dblSurchargeOnSpecialWithoutIndexAndOtherIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax@10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax))+" + dblSurchargeOnSpecial01PercentIncome.ToString() + "(" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG with Index Tax@20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG without Index Tax@10%) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Wiining Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%))"
                    BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount

                    ' Threshold income for the 25% band, with DividendInc also deducted.
                    MinLimit = MaxLimit2 - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.DividendInc + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        MarginTaxActual = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        MarginTaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If

                    If MinLimit > MaxLimit2 Then
                        MarginIncomeRate = MarginRateToSlab2 / 100
                    ElseIf MinLimit > MaxLimit1 Then
                        MarginIncomeRate = MarginRate / 100
                    ElseIf MinLimit > SlabIncome Then
                        MarginIncomeRate = IncomeSlab1Rate / 100
                    End If

                    If MarginTaxActual = 0 Or MinLimit = 0 Then
                        dblSurchanrgeOnIncomePer = 0
                    Else
                        dblSurchanrgeOnIncomePer = ((MarginTaxActual / MinLimit) * 100) / 100
                    End If

                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * dblSurchanrgeOnIncomePer)

                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * 0.1)
                    End If

                    dblSurchargeOnIncomeWithoutSpecial = SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax
                    dblSurcahrgeOnSpecialWithIndex = (MinLimit - SpecialRateTaxDetailsW.DividendInc) * dblSurchanrgeOnIncomePer * MarginIncomeRate

                    ' At the 2-crore threshold the band below charges 15%, so every special tax is
                    ' surcharged at 15%: the capped items at the literal 0.15 and the rest at
                    ' MarginRate.
                    dblSurchargeOnSpecialWithoutBBC = dblSC4 * 0.15
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.BBC115Tax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg112ATax * 0.15
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.LtcgWIndexTax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.LtcgWOIndexTax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg15Tax * 0.15
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg112A125Tax * 0.15
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg20Tax * 0.15
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg125Tax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg30Tax * (MarginRate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.WinningRecTax * (MarginRate / 100)

                    TaxTotalIncomeAbove5 = MarginTaxActual + dblSurchargeOnIncomeWithoutSpecial
                    TaxTotalIncome = dblSurcahrgeOnSpecialWithIndex + dblSurchargeOnSpecialWithoutBBC
                    TaxSurchargeLimit = TaxTotalIncomeAbove5 + TaxTotalIncome
                    ' Income above MaxLimit2 for the relief test.
                    IncAboveSurcharge50 = dblRetIncome - MaxLimit2
                    dblTempTaxAfterRebateAbove5Cr = TaxAfterSurcharge150 - TaxSurchargeLimit

                    If dblTempTaxAfterRebateAbove5Cr > IncAboveSurcharge50 Then
                        MarginReliefSurcharge = TaxAfterSurcharge150 - (TaxSurchargeLimit + IncAboveSurcharge50)
                        dblSurCharge = dblSurchargeAmount - MarginReliefSurcharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblSurCharge < 0 Then
                            dblSurCharge = dblSurchargeAmount
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                    Else
                        dblSurCharge = dblSurchargeAmount
                    End If

                ElseIf dblRetIncome > MaxLimit1 Then
                    ' 15% band, tested on the whole rounded income.
                    BriteRexMain.strSCRate = "15%"
                    BriteRexMain.strSurchargDesc = ""
                    dblSurchargeLimitIncome = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then dblSurchargeLimitIncome = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.DividendInc + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        dblSurchargeOnIncomeAgri = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSurchargeLimitIncome + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    Else
                        dblSurchargeOnIncomeAgri = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSurchargeLimitIncome, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If
                    If dblSurchargeOnIncomeAgri = 0 Or dblSurchargeLimitIncome = 0 Then
                        dblSurchanrgeOnIncomePer = 0
                    Else
                        dblSurchanrgeOnIncomePer = ((dblSurchargeOnIncomeAgri / dblSurchargeLimitIncome) * 100) / 100
                    End If

                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * dblSurchanrgeOnIncomePer)

                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * 0.1)
                    End If

                    dblSurchargeOnIncome = dblSC4 + (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax)
                    ' One 15% rate over regular tax net of dividends, plus the dividend share and
                    ' the special taxes.
                    dblSurchargeAmount = ((dblSurchargeLimitIncome - SpecialRateTaxDetailsW.DividendInc) * dblSurchanrgeOnIncomePer + dblSurchargeOnIncome) * 0.15
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSurchargeAmount = ((dblSurchargeLimitIncome * dblSurchanrgeOnIncomePer) + dblSurchargeOnIncome) * 0.15
                    End If

                    TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount
                    BriteRexMain.strSurchargesCalculation = "(((" + dblSurchargeLimitIncome.ToString() + "(Regular Income)-" + SpecialRateTaxDetailsW.DividendInc.ToString() + "(Dividend Income)) *" + dblSurchanrgeOnIncomePer.ToString() + "(Regular Inc Tax/Regular Income))+" + dblSurchargeOnIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax@10%) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax@20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax@10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%)) * 15%"
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then BriteRexMain.strSurchargesCalculation = "(((" + dblSurchargeLimitIncome.ToString() + "(Regular Income) *" + dblSurchanrgeOnIncomePer.ToString() + "(Regular Inc Tax/Regular Income))+" + dblSurchargeOnIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax@20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax@10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%)) * 15%"

                    ' Records actual tax, actual surcharge and their sum for display. The relief
                    ' step appends to it, and it is cleared if no relief applies.
                    BriteRexMain.strSurchargDesc = " (Actual Tax + Surcharge) " + TaxAfterSurcharge150.ToString() + " = Actual Tax " + dblTaxAfterRebate.ToString() + " + Actual Surcharge " + dblSurchargeAmount.ToString()

                    BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount

                    'Marginal Relief Calculation
                    MinLimit = MaxLimit1 - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)

                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        MarginTaxActual = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        MarginTaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If
                    ' At or below SlabIncome, MarginIncomeRate stays 0.
                    If MinLimit > MaxLimit1 Then
                        MarginIncomeRate = MarginRate / 100
                    ElseIf MinLimit > SlabIncome Then
                        MarginIncomeRate = IncomeSlab1Rate / 100
                    End If

                    If MarginTaxActual = 0 Or MinLimit = 0 Then
                        dblSurchanrgeOnIncomePer = 0
                    Else
                        dblSurchanrgeOnIncomePer = ((MarginTaxActual / MinLimit) * 100) / 100
                    End If

                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * dblSurchanrgeOnIncomePer)

                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * 0.1)
                    End If

                    dblSurchargeOnIncome = SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax
                    dblSurcahrgeOnSpecialWithIndex = (MinLimit - SpecialRateTaxDetailsW.DividendInc) * dblSurchanrgeOnIncomePer * MarginIncomeRate

                    ' Dividend share at MarginIncomeRate, and every special tax at
                    ' IncomeSlab1Rate, the 10% of the band below.
                    dblSurchargeOnSpecialWithoutBBC = dblSC4 * MarginIncomeRate
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.BBC115Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg112ATax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.LtcgWIndexTax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.LtcgWOIndexTax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg15Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg20Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg112A125Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Ltcg125Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.Stcg30Tax * (IncomeSlab1Rate / 100)
                    dblSurchargeOnSpecialWithoutBBC += SpecialRateTaxDetailsW.WinningRecTax * (IncomeSlab1Rate / 100)

                    TaxTotalIncomeAbove5 = MarginTaxActual + dblSurchargeOnIncome
                    TaxTotalIncome = dblSurcahrgeOnSpecialWithIndex + dblSurchargeOnSpecialWithoutBBC
                    TaxSurchargeLimit = TaxTotalIncomeAbove5 + TaxTotalIncome
                    IncAboveSurcharge50 = dblRetIncome - MaxLimit1
                    dblTempTaxAfterRebateAbove5Cr = TaxAfterSurcharge150 - TaxSurchargeLimit

                    ' Relief test as in the other bands. The two appended notes show the relief
                    ' working and the resulting surcharge, and the second is added even when
                    ' relief is dropped for exceeding the surcharge.
                    If dblTempTaxAfterRebateAbove5Cr > IncAboveSurcharge50 Then
                        MarginReliefSurcharge = TaxAfterSurcharge150 - (TaxSurchargeLimit + IncAboveSurcharge50)
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc + ", Marginal Relief = ActualTax & Surcharge " + TaxAfterSurcharge150.ToString() + " - (Tax On Slab2 " + TaxSurchargeLimit.ToString() + " + Income Above Slab2 " + IncAboveSurcharge50.ToString() + ")"
                        dblSurCharge = dblSurchargeAmount - MarginReliefSurcharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblSurCharge < 0 Then
                            dblSurCharge = dblSurchargeAmount
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc + ", Surcharge " + dblSurCharge.ToString() + " = Actual Surcharge " + dblSurchargeAmount.ToString() + " -  Marginal Relief " + MarginReliefSurcharge.ToString()
                    Else
                        dblSurCharge = dblSurchargeAmount
                        BriteRexMain.strSurchargDesc = ""
                    End If

                Else
                    ' 10% band: total income not above MaxLimit1 and adjusted income not above
                    ' MaxLimit2. No lower bound is tested here.
                    BriteRexMain.strSCRate = "10%"
                    BriteRexMain.strSurchargDesc = ""
                    dblSurchargeLimitIncome = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then dblSurchargeLimitIncome = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.DividendInc + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        dblSurchargeOnIncomeAgri = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSurchargeLimitIncome + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    Else
                        dblSurchargeOnIncomeAgri = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSurchargeLimitIncome + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If

                    If dblSurchargeOnIncomeAgri = 0 Or dblSurchargeLimitIncome = 0 Then
                        dblSurchanrgeOnIncomePer = 0
                    Else
                        dblSurchanrgeOnIncomePer = ((dblSurchargeOnIncomeAgri / dblSurchargeLimitIncome) * 100) / 100
                    End If

                    dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * dblSurchanrgeOnIncomePer)

                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSC4 = Math.Round(SpecialRateTaxDetailsW.DividendInc * 0.1)
                    End If

                    dblSurchargeOnIncome = dblSC4 + (SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax)
                    ' A single 10% rate, the same shape as the 15% band.
                    dblSurchargeAmount = ((dblSurchargeLimitIncome - SpecialRateTaxDetailsW.DividendInc) * dblSurchanrgeOnIncomePer + dblSurchargeOnIncome) * 0.1
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSurchargeAmount = ((dblSurchargeLimitIncome * dblSurchanrgeOnIncomePer) + dblSurchargeOnIncome) * 0.1
                    End If

                    TaxAfterSurcharge150 = dblTaxAfterRebate + dblSurchargeAmount
                    BriteRexMain.strSurchargesCalculation = "(((" + dblSurchargeLimitIncome.ToString() + "(Regular Income)-" + SpecialRateTaxDetailsW.DividendInc.ToString() + ")*" + dblSurchanrgeOnIncomePer.ToString() + "(Dividend Income))+" + dblSurchargeOnIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax@10%) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax@20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax@10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%)) * 10%"
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then BriteRexMain.strSurchargesCalculation = "(((" + dblSurchargeLimitIncome.ToString() + "(Regular Income)*" + dblSurchanrgeOnIncomePer.ToString() + "(Regular Inc Tax/Regular Income)+" + dblSurchargeOnIncome.ToString() + "(" + dblSC4.ToString() + "(Dividend Tax) +" + SpecialRateTaxDetailsW.BBC115Tax.ToString() + "(115BBC Tax) +" + SpecialRateTaxDetailsW.Ltcg112ATax.ToString() + "(LTCG 112A Tax@10%) +" + SpecialRateTaxDetailsW.LtcgWIndexTax.ToString() + "(LTCG With Index Tax@20%) +" + SpecialRateTaxDetailsW.LtcgWOIndexTax.ToString() + "(LTCG Without Index Tax@10%) +" + SpecialRateTaxDetailsW.Stcg15Tax.ToString() + "(STCG 15% Tax) +" + SpecialRateTaxDetailsW.Stcg30Tax.ToString() + "(STCG 30% Tax) +" + SpecialRateTaxDetailsW.WinningRecTax.ToString() + "(Winning Income Tax) +" + SpecialRateTaxDetailsW.Ltcg112A125Tax.ToString() + "(LTCG112A Tax@12.5%) +" + SpecialRateTaxDetailsW.Ltcg125Tax.ToString() + "(LTCG Tax@12.5%) +" + SpecialRateTaxDetailsW.Stcg20Tax.ToString() + "(STCG Tax@20%)) * 10%"

                    BriteRexMain.dblTempTotalSurCharge = dblSurchargeAmount

                    ' Display description of actual tax plus surcharge. Relief notes are appended
                    ' below, or the description is cleared when relief is not triggered.
                    BriteRexMain.strSurchargDesc = " (Actual Tax + Surcharge) " + TaxAfterSurcharge150.ToString() + " = Actual Tax " + dblTaxAfterRebate.ToString() + " + Actual Surcharge " + dblSurchargeAmount.ToString()

                    'Marginal Relief Calculation
                    MinLimit = SlabIncome - (frmTaxDetail.dbl115BBEIncome + SpecialRateTaxDetailsW.BBC115Income + SpecialRateTaxDetailsW.Ltcg112AIncome + SpecialRateTaxDetailsW.LtcgWIndexIncome + SpecialRateTaxDetailsW.LtcgWOIndexIncome + SpecialRateTaxDetailsW.Stcg15Income + SpecialRateTaxDetailsW.Stcg30Income + SpecialRateTaxDetailsW.WinningRecIncome + SpecialRateTaxDetailsW.Ltcg125Income + SpecialRateTaxDetailsW.Stcg20Income)

                    ' MinLimit puts total income at SlabIncome, where no surcharge applies.
                    If SpecialRateTaxDetailsW.AgriInc > 0 Then
                        MarginTaxActual = (CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab() + SpecialRateTaxDetailsW.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender))
                    Else
                        MarginTaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, MinLimit, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)
                    End If

                    dblSurchargeOnIncome = SpecialRateTaxDetailsW.BBC115Tax + SpecialRateTaxDetailsW.Ltcg112ATax + SpecialRateTaxDetailsW.LtcgWIndexTax + SpecialRateTaxDetailsW.LtcgWOIndexTax + SpecialRateTaxDetailsW.Stcg15Tax + SpecialRateTaxDetailsW.Stcg30Tax + SpecialRateTaxDetailsW.WinningRecTax + SpecialRateTaxDetailsW.Ltcg112A125Tax + SpecialRateTaxDetailsW.Ltcg125Tax + SpecialRateTaxDetailsW.Stcg20Tax

                    TaxTotalIncome = MarginTaxActual + dblSurchargeOnIncome
                    IncAboveSurcharge50 = dblRetIncome - SlabIncome
                    ' The threshold tax is slab tax on MinLimit plus the special taxes, with no
                    ' surcharge. Here TaxSurchargeLimit holds the rise above it and is compared
                    ' with income above SlabIncome.
                    TaxSurchargeLimit = TaxAfterSurcharge150 - TaxTotalIncome

                    If TaxSurchargeLimit > IncAboveSurcharge50 Then
                        MarginReliefSurcharge = TaxAfterSurcharge150 - (TaxTotalIncome + IncAboveSurcharge50)
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc + ", Marginal Relief = ActualTax & Surcharge " + TaxAfterSurcharge150.ToString() + " - (Tax On Slab1 " + TaxTotalIncome.ToString() + " + Income Above Slab1 " + IncAboveSurcharge50.ToString() + ")"
                        dblSurCharge = dblSurchargeAmount - MarginReliefSurcharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblSurCharge < 0 Then
                            dblSurCharge = dblSurchargeAmount
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc + ", Surcharge " + dblSurCharge.ToString() + " = Actual Surcharge " + dblSurchargeAmount.ToString() + " -  Marginal Relief " + MarginReliefSurcharge.ToString()
                    Else
                        dblSurCharge = dblSurchargeAmount
                        BriteRexMain.strSurchargDesc = ""
                    End If

                    ' A negative surcharge from this band is returned as 0.
                    If dblSurCharge < 0 Then dblSurCharge = 0
                End If

            ' AY 2018-19 to 2019-20. Above 1,00,00,000 the surcharge is 15% of tax, capped at 10%
            ' of the threshold tax plus 70% of the income over it.
            Case Is >= "2018-19"
                If dblRetIncome > 10000000 Then
                    dblSurCharge = dblTaxAfterRebate * 0.15

                    ' Slab tax on exactly 1,00,00,000, computed with the same row and taxpayer
                    ' details.
                    TaxActual = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, 10000000, TaxSlabAndRate, BriteRexMain.CategoryCode(), BriteRexMain.strGender)

                    TaxActualSurcharge50 = TaxActual * 0.1

                    ' Example: income 1,01,00,000 and threshold tax 30,00,000 give 3,00,000 +
                    ' 1,00,000 - 30,000 = 3,70,000. If 15% of tax exceeds this cap, the cap is
                    ' used and the flag is set.
                    TaxAfterSurcharge50 = TaxActualSurcharge50 + (dblRetIncome - 10000000) - (dblRetIncome - 10000000) * 0.3

                    If TaxAfterSurcharge50 < dblSurCharge Then
                        dblSurCharge = TaxAfterSurcharge50
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                    End If
                    BriteRexMain.strSCRate = "15%"
                Else
                    ' At or below 1,00,00,000, 70% of income above 50,00,000 is the cap compared
                    ' with dblSurCharge; for example, 60,00,000 gives 7,00,000. strSCRate is not
                    ' set on this path.
                    TaxAfterSurcharge50 = (dblRetIncome - 5000000) * 0.7
                    If TaxAfterSurcharge50 < dblSurCharge Then
                        dblSurCharge = TaxAfterSurcharge50
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                    End If
                End If

            ' AY 2014-15 to 2017-18. The cap is 70% of income above 1,00,00,000, for example
            ' 1,40,000 for 1,02,00,000, and the lower of the cap and dblSurCharge is kept.
            Case Is >= "2014-15"
                TaxAfterSurcharge50 = (dblRetIncome - 10000000) * 0.7
                If TaxAfterSurcharge50 < dblSurCharge Then
                    dblSurCharge = TaxAfterSurcharge50
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                End If

            ' AY 2010-11 to 2013-14: no surcharge.
            Case Is >= "2010-11"
                dblSurCharge = 0

            ' AY 2006-07 to 2009-10. Relief is checked only for rounded income inside the
            ' inclusive window shown; for example, 10,20,000 gives a cap of 14,000.
            Case Is >= "2006-07"
                If dblRetIncome >= 1000010 And dblRetIncome <= 1037310 Then
                    TaxAfterSurcharge50 = (dblRetIncome - 1000000) * 0.7
                    If TaxAfterSurcharge50 < dblSurCharge Then
                        dblSurCharge = TaxAfterSurcharge50
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        BriteRexMain.strSCRate = "(Marginal Rate)"
                    End If
                End If

            ' Exact match for these two years only. The cap is 70% of income above 8,50,000; for
            ' example, 8,60,000 gives 7,000.
            Case "2004-05", "2005-06"
                If dblRetIncome >= 850010 And dblRetIncome <= 884170 Then
                    TaxAfterSurcharge50 = (dblRetIncome - 850000) * 0.7
                    If TaxAfterSurcharge50 < dblSurCharge Then
                        dblSurCharge = TaxAfterSurcharge50
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        BriteRexMain.strSCRate = "(Marginal Rate)"
                    End If
                End If

            ' The cap here is 80% of income above 60,000; for example, 60,050 gives 40.
            Case "2003-04"
                If dblRetIncome >= 60010 And dblRetIncome <= 60060 Then
                    TaxAfterSurcharge50 = (dblRetIncome - 60000) * 0.8
                    If TaxAfterSurcharge50 < dblSurCharge Then
                        dblSurCharge = TaxAfterSurcharge50
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        BriteRexMain.strSCRate = "(Marginal Rate)"
                    End If
                End If

            ' Same as 2003-04 with a narrower window; for example, 60,020 gives 16.
            Case "2002-03"
                If dblRetIncome >= 60010 And dblRetIncome <= 60020 Then
                    TaxAfterSurcharge50 = (dblRetIncome - 60000) * 0.8
                    If TaxAfterSurcharge50 < dblSurCharge Then
                        dblSurCharge = TaxAfterSurcharge50
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        BriteRexMain.strSCRate = "(Marginal Rate)"
                    End If
                End If
        End Select

        ' Only the 10% band of AY 2020-21 floors the result at zero. Every other path returns
        ' dblSurCharge as computed.
        IndRateScCalculationFromAY2025DTAA = dblSurCharge

    End Function

End Module
