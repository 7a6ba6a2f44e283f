' Computes the surcharge on an individual's income tax for one assessment year. It picks a rate
' tier from the income, then applies marginal relief so that tax plus surcharge cannot rise above
' the figure at the tier's threshold by more than the income over that threshold. The single
' method reads the year and base rate from a DataRow, special-rate incomes and taxes from
' frmTaxDetail, and taxpayer attributes from BriteRexMain. It calls CalcIndividualTax for slab tax
' at both the actual and the threshold incomes. Three rule sets sit side by side: AY 2023-24 on,
' AY 2020-21 to 2022-23, and closed-form caps for earlier years.
Imports System.Data.OleDb
Imports OpenQA.Selenium.Interactions

Partial Module Module1

    ''' <summary>
    ''' Returns only the surcharge for the assessment year in TaxSlabAndRate, after any marginal
    ''' relief; it is not tax plus surcharge. As side effects it sets BriteRexMain.strSCRate,
    ''' dblTempTotalSurCharge, blnMarginalReliefOnSurcharge, strSurchargesCalculation and, in some
    ''' tiers, strSurchargDesc. TaxSlabAndRate must carry "AY" and "SurchargeSlab1Rate" columns.
    ''' From AY 2020-21 on, the result also depends on frmTaxDetail and its SpecialRateTaxDetails,
    ''' which must already hold the special-rate incomes and their taxes before this is called.
    ''' </summary>
    Private Function IndRateScCalculation(ByVal dblTaxAfterRebate As Double, _
                                   ByVal dblRetIncome As Double, _
                                   ByRef TaxSlabAndRate As DataRow, _
                                   Optional ByVal IsAOP As Boolean = False, _
                                   Optional ByVal IsMMR As Boolean = False) As Double

        ' dblCalcRetIncTax holds tax plus the unrelieved surcharge in every newer-year tier;
        ' marginal relief compares it with the same total worked out as if income sat exactly at
        ' the tier threshold.
        Dim dblCalcRetIncTax As Double
        Dim dblEffectiveInvBase As Double
        Dim dblAddDividendTotalTax As Double
        Dim dblAddTotInvBaseTax As Double
        Dim dblSuur As Double
        Dim dblSurchargePLINC As Double
        Dim dblSurchargePLTAX As Double
        ' dblSPIPLINCOME and dblSPIPLIncTax first hold the regular income and its slab tax. In the
        ' relief step they are reused: dblSPIPLIncTax for total tax at the threshold and
        ' dblSPIPLINCOME for total surcharge at the threshold. Their meaning therefore depends on
        ' where in a tier they are read.
        Dim dblSPIPLINCOME As Double
        Dim dblSPIPLIncTax As Double
        ' dblSPINPLIncome and dblSPINPLNCTax are the regular income and its slab tax as they would
        ' be if total income were exactly the tier threshold with the same special-rate incomes;
        ' they feed only the relief comparison.
        Dim dblSPINPLIncome As Double
        Dim dblSPINPLNCTax As Double
        ' dbladdAGRISuur holds the estimated tax on dividend income (dividend times an average
        ' rate, rounded), not a surcharge. It is recomputed before each use because the rate it
        ' rests on differs between the actual-income pass and the threshold pass.
        Dim dbladdAGRISuur As Double = 0
        ' dblSRInvBaseSurchargePerct is the surcharge rate, as a fraction, that applies at the
        ' threshold income. Like every VB local it starts at 0, so if none of the threshold tests
        ' in a tier match, the threshold surcharge on regular income comes out as zero.
        Dim dblSRInvBaseSurchargePerct As Double
        Dim dblMarginalDiff As Double
        Dim dblMarginalSurCharge As Double
        ' dblCalcIncTaxOnSurCharge is the value returned. It first gets the flat-rate default
        ' below. The AY 2020-21 and later branches overwrite it in every tier, while the older
        ' years keep it, replace it or lower it by a relief cap.
        Dim dblCalcIncTaxOnSurCharge As Double
        Dim marginalReliefCalculation As Double
        Dim dblTotalLimitSurchargePL As Double
        Dim dblAgriIncSurcharge As Double

        ' The shared outputs are reset first so figures from an earlier call cannot carry into
        ' this one; blnMarginalReliefOnSurcharge becomes True only where relief is actually
        ' applied. strSurchargDesc is not reset here; the tiers that use it set it themselves.
        BriteRexMain.strSCRate = ""
        BriteRexMain.dblTempTotalSurCharge = 0
        BriteRexMain.blnMarginalReliefOnSurcharge = False
        ' dblRetIncome is passed ByVal, so replacing it with BriteRexMain.RoundNumberToNearest10's
        ' result changes only the local copy. Every tier test, regular-income figure and relief
        ' base below uses this adjusted value, while dblTaxAfterRebate is used exactly as passed.
        dblRetIncome = BriteRexMain.RoundNumberToNearest10(dblRetIncome)
        ' Flat default: tax after rebate times the SurchargeSlab1Rate column read as a percentage
        ' through Val, which takes the leading number of the column's text. Example: tax 1,200,000
        ' with a column value of 10 gives 120,000. Only the older-year branches keep or cap this
        ' value.
        dblCalcIncTaxOnSurCharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate").ToString) / 100)
        ' The AY for branching comes from the DataRow, but every CalcIndividualTax call below is
        ' given BriteRexMain.strAY, so the row and the shared field are expected to describe the
        ' same year.
        Dim strAY As String = TaxSlabAndRate("AY").ToString
        ' Years are compared as strings. With every value in the fixed "yyyy-yy" form, the
        ' character-by-character comparison puts them in year order, so "2024-25" >= "2023-24" is
        ' True and "2022-23" >= "2023-24" is False; a value in any other format would fall into an
        ' unexpected branch.
        If strAY >= "2023-24" Then
            ' Surcharge thresholds and whole-percent rates for this branch; rates are divided by
            ' 100 where used. The same table is declared again in the 2020-21 branch, so changing
            ' one does not change the other.
            Dim dblSPSRTate As Double = 0.0
            Dim dblSlab1SurChargeLimit As Double = 5000000
            Dim dblSlab1SurChargeRate As Double = 10
            Dim dblSlab2SurChargeLimit As Double = 10000000
            Dim dblSlab2SurChargeRate As Double = 15
            Dim dblSlab3SurChargeLimit As Double = 20000000
            Dim dblSlab3SurChargeRate As Double = 25
            Dim dblSlab4SurChargeLimit As Double = 50000000
            Dim dblSlab4SurChargeRate As Double = 37
            ' All special-rate incomes and taxes in this branch are read from this one object, so
            ' every tier and both the actual and threshold passes work from the same figures.
            Dim oSpecialRateTaxDetails As clsSpecialRateTaxDetails = frmTaxDetail.SpecialRateTaxDetails
            Dim dblRegIncome As Double = 0.0
            ' dblRegIncome only chooses the tier. When a DTAA income is present it is removed in
            ' place of the dividend income; otherwise dividends are removed. Example: total
            ' 60,000,000 with 4,000,000 dividends and 8,000,000 of 112A gains gives 48,000,000,
            ' which lands in the 25% tier though the total exceeds 50,000,000.
            If frmTaxDetail.dblincDTAA > 0 Then
                dblRegIncome = dblRetIncome - (frmTaxDetail.dblincDTAA + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome)
            Else
                dblRegIncome = dblRetIncome - (oSpecialRateTaxDetails.DividendInc + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome)
            End If

            ' Tier tests run from the top: regular income above 50,000,000, then regular income
            ' above 20,000,000, then the whole dblRetIncome above 10,000,000, else the 10% tier.
            ' Because the 15% test uses total income, special-rate income can move a return into
            ' that tier even when its regular part is small.
            If dblRegIncome > dblSlab4SurChargeLimit Then
                BriteRexMain.strSurchargDesc = ""
                ' Regular income is the total less the DTAA, 115BBE and each special-rate income.
                ' DividendInc is not subtracted, so dividends stay inside this figure and the slab
                ' tax on it; they are taken out only where the surcharge is multiplied.
                dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)

                ' With agricultural income, regular tax is the difference of two slab
                ' calculations: tax on regular plus agricultural income, less tax on
                ' BriteRexMain.GetIncTaxSlab plus agricultural income. Without it, regular
                ' income is taxed directly. Every tier below repeats this pair of calls.
                If oSpecialRateTaxDetails.AgriInc > 0 Then
                    dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If


                ' Average slab rate on regular income, as a fraction: the *100/100 leaves the
                ' ratio unchanged, so tax 18,000,000 on 60,000,000 gives 0.3, not 30. Either value
                ' being zero gives 0, which also keeps a zero income from producing an infinite or
                ' undefined ratio.
                If dblSPIPLIncTax = 0 Or dblSPIPLINCOME = 0 Then
                    dblSPSRTate = 0
                Else
                    dblSPSRTate = dblSPIPLIncTax / dblSPIPLINCOME * 100 / 100
                End If
                ' For the IsAOP and IsMMR combination the computed average is replaced by a flat
                ' 0.3, so the slab tax just computed no longer affects the surcharge.
                If IsAOP And IsMMR Then
                    dblSPSRTate = 0.3
                End If

                ' From AY 2024-25 under the new regime, the top rate is held at 25% even above 5
                ' crore. This test reads BriteRexMain.strAY, while the tier choice above used
                ' the AY from TaxSlabAndRate, so both must hold the same year.
                If BriteRexMain.strAY >= "2024-25" And BriteRexMain.blnNewTaxRegime Then
                    BriteRexMain.strSCRate = "25%"
                    'Dividend
                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    ' The dividend estimate joins the DTAA, 112A, indexed and non-indexed LTCG and
                    ' 15% STCG taxes in a group surcharged at 15%, below the tier rate; the
                    ' regular income less dividends and the 115BBC, 30% STCG and winnings taxes
                    ' take the full tier rate.
                    dblAddTotInvBaseTax = ((dbladdAGRISuur + frmTaxDetail.dblincDTAATax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax) * 0.15)
                    'Other Income
                    dblSuur = ((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * 0.25) + dblAddTotInvBaseTax
                    'Other Income
                    dblSuur += ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * 0.25)


                    ' Example: regular 60,000,000, dividends 2,000,000, rate 0.3, no other special
                    ' income: (58,000,000 × 0.3 × 0.25) = 4,350,000; the 600,000 dividend estimate
                    ' adds 15% or 90,000, so dblSuur is 4,440,000 and dblCalcRetIncTax is the tax
                    ' plus that.
                    dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                    ' A readable trace of the sum just computed, built from the same operands with
                    ' Double.ToString. If a formula above changes, this text has to change with it
                    ' or the shown working will disagree with the returned value.
                    BriteRexMain.strSurchargesCalculation = "((" & dblSPIPLINCOME.ToString & "(Regular Income)-" & oSpecialRateTaxDetails.DividendInc.ToString & "(Dividend Income))*" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income)* 25%)" & _
                        "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                        "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & "(LTCG With Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                        "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax))" & _
                        "+" & ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * 0.25).ToString & _
                        "(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax))"
                    ' dblTempTotalSurCharge keeps the surcharge before relief; the value returned
                    ' at the end may be lower once relief is applied.
                    BriteRexMain.dblTempTotalSurCharge = dblSuur
                Else
                    ' Old-regime or pre-2024-25 top tier: the same structure as the 25% branch but
                    ' with 37% on regular income and on the 115BBC, 30% STCG and winnings taxes,
                    ' while the dividend and capital-gain group stays at 15%.
                    BriteRexMain.strSCRate = "37%"
                    'Dividend
                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    dblAddTotInvBaseTax = ((dbladdAGRISuur + frmTaxDetail.dblincDTAATax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax) * 0.15)
                    'Other Income
                    dblSuur = ((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * 0.37) + dblAddTotInvBaseTax
                    'Other Income
                    dblSuur += ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * 0.37)

                    ' Example with the earlier figures: 58,000,000 × 0.3 × 0.37 = 6,438,000, plus
                    ' 90,000 for the 15% group, gives a surcharge of 6,528,000.
                    dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                    BriteRexMain.strSurchargesCalculation = "((" & dblSPIPLINCOME.ToString & "(Regular Income)-" & oSpecialRateTaxDetails.DividendInc.ToString & "(Dividend Income)) *" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income) * 37%)" & _
                        "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                        "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & "(LTCG With Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                        "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax))" & _
                        "+" & ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * 0.37).ToString & _
                        "(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax))"
                    BriteRexMain.dblTempTotalSurCharge = dblSuur
                End If

                'Marginal Relief
                dblSPINPLIncome = dblSlab4SurChargeLimit - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                ' Relief reference: the regular income the taxpayer would have if total income
                ' were exactly 50,000,000 with the same special-rate incomes, and its slab tax
                ' computed the same way as for the actual income. Example: 10,000,000 of special
                ' income gives a reference regular income of 40,000,000.
                If oSpecialRateTaxDetails.AgriInc > 0 Then
                    dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If


                ' Surcharge rate at the reference income. The reference is the threshold less the
                ' special incomes, so with non-negative special incomes the first test cannot hold
                ' and a lower tier's rate is picked; 40,000,000 picks 25%. At or below 5,000,000
                ' nothing matches and the rate stays 0.
                If dblSPINPLIncome > dblSlab4SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab4SurChargeRate / 100
                ElseIf dblSPINPLIncome > dblSlab3SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab3SurChargeRate / 100
                ElseIf dblSPINPLIncome > dblSlab2SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab2SurChargeRate / 100
                ElseIf dblSPINPLIncome > dblSlab1SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab1SurChargeRate / 100
                End If

                ' The average rate is recomputed at the reference income, with the same zero guard
                ' and AOP/MMR override, so the threshold surcharge uses the rate that income would
                ' actually bear.
                If dblSPINPLNCTax = 0 Or dblSPINPLIncome = 0 Then
                    dblSPSRTate = 0
                Else
                    dblSPSRTate = dblSPINPLNCTax / dblSPINPLIncome * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblSPSRTate = 0.3
                End If
                ' Dividend estimate at the reference rate, then the sum of every special-rate tax
                ' at the threshold; DTAA tax is included, matching the actual-income calculation
                ' in this tier.
                dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                'Dividend and Other Income
                dblAddDividendTotalTax = frmTaxDetail.dblincDTAATax + oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + _
                            oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax

                ' Threshold surcharge on regular income without dividends at the reference rate.
                ' Example: (40,000,000 − 2,000,000) × 0.28 × 0.25 = 2,660,000.
                dblSurchargePLINC = (dblSPINPLIncome - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * dblSRInvBaseSurchargePerct

                'Dividend and Other Income
                dblSurchargePLTAX = dbladdAGRISuur * 0.15
                ' DTAA tax net of the dividend estimate is surcharged at the 25% rate, and so are
                ' the 115BBC, 30% STCG and winnings taxes, while the dividend estimate and
                ' capital-gain taxes stay at 15%; the whole sum is rounded once at the end.
                dblSurchargePLTAX += (frmTaxDetail.dblincDTAATax - dbladdAGRISuur) * (dblSlab3SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.BBC115Tax * (dblSlab3SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.Ltcg112ATax * 0.15
                dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWIndexTax * 0.15
                dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWOIndexTax * 0.15
                dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg15Tax * 0.15
                dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg30Tax * (dblSlab3SurChargeRate / 100)
                dblSurchargePLTAX = Math.Round(dblSurchargePLTAX + oSpecialRateTaxDetails.WinningRecTax * (dblSlab3SurChargeRate / 100))

                ' dblSPIPLIncTax now means total tax at the threshold and dblSPIPLINCOME total
                ' surcharge at the threshold, so dblTotalLimitSurchargePL is tax plus surcharge as
                ' if income were exactly 50,000,000.
                dblSPIPLIncTax = dblSPINPLNCTax + dblAddDividendTotalTax
                dblSPIPLINCOME = dblSurchargePLINC + dblSurchargePLTAX
                dblTotalLimitSurchargePL = dblSPIPLIncTax + dblSPIPLINCOME


                ' Relief rule: the rise in tax plus surcharge above the threshold figure may not
                ' exceed the income above the threshold. Example: income 50,200,000 gives a base
                ' of 200,000; with dblCalcRetIncTax 20,000,000 and a threshold total of
                ' 19,500,000, the rise of 500,000 exceeds it by 300,000.
                dblEffectiveInvBase = dblRetIncome - dblSlab4SurChargeLimit
                dblMarginalDiff = dblCalcRetIncTax - dblTotalLimitSurchargePL

                ' dblMarginalSurCharge is that excess and is taken off the full surcharge: in the
                ' example a surcharge of 4,440,000 becomes 4,140,000 and the flag is set. A relief
                ' larger than the surcharge itself is discarded, the full surcharge is kept and
                ' the flag cleared.
                If dblMarginalDiff > dblEffectiveInvBase Then
                    dblMarginalSurCharge = dblCalcRetIncTax - (dblTotalLimitSurchargePL + dblEffectiveInvBase)
                    dblCalcIncTaxOnSurCharge = dblSuur - dblMarginalSurCharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblCalcIncTaxOnSurCharge < 0 Then
                        dblCalcIncTaxOnSurCharge = dblSuur
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    ' The rise is within the income over the threshold, so no relief is given and
                    ' the full surcharge is returned.
                    dblCalcIncTaxOnSurCharge = dblSuur
                End If


            ElseIf dblRegIncome > dblSlab3SurChargeLimit Then
                ' 25% tier (regular income above 20,000,000 up to 50,000,000). Unlike the top
                ' tier, the DTAA tax is left out of the 15% group and is surcharged separately
                ' after the main sum.
                BriteRexMain.strSCRate = "25%"
                dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                If oSpecialRateTaxDetails.AgriInc > 0 Then
                    dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If

                If dblSPIPLIncTax = 0 Or dblSPIPLINCOME = 0 Then
                    dblSPSRTate = 0
                Else
                    dblSPSRTate = dblSPIPLIncTax / dblSPIPLINCOME * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblSPSRTate = 0.3
                End If
                ' Dividend estimate at the average rate; with the 112A, indexed and non-indexed
                ' LTCG and 15% STCG taxes it forms the 15% group, and dblincDTAATax is not part of
                ' it here.
                dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                'Dividend
                dblAddTotInvBaseTax = ((dbladdAGRISuur + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax) * 0.15)
                'Other Income
                dblSuur = (((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * (dblSlab3SurChargeRate / 100)) + dblAddTotInvBaseTax)
                'Other Income
                dblSuur += ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * (dblSlab3SurChargeRate / 100))

                ' With DTAA income present, its tax less the dividend estimate is surcharged at
                ' 25%, so the amount equal to the dividend estimate, already in the 15% group, is
                ' not taken again at 25%.
                If frmTaxDetail.dblincDTAA > 0 Then
                    dblSuur += (frmTaxDetail.dblincDTAATax - dbladdAGRISuur) * (dblSlab3SurChargeRate / 100)
                End If
                ' Example: regular 30,000,000 with 1,000,000 dividends and rate 0.27: 29,000,000 ×
                ' 0.27 × 0.25 = 1,957,500, plus 15% of the 270,000 dividend estimate, 40,500,
                ' gives 1,998,000 before other special taxes.
                dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                ' The trace names the rate through dblSlab3SurChargeRate.ToString, so it follows
                ' the constant if the rate is changed.
                BriteRexMain.strSurchargesCalculation = "((" & dblSPIPLINCOME.ToString & "(Regular Income)-" & oSpecialRateTaxDetails.DividendInc.ToString & "(Dividend Income))*" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income) *(" & dblSlab3SurChargeRate.ToString & "%))" & _
                    "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                    "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & "(LTCG with Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                    "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15 % Tax))" & _
                    "+" & ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * (dblSlab3SurChargeRate / 100)).ToString & _
                    "(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax))"
                BriteRexMain.dblTempTotalSurCharge = dblSuur

                'Marginal Relief
                dblSPINPLIncome = dblSlab3SurChargeLimit - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)

                ' Reference for relief: 20,000,000 less the special incomes, with its slab tax.
                ' Example: 3,000,000 of special income gives 17,000,000, which selects the 15%
                ' rate below.
                If oSpecialRateTaxDetails.AgriInc > 0 Then
                    dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If

                ' Only rates up to 25% can apply at this reference. No match leaves
                ' dblSRInvBaseSurchargePerct at 0, since nothing earlier in this call has set it.
                If dblSPINPLIncome > dblSlab3SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab3SurChargeRate / 100
                ElseIf dblSPINPLIncome > dblSlab2SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab2SurChargeRate / 100
                ElseIf dblSPINPLIncome > dblSlab1SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab1SurChargeRate / 100
                End If

                If dblSPINPLNCTax = 0 Or dblSPINPLIncome = 0 Then
                    dblSPSRTate = 0
                Else
                    dblSPSRTate = dblSPINPLNCTax / dblSPINPLIncome * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblSPSRTate = 0.3
                End If

                ' Threshold-side special taxes: DTAA tax is not part of dblAddDividendTotalTax
                ' here; it enters only through the surcharge term below when DTAA income is
                ' present.
                dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                'Dividend and Other Income
                dblAddDividendTotalTax = oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + _
                    oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax

                ' Example: (17,000,000 − 1,000,000) × 0.25 × 0.15 = 600,000 for the threshold
                ' surcharge on regular income.
                dblSurchargePLINC = (dblSPINPLIncome - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * dblSRInvBaseSurchargePerct
                'Dividend and Other Income
                dblSurchargePLTAX = dbladdAGRISuur * 0.15
                ' At the 20,000,000 threshold the 115BBC, 30% STCG, winnings and net DTAA taxes
                ' take the 15% rate instead of 25%, while the dividend estimate and capital-gain
                ' taxes stay at 15%; this sum is not rounded, unlike the top tier.
                If frmTaxDetail.dblincDTAA > 0 Then
                    dblSurchargePLTAX += (frmTaxDetail.dblincDTAATax - dbladdAGRISuur) * (dblSlab2SurChargeRate / 100)
                End If
                dblSurchargePLTAX += oSpecialRateTaxDetails.BBC115Tax * (dblSlab2SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.Ltcg112ATax * 0.15
                dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWIndexTax * 0.15
                dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWOIndexTax * 0.15
                dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg15Tax * 0.15
                dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg30Tax * (dblSlab2SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.WinningRecTax * (dblSlab2SurChargeRate / 100)

                ' The variables are reused as in the top tier: threshold tax, threshold surcharge,
                ' and their sum.
                dblSPIPLIncTax = dblSPINPLNCTax + dblAddDividendTotalTax
                dblSPIPLINCOME = dblSurchargePLINC + dblSurchargePLTAX
                dblTotalLimitSurchargePL = dblSPIPLIncTax + dblSPIPLINCOME
                ' Income above 20,000,000 bounds the rise; for example 20,050,000 allows at most
                ' 50,000 more tax plus surcharge than the threshold figure.
                dblEffectiveInvBase = dblRetIncome - dblSlab3SurChargeLimit
                dblMarginalDiff = dblCalcRetIncTax - dblTotalLimitSurchargePL
                ' Same relief and fallback as the top tier, measured against the 20,000,000
                ' threshold.
                If dblMarginalDiff > dblEffectiveInvBase Then
                    dblMarginalSurCharge = dblCalcRetIncTax - (dblTotalLimitSurchargePL + dblEffectiveInvBase)
                    dblCalcIncTaxOnSurCharge = dblSuur - dblMarginalSurCharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblCalcIncTaxOnSurCharge < 0 Then
                        dblCalcIncTaxOnSurCharge = dblSuur
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    dblCalcIncTaxOnSurCharge = dblSuur
                End If

            ElseIf dblRetIncome > dblSlab2SurChargeLimit Then
                ' 15% tier, reached on total income above 10,000,000 once regular income is at
                ' most 20,000,000. Every part shares one rate: regular income less dividends times
                ' the average rate, plus the dividend estimate, DTAA tax and every special-rate
                ' tax, all times 0.15.
                BriteRexMain.strSCRate = "15%"
                BriteRexMain.strSurchargDesc = ""
                dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                If oSpecialRateTaxDetails.AgriInc > 0 Then
                    dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If

                If dblSPIPLIncTax = 0 Or dblSPIPLINCOME = 0 Then
                    dblSPSRTate = 0
                Else
                    dblSPSRTate = dblSPIPLIncTax / dblSPIPLINCOME * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblSPSRTate = 0.3
                End If
                dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                'Dividend
                dblAddTotInvBaseTax = dbladdAGRISuur + frmTaxDetail.dblincDTAATax + (oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax)
                'Other Income
                dblSuur = (((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate) + dblAddTotInvBaseTax) * 0.15
                ' Example: regular 12,000,000 with no dividends, average 0.25 and 500,000 of
                ' special taxes: (3,000,000 + 500,000) × 0.15 = 525,000, so dblCalcRetIncTax is
                ' the tax plus 525,000.
                dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                ' The trace shows the whole bracket times 15%, matching the single-rate formula
                ' above.
                BriteRexMain.strSurchargesCalculation = "(((" & dblSPIPLINCOME.ToString & "(Regular Income)-" & oSpecialRateTaxDetails.DividendInc.ToString & "(Dividend Income)) *" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income))" & _
                    "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax)+(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax)+" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & "(LTCG112A Tax)+" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & "(LTCG With Index Tax)+" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & "(LTCG Without Index Tax)+" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax)+" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "+" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax))) * 15%"
                BriteRexMain.dblTempTotalSurCharge = dblSuur

                'For Marginal Relief
                dblSPINPLIncome = dblSlab2SurChargeLimit - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                ' Relief reference at 10,000,000 less the DTAA and special incomes; with those
                ' summing to 2,000,000 the reference is 8,000,000, which selects 10% below.
                If oSpecialRateTaxDetails.AgriInc > 0 Then
                    dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If

                ' At this reference only 15% or 10% can apply; at or below 5,000,000 nothing
                ' matches and the rate stays 0.
                If dblSPINPLIncome > dblSlab2SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab2SurChargeRate / 100
                ElseIf dblSPINPLIncome > dblSlab1SurChargeLimit Then
                    dblSRInvBaseSurchargePerct = dblSlab1SurChargeRate / 100
                End If

                If dblSPINPLNCTax = 0 Or dblSPINPLIncome = 0 Then
                    dblSPSRTate = 0
                Else
                    dblSPSRTate = dblSPINPLNCTax / dblSPINPLIncome * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblSPSRTate = 0.3
                End If
                dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                'Dividend and Other Income
                dblAddTotInvBaseTax = frmTaxDetail.dblincDTAATax + oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + _
                    oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax

                dblSurchargePLINC = (dblSPINPLIncome - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * dblSRInvBaseSurchargePerct
                'Dividend and Other Income
                dblSurchargePLTAX = dbladdAGRISuur * dblSRInvBaseSurchargePerct
                If frmTaxDetail.dblincDTAATax > 0 Then
                    dblSurchargePLTAX += (frmTaxDetail.dblincDTAATax - dbladdAGRISuur) * dblSRInvBaseSurchargePerct
                End If
                dblSurchargePLTAX += oSpecialRateTaxDetails.BBC115Tax * (dblSlab1SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.Ltcg112ATax * (dblSlab1SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWIndexTax * (dblSlab1SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab1SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg15Tax * (dblSlab1SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg30Tax * (dblSlab1SurChargeRate / 100)
                dblSurchargePLTAX += oSpecialRateTaxDetails.WinningRecTax * (dblSlab1SurChargeRate / 100)

                ' dblAddTotInvBaseTax now holds the special taxes at the threshold (DTAA included,
                ' dividend estimate not), reused from its actual-income meaning.
                dblSPIPLIncTax = dblSPINPLNCTax + dblAddTotInvBaseTax
                dblSPIPLINCOME = dblSurchargePLINC + dblSurchargePLTAX
                dblTotalLimitSurchargePL = dblSPIPLIncTax + dblSPIPLINCOME

                ' The relief base is income above 10,000,000; for example 10,040,000 gives 40,000.
                dblEffectiveInvBase = dblRetIncome - dblSlab2SurChargeLimit
                dblMarginalDiff = dblCalcRetIncTax - dblTotalLimitSurchargePL
                ' Same relief and fallback as the higher tiers.
                If dblMarginalDiff > dblEffectiveInvBase Then
                    dblMarginalSurCharge = dblCalcRetIncTax - (dblTotalLimitSurchargePL + dblEffectiveInvBase)
                    dblCalcIncTaxOnSurCharge = dblSuur - dblMarginalSurCharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblCalcIncTaxOnSurCharge < 0 Then
                        dblCalcIncTaxOnSurCharge = dblSuur
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    dblCalcIncTaxOnSurCharge = dblSuur
                End If
            Else
                ' 10% tier: total income up to 10,000,000 with regular income not above
                ' 20,000,000. It uses the same single-rate formula as the 15% tier, at 10%.
                BriteRexMain.strSCRate = "10%"
                BriteRexMain.strSurchargDesc = ""
                dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dblincDTAA + frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                If oSpecialRateTaxDetails.AgriInc > 0 Then
                    dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If

                If dblSPIPLIncTax = 0 Or dblSPIPLINCOME = 0 Then
                    dblSPSRTate = 0
                Else
                    dblSPSRTate = dblSPIPLIncTax / dblSPIPLINCOME * 100 / 100
                End If
                If IsAOP And IsMMR Then
                    dblSPSRTate = 0.3
                End If

                ' Example: regular 8,000,000, average 0.22, no dividends, 300,000 of special
                ' taxes: (1,760,000 + 300,000) × 0.1 = 206,000.
                dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                'Dividend
                dblAddTotInvBaseTax = dbladdAGRISuur + frmTaxDetail.dblincDTAATax + (oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax)
                'Other Income
                dblSuur = (((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate) + dblAddTotInvBaseTax) * 0.1
                dblAgriIncSurcharge = Math.Round(dblSPIPLIncTax * (dblSlab1SurChargeRate / 100))
                ' Tax plus full surcharge, for comparison with the 5,000,000 threshold total
                ' below.
                dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                ' Trace of the 10% formula, built from the same operands.
                BriteRexMain.strSurchargesCalculation = "(((" & dblSPIPLINCOME.ToString & "(Regular Income) -" & oSpecialRateTaxDetails.DividendInc.ToString & "(Dividend Income)) *" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income))" & _
                    "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax)+(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax)+" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & "(LTCG 112A Tax)+" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & _
                    "(LTCG With Index Tax)+" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & "(LTCG Without Index Tax)+" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax)+" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax)+" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax))) * 10%"
                BriteRexMain.dblTempTotalSurCharge = dblSuur

                'For Marginal Relief
                dblSPINPLIncome = dblSlab1SurChargeLimit - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                ' Relief reference at 5,000,000 less the special incomes; unlike the higher tiers,
                ' dblincDTAA is not subtracted from it.
                If oSpecialRateTaxDetails.AgriInc > 0 Then
                    dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                Else
                    dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                End If

                ' No surcharge is due at exactly 5,000,000, so both threshold surcharge parts are
                ' zero and the threshold total is slab tax plus the special taxes, DTAA tax
                ' included.
                dblSurchargePLINC = 0
                dblSurchargePLTAX = 0
                'Dividend
                dblAddTotInvBaseTax = frmTaxDetail.dblincDTAATax + oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax
                dblTotalLimitSurchargePL = dblSPINPLNCTax + dblAddTotInvBaseTax
                ' Example: income 5,100,000 gives a base of 100,000. With tax plus surcharge
                ' 1,500,000 and a threshold total of 1,350,000, the rise of 150,000 exceeds it by
                ' 50,000, so a 130,000 surcharge is cut to 80,000.
                dblEffectiveInvBase = dblRetIncome - dblSlab1SurChargeLimit
                dblMarginalDiff = dblCalcRetIncTax - dblTotalLimitSurchargePL
                If dblMarginalDiff > dblEffectiveInvBase Then
                    dblMarginalSurCharge = dblCalcRetIncTax - (dblTotalLimitSurchargePL + dblEffectiveInvBase)
                    dblCalcIncTaxOnSurCharge = dblSuur - dblMarginalSurCharge
                    BriteRexMain.blnMarginalReliefOnSurcharge = True
                    If dblCalcIncTaxOnSurCharge < 0 Then
                        dblCalcIncTaxOnSurCharge = dblSuur
                        BriteRexMain.blnMarginalReliefOnSurcharge = False
                    End If
                Else
                    dblCalcIncTaxOnSurCharge = dblSuur
                End If

            End If
        Else
            ' AY 2020-21 to 2022-23: the same tier table, but no DTAA figures are used anywhere,
            ' and dblRegIncome removes only dividends, 112A gains and 15% STCG before the tier
            ' test.
            If strAY >= "2020-21" Then
                Dim dblSPSRTate As Double = 0.0
                Dim dblSlab1SurChargeLimit As Double = 5000000
                Dim dblSlab1SurChargeRate As Double = 10
                Dim dblSlab2SurChargeLimit As Double = 10000000
                Dim dblSlab2SurChargeRate As Double = 15
                Dim dblSlab3SurChargeLimit As Double = 20000000
                Dim dblSlab3SurChargeRate As Double = 25
                Dim dblSlab4SurChargeLimit As Double = 50000000
                Dim dblSlab4SurChargeRate As Double = 37
                Dim oSpecialRateTaxDetails As clsSpecialRateTaxDetails = frmTaxDetail.SpecialRateTaxDetails
                ' Example: total 52,000,000 with 3,000,000 dividends and nothing else special
                ' gives 49,000,000, so the 25% tier is used.
                Dim dblRegIncome As Double = dblRetIncome - (oSpecialRateTaxDetails.DividendInc + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.Stcg15Income)

                If dblRegIncome > dblSlab4SurChargeLimit Then
                    ' Top tier for these years: strSCRate is always 37%, with no new-regime cap.
                    BriteRexMain.strSCRate = "37%"
                    BriteRexMain.strSurchargDesc = ""
                    dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    ' dbl115BBDAIncome is read through Val, so only its leading numeric text
                    ' counts. When positive, dividends are removed from regular income, the
                    ' dividend estimate uses a flat 0.1 instead of the average rate, and the
                    ' surcharge multiplies the whole regular figure.
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.DividendInc + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    End If
                    If oSpecialRateTaxDetails.AgriInc > 0 Then
                        dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSPIPLIncTax = 0 Or dblSPIPLINCOME = 0 Then
                        dblSPSRTate = 0
                    Else
                        dblSPSRTate = dblSPIPLIncTax / dblSPIPLINCOME * 100 / 100
                    End If

                    ' Example: 2,000,000 of dividends at 0.3 gives 600,000, or 200,000 under the
                    ' flat 0.1. Only this estimate, the 112A tax and the 15% STCG tax go into the
                    ' 15% group in this branch; indexed and non-indexed LTCG take the full 37%.
                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * 0.1)
                    End If
                    'Dividend
                    dblAddTotInvBaseTax = (dbladdAGRISuur + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.Stcg15Tax) * 0.15
                    'Other Income
                    dblSuur = (((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * 0.37) + dblAddTotInvBaseTax)
                    'Other Income
                    dblSuur += (oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * 0.37
                    ' With 115BBDA income the sum is rebuilt on the full regular figure, which
                    ' already excludes dividends, instead of subtracting DividendInc a second
                    ' time. Example: regular 55,000,000 at 0.3 gives 55,000,000 × 0.3 × 0.37 =
                    ' 6,105,000 before the 15% group and other taxes.
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSuur = dblSPIPLINCOME * dblSPSRTate * 0.37 + dblAddTotInvBaseTax + (oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * 0.37
                    End If

                    dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                    ' Two trace variants mirror the two formulas; the second replaces the first
                    ' when 115BBDA income is present, so each must follow any change to its
                    ' matching formula.
                    BriteRexMain.strSurchargesCalculation = "((" & dblSPIPLINCOME.ToString & "(Regular Income)-" & oSpecialRateTaxDetails.DividendInc.ToString & "(Dividend Income)) *" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income) * 37%)" & _
                        "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                        "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax))" & _
                        "+" & ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * 0.37).ToString & _
                        "(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & _
                        "(LTCG With Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                        "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax))"
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        BriteRexMain.strSurchargesCalculation = "((" & dblSPIPLINCOME.ToString & "(Regular Income) *" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income) * 37%)" & _
                        "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                        "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax))" & _
                        "+" & ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * 0.37).ToString & _
                        "(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & _
                        "(LTCG With Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                        "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax))"
                    End If
                    BriteRexMain.dblTempTotalSurCharge = dblSuur

                    'Marginal Relief
                    dblSPINPLIncome = dblSlab4SurChargeLimit - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    ' Reference regular income at the 50,000,000 threshold with the same special
                    ' incomes; dividends stay in it and are removed in the threshold surcharge
                    ' below.
                    If oSpecialRateTaxDetails.AgriInc > 0 Then
                        dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    ' Rate at the reference, picked top-down; nothing matched leaves the rate at
                    ' 0.
                    If dblSPINPLIncome > dblSlab4SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab4SurChargeRate / 100
                    ElseIf dblSPINPLIncome > dblSlab3SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab3SurChargeRate / 100
                    ElseIf dblSPINPLIncome > dblSlab2SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab2SurChargeRate / 100
                    ElseIf dblSPINPLIncome > dblSlab1SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab1SurChargeRate / 100

                    End If
                    If dblSPINPLNCTax = 0 Or dblSPINPLIncome = 0 Then
                        dblSPSRTate = 0
                    Else
                        dblSPSRTate = dblSPINPLNCTax / dblSPINPLIncome * 100 / 100
                    End If

                    ' Threshold dividend estimate, again a flat 0.1 of DividendInc when 115BBDA
                    ' income is present.
                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * 0.1)
                    End If
                    'Dividend and Other Income
                    dblAddDividendTotalTax = oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + _
                        oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax
                    'Dividend and Other Income
                    dblSurchargePLINC = (dblSPINPLIncome - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * dblSRInvBaseSurchargePerct

                    'Dividend and Other Income
                    dblSurchargePLTAX = Math.Round(dbladdAGRISuur * (dblSlab2SurChargeRate / 100))
                    ' At the threshold the dividend estimate, 112A and 15% STCG taxes take the 15%
                    ' slab-2 rate and the other special taxes the 25% slab-3 rate; both the
                    ' dividend term and the total are rounded.
                    dblSurchargePLTAX += oSpecialRateTaxDetails.BBC115Tax * (dblSlab3SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Ltcg112ATax * (dblSlab2SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWIndexTax * (dblSlab3SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab3SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg15Tax * (dblSlab2SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg30Tax * (dblSlab3SurChargeRate / 100)
                    dblSurchargePLTAX = Math.Round(dblSurchargePLTAX + oSpecialRateTaxDetails.WinningRecTax * (dblSlab3SurChargeRate / 100))


                    ' The variables are reused for threshold tax, threshold surcharge and their
                    ' sum, as in the later-year branch.
                    dblSPIPLIncTax = dblSPINPLNCTax + dblAddDividendTotalTax
                    dblSPIPLINCOME = dblSurchargePLINC + dblSurchargePLTAX
                    dblTotalLimitSurchargePL = dblSPIPLIncTax + dblSPIPLINCOME
                    ' Income above 50,000,000 bounds the rise in tax plus surcharge; relief and
                    ' fallback follow as elsewhere.
                    dblEffectiveInvBase = dblRetIncome - dblSlab4SurChargeLimit
                    dblMarginalDiff = dblCalcRetIncTax - dblTotalLimitSurchargePL
                    If dblMarginalDiff > dblEffectiveInvBase Then
                        dblMarginalSurCharge = dblCalcRetIncTax - (dblTotalLimitSurchargePL + dblEffectiveInvBase)
                        dblCalcIncTaxOnSurCharge = dblSuur - dblMarginalSurCharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblCalcIncTaxOnSurCharge < 0 Then
                            dblCalcIncTaxOnSurCharge = dblSuur
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                    Else
                        dblCalcIncTaxOnSurCharge = dblSuur
                    End If


                ElseIf dblRegIncome > dblSlab3SurChargeLimit Then
                    ' 25% tier for these years: 112A tax, 15% STCG tax and the dividend estimate
                    ' are surcharged at 15%, every other special tax and the regular income at
                    ' 25%.
                    BriteRexMain.strSCRate = "25%"
                    dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSPIPLINCOME = dblRetIncome - (oSpecialRateTaxDetails.DividendInc + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    End If
                    If oSpecialRateTaxDetails.AgriInc > 0 Then
                        dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSPIPLIncTax = 0 Or dblSPIPLINCOME = 0 Then
                        dblSPSRTate = 0
                    Else
                        dblSPSRTate = dblSPIPLIncTax / dblSPIPLINCOME * 100 / 100
                    End If

                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * 0.1)
                    End If
                    'Dividend
                    dblAddTotInvBaseTax = ((dbladdAGRISuur + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.Stcg15Tax) * 0.15)
                    'Other Income
                    dblSuur = (((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * (dblSlab3SurChargeRate / 100)) + dblAddTotInvBaseTax)
                    'Other Income
                    dblSuur += ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * (dblSlab3SurChargeRate / 100))
                    ' With 115BBDA income the regular figure no longer contains dividends, so it
                    ' is multiplied whole. Example: regular 25,000,000 at 0.28 gives 25,000,000 ×
                    ' 0.28 × 0.25 = 1,750,000 before the special-tax parts.
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSuur = ((dblSPIPLINCOME * dblSPSRTate * (dblSlab3SurChargeRate / 100)) + dblAddTotInvBaseTax) + ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * (dblSlab3SurChargeRate / 100))
                    End If
                    dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                    BriteRexMain.strSurchargesCalculation = "((" & dblSPIPLINCOME.ToString & "(Regular Income)-" & oSpecialRateTaxDetails.DividendInc.ToString & "(Dividend Income))*" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income)*(" & dblSlab3SurChargeRate.ToString & "%))" & _
                        "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                        "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax))" & _
                        "+" & ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * (dblSlab3SurChargeRate / 100)).ToString & _
                        "(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & _
                        "(LTCG with Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                        "(LTCG without Index Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Wiining Income Tax))"
                    ' The 115BBDA trace replaces the one above, dropping the dividend subtraction
                    ' to match the formula.
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        BriteRexMain.strSurchargesCalculation = "((" & dblSPIPLINCOME.ToString & "(Regular Income)*" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income)*(" & dblSlab3SurChargeRate.ToString & "%))+" & _
                        dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                        "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax))" & _
                        "+" & ((oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax) * (dblSlab3SurChargeRate / 100)).ToString & _
                        "(" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & _
                        "(LTCG with Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                        "(LTCG without Index Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Wiining Income Tax))"
                    End If
                    BriteRexMain.dblTempTotalSurCharge = dblSuur


                    'For Marginal Relief
                    dblSPINPLIncome = dblSlab3SurChargeLimit - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.DividendInc + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    ' Reference at 20,000,000: here DividendInc is subtracted together with the
                    ' special incomes before the slab tax is worked out.
                    If oSpecialRateTaxDetails.AgriInc > 0 Then
                        dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSPINPLIncome > dblSlab3SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab3SurChargeRate / 100
                    ElseIf dblSPINPLIncome > dblSlab2SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab2SurChargeRate / 100
                    ElseIf dblSPINPLIncome > dblSlab1SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab1SurChargeRate / 100

                    End If
                    If dblSPINPLNCTax = 0 Or dblSPINPLIncome = 0 Then
                        dblSPSRTate = 0
                    Else
                        dblSPSRTate = dblSPINPLNCTax / dblSPINPLIncome * 100 / 100
                    End If
                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * 0.1)
                    End If
                    'Dividend and Other Income
                    dblAddDividendTotalTax = oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax
                    'Dividend and Other Income
                    dblSurchargePLINC = (dblSPINPLIncome - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * dblSRInvBaseSurchargePerct
                    ' At this threshold the dividend estimate, 112A and 15% STCG taxes take 0.15
                    ' and the others the slab-2 rate, also 15%, so every special tax is surcharged
                    ' at 15% here.
                    dblSurchargePLTAX = (dbladdAGRISuur * 0.15)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.BBC115Tax * (dblSlab2SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Ltcg112ATax * 0.15
                    dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWIndexTax * (dblSlab2SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab2SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg15Tax * 0.15
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg30Tax * (dblSlab2SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.WinningRecTax * (dblSlab2SurChargeRate / 100)


                    ' Threshold tax, threshold surcharge and their sum, then the relief base above
                    ' 20,000,000.
                    dblSPIPLIncTax = dblSPINPLNCTax + dblAddDividendTotalTax
                    dblSPIPLINCOME = dblSurchargePLINC + dblSurchargePLTAX
                    dblTotalLimitSurchargePL = dblSPIPLIncTax + dblSPIPLINCOME
                    dblEffectiveInvBase = dblRetIncome - dblSlab3SurChargeLimit
                    dblMarginalDiff = dblCalcRetIncTax - dblTotalLimitSurchargePL

                    If dblMarginalDiff > dblEffectiveInvBase Then
                        dblMarginalSurCharge = dblCalcRetIncTax - (dblTotalLimitSurchargePL + dblEffectiveInvBase)
                        dblCalcIncTaxOnSurCharge = dblSuur - dblMarginalSurCharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblCalcIncTaxOnSurCharge < 0 Then
                            dblCalcIncTaxOnSurCharge = dblSuur
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                    Else
                        dblCalcIncTaxOnSurCharge = dblSuur
                    End If


                ElseIf dblRetIncome > dblSlab2SurChargeLimit Then
                    ' 15% tier for these years. This tier and the 10% tier below also write a
                    ' readable explanation into strSurchargDesc, starting with the actual tax,
                    ' surcharge and their sum.
                    BriteRexMain.strSCRate = "15%"
                    BriteRexMain.strSurchargDesc = ""
                    dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.DividendInc + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    End If

                    If oSpecialRateTaxDetails.AgriInc > 0 Then
                        dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSPIPLIncTax = 0 Or dblSPIPLINCOME = 0 Then
                        dblSPSRTate = 0
                    Else
                        dblSPSRTate = dblSPIPLIncTax / dblSPIPLINCOME * 100 / 100
                    End If

                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * 0.1)
                    End If

                    'Dividend
                    dblAddTotInvBaseTax = dbladdAGRISuur + (oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax)
                    'Other Income
                    dblSuur = (((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate) + dblAddTotInvBaseTax) * 0.15
                    ' Example: regular 11,000,000 with 115BBDA income, average 0.25, and 400,000
                    ' of special taxes plus dividend estimate: (2,750,000 + 400,000) × 0.15 =
                    ' 472,500.
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSuur = ((dblSPIPLINCOME * dblSPSRTate) + dblAddTotInvBaseTax) * 0.15
                    End If

                    dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                    BriteRexMain.strSurchargesCalculation = "(((" & dblSPIPLINCOME.ToString & "(Regular Income)-" & oSpecialRateTaxDetails.DividendInc.ToString & "(Dividend Income)) *" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income))" & _
                        "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                        "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & "(LTCG With Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                        "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & _
                        "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax)) * 15%"
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        BriteRexMain.strSurchargesCalculation = "(((" & dblSPIPLINCOME.ToString & "(Regular Income) *" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income))" & _
                        "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.BBC115Tax.ToString & "(115BBC Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & _
                        "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & "(LTCG With Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & _
                        "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & "(STCG 15% Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & _
                        "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax)) * 15%"
                    End If
                    BriteRexMain.dblTempTotalSurCharge = dblSuur
                    ' This opening text is kept only if relief applies; the no-relief path below
                    ' sets strSurchargDesc to an empty string.
                    BriteRexMain.strSurchargDesc = " (Actual Tax + Surcharge) " & dblCalcRetIncTax.ToString & " = Actual Tax " & dblTaxAfterRebate.ToString & " + Actual Surcharge " & dblSuur.ToString

                    'Marginal Relief
                    dblSPINPLIncome = dblSlab2SurChargeLimit - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)

                    ' Reference at 10,000,000 less the special incomes, with its slab tax, for the
                    ' relief comparison.
                    If oSpecialRateTaxDetails.AgriInc > 0 Then
                        dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSPINPLNCTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPINPLIncome, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSPINPLIncome > dblSlab2SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab2SurChargeRate / 100
                    ElseIf dblSPINPLIncome > dblSlab1SurChargeLimit Then
                        dblSRInvBaseSurchargePerct = dblSlab1SurChargeRate / 100
                    End If

                    If dblSPINPLNCTax = 0 Or dblSPINPLIncome = 0 Then
                        dblSPSRTate = 0
                    Else
                        dblSPSRTate = dblSPINPLNCTax / dblSPINPLIncome * 100 / 100
                    End If

                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * 0.1)
                    End If
                    'Dividend and Other Income
                    dblAddTotInvBaseTax = oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax
                    'Dividend and Other Income
                    dblSurchargePLINC = (dblSPINPLIncome - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate * dblSRInvBaseSurchargePerct
                    'Dividend and Other Income
                    dblSurchargePLTAX = dbladdAGRISuur * dblSRInvBaseSurchargePerct
                    ' At the 10,000,000 threshold the dividend estimate takes the reference rate
                    ' and every other special tax a flat 10%.
                    dblSurchargePLTAX += oSpecialRateTaxDetails.BBC115Tax * (dblSlab1SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Ltcg112ATax * (dblSlab1SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWIndexTax * (dblSlab1SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab1SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg15Tax * (dblSlab1SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.Stcg30Tax * (dblSlab1SurChargeRate / 100)
                    dblSurchargePLTAX += oSpecialRateTaxDetails.WinningRecTax * (dblSlab1SurChargeRate / 100)

                    ' Threshold tax plus threshold surcharge, compared against income above
                    ' 10,000,000.
                    dblSPIPLIncTax = dblSPINPLNCTax + dblAddTotInvBaseTax
                    dblSPIPLINCOME = dblSurchargePLINC + dblSurchargePLTAX
                    dblTotalLimitSurchargePL = dblSPIPLIncTax + dblSPIPLINCOME

                    dblEffectiveInvBase = dblRetIncome - dblSlab2SurChargeLimit
                    dblMarginalDiff = dblCalcRetIncTax - dblTotalLimitSurchargePL
                    ' When relief applies, two clauses are appended to strSurchargDesc: how the
                    ' relief was derived and how it reduced the surcharge. The second uses the
                    ' value after the fallback check, so when relief is discarded it shows the
                    ' full surcharge.
                    If dblMarginalDiff > dblEffectiveInvBase Then
                        dblMarginalSurCharge = dblCalcRetIncTax - (dblTotalLimitSurchargePL + dblEffectiveInvBase)
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Marginal Relief = ActualTax & Surcharge " & dblCalcRetIncTax.ToString & " - (Tax On Slab2 " & dblTotalLimitSurchargePL.ToString & " + Income Above Slab2 " & dblEffectiveInvBase.ToString & ")"

                        dblCalcIncTaxOnSurCharge = dblSuur - dblMarginalSurCharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblCalcIncTaxOnSurCharge < 0 Then
                            dblCalcIncTaxOnSurCharge = dblSuur
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Surcharge " & dblCalcIncTaxOnSurCharge.ToString & " = Actual Surcharge " & dblSuur.ToString & " -  Marginal Relief " & dblMarginalSurCharge.ToString
                    Else
                        dblCalcIncTaxOnSurCharge = dblSuur
                        ' No relief: the explanation text is cleared and the full surcharge
                        ' returned.
                        BriteRexMain.strSurchargDesc = ""
                    End If

                Else
                    ' 10% tier for these years; relief uses its own locals but the same rule as
                    ' every other tier, measured against 5,000,000.
                    BriteRexMain.strSCRate = "10%"
                    BriteRexMain.strSurchargDesc = ""
                    dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSPIPLINCOME = dblRetIncome - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.DividendInc + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)
                    End If

                    If oSpecialRateTaxDetails.AgriInc > 0 Then
                        dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSPIPLIncTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblSPIPLINCOME + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSPIPLIncTax = 0 Or dblSPIPLINCOME = 0 Then
                        dblSPSRTate = 0
                    Else
                        dblSPSRTate = dblSPIPLIncTax / dblSPIPLINCOME * 100 / 100
                    End If

                    dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * dblSPSRTate)
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dbladdAGRISuur = Math.Round(oSpecialRateTaxDetails.DividendInc * 0.1)
                    End If

                    'Dividend
                    dblAddTotInvBaseTax = dbladdAGRISuur + (oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax)
                    'Other Income
                    dblSuur = (((dblSPIPLINCOME - oSpecialRateTaxDetails.DividendInc) * dblSPSRTate) + dblAddTotInvBaseTax) * 0.1
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        dblSuur = ((dblSPIPLINCOME * dblSPSRTate) + dblAddTotInvBaseTax) * 0.1
                    End If

                    dblAgriIncSurcharge = Math.Round(dblSPIPLIncTax * (dblSlab1SurChargeRate / 100))
                    dblCalcRetIncTax = dblTaxAfterRebate + dblSuur
                    ' Trace of the 10% formula, replaced below by the 115BBDA variant when that
                    ' income is present.
                    BriteRexMain.strSurchargesCalculation = "(((" & dblSPIPLINCOME.ToString & "(Regular Income)" & "-" & oSpecialRateTaxDetails.DividendInc.ToString & ")" & "*" & dblSPSRTate.ToString & "(Dividend Income))" & _
                        "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.BBC115Tax.ToString & _
                        "(115BBC Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & _
                        "(LTCG With Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & _
                        "(STCG 15% Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax)) * 10%"
                    ' The 115BBDA variant is built in two statements, the second appending to the
                    ' first.
                    If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then
                        BriteRexMain.strSurchargesCalculation = "(((" & dblSPIPLINCOME.ToString & "(Regular Income)" & "*" & dblSPSRTate.ToString & "(Regular Inc Tax/Regular Income)"
                        BriteRexMain.strSurchargesCalculation = BriteRexMain.strSurchargesCalculation & "+" & dblAddTotInvBaseTax.ToString & "(" & dbladdAGRISuur.ToString & "(Dividend Tax) +" & oSpecialRateTaxDetails.BBC115Tax.ToString & _
                        "(115BBC Tax) +" & oSpecialRateTaxDetails.Ltcg112ATax.ToString & "(LTCG 112A Tax) +" & oSpecialRateTaxDetails.LtcgWIndexTax.ToString & _
                        "(LTCG With Index Tax) +" & oSpecialRateTaxDetails.LtcgWOIndexTax.ToString & "(LTCG Without Index Tax) +" & oSpecialRateTaxDetails.Stcg15Tax.ToString & _
                        "(STCG 15% Tax) +" & oSpecialRateTaxDetails.Stcg30Tax.ToString & "(STCG 30% Tax) +" & oSpecialRateTaxDetails.WinningRecTax.ToString & "(Winning Income Tax)) * 10%"
                    End If
                    BriteRexMain.dblTempTotalSurCharge = dblSuur
                    ' Opening explanation, kept only if relief applies.
                    BriteRexMain.strSurchargDesc = " (Actual Tax + Surcharge) " & dblCalcRetIncTax.ToString & " = Actual Tax " & dblTaxAfterRebate.ToString & " + Actual Surcharge " & dblSuur.ToString

                    'For Marginal Relief
                    Dim dblRefIncome As Double = dblSlab1SurChargeLimit - (frmTaxDetail.dbl115BBEIncome + oSpecialRateTaxDetails.BBC115Income + oSpecialRateTaxDetails.Ltcg112AIncome + oSpecialRateTaxDetails.LtcgWIndexIncome + oSpecialRateTaxDetails.LtcgWOIndexIncome + oSpecialRateTaxDetails.Stcg15Income + oSpecialRateTaxDetails.Stcg30Income + oSpecialRateTaxDetails.WinningRecIncome)

                    Dim dblTax As Double
                    ' dblTax is the slab tax on the reference regular income at 5,000,000; no
                    ' surcharge is added to it, so the threshold total is that tax plus the
                    ' special taxes.
                    If oSpecialRateTaxDetails.AgriInc > 0 Then
                        dblTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblRefIncome + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, BriteRexMain.GetIncTaxSlab + oSpecialRateTaxDetails.AgriInc, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblRefIncome, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    Dim dblSurCharge As Double = 0
                    Dim dblAddTotTax As Double = 0

                    dblAddTotInvBaseTax = oSpecialRateTaxDetails.BBC115Tax + oSpecialRateTaxDetails.Ltcg112ATax + oSpecialRateTaxDetails.LtcgWIndexTax + oSpecialRateTaxDetails.LtcgWOIndexTax + oSpecialRateTaxDetails.Stcg15Tax + oSpecialRateTaxDetails.Stcg30Tax + oSpecialRateTaxDetails.WinningRecTax
                    ' Example: income 5,080,000 gives dblExcess 80,000. With tax plus surcharge
                    ' 1,400,000 and a threshold total of 1,290,000, the rise of 110,000 exceeds it
                    ' by 30,000, which is deducted from the surcharge.
                    Dim dblTotDividendPlusOthInvTax As Double = dblTax + dblAddTotInvBaseTax
                    Dim dblExcess As Double = dblRetIncome - dblSlab1SurChargeLimit
                    Dim dblExcessTax As Double = dblCalcRetIncTax - dblTotDividendPlusOthInvTax

                    ' Relief, fallback and explanation follow the same pattern as the 15% tier
                    ' above.
                    If dblExcessTax > dblExcess Then
                        dblMarginalSurCharge = dblCalcRetIncTax - (dblTotDividendPlusOthInvTax + dblExcess)
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Marginal Relief = ActualTax & Surcharge " & dblCalcRetIncTax.ToString & " - (Tax On Slab1 " & dblTotDividendPlusOthInvTax.ToString & " + Income Above Slab1 " & dblExcess.ToString & ")"

                        dblCalcIncTaxOnSurCharge = dblSuur - dblMarginalSurCharge
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        If dblCalcIncTaxOnSurCharge < 0 Then
                            dblCalcIncTaxOnSurCharge = dblSuur
                            BriteRexMain.blnMarginalReliefOnSurcharge = False
                        End If
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Surcharge " & dblCalcIncTaxOnSurCharge.ToString & " = Actual Surcharge " & dblSuur.ToString & " -  Marginal Relief " & dblMarginalSurCharge.ToString
                    Else
                        dblCalcIncTaxOnSurCharge = dblSuur
                        BriteRexMain.strSurchargDesc = ""
                    End If
                    ' Of all the branches, only this one clamps the returned surcharge at zero.
                    If dblCalcIncTaxOnSurCharge < 0 Then
                        dblCalcIncTaxOnSurCharge = 0
                    End If

                End If
            Else
                ' Years before 2020-21 use closed-form caps instead of recomputing special-rate
                ' parts; 2018-19 and 2019-20 split at 10,000,000.
                If strAY >= "2018-19" Then

                    If dblRetIncome > 10000000 Then
                        ' Above 10,000,000 the surcharge is 15% of the tax, capped by 10% of the
                        ' slab tax on 10,000,000 plus the excess less 30% of the excess. Example:
                        ' income 10,100,000 with 2,800,000 tax on 10,000,000: cap = 280,000 +
                        ' 70,000 = 350,000.
                        dblCalcIncTaxOnSurCharge = dblTaxAfterRebate * 0.15
                        Dim dblTax1 As Double = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, 10000000, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                        Dim dblSur As Double = dblTax1 * 0.1
                        marginalReliefCalculation = dblSur + (dblRetIncome - 10000000) - ((dblRetIncome - 10000000) * 0.3)
                        If marginalReliefCalculation < dblCalcIncTaxOnSurCharge Then
                            dblCalcIncTaxOnSurCharge = marginalReliefCalculation
                            BriteRexMain.blnMarginalReliefOnSurcharge = True
                        End If
                        ' strSCRate is 15% in this case whether or not the cap applied.
                        BriteRexMain.strSCRate = "15%"
                    Else
                        ' Up to 10,000,000 the default surcharge is capped at 70% of income above
                        ' 5,000,000; for example 5,200,000 gives a cap of 140,000. strSCRate keeps
                        ' the value set at the start, since the assignment below writes back the
                        ' same value.
                        marginalReliefCalculation = (dblRetIncome - 5000000) * 0.7
                        If marginalReliefCalculation < dblCalcIncTaxOnSurCharge Then
                            dblCalcIncTaxOnSurCharge = marginalReliefCalculation
                            BriteRexMain.blnMarginalReliefOnSurcharge = True
                            BriteRexMain.strSCRate = BriteRexMain.strSCRate
                        End If
                    End If
                ElseIf strAY >= "2014-15" Then
                    ' AY 2014-15 to 2017-18: the default surcharge is capped at 70% of income
                    ' above 10,000,000; for example 10,150,000 gives a cap of 105,000.
                    marginalReliefCalculation = (dblRetIncome - 10000000) * 0.7
                    If marginalReliefCalculation < dblCalcIncTaxOnSurCharge Then
                        dblCalcIncTaxOnSurCharge = marginalReliefCalculation
                        BriteRexMain.blnMarginalReliefOnSurcharge = True
                        BriteRexMain.strSCRate = BriteRexMain.strSCRate
                    End If

                ElseIf strAY >= "2010-11" Then
                    ' AY 2010-11 to 2013-14: no surcharge at all.
                    dblCalcIncTaxOnSurCharge = 0
                ElseIf strAY >= "2006-07" Then
                    ' AY 2006-07 to 2009-10: cap at 70% of income over 1,000,000, applied only
                    ' inside the fixed income window tested here; outside it the default stands.
                    ' When the cap wins, strSCRate shows "(Marginal Rate)".
                    If (dblRetIncome >= 1000010) And (dblRetIncome <= 1037310) Then
                        marginalReliefCalculation = (dblRetIncome - 1000000) * 0.7
                        If (marginalReliefCalculation < dblCalcIncTaxOnSurCharge) Then
                            dblCalcIncTaxOnSurCharge = marginalReliefCalculation
                            BriteRexMain.blnMarginalReliefOnSurcharge = True
                            BriteRexMain.strSCRate = "(Marginal Rate)"
                        End If
                    End If
                ElseIf (strAY = "2004-05" OrElse strAY = "2005-06") Then
                    ' AY 2004-05 and 2005-06, matched exactly: the same 70% cap over 850,000
                    ' inside its own window; for example 860,000 gives 7,000.
                    If (dblRetIncome >= 850010 And dblRetIncome <= 884170) Then
                        marginalReliefCalculation = (dblRetIncome - 850000) * 0.7
                        If (marginalReliefCalculation < dblCalcIncTaxOnSurCharge) Then
                            dblCalcIncTaxOnSurCharge = marginalReliefCalculation
                            BriteRexMain.blnMarginalReliefOnSurcharge = True
                            BriteRexMain.strSCRate = "(Marginal Rate)"
                        End If

                    End If
                ElseIf strAY = "2003-04" Then
                    ' AY 2003-04 uses 80% of income over 60,000 inside a narrow window; for
                    ' example 60,050 gives 40.
                    If (dblRetIncome >= 60010 And dblRetIncome <= 60060) Then
                        marginalReliefCalculation = ((dblRetIncome - 60000) * 0.8)
                        If (marginalReliefCalculation < dblCalcIncTaxOnSurCharge) Then
                            dblCalcIncTaxOnSurCharge = marginalReliefCalculation
                            BriteRexMain.strSCRate = "(Marginal Rate)"
                            BriteRexMain.blnMarginalReliefOnSurcharge = True
                        End If
                    End If

                ElseIf strAY = "2002-03" Then
                    ' AY 2002-03: the same 80% rule with a narrower window. Any other AY string
                    ' passes every test, and the flat default surcharge is returned.
                    If (dblRetIncome >= 60010 And dblRetIncome <= 60020) Then
                        marginalReliefCalculation = ((dblRetIncome - 60000) * 0.8)
                        If (marginalReliefCalculation < dblCalcIncTaxOnSurCharge) Then
                            dblCalcIncTaxOnSurCharge = marginalReliefCalculation
                            BriteRexMain.strSCRate = "(Marginal Rate)"
                            BriteRexMain.blnMarginalReliefOnSurcharge = True
                        End If
                    End If

                End If
            End If
        End If


        ' The value returned is the surcharge alone, possibly reduced by relief; the rate label,
        ' unrelieved surcharge, relief flag and working are left in the BriteRexMain fields set
        ' above.
        Return dblCalcIncTaxOnSurCharge

    End Function

End Module
