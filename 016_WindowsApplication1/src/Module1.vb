Imports System.Data.SqlClient

Module Module1

    ''' <summary>
    ''' Works out total income before and after deductions. dblIncomeBefDed is the sum of the
    ''' after-set-off heads plus a trust addition. dblIncome is that sum less deductions, but
    ''' deductions may only eat into normal income. Casual income, the no-deduction amount and the
    ''' 15% listed STCG are taken out before deducting and added back afterwards.
    ''' dblDeductionAmountUsed reports how much of dblDeductibleAmtTotal actually fitted.
    ''' Non-residents and foreign companies get a second pass that limits the deduction against
    ''' positive heads only. AOP/BOI with determined member shares then have interest and
    ''' remuneration removed.
    ''' </summary>
    Public Sub TakeDeductions(ByVal strAssesseeResStatus As String,
                              ByVal strAssesseeStatus As String,
                              ByVal dblListedSecu15PerTaxSTCG As Double,
                              ByVal dblSalaryIncomeAftCurrSetoff As Double,
                              ByVal dblNetHPIncomeAftSetoff As Double,
                              ByVal dblBussIncomeAftSetoff As Double,
                              ByVal dblSpeculationProfitAftSetoff As Double,
                              ByVal dblSTCGIncomeAftSetoff As Double,
                              ByVal dblTotalOthIncomeAftSetoff As Double,
                              ByVal dblCasualIncome As Double,
                              ByVal dblRaceHorsesProfitAftSetoff As Double,
                              ByVal dblTotalOthPerIncome As Double,
                              ByVal dblOthTotalNRIIncome As Double,
                              ByVal dblDeductibleAmtTotal As Double,
                              ByVal dblNetHPIncome As Double,
                              ByVal dblOthSrcAftIntHeadSetOff As Double,
                              ByRef dblIncomeBefDed As Double,
                              ByRef dblIncome As Double,
                              ByRef dblDeductionAmountUsed As Double,
                              Optional ByVal dblAOPTrustAdditionAmt As Double = 0.0,
                              Optional ByVal dblBussIncome As Double = 0.0,
                              Optional ByVal dblBPIncomeTrust As Double = 0.0,
                              Optional ByVal blnAOPBOIMemSharesDetermined As Boolean = False,
                              Optional ByVal dblAOPInterestTotal As Double = 0.0,
                              Optional ByVal dblAOPRemunerationTotal As Double = 0.0,
                              Optional ByVal dblAOPTrustDeductionAmt As Double = 0.0,
                              Optional ByVal dblSpecifiedProfitAftSetoff As Double = 0,
                              Optional ByVal dblNoDectionIncome As Double = 0)

        ' Only after-set-off figures enter this sum. dblNetHPIncome, dblBussIncome and
        ' dblOthSrcAftIntHeadSetOff are used later, in the non-resident pass, to pick out losses.
        ' dblNoDectionIncome is included here but is kept away from deductions below.
        dblIncomeBefDed = dblSalaryIncomeAftCurrSetoff +
                dblNetHPIncomeAftSetoff +
                dblBussIncomeAftSetoff +
                dblSpeculationProfitAftSetoff +
                dblSpecifiedProfitAftSetoff +
                dblSTCGIncomeAftSetoff +
                dblTotalOthIncomeAftSetoff +
                dblCasualIncome +
                dblRaceHorsesProfitAftSetoff + dblNoDectionIncome

        ' Both trust amounts are reset to zero here, so the values a caller passes for them do not
        ' affect the result. The only addition is the positive excess of dblBussIncome over
        ' dblBPIncomeTrust, rounded. For example, business income 180000 against trust business
        ' income 150000 adds 30000; with trust income 200000 nothing is added.
        dblAOPTrustAdditionAmt = 0
        dblAOPTrustDeductionAmt = 0
        dblAOPTrustAdditionAmt = dblAOPTrustAdditionAmt +
            Math.Round(IIf((dblBussIncome - Val(dblBPIncomeTrust)) > 0,
                           dblBussIncome - Val(dblBPIncomeTrust),
                            0))
        ' The deduction amount is zero at this point, so this step only adds the trust excess to
        ' the income before deductions.
        dblIncomeBefDed = dblIncomeBefDed +
                   dblAOPTrustAdditionAmt - dblAOPTrustDeductionAmt


        Dim dblLisSec15STCGDedAfabout30 As Double
        ' The STCG that receives 15% treatment is the smaller of total STCG after set-off and
        ' listed-securities STCG. Listed STCG therefore never exceeds what is left of STCG after
        ' losses. For example, STCG 80000 with listed STCG 120000 gives 80000. A negative STCG
        ' total is clipped to zero wherever this value is used below.
        dblLisSec15STCGDedAfabout30 = IIf(dblSTCGIncomeAftSetoff < dblListedSecu15PerTaxSTCG,
                                          dblSTCGIncomeAftSetoff,
                                          dblListedSecu15PerTaxSTCG)
        'CasualIncome,NormalInc

        dblIncome = dblIncomeBefDed

        ' With a negative total nothing is deducted: dblIncome stays equal to dblIncomeBefDed, and
        ' dblDeductionAmountUsed keeps whatever the caller passed in, unless the non-resident pass
        ' below changes it.
        If dblIncomeBefDed >= 0 Then
            ' Normal income is total income minus casual income, the no-deduction amount, the 15%
            ' STCG and the deductions. For example, total 500000, casual 50000, 15% STCG 100000
            ' and deductions 400000 give -50000. The deduction used then becomes 400000 - 50000 =
            ' 350000, income is floored at 0, and 150000 is added back, so dblIncome is 150000.
            dblIncome = (dblIncomeBefDed - dblCasualIncome - dblNoDectionIncome) -
             IIf(dblLisSec15STCGDedAfabout30 < 0, 0, dblLisSec15STCGDedAfabout30) -
             dblDeductibleAmtTotal

            ' If the deductions fit inside normal income they are used in full.
            If dblIncome >= 0 Then
                dblDeductionAmountUsed = dblDeductibleAmtTotal
            Else
                ' If the deductions exceed normal income, dblIncome is negative by exactly the
                ' excess. Adding it trims the used amount to the normal income that was available,
                ' so the used deduction never exceeds what could absorb it.
                dblDeductionAmountUsed = dblDeductibleAmtTotal + dblIncome
            End If
            ' Negative normal income is floored at zero before the excluded items come back. A
            ' surplus deduction therefore cannot reduce casual income, the no-deduction amount or
            ' the 15% STCG.
            dblIncome = IIf(dblIncome < 0, 0, dblIncome)
            dblIncome = dblIncome +
             IIf(dblLisSec15STCGDedAfabout30 < 0, 0, dblLisSec15STCGDedAfabout30) +
              dblCasualIncome + dblNoDectionIncome

            'checking Normal Income after deduction is >0 than 
            'adjusting deduction adjustment for NRI,foriegn comp

            'redeuction has non Resident or foreign comp
        End If
        ' Second pass for non-residents and foreign companies. The deduction is checked again
        ' against a total made only of positive heads, and dblIncome rises by however much the
        ' used deduction shrinks. Or evaluates both tests, and either one is enough to enter.
        If strAssesseeResStatus = "Non-Resident" Or strAssesseeStatus = "Foreign Company" Then
            ' Snapshot of the first-pass deduction, held as a Long so any fraction is rounded
            ' away. Its difference from the recomputed figure is what gets added to dblIncome at
            ' the end of this block.
            Dim dblOthIncome As Long = dblDeductionAmountUsed
            Dim dblNormalIncome As Double
            Dim dblTotalIncome As Double
            ' Positive heads only, with salary and casual income taken as they are, less NRI
            ' income. Subtracting the negative parts of dblNetHPIncome, dblBussIncome and
            ' dblOthSrcAftIntHeadSetOff adds their size back. For example, salary 400000, business
            ' after set-off 100000, NRI income 50000 and a house-property loss of -30000 give
            ' 400000 + 100000 - 50000 + 30000 = 480000.
            dblTotalIncome = (dblSalaryIncomeAftCurrSetoff + dblCasualIncome) +
                     IIf(dblNetHPIncomeAftSetoff > 0, dblNetHPIncomeAftSetoff, 0) +
                    IIf(dblBussIncomeAftSetoff > 0, dblBussIncomeAftSetoff, 0) +
                    IIf(dblSpeculationProfitAftSetoff > 0, dblSpeculationProfitAftSetoff, 0) +
                    IIf(dblSTCGIncomeAftSetoff > 0, dblSTCGIncomeAftSetoff, 0) +
                    IIf(dblRaceHorsesProfitAftSetoff > 0, dblRaceHorsesProfitAftSetoff, 0) +
                    IIf(dblTotalOthPerIncome > 0, dblTotalOthPerIncome, 0) -
                     dblOthTotalNRIIncome - IIf(dblNetHPIncome < 0, dblNetHPIncome, 0) _
                     - IIf(dblBussIncome < 0, dblBussIncome, 0) _
                     - IIf(dblOthSrcAftIntHeadSetOff < 0, dblOthSrcAftIntHeadSetOff, 0)

            dblLisSec15STCGDedAfabout30 = IIf(dblSTCGIncomeAftSetoff < dblListedSecu15PerTaxSTCG,
                                              dblSTCGIncomeAftSetoff,
                                              dblListedSecu15PerTaxSTCG)

            ' The normal income for this pass is the smaller of the first-pass total before
            ' deductions and the positive-heads total.
            If dblIncomeBefDed < dblTotalIncome Then
                dblNormalIncome = dblIncomeBefDed
            Else
                dblNormalIncome = dblTotalIncome
            End If

            ' The deduction is re-checked only when this normal income is non-negative. Casual
            ' income, the 15% STCG and the deduction already used come off it. For example, normal
            ' income 480000 with no casual income or STCG and a used deduction of 500000 gives
            ' -20000.
            If dblNormalIncome >= 0 Then
                dblNormalIncome = dblNormalIncome - dblCasualIncome -
                            dblLisSec15STCGDedAfabout30 - dblDeductionAmountUsed

                If dblNormalIncome >= 0 Then
                Else
                    ' When the check goes negative, the used deduction is reset to the full
                    ' dblDeductibleAmtTotal plus the shortfall. In the example above it becomes
                    ' dblDeductibleAmtTotal - 20000. A non-negative result leaves the first-pass
                    ' figure unchanged.
                    dblDeductionAmountUsed = dblDeductibleAmtTotal + dblNormalIncome
                End If
            End If

            ' Adds back the deduction that no longer applies. For example, if the first pass used
            ' 350000 and this pass 300000, dblIncome rises by 50000; if nothing changed, the
            ' difference is zero and dblIncome is untouched.
            dblIncome = dblIncome + (dblOthIncome - dblDeductionAmountUsed)
        End If

        ' AOP and BOI whose member shares are determined have interest and remuneration to members
        ' removed from the result, floored at zero.
        If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            If blnAOPBOIMemSharesDetermined Then
                Dim dblAOPBOINorIncme As Double = dblIncome - (dblAOPInterestTotal + dblAOPRemunerationTotal)
                dblAOPBOINorIncme = IIf(dblAOPBOINorIncme > 0, dblAOPBOINorIncme, 0)
                ' FormatNumber with no decimals and grouped digits produces text that is converted
                ' back to Double on assignment, so the stored income is a whole number.
                dblIncome = FormatNumber(dblAOPBOINorIncme, 0, True, False, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Turns total income into tax. It finds the basic-exemption threshold for the year and person
    ''' and splits income into dblRegularIncome, taxed at slab or flat rates, and amounts taxed at
    ''' special rates. It taxes the regular part by assessee status, adds the special-rate taxes,
    ''' and applies the rebate; every result leaves through ByRef parameters. dblTaxOnReturnedIncome
    ''' adds dblLTCGTax to the tax on total income, and dblTaxAftRebate removes dblRebate87A from
    ''' that. dblTaxExcluding44AD repeats the regular-tax step on income less dbl44ADIncomeConsider.
    ''' It reads form controls and shared flags as well as its parameters.
    ''' </summary>
    Public Sub CalculateTax(ByVal strAY As String,
                            ByVal strAssesseeResStatus As String,
                            ByVal strAssesseeStatus As String,
                                ByVal dblIncome As Double,
                                ByRef dblRegularIncome As Double,
                                ByVal dblCasualIncome As Double,
                                ByVal dblListedSecu15PerTaxSTCG As Double,
                                ByVal dblListedSecu15STCGAftSetoff As Double,
                                ByVal dblLTCG10AftSetoff As Double,
                                ByVal dblLTCG20AftSetoff As Double,
                                ByVal dblSTCGIncomeAftSetoff As Double,
                                ByVal dblNetHPIncome As Double,
                                ByVal dblBussIncome As Double,
                                ByVal dblOthSrcAftIntHeadSetOff As Double,
                                ByVal dblOthTotalNRIIncome As Double,
                                ByVal dblAgri As Double,
                                ByVal dblLTCGTax As Double,
                                ByVal dblMaxMarginalIncome As Double,
                                ByVal dblGrossTotalIncome As Double,
                                ByVal dblDeductionAmountUsed As Double,
                                ByVal dblAMTBookProfit As Double,
                                ByVal dblAMTDeduction10A As Double,
                                ByVal dblAMTDeductionChapVI As Double,
                                ByRef dblRegularTax As Double,
                                ByRef dblSTCG15PerTax As Double,
                                ByRef dbl115BBCIncome As Double,
                                ByRef dbl115BBCTax As Double,
                                ByRef dblNRIIncome As Double,
                                ByRef dblMaxMarginalTax As Double,
                                ByRef dblTaxOnTotalIncome As Double,
                                ByRef dblTaxOnReturnedIncome As Double,
                                ByRef dblTaxAftRebate As Double, '=TaxOnTotalIncome(+)agri(+)LTCGTax
                                ByRef strMATAMT As String,
                                ByRef dblRebate87A As Double,
                                ByRef dblSTCG15PerIncome As Double,
                                ByRef dblSTCGIncomeAftSetoff30 As Double,
                                Optional ByVal dblMAT As Double = 0,
                                Optional ByVal dblAOPInterestTotal As Double = 0,
                                Optional ByVal dblAOPRemunerationTotal As Double = 0,
                                Optional ByVal blnAOPMaxMarginalRate As Boolean = False,
                                Optional ByVal blnAOPTrustOtherIncomeHead As Boolean = False,
                                Optional ByVal blnAOPBOIMemSharesDetermined As Boolean = False,
                                Optional ByVal dblAnonymousDonation As Double = 0,
                                Optional ByVal dblNRITax As Double = 0,
                                Optional ByVal blnAOPTaxedAtIndividaulRate As Boolean = False,
                                Optional ByVal dbl44ADIncomeConsider As Double = 0,
                                Optional ByRef dblTaxExcluding44AD As Double = 0,
                                Optional ByRef dbl115BBDIncome As Double = 0,
                                Optional ByRef dbl115BBDAIncome As Double = 0,
                                Optional ByRef dbl115BBEIncome As Double = 0,
                                Optional ByRef dbl115BBFIncome As Double = 0,
                                Optional ByRef dbl115A1bA As Double = 0,
                                Optional ByRef dbl115EAIncome As Double = 0,
                                Optional ByRef dbl115BBGIncome As Double = 0,
                                Optional ByRef dblincDTAA As Double = 0,
                                Optional ByRef dblincDTAATax As Double = 0,
                                Optional ByVal dblDividendIncomeNonRes As Double = 0,
                                Optional ByVal dblVDA As Double = 0)


        'if HUF dont apply basic exemption limit for
        'Senior citizen and very senior citizen

        'dblOthSrcAftIntHeadsetOff is also consider as net loss while applying basic exemption limit
        '31.03.2021 END

        Dim dblSlabIncome As Long
        ' Taken from the row's Slab3Rate and used as a flat rate for Local Authority and for
        ' trusts that use the maximum-marginal-rate option.
        Dim dblAssRateIfNetLoss As Double
        ' Stays empty unless the assessee is an Individual with a date of birth that parses.
        ' CategoryCode then supplies the code compared with "V" and "S" below and passed on to
        ' CalcIndividualTax.
        Dim StrCheck As String = ""
        ' CheckSeniorCitizen receives the first four characters of strAY, the starting year, and
        ' the date-of-birth text from frmAssesseeIndex.
        If strAssesseeStatus = "Individual" And IsDate(frmAssesseeIndex.txtDOB.Text) Then
            CheckSeniorCitizen(Left(strAY, 4), frmAssesseeIndex.txtDOB.Text)
            StrCheck = CategoryCode()
        Else
            ' Other statuses, or a date that does not parse, clear both shared senior flags, so
            ' values left by an earlier assessee do not persist.
            blnSeniorCitizen = False
            blnVerySeniorCitizen = False
        End If

        Dim drTaxRate As DataRow()
        Dim dblSpecSTCGRate As Double = 0
        ' Looks up the rate row for the year. drTaxRate(0) is read without checking the array
        ' length, and this method has no error handler, so a year with no row throws.
        drTaxRate = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        If drTaxRate(0).ItemArray.Length > 0 Then
            ' dblSlabIncome is the basic-exemption threshold used throughout this method. The row
            ' value is the default, and the overrides below replace it for resident individuals.
            ' It is a Long, so the threshold is always whole.
            dblSlabIncome = drTaxRate(0).Item("Slab1Income")
            dblAssRateIfNetLoss = Val(drTaxRate(0).Item("Slab3Rate"))
            ' FirmRate is the flat rate for firms and for companies without a special option. It
            ' also applies to trusts with chk30 ticked and, through CalculateAOPTax, to AOP/BOI
            ' taxed at a flat rate.
            dblSpecSTCGRate = Val(drTaxRate(0).Item("FirmRate"))
            '01-04-2020
            If (strAssesseeResStatus <> "Non-Resident") And (strAssesseeStatus = "Individual") Then
                ' Female overrides run first and senior overrides after them, so a senior woman
                ' ends with the senior threshold. Years compare as text: "2014-15" is below
                ' "2015-16" and not below "2013-14", so it gives 200000. Years before "2006-07"
                ' keep the row value.
                If strGender = "Female" Then
                    If strAY >= "2015-16" Then
                        dblSlabIncome = 250000
                    ElseIf strAY >= "2013-14" Then
                        dblSlabIncome = 200000
                    ElseIf strAY >= "2010-11" Then
                        dblSlabIncome = 190000
                    ElseIf strAY >= "2009-10" Then
                        dblSlabIncome = 180000
                    ElseIf strAY >= "2008-09" Then
                        dblSlabIncome = 145000
                    ElseIf strAY >= "2006-07" Then
                        dblSlabIncome = 135000
                    End If
                End If
                ' Under the new regime both senior codes fall back to 250000. Under the old regime
                ' "V" gets 500000 and "S" gets a threshold by year, for example 300000 from
                ' 2015-16 onward and 225000 for 2009-10.
                If StrCheck = "V" Then
                    If blnNewTaxRegime Then
                        dblSlabIncome = 250000
                    Else
                        dblSlabIncome = 500000
                    End If
                ElseIf StrCheck = "S" Then
                    If blnNewTaxRegime Then
                        dblSlabIncome = 250000
                    Else
                        If strAY >= "2015-16" Then
                            dblSlabIncome = 300000
                        ElseIf strAY = "2014-15" Then
                            dblSlabIncome = 250000
                        ElseIf strAY >= "2012-13" Then
                            dblSlabIncome = 250000
                        ElseIf strAY >= "2011-12" Then
                            dblSlabIncome = 240000
                        ElseIf strAY >= "2010-11" Then
                            dblSlabIncome = 240000
                        ElseIf strAY >= "2009-10" Then
                            dblSlabIncome = 225000
                        ElseIf strAY >= "2008-09" Then
                            dblSlabIncome = 195000
                        ElseIf strAY >= "2006-07" Then
                            dblSlabIncome = 185000
                        End If
                    End If
                End If
            End If
        End If

        ' Reset before the trust branch may set them, so a status without anonymous donations
        ' always reports zero for both.
        dbl115BBCIncome = 0
        dbl115BBCTax = 0

        ' Regular income excludes every amount taxed at its own rate further down: casual income,
        ' the 115BB*, 115A1bA and 115EA items, DTAA income, non-resident dividends and VDA. A
        ' negative result is floored at zero. For example, income 900000 with casual 100000 and
        ' VDA 50000 leaves 750000.
        dblRegularIncome = dblIncome - dblCasualIncome - dbl115BBDIncome - dbl115BBDAIncome - dbl115BBEIncome - dbl115BBFIncome - dbl115A1bA - dbl115EAIncome - dbl115BBGIncome - dblincDTAA - dblDividendIncomeNonRes - dblVDA
        dblRegularIncome = IIf(dblRegularIncome > 0, dblRegularIncome, 0)

        'group slab income>0

        dblSTCG15PerTax = 0
        ' Statuses other than Individual and HUF always take this branch. Individuals and HUFs
        ' take it only when income plus 20% LTCG, or 20% LTCG alone, is above the threshold.
        ' Otherwise the 15% STCG is taxed below only for non-residents.
        If (strAssesseeStatus <> "Individual" And strAssesseeStatus <> "HUF") Or dblIncome + dblLTCG20AftSetoff > dblSlabIncome Or dblLTCG20AftSetoff > dblSlabIncome Then
            'condition change for multiple 115AD added on 02.01.2018
            If dblListedSecu15PerTaxSTCG > 0 Then       '--changes--
                ' The 15% STCG is capped at total STCG after set-off and removed from regular
                ' income, so that part is taxed once, at 15%.
                dblListedSecu15STCGAftSetoff = IIf(dblListedSecu15PerTaxSTCG < dblSTCGIncomeAftSetoff, dblListedSecu15PerTaxSTCG, dblSTCGIncomeAftSetoff)
                dblRegularIncome = dblRegularIncome - dblListedSecu15STCGAftSetoff

                ' Trusts and artificial juridical persons not taxed at individual rates skip the
                ' threshold adjustment. Every other status that can use a basic exemption goes on
                ' to try it.
                If (strAssesseeStatus = "AOP(Trust)" Or
                strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or
                strAssesseeStatus = "Artificial Juridical Person") And blnAOPTaxedAtIndividaulRate = False Then
                Else
                    If strAssesseeStatus = "Individual" Or
                strAssesseeStatus = "HUF" Or
                strAssesseeStatus = "AOP(Trust)" Or
                strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or
                strAssesseeStatus = "Artificial Juridical Person" Or
                blnAOPTaxedAtIndividaulRate Then '30.03.2020 orchanges
                        '06.06.2020
                        If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR" Then
                            ' Residents whose regular income plus LTCG falls short of the
                            ' threshold set the unused part against the 15% STCG. For example,
                            ' threshold 250000 with regular income 150000 and no LTCG leaves
                            ' 100000, so STCG of 200000 is taxed on 100000, giving 15000. A
                            ' shortfall larger than the STCG floors it at zero.
                            If dblRegularIncome + dblLTCG10AftSetoff + dblLTCG20AftSetoff < dblSlabIncome Then
                                dblListedSecu15STCGAftSetoff = dblListedSecu15STCGAftSetoff - (dblSlabIncome - (dblRegularIncome + dblLTCG10AftSetoff + dblLTCG20AftSetoff))
                                If dblListedSecu15STCGAftSetoff < 0 Then dblListedSecu15STCGAftSetoff = 0

                            End If
                        End If

                    End If
                End If

                ' Tax on the 15% STCG. It stays unrounded until it is rounded once after the
                ' status cases.
                dblSTCG15PerTax = dblListedSecu15STCGAftSetoff * 0.15
            End If      '--changes--
        Else
            ' Individuals and HUFs under the threshold: non-residents with positive income still
            ' pay 15% on the full STCG, with no exemption offset.
            If (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") And strAssesseeResStatus = "Non-Resident" Then
                If dblIncome > 0 Then
                    If dblListedSecu15PerTaxSTCG > 0 Then
                        dblListedSecu15STCGAftSetoff = IIf(dblListedSecu15PerTaxSTCG < dblSTCGIncomeAftSetoff, dblListedSecu15PerTaxSTCG, dblSTCGIncomeAftSetoff)
                        dblRegularIncome = dblRegularIncome - dblListedSecu15STCGAftSetoff
                        dblSTCG15PerTax = dblListedSecu15STCGAftSetoff * 0.15
                    End If
                End If
            Else
                ' Residents under the threshold only have the STCG removed from regular income,
                ' using the dblListedSecu15STCGAftSetoff passed in. No 15% tax is computed, so
                ' dblSTCG15PerTax stays zero.
                If (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") And dblListedSecu15STCGAftSetoff > 0 Then
                    dblRegularIncome = dblRegularIncome - dblListedSecu15STCGAftSetoff
                End If
            End If
        End If


        ' Trusts flagged with blnAOPTrustOtherIncomeHead pay 30% on anonymous donations as 115BBC
        ' tax. For example, donations of 100000 give 30000; zero donations leave the tax at zero.
        If (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") And blnAOPTrustOtherIncomeHead Then
            dbl115BBCIncome = Val(dblAnonymousDonation)
            If dbl115BBCIncome > 0 Then dbl115BBCTax = dbl115BBCIncome * 0.3
        End If

        ' For statuses other than foreign companies this split runs only when total income exceeds
        ' the threshold. Otherwise dblNRIIncome and dblNRITax keep the values passed in.
        If strAssesseeStatus <> "Foreign Company" Then
            If dblIncome > dblSlabIncome Then
                ' NRI income is dblOthTotalNRIIncome reduced by any losses in house property,
                ' business or other sources. Each loss is negative, so adding it lowers the total.
                ' For example, NRI income 300000 with a business loss of -50000 gives 250000.
                dblNRIIncome = (IIf(dblNetHPIncome < 0, dblNetHPIncome, 0) +
                                IIf(dblBussIncome < 0, dblBussIncome, 0) +
                                    IIf(dblOthSrcAftIntHeadSetOff < 0, dblOthSrcAftIntHeadSetOff, 0) + dblOthTotalNRIIncome)
                If dblNRIIncome > 0 Then
                    ' Positive NRI income leaves regular income and is taxed at 20%.
                    dblRegularIncome = dblRegularIncome - dblNRIIncome
                    If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate Then   '31.03.2020 --changes --
                        ' For statuses with a basic exemption, regular income left below the
                        ' threshold moves the unused exemption onto NRI income. For example,
                        ' threshold 250000 and regular income 200000 reduce NRI income by 50000,
                        ' and only a positive remainder is taxed.
                        If dblRegularIncome < dblSlabIncome Then dblNRIIncome = dblNRIIncome - (dblSlabIncome - dblRegularIncome)     '31.03.2020 third point

                    End If
                    If dblNRIIncome > 0 Then
                        dblNRITax = dblNRIIncome * 0.2
                    End If
                Else
                    dblNRITax = 0
                    dblNRIIncome = 0
                End If
            End If
        Else
            ' Foreign companies get the same NRI split at 20% on every call, with no threshold
            ' test and no exemption offset.
            If strAssesseeStatus = "Foreign Company" Then
                dblNRIIncome = IIf(dblNetHPIncome < 0, dblNetHPIncome, 0) _
                        + IIf(dblBussIncome < 0, dblBussIncome, 0) _
                        + IIf(dblOthSrcAftIntHeadSetOff < 0, dblOthSrcAftIntHeadSetOff, 0) + dblOthTotalNRIIncome
                If dblNRIIncome > 0 Then
                    dblRegularIncome = dblRegularIncome - dblNRIIncome
                    If dblNRIIncome > 0 Then
                        dblNRITax = dblNRIIncome * 0.2
                    End If
                Else
                    dblNRITax = 0
                    dblNRIIncome = 0
                End If
            End If
        End If



        Dim dblTaxExemptInc As Double
        Dim dblSurcharge As Double = 0
        '26-06-2020()
        dblTaxExemptInc = BriteRexMain.RoundNumberToNearest10(dblRegularIncome)
        dblRegularIncome = dblTaxExemptInc
        ' dblSurcharge here holds regular income less dbl44ADIncomeConsider. Each status branch
        ' taxes it alongside the regular figure to produce dblTaxExcluding44AD.
        dblSurcharge = BriteRexMain.RoundNumberToNearest10(dblRegularIncome - dbl44ADIncomeConsider)

        ' A status not listed here leaves dblRegularTax and dblTaxExcluding44AD as they came in,
        ' before the floor at zero below.
        Select Case strAssesseeStatus
            Case "Individual", "HUF", "Artificial Juridical Person"
                ' Slab tax is the difference of two slab calculations, one on income plus
                ' agricultural income and one on the threshold plus agricultural income.
                ' Agricultural income above 5000 only lifts income into higher bands. For example,
                ' if dblSlabIncome is 300000 under the 2024-25 new regime, income 800000 with
                ' agriculture 100000 gives 45000 - 5000 = 40000, against 35000 without it.
                dblTaxExcluding44AD = CalcIndividualTax(strAY, strAssesseeResStatus, dblSurcharge + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, dblSlabIncome + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender)
                dblRegularTax = CalcIndividualTax(strAY, strAssesseeResStatus, dblTaxExemptInc + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, dblSlabIncome + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender)
            Case "AOP(Trust)", "Private Discretionary Trust", "Society Regd under Societies Regd Act", "Trust/Institution Regd u/s 12A"
                ' With chkMMR ticked, dblMaxMarginalIncome is taxed flat at dblAssRateIfNetLoss
                ' and only the rest goes through slabs. With chk30 ticked everything is taxed at
                ' FirmRate. Otherwise these statuses use the same slab-difference method as
                ' individuals.
                If frmAssesseeIndex.chkMMR.Checked = True Then
                    dblMaxMarginalTax = Math.Round(dblMaxMarginalIncome * dblAssRateIfNetLoss)
                    dblTaxExcluding44AD = dblMaxMarginalTax + CalcIndividualTax(strAY, strAssesseeResStatus, (dblSurcharge - dblMaxMarginalIncome) + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, dblSlabIncome + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender)
                    dblRegularTax = dblMaxMarginalTax + CalcIndividualTax(strAY, strAssesseeResStatus, (dblTaxExemptInc - dblMaxMarginalIncome) + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, dblSlabIncome + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender)
                Else
                    If frmAssesseeIndex.chk30.Checked = True Then
                        dblTaxExcluding44AD = Math.Round(dblSurcharge * dblSpecSTCGRate)
                        dblRegularTax = Math.Round(dblTaxExemptInc * dblSpecSTCGRate)
                    Else
                        dblTaxExcluding44AD = CalcIndividualTax(strAY, strAssesseeResStatus, dblSurcharge + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, dblSlabIncome + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender)
                        dblRegularTax = CalcIndividualTax(strAY, strAssesseeResStatus, dblTaxExemptInc + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, dblSlabIncome + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate(0), StrCheck, strGender)
                    End If
                End If
            Case "Firm", "Professional Firm", "Unregistered Firm", "Private Company", "Public Company", "Limited Liability Firm"
                ' Cases are tried in order, so Is >= "2020-21" must come before Is >= "2018-19".
                ' Years below "2017-18" reach Case Else and the FirmRate.
                Select Case strAY
                    Case Is >= "2020-21"
                        ' From 2020-21 companies are taxed according to flags: blnTurnOver or the
                        ' 115BA option at 25%, 115BAA at 22%, 115BAB with a business split,
                        ' otherwise FirmRate. blnTurnOver is tested first, so it takes precedence
                        ' over any str115BA value. Firms of every kind fall to the FirmRate
                        ' branch.
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = True Then
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.25)
                            dblRegularTax = Math.Round(dblTaxExemptInc * 0.25) '5-04-2019
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BA" Then
                            '30-03-2020
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.25)
                            dblRegularTax = Math.Round(dblTaxExemptInc * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BAA" Then
                            '30-03-2020
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.22)
                            dblRegularTax = Math.Round(dblTaxExemptInc * 0.22)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BAB" Then
                            '30-03-2020 ---changes --
                            If dblBussIncome > 0 Then
                                ' Under 115BAB the part of income up to dblBussIncome is taxed at
                                ' 15% and the rest at 22%, and both totals here are computed from
                                ' dblSurcharge. For example, income 1000000 with business income
                                ' 600000 gives 600000 at 15% = 90000 plus 400000 at 22% = 88000,
                                ' so 178000.
                                If (dblSurcharge - dblBussIncome) > 0 Then
                                    Dim dblNonBussIncome As Double = dblSurcharge - dblBussIncome
                                    Dim dblBussinessIncome115bab As Double = dblSurcharge - dblNonBussIncome
                                    dblTaxExcluding44AD = Math.Round(dblBussinessIncome115bab * 0.15)
                                    dblRegularTax = Math.Round(dblBussinessIncome115bab * 0.15)
                                    dblTaxExcluding44AD = dblTaxExcluding44AD + Math.Round(dblNonBussIncome * 0.22)
                                    dblRegularTax = dblRegularTax + Math.Round(dblNonBussIncome * 0.22)
                                Else
                                    ' Business income at least equal to the whole income:
                                    ' everything is taxed at 15%.
                                    dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.15)
                                    dblRegularTax = Math.Round(dblTaxExemptInc * 0.15)
                                End If
                            Else
                                ' No positive business income: everything is taxed at 22%.
                                dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.22)
                                dblRegularTax = Math.Round(dblTaxExemptInc * 0.22)
                            End If
                        Else
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * dblSpecSTCGRate)
                            dblRegularTax = Math.Round(dblTaxExemptInc * dblSpecSTCGRate)
                        End If
                    Case Is >= "2018-19"
                        ' For 2018-19 and 2019-20, str115BA is compared with the text "True", not
                        ' with the section codes used from 2020-21.
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = True Then
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.25)
                            dblRegularTax = Math.Round(dblTaxExemptInc * 0.25) '5-04-2019
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "True" Then
                            '30-03-2020
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.25)
                            dblRegularTax = Math.Round(dblTaxExemptInc * 0.25)
                        Else
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * dblSpecSTCGRate)
                            dblRegularTax = Math.Round(dblTaxExemptInc * dblSpecSTCGRate)
                        End If
                    ' In 2017-18 the 115BA flag is tested before turnover, the reverse of later
                    ' years, and turnover gives 29%.
                    Case "2017-18"
                        '7-07-2018 financeact2018
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "True" Then
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.25)
                            dblRegularTax = Math.Round(dblTaxExemptInc * 0.25)  '7-04-2018
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = True Then
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * 0.29)
                            dblRegularTax = Math.Round(dblTaxExemptInc * 0.29)      '7-04-2018
                        Else
                            dblTaxExcluding44AD = Math.Round(dblSurcharge * dblSpecSTCGRate)

                            dblRegularTax = Math.Round(dblTaxExemptInc * dblSpecSTCGRate)
                        End If
                    Case Else
                        dblTaxExcluding44AD = Math.Round(dblSurcharge * dblSpecSTCGRate)

                        ' 04.04.2019
                        dblRegularTax = Math.Round(dblTaxExemptInc * dblSpecSTCGRate)


                End Select

            Case "Foreign Company"
                ' Foreign companies pay a flat 40% on regular income. dblTaxExcluding44AD is not
                ' set in this case and keeps the value passed in, floored at zero below.
                dblRegularTax = Math.Round(dblTaxExemptInc * 0.4)
            Case "AOP", "BOI"
                ' CalculateAOPTax receives the threshold and FirmRate. It also records on
                ' frmTaxDetail whether slab rates were used, and CalcSC reads that record for AOP
                ' surcharge.
                dblRegularTax = CalculateAOPTax(dblRegularTax, dblTaxExemptInc, dblSpecSTCGRate, dblSlabIncome, dblAgri, StrCheck, drTaxRate(0))
            Case "Co-operative Society", "Co-operative Bank"
                ' Co-operatives from 2021-22 under the new regime pay a flat 22%. Otherwise they
                ' use the co-operative slab columns of the rate row.
                If strAY >= "2021-22" And blnNewTaxRegime Then
                    dblRegularTax = CalcCoOpSocityNewRegimTax(dblTaxExemptInc)
                Else

                    dblRegularTax = CalcCoOpSocityTax(dblTaxExemptInc, drTaxRate(0))
                End If
            Case "Local Authority"
                ' Local authorities pay the row's Slab3Rate flat on regular income.
                dblRegularTax = Math.Round(dblTaxExemptInc * dblAssRateIfNetLoss)
        End Select
        ' Negative tax is floored at zero. The slab difference can produce it when the threshold
        ' is taxed more than the income, for instance when income lies below the threshold.
        dblRegularTax = IIf(dblRegularTax > 0, dblRegularTax, 0)
        dblTaxExcluding44AD = IIf(dblTaxExcluding44AD > 0, dblTaxExcluding44AD, 0)

        ' A positive dblMaxMarginalIncome skips the adjustment below entirely.
        If dblMaxMarginalIncome > 0 Then

        ElseIf strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then

            Dim dblAOPBOINorIncme As Double
            ' AOP/BOI with determined member shares report regular income net of interest and
            ' remuneration, floored at zero. This changes only the reported income, because
            ' dblRegularTax is already fixed by this point.
            If blnAOPBOIMemSharesDetermined Then
                dblAOPBOINorIncme = 0
                dblAOPBOINorIncme = dblRegularIncome - (dblAOPInterestTotal + dblAOPRemunerationTotal)
                dblAOPBOINorIncme = IIf(dblAOPBOINorIncme > 0, dblAOPBOINorIncme, 0)
                dblRegularIncome = dblAOPBOINorIncme
            End If
        Else
            dblRegularIncome = dblRegularIncome
            dblRegularTax = dblRegularTax
        End If

        ' The 15% STCG tax is rounded once here, before it enters the totals.
        dblSTCG15PerTax = Math.Round(dblSTCG15PerTax) '01.04.2020
        ' Resident and Non-Resident take this branch. Every other residential status, R-NOR
        ' included, takes the Else branch, which also adds dblNRITax.
        If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "Non-Resident" Then
            If strAssesseeResStatus = "Resident" Then

                ' Special-rate taxes are added on top: casual 30%, the 15% STCG, 115BBC, 115BBD
                ' 15%, 115BBDA 10%, 115BBE 60%, 115BBF, 115A1bA and 115BBG 10%, 115EA 20%, DTAA
                ' tax, 30% STCG, non-resident dividends 20% and VDA 30%. Residents add them onto
                ' the already computed dblTaxExcluding44AD.
                dblTaxExcluding44AD = dblTaxExcluding44AD + dblCasualIncome * 0.3 +
                                  IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) + dbl115BBCTax +
                                  Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115BBGIncome * 0.1) + Math.Round(dbl115EAIncome * 0.2) + dblincDTAATax +
                                  Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) +
                                  Math.Round(dblDividendIncomeNonRes * 0.20) +
                                  Math.Round(dblVDA * 0.3)

            Else        '03.04.2020-09.04.2020
                '03.04.2020
                dblTaxExcluding44AD = dblRegularTax + dblCasualIncome * 0.3 +
                                   IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) + dbl115BBCTax +
                                   Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115EAIncome * 0.2) + Math.Round(dbl115BBGIncome * 0.1) + dblincDTAATax +
                               Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) +
                               Math.Round(dblDividendIncomeNonRes * 0.20) +
                               Math.Round(dblVDA * 0.3)

            End If


            ' Every special-rate part is rounded on its own except casual income at 30%, which is
            ' rounded only with the whole total below.
            dblTaxOnTotalIncome = dblRegularTax + dblCasualIncome * 0.3 +
                               IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) + dbl115BBCTax +
                               Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115EAIncome * 0.2) + Math.Round(dbl115BBGIncome * 0.1) + dblincDTAATax +
                               Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) +
                               Math.Round(dblDividendIncomeNonRes * 0.20) +
                               Math.Round(dblVDA * 0.3)

        Else
            '01-04-2020
            dblTaxExcluding44AD = dblRegularTax + dblCasualIncome * 0.3 +
                                       IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) +
                                       dblNRITax + dbl115BBCTax +
                                       Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115EAIncome * 0.2) + Math.Round(dbl115BBGIncome * 0.1) + dblincDTAATax +
                               Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) +
                               Math.Round(dblDividendIncomeNonRes * 0.20) +
                               Math.Round(dblVDA * 0.3)

            ' The same sum plus dblNRITax, so NRI tax reaches the total only for residential
            ' statuses other than Resident and Non-Resident.
            dblTaxOnTotalIncome = dblRegularTax + dblCasualIncome * 0.3 +
                                       IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) +
                                       dblNRITax + dbl115BBCTax +
                                       Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115EAIncome * 0.2) + Math.Round(dbl115BBGIncome * 0.1) + dblincDTAATax +
                               Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) +
                               Math.Round(dblDividendIncomeNonRes * 0.20) +
                               Math.Round(dblVDA * 0.3)


        End If

        'od banking co journal page no 149 01.04.2020
        dblTaxOnTotalIncome = Math.Round(dblTaxOnTotalIncome)
        ' dblLTCGTax is kept out of dblTaxOnTotalIncome and joins only here, and in the 44AD
        ' variant on the next line.
        dblTaxOnReturnedIncome = dblTaxOnTotalIncome + dblLTCGTax
        dblTaxExcluding44AD = dblTaxExcluding44AD + dblLTCGTax

        ' 87A valid or Not
        If strAssesseeStatus = "Individual" And (strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR") Then
            ' The rebate applies only to resident or R-NOR individuals, and never when strMATAMT
            ' is "AMT". The limit test uses gross total income less deductions used, plus casual
            ' income and the TaxableDividend of the first dtTaxDetails row, less the loss set-off
            ' typed on frmTaxDetail. dtTaxDetails therefore needs at least one row.
            If strMATAMT <> "AMT" Then
                ' From 2024-25 under the new regime the cap is 25000 within an income limit of
                ' 700000, with a marginal branch above the limit.
                If strAY >= "2024-25" And blnNewTaxRegime Then
                    ' Tax for the rebate leaves out the amount in row 2, column 2 of the LTCG grid
                    ' on frmTaxDetail. There is no rebate when that amount equals the tax that
                    ' remains after removing it.
                    Dim dblSTCG111AAmount As Double = Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value)
                    If dblSTCG111AAmount = dblTaxOnTotalIncome + dblLTCGTax - dblSTCG111AAmount Then
                        dblRebate87A = 0
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblSTCG111AAmount > 25000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 700000 Then
                        dblRebate87A = 25000
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblSTCG111AAmount <= 25000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 700000 Then
                        ' Tax of 25000 or less within the limit is rebated in full: the tax on
                        ' total income plus any LTCG tax left after removing the grid amount.
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + IIf(dblLTCGTax - dblSTCG111AAmount < 0, 0, dblLTCGTax - dblSTCG111AAmount))
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblSTCG111AAmount >= 25000 And
                        Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) > 700000 Then
                        ' Above 700000 the rebate cuts tax down to the excess income. For example,
                        ' tax 30000 and dblIncome 710000 give a rebate of 30000 - 10000 = 20000,
                        ' so 10000 is payable; with dblIncome 740000 the result is negative and
                        ' becomes zero. The limit test uses the built-up income, while the amount
                        ' uses dblIncome.
                        dblRebate87A = 0
                        Dim dblNetTaxAfterRebate As Double = dblTaxOnTotalIncome + dblLTCGTax - dblSTCG111AAmount - dblRebate87A
                        dblRebate87A = Math.Round(dblNetTaxAfterRebate, 0) - (Math.Round(dblIncome, 0) - 700000)
                        If dblRebate87A < 0 Then dblRebate87A = 0
                    Else
                        dblRebate87A = 0
                    End If
                ElseIf strAY >= "2020-21" Then
                    ' From 2020-21, and for later old-regime years, the cap is 12500 within
                    ' 500000, with no marginal branch.
                    Dim dblSTCG111AAmount As Double = Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value)
                    If dblSTCG111AAmount = dblTaxOnTotalIncome + dblLTCGTax - dblSTCG111AAmount Then
                        dblRebate87A = 0
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblSTCG111AAmount > 12500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = 12500
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblSTCG111AAmount <= 12500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then 'nil Arrears
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + IIf(dblLTCGTax - dblSTCG111AAmount < 0, 0, dblLTCGTax - dblSTCG111AAmount))
                    Else
                        dblRebate87A = 0
                    End If
                ElseIf strAY >= "2018-19" Then
                    'NL permitted Up to 350000 from 2018-19
                    If Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value) = dblTaxOnTotalIncome + dblLTCGTax And strAY >= "2019-20" Then
                        ' For 2018-19 and 2019-20 the cap is 2500 within 350000. The grid-equality
                        ' test applies only from 2019-20 and compares the grid amount with the
                        ' whole tax plus LTCG tax.
                        dblRebate87A = 0
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax > 2500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 350000 Then
                        dblRebate87A = 2500
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 2500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 350000 Then 'nil Arrears
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + dblLTCGTax)
                    Else
                        dblRebate87A = 0
                    End If
                    '------------------
                ElseIf strAY = "2017-18" Then
                    ' For 2017-18 the cap is 5000 within 500000.
                    If dblTaxOnTotalIncome + dblLTCGTax > 5000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = 5000
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 5000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then 'nil Arrears
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + dblLTCGTax)
                    Else
                        dblRebate87A = 0
                    End If
                Else
                    ' Earlier years: the cap is 2000 within 500000, and the income test leaves out
                    ' taxable dividends. Tax at or below the cap is rebated in full.
                    If dblTaxOnTotalIncome + dblLTCGTax > 2000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                       - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = 2000
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 2000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome _
                        - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then 'nil Arrears
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + dblLTCGTax)
                    Else
                        dblRebate87A = 0
                    End If
                End If
            End If
        End If

        ' The rebate comes off dblTaxOnReturnedIncome, which already includes LTCG tax.
        dblTaxAftRebate = dblTaxOnReturnedIncome - dblRebate87A
        ' Reports the 15% STCG amount actually used: the recomputed cap where a branch set it,
        ' otherwise the value passed in.
        dblSTCG15PerIncome = dblListedSecu15STCGAftSetoff
    End Sub

    ''' <summary>
    ''' Slab tax on Income. The old regime takes three thresholds and rates from the rate row, with
    ''' female and senior overrides for everyone except non-residents. The new regime uses fixed
    ''' tables chosen by the shared strAY. Each full band below the top is taxed at its rate, and
    ''' the top band only on the part above its lower bound. The method also writes a readable
    ''' breakdown into strTaxSlabRateCalc or strTaxSlabRateCalcNewRegime. Income at or below the
    ''' first threshold returns 0 and leaves those strings as they were.
    ''' </summary>
    Public Function CalcIndividualTax(ByVal strCalAY As String, ByVal strAssesseeResStatus As String, ByVal Income As Double, ByVal TaxSlabAndRate As DataRow, ByVal strCategoryCode As String, ByVal strGender As String) As Double
        CalcIndividualTax = Nothing
        Dim lnSlab3 As Long = 0, dblSlab3Rate As Double = 0
        Dim lnSlab2 As Long = 0, dblSlab2Rate As Double = 0
        Dim lnSlab1 As Long = 0, dblSlab1Rate As Double = 0

        ' Side effect: when the shared strAY is up to "2020-21", this clears the global
        ' blnNewTaxRegime, and later code sees the cleared value. The regime choice uses the
        ' shared strAY, while the gender and senior overrides use strCalAY.
        If BriteRexMain.strAY <= "2020-21" Then
            blnNewTaxRegime = False
        End If
        ' Rates are stored as fractions; the breakdown text multiplies them by 100 to show
        ' percentages.
        If TaxSlabAndRate.ItemArray.Length > 0 Then
            lnSlab3 = TaxSlabAndRate("Slab3Income")
            dblSlab3Rate = Val(TaxSlabAndRate("Slab3Rate"))
            lnSlab2 = TaxSlabAndRate("Slab2Income")
            dblSlab2Rate = Val(TaxSlabAndRate("Slab2Rate"))
            lnSlab1 = TaxSlabAndRate("Slab1Income")
            dblSlab1Rate = Val(TaxSlabAndRate("Slab1Rate"))
        End If

        '01-04-2020
        If strAssesseeResStatus <> "Non-Resident" Then
            ' Female thresholds depend only on strGender and residence, not on assessee status,
            ' and they replace Slab1 alone.
            If strGender = "Female" Then
                If strCalAY >= "2015-16" Then
                    lnSlab1 = 250000
                ElseIf strCalAY >= "2013-14" Then
                    lnSlab1 = 200000
                ElseIf strCalAY >= "2010-11" Then
                    lnSlab1 = 190000
                ElseIf strCalAY >= "2009-10" Then
                    lnSlab1 = 180000
                ElseIf strCalAY >= "2008-09" Then
                    lnSlab1 = 145000
                ElseIf strCalAY >= "2006-07" Then
                    lnSlab1 = 135000
                End If
            End If

            ' Senior codes replace Slab1 and Slab2. With "V" both are 500000, so the first-rate
            ' band has no width and income above 500000 goes straight to the second rate.
            If strCategoryCode = "V" Then
                lnSlab1 = 500000
                lnSlab2 = 500000
            ElseIf strCategoryCode = "S" Then
                If strCalAY >= "2015-16" Then
                    lnSlab1 = 300000
                    lnSlab2 = 500000
                ElseIf strCalAY = "2014-15" Then
                    lnSlab1 = 250000
                    lnSlab2 = 500000
                ElseIf strCalAY >= "2012-13" Then
                    lnSlab1 = 250000
                    lnSlab2 = 500000
                ElseIf strCalAY >= "2011-12" Then
                    lnSlab1 = 240000
                    lnSlab2 = 500000
                ElseIf strCalAY >= "2010-11" Then
                    lnSlab1 = 240000
                    lnSlab2 = 300000
                ElseIf strCalAY >= "2009-10" Then
                    lnSlab1 = 225000
                    lnSlab2 = 300000
                ElseIf strCalAY >= "2008-09" Then
                    lnSlab1 = 195000
                    lnSlab2 = 195000
                ElseIf strCalAY >= "2006-07" Then
                    lnSlab1 = 185000
                    lnSlab2 = 185000
                End If
            End If
        End If
        ' Old regime when blnNewTaxRegime is False. For example, with thresholds 250000, 500000
        ' and 1000000 and rates 0.05, 0.2 and 0.3, income 1200000 gives 200000*0.3 + 500000*0.2 +
        ' 250000*0.05 = 172500.
        Select Case blnNewTaxRegime = False
            Case Is = True
                If Income > lnSlab3 Then
                    CalcIndividualTax = (Income - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                    strTaxSlabRateCalc = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%) +(" & (lnSlab3 - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)+(" & (Income - lnSlab3).ToString & "*" & (dblSlab3Rate * 100).ToString & "%)"

                ElseIf Income > lnSlab2 Then
                    CalcIndividualTax = (Income - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                    strTaxSlabRateCalc = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & " *" & (dblSlab1Rate * 100).ToString & "%)+(" & (Income - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)"
                ElseIf Income > lnSlab1 Then
                    CalcIndividualTax = (Income - lnSlab1) * dblSlab1Rate
                    strTaxSlabRateCalc = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (Income - lnSlab1).ToString & " *" & (dblSlab1Rate * 100).ToString & "%)"
                End If
            Case Else
                'new tax regime slab rate
                Dim lnSlab4, dblSlab4Rate, lnSlab5, dblSlab5Rate, lnSlab6, dblSlab6Rate As Double
                ' From 2024-25 the new regime has five taxed bands starting at 300000, and all row
                ' values and overrides are replaced. For example, 1000000 gives 100000*0.15 +
                ' 300000*0.1 + 300000*0.05 = 60000.
                If BriteRexMain.strAY >= "2024-25" Then
                    lnSlab1 = 300000
                    dblSlab1Rate = 0.05
                    lnSlab2 = 600000
                    dblSlab2Rate = 0.1
                    lnSlab3 = 900000
                    dblSlab3Rate = 0.15
                    lnSlab4 = 1200000
                    dblSlab4Rate = 0.2
                    lnSlab5 = 1500000
                    dblSlab5Rate = 0.3
                    If Income > lnSlab5 Then
                        CalcIndividualTax = (Income - lnSlab5) * dblSlab5Rate + (lnSlab5 - lnSlab4) * dblSlab4Rate + (lnSlab4 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (lnSlab3 - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)+(" & (lnSlab4 - lnSlab3).ToString & "*" & (dblSlab3Rate * 100).ToString & "%)+(" & (lnSlab5 - lnSlab4).ToString & "*" & (dblSlab4Rate * 100).ToString & "%)+(" & (Income - lnSlab5).ToString & "*" & (dblSlab5Rate * 100).ToString & "%)"
                    ElseIf Income > lnSlab4 Then
                        CalcIndividualTax = (Income - lnSlab4) * dblSlab4Rate + (lnSlab4 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (lnSlab3 - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)+(" & (lnSlab4 - lnSlab3).ToString & "*" & (dblSlab3Rate * 100).ToString & "%)+(" & (Income - lnSlab4).ToString & "*" & (dblSlab4Rate * 100).ToString & "%)"
                    ElseIf Income > lnSlab3 Then
                        CalcIndividualTax = (Income - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (lnSlab3 - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)+(" & (Income - lnSlab3).ToString & "*" & (dblSlab3Rate * 100).ToString & "%)]"
                    ElseIf Income > lnSlab2 Then
                        CalcIndividualTax = (Income - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (Income - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)"
                    ElseIf Income > lnSlab1 Then
                        CalcIndividualTax = (Income - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (Income - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)"
                    End If
                Else
                    ' Before 2024-25 there are six taxed bands, from 250000 up to 1500000 in steps
                    ' of 250000, at 5% rising to 30%.
                    lnSlab1 = 250000
                    dblSlab1Rate = 0.05
                    lnSlab2 = 500000
                    dblSlab2Rate = 0.1
                    lnSlab3 = 750000
                    dblSlab3Rate = 0.15
                    lnSlab4 = 1000000
                    dblSlab4Rate = 0.2
                    lnSlab5 = 1250000
                    dblSlab5Rate = 0.25
                    lnSlab6 = 1500000
                    dblSlab6Rate = 0.3
                    If Income > lnSlab6 Then
                        CalcIndividualTax = (Income - lnSlab6) * dblSlab6Rate + (lnSlab6 - lnSlab5) * dblSlab5Rate + (lnSlab5 - lnSlab4) * dblSlab4Rate + (lnSlab4 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (lnSlab3 - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)+(" & (lnSlab4 - lnSlab3).ToString & "*" & (dblSlab3Rate * 100).ToString & "%)+(" & (lnSlab5 - lnSlab4).ToString & "*" & (dblSlab4Rate * 100).ToString & "%)+(" & (lnSlab6 - lnSlab5).ToString & "*" & (dblSlab5Rate * 100).ToString & "%)+(" & (Income - lnSlab6).ToString & "*" & (dblSlab6Rate * 100).ToString & "%)"
                    ElseIf Income > lnSlab5 Then
                        CalcIndividualTax = (Income - lnSlab5) * dblSlab5Rate + (lnSlab5 - lnSlab4) * dblSlab4Rate + (lnSlab4 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (lnSlab3 - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)+(" & (lnSlab4 - lnSlab3).ToString & "*" & (dblSlab3Rate * 100).ToString & "%)+(" & (lnSlab5 - lnSlab4).ToString & "*" & (dblSlab4Rate * 100).ToString & "%)+(" & (Income - lnSlab5).ToString & "*" & (dblSlab5Rate * 100).ToString & "%)"
                    ElseIf Income > lnSlab4 Then
                        CalcIndividualTax = (Income - lnSlab4) * dblSlab4Rate + (lnSlab4 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (lnSlab3 - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)+(" & (lnSlab4 - lnSlab3).ToString & "*" & (dblSlab3Rate * 100).ToString & "%)+(" & (Income - lnSlab4).ToString & "*" & (dblSlab4Rate * 100).ToString & "%)"
                    ElseIf Income > lnSlab3 Then
                        CalcIndividualTax = (Income - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (lnSlab3 - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)+(" & (Income - lnSlab3).ToString & "*" & (dblSlab3Rate * 100).ToString & "%)]"
                    ElseIf Income > lnSlab2 Then
                        CalcIndividualTax = (Income - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (lnSlab2 - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)+(" & (Income - lnSlab2).ToString & "*" & (dblSlab2Rate * 100).ToString & "%)"
                    ElseIf Income > lnSlab1 Then
                        CalcIndividualTax = (Income - lnSlab1) * dblSlab1Rate
                        strTaxSlabRateCalcNewRegime = "[(0-" & lnSlab1.ToString & " * 0%)+(" & (Income - lnSlab1).ToString & "*" & (dblSlab1Rate * 100).ToString & "%)"
                    End If
                End If

        End Select
        ' Rounded once at the end, so callers that subtract two results subtract rounded figures.
        CalcIndividualTax = Math.Round(CalcIndividualTax)
        Return CalcIndividualTax
    End Function

    ''' <summary>
    ''' New-regime slab tax without a rate row, overrides or breakdown text, with the table chosen
    ''' by the shared strAY. For example, from 2024-25, 1600000 gives 30000 + 60000 + 45000 + 30000
    ''' + 15000 = 180000. Before 2024-25, 1300000 gives 12500 + 50000 + 37500 + 25000 + 12500 =
    ''' 137500.
    ''' </summary>
    Public Function CalcIndTax_NewRegime(ByVal Income As Double) As Double
        ' Any run-time error jumps to the handler, which returns the value reached so far, 0 if
        ' nothing was assigned.
        On Error GoTo Err_Handler
        CalcIndTax_NewRegime = Nothing
        Dim lnSlab3 As Long = 0, dblSlab3Rate As Double = 0
        Dim lnSlab2 As Long = 0, dblSlab2Rate As Double = 0
        Dim lnSlab1 As Long = 0, dblSlab1Rate As Double = 0
        If BriteRexMain.strAY >= "2024-25" Then
            lnSlab1 = 300000
            dblSlab1Rate = 0.05
            lnSlab2 = 600000
            dblSlab2Rate = 0.1
            lnSlab3 = 900000
            dblSlab3Rate = 0.15

            Dim lnSlab6 As Double = 1200000, dblSlab6Rate As Double = 0.2
            Dim lnSlab7 As Double = 1500000, dblSlab7Rate As Double = 0.3
            If Income > lnSlab7 Then
                CalcIndTax_NewRegime = (Income - lnSlab7) * dblSlab7Rate + (lnSlab7 - lnSlab6) * dblSlab6Rate + (lnSlab6 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab6 Then
                CalcIndTax_NewRegime = (Income - lnSlab6) * dblSlab6Rate + (lnSlab6 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab3 Then
                CalcIndTax_NewRegime = (Income - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab2 Then
                CalcIndTax_NewRegime = (Income - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab1 Then
                CalcIndTax_NewRegime = (Income - lnSlab1) * dblSlab1Rate
            End If
        Else
            lnSlab1 = 250000
            dblSlab1Rate = 0.05
            lnSlab2 = 500000
            dblSlab2Rate = 0.1
            lnSlab3 = 750000
            dblSlab3Rate = 0.15
            Dim lnSlab5 As Double = 1000000, dblSlab5Rate As Double = 0.2
            Dim lnSlab6 As Double = 1250000, dblSlab6Rate As Double = 0.25
            Dim lnSlab7 As Double = 1500000, dblSlab7Rate As Double = 0.3
            If Income > lnSlab7 Then
                CalcIndTax_NewRegime = (Income - lnSlab7) * dblSlab7Rate + (lnSlab7 - lnSlab6) * dblSlab6Rate + (lnSlab6 - lnSlab5) * dblSlab5Rate + (lnSlab5 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab6 Then
                CalcIndTax_NewRegime = (Income - lnSlab6) * dblSlab6Rate + (lnSlab6 - lnSlab5) * dblSlab5Rate + (lnSlab5 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab5 Then
                CalcIndTax_NewRegime = (Income - lnSlab5) * dblSlab5Rate + (lnSlab5 - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab3 Then
                CalcIndTax_NewRegime = (Income - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab2 Then
                CalcIndTax_NewRegime = (Income - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
            ElseIf Income > lnSlab1 Then
                CalcIndTax_NewRegime = (Income - lnSlab1) * dblSlab1Rate

            End If
        End If
        CalcIndTax_NewRegime = Math.Round(CalcIndTax_NewRegime)
        Return CalcIndTax_NewRegime
Exit_Function:
        Return CalcIndTax_NewRegime
Err_Handler:
        Resume Exit_Function
    End Function

    '20.10.2020
    Private Function CalcCoOpSocityTax(ByVal Income As Double, ByVal TaxSlabAndRate As DataRow) As Double
        ' Three-band slab tax for co-operatives from the CoOpSlab columns of the rate row. Income
        ' at or below CoOpSlab1Income yields 0. An error, such as a missing column, returns
        ' whatever was reached.
        On Error GoTo Err_Handler
        CalcCoOpSocityTax = Nothing
        Dim lnSlab3 As Long = 0, dblSlab3Rate As Double = 0
        Dim lnSlab2 As Long = 0, dblSlab2Rate As Double = 0
        Dim lnSlab1 As Long = 0, dblSlab1Rate As Double = 0

        Dim dblCoOpSocityTax As Double = 0
        If TaxSlabAndRate.ItemArray.Length > 0 Then
            lnSlab3 = TaxSlabAndRate("CoOpSlab3Income")
            dblSlab3Rate = Val(TaxSlabAndRate("CoOpSlab3Rate"))
            lnSlab2 = TaxSlabAndRate("CoOpSlab2Income")
            dblSlab2Rate = Val(TaxSlabAndRate("CoOpSlab2Rate"))
            lnSlab1 = TaxSlabAndRate("CoOpSlab1Income")
            dblSlab1Rate = Val(TaxSlabAndRate("CoOpSlab1Rate"))
        End If
        If Income > lnSlab3 Then
            dblCoOpSocityTax = (Income - lnSlab3) * dblSlab3Rate + (lnSlab3 - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
        ElseIf Income > lnSlab2 Then
            dblCoOpSocityTax = (Income - lnSlab2) * dblSlab2Rate + (lnSlab2 - lnSlab1) * dblSlab1Rate
        ElseIf Income > lnSlab1 Then
            dblCoOpSocityTax = (Income - lnSlab1) * dblSlab1Rate
        End If
        CalcCoOpSocityTax = Math.Round(dblCoOpSocityTax)
        Return CalcCoOpSocityTax
Exit_Function:
        Return CalcCoOpSocityTax
Err_Handler:
        Resume Exit_Function
    End Function
    '21-10-2020
    Private Function CalcCoOpSocityNewRegimTax(ByVal Income As Double) As Double
        ' Flat new-regime co-operative rate of 22%, rounded. For example, 1000000 gives 220000.
        Return Math.Round(Income * 0.22)
    End Function

    ''' <summary>
    ''' Splits long-term gains into 10% and 20% parts and returns their tax. From 2019-20 it applies
    ''' the 100000 exemption to the 112A amount read from frmTaxDetail.dblLTCG112AInc. Residents
    ''' with a basic exemption may then set unused threshold against 20% LTCG, 111A STCG and 112A
    ''' gains. It writes the amounts into column 1 of the LTCG grid on frmTaxDetail and reads the
    ''' 10% tax back from column 2. Errors exit quietly, leaving the outputs as far as they had been
    ''' set.
    ''' </summary>
    Public Sub CalculateLTCGTax(ByVal strAY As String,
                                ByVal strAssesseeResStatus As String,
                                ByVal strAssesseeStatus As String,
                                ByVal dblIncome As Double,
                                ByVal dblLTCG10AftSetoff As Double,
                                ByVal dblLTCG20AftSetoff As Double,
                                ByRef dblListedSecu10PerTax As Double,
                                ByRef dblListedSecu20PerTax As Double,
                                ByRef dblLTCGTax As Double,
                                ByVal dblSTCG111AIncome As Double,
                                ByRef blnLTCG10IncDedSlabRate As Boolean,
                                Optional ByVal blnAOPTaxedAtIndividaulRate As Boolean = False)

        ' Unused basic exemption. It stays zero unless income is below lnSlab1.
        Dim dblLTCG10BalToSlab As Double
        Dim lnSlab1 As Long
        On Error GoTo Err_Handler
        Dim drTaxRate As DataRow()
        drTaxRate = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        ' Individuals with a date of birth that parses take the threshold from GetIncTaxSlab;
        ' other statuses use the row's Slab1Income. A year with no row raises an error, which the
        ' handler turns into a quiet exit.
        If drTaxRate(0).ItemArray.Length > 0 Then
            If strAssesseeStatus = "Individual" And IsDate(frmAssesseeIndex.txtDOB.Text) Then
                lnSlab1 = BriteRexMain.GetIncTaxSlab
            Else
                lnSlab1 = drTaxRate(0).Item("Slab1Income")
            End If
        End If

        ' The revised amount is the taxable 112A gain after the 100000 exemption.
        ' blnAddLTCG112ATax marks that the 112A gain emptied the 10% pool and the pool was
        ' refilled with that taxable part. blnLTCG112AAmount100000 records below whether the pool
        ' equalled the revised amount.
        Dim dblLTCG112A_LTCGWIndex10PercentAmount As Double = 0
        Dim dblLTCG112A_LTCGWIndex10PercentRevisedAmount As Double = 0
        Dim blnLTCG112AAmount100000 As Boolean = True
        Dim blnAddLTCG112ATax As Boolean = False
        ' The 112A gain comes from a field on frmTaxDetail, not from a parameter, so that field
        ' must already hold the current figure.
        dblLTCG112A_LTCGWIndex10PercentAmount = Val(frmTaxDetail.dblLTCG112AInc)
        'changes 26.01.2018
        'second step deducting remaining amount
        'Unused amount of Rs.1 lakh should be allowed to adjust LTCG 10%
        If strAY >= "2019-20" And dblLTCG10AftSetoff > 0 Then
            If dblLTCG112A_LTCGWIndex10PercentAmount > 0 Then
                ' For 112A gains over 100000: if the 10% pool covers them, they leave the pool and
                ' their excess over 100000 becomes the revised amount. For example, pool 300000
                ' and 112A 250000 give pool 50000 and revised 150000. If the pool is smaller, its
                ' own excess over 100000 is revised; for example, pool 200000 gives 100000. A pool
                ' under 100000 sets both to zero.
                If dblLTCG112A_LTCGWIndex10PercentAmount > 100000 Then
                    If dblLTCG10AftSetoff >= dblLTCG112A_LTCGWIndex10PercentAmount Then
                        dblLTCG10AftSetoff = dblLTCG10AftSetoff - dblLTCG112A_LTCGWIndex10PercentAmount
                        dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentAmount - 100000
                    Else
                        dblLTCG112A_LTCGWIndex10PercentRevisedAmount = IIf(dblLTCG10AftSetoff < 0, 0, dblLTCG10AftSetoff)
                        dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentRevisedAmount - 100000
                        If dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0 Then
                            dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                            dblLTCG10AftSetoff = 0
                        End If
                    End If
                    ' When the 112A gain exactly consumed the pool, the pool is refilled with the
                    ' taxable part. For example, pool and 112A both 250000 give pool 0, then
                    ' 150000, with blnAddLTCG112ATax set.
                    If dblLTCG10AftSetoff = 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 Then
                        dblLTCG10AftSetoff = dblLTCG10AftSetoff + dblLTCG112A_LTCGWIndex10PercentRevisedAmount
                        blnAddLTCG112ATax = True
                    End If
                Else
                    ' 112A gains of 100000 or less are fully exempt. They only reduce the pool,
                    ' floored at zero; for example, pool 120000 and 112A 80000 leave 40000.
                    dblLTCG10AftSetoff = IIf((dblLTCG10AftSetoff - dblLTCG112A_LTCGWIndex10PercentAmount) < 0, 0, (dblLTCG10AftSetoff - dblLTCG112A_LTCGWIndex10PercentAmount))
                    dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                End If
            End If

        End If
        '13-05-2020
        '08.04.2021
        If strAssesseeStatus = "" Or
            strAssesseeStatus = "Individual" Or
            strAssesseeStatus = "HUF" Or
            strAssesseeStatus = "Artificial Juridical Person" Or
            blnAOPTaxedAtIndividaulRate Then 'changes`on 30.03.2020

            ' Residents whose income is below the threshold may set the shortfall against
            ' special-rate gains. For example, threshold 250000 and income 180000 leave 70000.
            If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR" Then
                If dblIncome < lnSlab1 Then dblLTCG10BalToSlab = lnSlab1 - dblIncome

                If dblLTCG10BalToSlab > 0 Then  'change 30.03.2020 between
                    ' When 111A STCG, 20% LTCG and the revised 112A amount together at least cover
                    ' the shortfall, it is used against them below. Otherwise the Else branch
                    ' spends it on 20% LTCG first and then on the 10% pool.
                    If dblSTCG111AIncome + dblLTCG20AftSetoff + dblLTCG112A_LTCGWIndex10PercentRevisedAmount >= dblLTCG10BalToSlab Then

                        ' Without 20% LTCG, one of several cases takes the shortfall off the
                        ' revised 112A amount and makes the result the new 10% pool. Every case
                        ' requires blnAddLTCG112ATax. They differ in whether income and 111A STCG
                        ' are positive and how they compare with the threshold.
                        If dblLTCG20AftSetoff = 0 Then

                            ' Positive income and no 111A STCG. For example, revised 150000 and
                            ' shortfall 70000 leave a 10% pool of 80000, and
                            ' blnLTCG10IncDedSlabRate is set.
                            If dblLTCG10BalToSlab > 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 And dblIncome > 0 And dblSTCG111AIncome <= 0 And dblLTCG10BalToSlab <> lnSlab1 And blnAddLTCG112ATax = True Then ' if income less than slab and 112A LTCG amount should be Less than Deduct from 112A amount
                                dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentRevisedAmount - dblLTCG10BalToSlab
                                dblLTCG10AftSetoff = dblLTCG112A_LTCGWIndex10PercentRevisedAmount
                                blnLTCG10IncDedSlabRate = True
                                If dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0 Then dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                            ElseIf dblSTCG111AIncome = 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 And dblIncome = 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > lnSlab1 And dblLTCG10BalToSlab = lnSlab1 And blnAddLTCG112ATax = True Then
                                dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentRevisedAmount - dblLTCG10BalToSlab
                                dblLTCG10AftSetoff = dblLTCG112A_LTCGWIndex10PercentRevisedAmount
                                blnLTCG10IncDedSlabRate = True
                                If dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0 Then dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                            ElseIf dblSTCG111AIncome > 0 And
                                dblSTCG111AIncome < lnSlab1 And
                                dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 100000 And
                                dblLTCG10BalToSlab > 0 And dblIncome > 0 And dblIncome < lnSlab1 And dblLTCG10BalToSlab <> lnSlab1 And blnAddLTCG112ATax = True Then
                                ' 111A STCG below the threshold and revised 112A over 100000: the
                                ' shortfall comes straight off the revised amount, floored at
                                ' zero.
                                dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentRevisedAmount - dblLTCG10BalToSlab
                                dblLTCG10AftSetoff = IIf(dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0, 0, dblLTCG112A_LTCGWIndex10PercentRevisedAmount)
                                blnLTCG10IncDedSlabRate = True
                                If dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0 Then dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                            ElseIf dblSTCG111AIncome > 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > dblLTCG10BalToSlab And dblLTCG10BalToSlab > 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 And dblIncome > 0 And dblIncome < lnSlab1 And dblLTCG10BalToSlab <> lnSlab1 And blnAddLTCG112ATax = True Then ' Except 112A Amount Utliized for 111A
                                ' Revised amount larger than the shortfall: 111A STCG uses the
                                ' shortfall first, and only what remains reduces the 112A amount.
                                ' For example, shortfall 70000 and STCG 30000 leave 40000 to take
                                ' off.
                                If dblSTCG111AIncome >= 0 And dblLTCG10BalToSlab > 0 Then
                                    dblLTCG10BalToSlab = dblLTCG10BalToSlab - dblSTCG111AIncome
                                End If
                                If dblLTCG10BalToSlab > 0 Then
                                    dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentRevisedAmount - dblLTCG10BalToSlab
                                    dblLTCG10AftSetoff = IIf(dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0, 0, dblLTCG112A_LTCGWIndex10PercentRevisedAmount)
                                    blnLTCG10IncDedSlabRate = True
                                    If dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0 Then dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                                End If
                            ElseIf dblSTCG111AIncome > 0 And dblSTCG111AIncome > dblLTCG112A_LTCGWIndex10PercentRevisedAmount And dblLTCG10BalToSlab > 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 And dblIncome > 0 And dblIncome < lnSlab1 And dblLTCG10BalToSlab <> lnSlab1 And blnAddLTCG112ATax = True Then

                                ' 111A STCG larger than the revised amount: the shortfall comes
                                ' off the full 112A gain, and 100000 is then deducted again for
                                ' the pool, floored at zero. For example, 112A 250000 and
                                ' shortfall 70000 give revised 180000 and a pool of 80000.
                                dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentAmount - dblLTCG10BalToSlab
                                dblLTCG10AftSetoff = IIf((dblLTCG112A_LTCGWIndex10PercentRevisedAmount - 100000) < 0, 0, (dblLTCG112A_LTCGWIndex10PercentRevisedAmount - 100000))
                                blnLTCG10IncDedSlabRate = True
                                If dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0 Then dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                            ElseIf dblLTCG10BalToSlab > 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 And dblIncome > 0 And dblIncome < lnSlab1 And dblLTCG10BalToSlab <> lnSlab1 And blnAddLTCG112ATax = True Then 'income greater than 0 but less than slab1
                                ' Remaining case, positive income below the threshold: the
                                ' shortfall comes off the revised amount, as in the first case.
                                dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentRevisedAmount - dblLTCG10BalToSlab
                                dblLTCG10AftSetoff = IIf(dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0, 0, dblLTCG112A_LTCGWIndex10PercentRevisedAmount)
                                blnLTCG10IncDedSlabRate = True
                                If dblLTCG112A_LTCGWIndex10PercentRevisedAmount < 0 Then dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                            End If
                        Else
                            ' With 20% LTCG present it absorbs the shortfall first. Only when the
                            ' 20% LTCG is used up does the rest go to 111A STCG and then to the
                            ' revised 112A amount.
                            If dblLTCG20AftSetoff > dblLTCG10BalToSlab Then
                                dblLTCG20AftSetoff = dblLTCG20AftSetoff - dblLTCG10BalToSlab
                                dblLTCG10BalToSlab = 0
                            Else
                                dblLTCG10BalToSlab = dblLTCG10BalToSlab - dblLTCG20AftSetoff
                                dblLTCG20AftSetoff = 0
                                ' For example, shortfall 70000 and 20% LTCG 50000 zero the LTCG
                                ' and leave 20000. 111A STCG of 10000 reduces that to 10000, which
                                ' is then taken off the revised 112A amount.
                                If dblSTCG111AIncome >= 0 And dblLTCG10BalToSlab > 0 Then
                                    dblLTCG10BalToSlab = dblLTCG10BalToSlab - dblSTCG111AIncome
                                    If dblLTCG10BalToSlab > 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 Then
                                        If dblLTCG112A_LTCGWIndex10PercentRevisedAmount > dblLTCG10BalToSlab Then
                                            dblLTCG112A_LTCGWIndex10PercentRevisedAmount = dblLTCG112A_LTCGWIndex10PercentRevisedAmount - dblLTCG10BalToSlab
                                            dblLTCG10BalToSlab = 0
                                        ElseIf dblLTCG10BalToSlab > dblLTCG112A_LTCGWIndex10PercentRevisedAmount Then
                                            dblLTCG112A_LTCGWIndex10PercentRevisedAmount = 0
                                            dblLTCG10BalToSlab = dblLTCG10BalToSlab - dblLTCG112A_LTCGWIndex10PercentRevisedAmount
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' A negative 20% figure is clamped to zero and the slab-rate flag is
                        ' cleared.
                        If dblLTCG20AftSetoff < 0 And dblLTCG112A_LTCGWIndex10PercentRevisedAmount <= 0 Then

                            dblLTCG20AftSetoff = 0
                            blnLTCG10IncDedSlabRate = False
                        ElseIf dblLTCG20AftSetoff < 0 Then
                            dblLTCG20AftSetoff = 0
                            blnLTCG10IncDedSlabRate = False
                        End If
                    Else
                        ' Shortfall larger than all special gains together: it exhausts the 20%
                        ' LTCG and the rest comes off the 10% pool. For example, shortfall 100000
                        ' and 20% LTCG 30000 leave -70000, and a pool of 50000 then becomes
                        ' -20000, floored at zero.
                        dblLTCG20AftSetoff = dblLTCG20AftSetoff - dblLTCG10BalToSlab
                        If dblLTCG20AftSetoff < 0 Then
                            ' Records whether the pool equals the revised 112A amount before the
                            ' pool changes; the grid step below depends on this.
                            If dblLTCG10AftSetoff = dblLTCG112A_LTCGWIndex10PercentRevisedAmount Then
                                blnLTCG112AAmount100000 = True
                            Else
                                blnLTCG112AAmount100000 = False
                            End If
                            dblLTCG10AftSetoff = dblLTCG10AftSetoff + dblLTCG20AftSetoff
                            dblLTCG20AftSetoff = 0
                            dblLTCG10AftSetoff = IIf(dblLTCG10AftSetoff > 0, dblLTCG10AftSetoff, 0)
                            blnLTCG10IncDedSlabRate = True
                        End If
                    End If
                End If
            End If
        End If
        ' The 20% tax is rounded only when there is 10% LTCG; otherwise it stays unrounded.
        dblListedSecu10PerTax = 0
        dblListedSecu20PerTax = 0
        If dblLTCG10AftSetoff > 0 Then
            dblListedSecu10PerTax = Math.Round(dblLTCG10AftSetoff * 0.1)
            dblListedSecu20PerTax = Math.Round(dblLTCG20AftSetoff * 0.2)
        Else
            dblListedSecu20PerTax = dblLTCG20AftSetoff * 0.2
        End If
        ' Grid column 1 is cleared before refilling. Row 0 takes the 10% pool or its non-112A
        ' part, row 1 the 20% LTCG and row 2 the taxable 112A amount.
        frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(1, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = 0

        '23.11.2018
        If strAY >= "2019-20" And dblLTCG10AftSetoff > 0 Then
            ' Without a revised 112A amount the whole pool goes to row 0.
            If dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 Then
                ' Pool larger than the original 112A gain: the whole pool goes to row 0 and the
                ' revised amount to row 2.
                If dblLTCG10AftSetoff > dblLTCG112A_LTCGWIndex10PercentAmount Then
                    frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
                    frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112A_LTCGWIndex10PercentRevisedAmount
                ElseIf dblLTCG10AftSetoff >= dblLTCG112A_LTCGWIndex10PercentAmount Then
                    frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff - dblLTCG112A_LTCGWIndex10PercentAmount
                    frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112A_LTCGWIndex10PercentRevisedAmount
                ElseIf blnAddLTCG112ATax And dblLTCG10AftSetoff < dblLTCG112A_LTCGWIndex10PercentRevisedAmount And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 100000 Then
                    ' A pool refilled from 112A holds only 112A gains, so it goes to row 2 alone.
                    frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG10AftSetoff
                ElseIf blnAddLTCG112ATax = False And blnLTCG112AAmount100000 = True And dblLTCG10AftSetoff < dblLTCG112A_LTCGWIndex10PercentRevisedAmount And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 100000 Then
                    frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
                    frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112A_LTCGWIndex10PercentRevisedAmount
                ElseIf blnAddLTCG112ATax = False And blnLTCG112AAmount100000 = True And dblLTCG10AftSetoff < dblLTCG112A_LTCGWIndex10PercentRevisedAmount And dblLTCG112A_LTCGWIndex10PercentRevisedAmount > 0 And strResStatus = "Non-Resident" Then
                    frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
                    frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112A_LTCGWIndex10PercentRevisedAmount
                Else
                    ' Fallbacks. If the pool differed from the revised amount, row 2 gets the pool
                    ' less 100000 when it is above that, otherwise the pool itself. If not, row 2
                    ' gets the smaller of pool and revised amount.
                    If blnLTCG112AAmount100000 = False Then
                        If dblLTCG10AftSetoff > 100000 Then
                            frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG10AftSetoff - 100000
                        Else
                            frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG10AftSetoff
                        End If
                    Else
                        frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = IIf(dblLTCG112A_LTCGWIndex10PercentRevisedAmount > dblLTCG10AftSetoff, dblLTCG10AftSetoff, dblLTCG112A_LTCGWIndex10PercentRevisedAmount)
                    End If
                End If
            Else
                frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
            End If
            ' The 10% tax is replaced by the sum of rows 2 and 0 in column 2 of the grid, read
            ' right after column 1 is written. Val turns text that is not a number into 0.
            dblListedSecu10PerTax = Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value) + Val(frmTaxDetail.sprLTCG_Sheet1.Cells(0, 2).Value)
        Else
            frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
        End If

        ' Total LTCG tax; the 20% amount is written to row 1 last.
        dblLTCGTax = dblListedSecu20PerTax + dblListedSecu10PerTax
        frmTaxDetail.sprLTCG_Sheet1.Cells(1, 1).Text = dblLTCG20AftSetoff

Exit_Sub:
        Exit Sub
' Any error, such as a missing rate row or a grid failure, ends the sub quietly.
Err_Handler:
        Resume Exit_Sub
    End Sub

    ''' <summary>
    ''' Surcharge on tax after rebate for the shared strAssesseeStatus and strAY. Each status has
    ''' its own thresholds, and most cap the surcharge with marginal relief, so tax plus surcharge
    ''' cannot rise faster than a share of income above the threshold. Individuals, HUFs and AOPs go
    ''' to IndRateScCalculation and firms to FirmScCalculation. Statuses not listed get zero, and
    ''' the result is rounded.
    ''' </summary>
    Public Function CalcSC(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double, ByRef TaxSlabAndRate As DataRow) As Double
        Dim dblSurcharge As Double
        Dim dblTreg As Double
        Dim strSurchargDesc As String = ""

        ' Income is passed through RoundNumberToNearest10 before any threshold test.
        dblRetIncome = BriteRexMain.RoundNumberToNearest10(dblRetIncome)
        Select Case strAssesseeStatus
            Case "Individual", "HUF"
                ' Individuals and HUFs pay nothing up to the row's SurchargeSlab1Income; above it
                ' the banded logic of IndRateScCalculation applies.
                If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                    dblSurcharge = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                Else
                    '31-07-2018
                    dblSurcharge = 0
                    strSurchargDesc = ""
                End If
            Case "AOP(Trust)"

                ' AOP(Trust) with the maximum-marginal-rate box ticked pays SurchargeSlab1Rate, a
                ' percentage, on all tax with no threshold.
                If frmTaxDetail.chkAOPMaxMarginalRate.Checked Then
                    dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate").ToString) / 100)
                    strSurchargDesc = Val(TaxSlabAndRate("SurchargeSlab1Rate")).ToString & "%"
                Else
                    If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                        dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate")) / 100)
                        strSurchargDesc = Val(TaxSlabAndRate("SurchargeSlab1Rate")).ToString & "%"
                        ' For 2006-07 onward, income from 1000010 to 1037310 caps the surcharge at
                        ' 70% of the excess over 1000000. For example, income 1010000 caps it at
                        ' 7000.
                        Select Case TaxSlabAndRate("AY")
                            Case Is >= "2006-07"
                                If dblRetIncome >= 1000010 And dblRetIncome <= 1037310 Then
                                    dblTreg = (dblRetIncome - 1000000) * 0.7
                                    If dblTreg < dblSurcharge Then
                                        dblSurcharge = dblTreg
                                        strSurchargDesc = "(Marginal Rate)"
                                    End If
                                End If
                            Case Else
                        End Select
                        ' A second band, when the row sets one, replaces the first rate entirely
                        ' above SurchargeSlab2Income, and any marginal cap is dropped.
                        If Val(TaxSlabAndRate("SurchargeSlab2Income").ToString) > 0 And dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab2Income").ToString) Then
                            dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab2Rate")) / 100)
                            strSurchargDesc = Val(TaxSlabAndRate("SurchargeSlab2Rate")).ToString & "%"
                        End If
                    Else
                        dblSurcharge = 0
                        strSurchargDesc = ""
                    End If
                End If
            Case "AOP"
                'Condition change for multiple 115AD added on 02.01.2018

                If frmTaxDetail.chkAOPMaxMarginalRate.Checked = True Then
                    ' With the maximum-marginal-rate option, IsAOP and IsMMR are both passed. In
                    ' the 2023-24 branch of IndRateScCalculation they fix the average rate at 0.3.
                    dblSurcharge = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                Else
                    If strAssesseeStatus = "BOI" Then
                        dblSurcharge = FirmScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                    Else
                        ' blnAOPSlabRate is False when CalculateAOPTax last used FirmRate, so that
                        ' case is treated like the maximum-marginal-rate option.
                        If strAssesseeStatus = "AOP" And frmTaxDetail.blnAOPSlabRate = False Then
                            dblSurcharge = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                        Else
                            dblSurcharge = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                        End If
                    End If
                End If
            Case "Artificial Juridical Person"
                ' Artificial juridical persons pay the row's SurchargeSlab1Rate above 10000001,
                ' with no relief.
                If dblRetIncome > 10000001 Then
                    dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate")) / 100)
                    strSurchargDesc = TaxSlabAndRate("SurchargeSlab1Rate") + "%"
                End If
            Case "Local Authority"
                If dblRetIncome > 10000001 Then
                    dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate")) / 100)
                    strSurchargDesc = TaxSlabAndRate("SurchargeSlab1Rate") + "%"
                End If
            Case "Co-operative Society", "Co-operative Bank"
                ' Co-operatives from 2023-24 under the old regime pay 12% above 100000000 and 7%
                ' above 10000000, each with relief. For example, income 100500000 and tax 30150000
                ' give 12% = 3618000 against a cap of 2100000 + (500000 - 150000) = 2450000.
                If strAY >= "2023-24" And blnNewTaxRegime = False Then
                    If dblRetIncome >= 100000001 And dblRetIncome <= 102238810 Then
                        dblSurcharge = dblTaxAfterRebate * 0.12
                        dblTreg = 2100000 + (dblRetIncome - 100000000 - (dblTaxAfterRebate - 30000000))

                        If dblTreg < dblSurcharge Then dblSurcharge = dblTreg

                        strSurchargDesc = "12%"
                    ElseIf dblRetIncome > 100000000 Then
                        dblSurcharge = dblTaxAfterRebate * 0.12
                        strSurchargDesc = "12%"
                    ElseIf dblRetIncome >= 10000001 And dblRetIncome <= 10218980 Then
                        ' Just above 10000000, relief caps the surcharge at 93% of the excess. For
                        ' example, income 10100000 caps it at 93000.
                        dblSurcharge = dblTaxAfterRebate * 0.07
                        dblTreg = dblRetIncome - 10000000 - (dblRetIncome - 10000000) * 0.07
                        If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                        strSurchargDesc = "7 %"
                    ElseIf dblRetIncome > 10000000 Then
                        dblSurcharge = dblTaxAfterRebate * 0.07
                        dblTreg = (dblRetIncome - 10000000) * 0.93
                        If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                        strSurchargDesc = "7%"
                    Else
                        dblSurcharge = 0
                        strSurchargDesc = ""
                    End If
                ElseIf strAY >= "2021-22" And blnNewTaxRegime Then
                    ' Co-operatives under the new regime from 2021-22 pay a flat 10%, rounded
                    ' here.
                    dblSurcharge = Math.Round(dblTaxAfterRebate * 0.1)
                    strSurchargDesc = "10%"
                Else
                    If dblRetIncome > 10000001 Then
                        ' Older co-operative years: 12% from 2017-18, capped at 88% of the excess
                        ' over 10000000. Before 2017-18 the row rate applies with no cap.
                        If strAY >= "2017-18" Then
                            dblSurcharge = dblTaxAfterRebate * 0.12
                            dblTreg = dblRetIncome - 10000000 - (dblRetIncome - 10000000) * 0.12
                            If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                            strSurchargDesc = "12 %"
                        Else
                            dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate")) / 100)
                            strSurchargDesc = TaxSlabAndRate("SurchargeSlab1Rate") + "%"
                        End If
                    End If
                End If
            Case "Foreign Company"
                ' Foreign companies pay 2% above 10000001 and 5% above 100000001, with no relief.
                ' An income of exactly 100000001 matches neither test and pays nothing.
                If dblRetIncome > 10000001 And dblRetIncome < 100000001 Then
                    dblSurcharge = dblTaxAfterRebate * 0.02
                    strSurchargDesc = "2%"
                ElseIf dblRetIncome > 100000001 Then
                    dblSurcharge = dblTaxAfterRebate * 0.05
                    strSurchargDesc = "5%"
                Else
                    dblSurcharge = 0
                End If
            Case "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm"
                dblSurcharge = FirmScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
            Case "Private Company", "Public Company" 'FIRM SURCHARGE WILL WORK CHNAGE AFTER 01.04.2019
                Select Case strAY
                    Case Is >= "2020-21"
                        Dim dblPrivateCoSurcharge2020 As Double = 0

                        ' From 2020-21, 115BAA and 115BAB companies pay a flat 10% and skip the
                        ' bands. Other companies carry their tax rate in
                        ' dblPrivateCoSurcharge2020, which sets the relief cap.
                        If frmTaxDetail.str115BA = "115BAA" Then
                            dblPrivateCoSurcharge2020 = 22
                            dblSurcharge = dblTaxAfterRebate * 0.1
                        ElseIf frmTaxDetail.str115BA = "115BAB" Then
                            dblPrivateCoSurcharge2020 = 15
                            dblSurcharge = dblTaxAfterRebate * 0.1
                        ElseIf frmTaxDetail.str115BA = "115BA" Then
                            dblPrivateCoSurcharge2020 = 25
                        Else
                            If (frmTaxDetail.blnTurnOver = True) Then
                                dblPrivateCoSurcharge2020 = 25
                            Else
                                dblPrivateCoSurcharge2020 = 30
                            End If
                        End If
                        If (frmTaxDetail.str115BA = "115BAB" Or frmTaxDetail.str115BA = "115BAA") Then
                        Else
                            ' 12% above 100000000, capped as in the co-operative case.
                            If dblRetIncome >= 100000001 And dblRetIncome <= 102238810 Then
                                dblSurcharge = dblTaxAfterRebate * 0.12
                                dblTreg = 2100000 + (dblRetIncome - 100000000 - (dblTaxAfterRebate - 30000000))

                                If dblTreg < dblSurcharge Then dblSurcharge = dblTreg

                                strSurchargDesc = "12%"
                            ElseIf dblRetIncome > 100000000 Then
                                dblSurcharge = dblTaxAfterRebate * 0.12
                                strSurchargDesc = "12%"
                            ElseIf dblRetIncome >= 10000001 And dblRetIncome <= 10218980 Then
                                ' Just above 10000000 the cap is the excess less the excess taxed
                                ' at the company rate. For example, rate 30 and income 10100000
                                ' cap the surcharge at 70000.
                                dblSurcharge = dblTaxAfterRebate * (dblPrivateCoSurcharge2020 / 100)
                                dblTreg = dblRetIncome - 10000000 - (dblRetIncome - 10000000) * (dblPrivateCoSurcharge2020 / 100)
                                If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                                strSurchargDesc = "7 %"
                            ElseIf dblRetIncome > 10000000 Then
                                dblSurcharge = dblTaxAfterRebate * 0.07
                                dblTreg = (dblRetIncome - 10000000) * ((100 - dblPrivateCoSurcharge2020) / 100)
                                If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                                strSurchargDesc = "7%"
                            Else
                                dblSurcharge = 0
                                strSurchargDesc = ""
                            End If
                        End If
                    Case Is >= "2016-17"
                        Dim dblPrivateCompanySurcharge As Double = 0
                        ' For 2016-17 to 2019-20 the company rate used for relief is 25 with the
                        ' 115BA flag from 2017-18, 25 with turnover from 2018-19, 29 with turnover
                        ' in 2017-18, and 30 otherwise.
                        If strAY >= "2017-18" And frmTaxDetail.str115BA = "True" Then
                            '30-03-2020
                            dblPrivateCompanySurcharge = 25
                        ElseIf strAY >= "2018-19" And frmTaxDetail.blnTurnOver = True Then
                            dblPrivateCompanySurcharge = 25
                        ElseIf strAY = "2017-18" And frmTaxDetail.blnTurnOver = True Then
                            dblPrivateCompanySurcharge = 29
                        Else
                            dblPrivateCompanySurcharge = 30
                        End If

                        ' Same bands and relief as from 2020-21, but applied to every company,
                        ' since no 115BAA or 115BAB exemption exists here.
                        If dblRetIncome >= 100000001 And dblRetIncome <= 102238810 Then
                            dblSurcharge = dblTaxAfterRebate * 0.12
                            dblTreg = 2100000 + (dblRetIncome - 100000000 - (dblTaxAfterRebate - 30000000))

                            If dblTreg < dblSurcharge Then dblSurcharge = dblTreg

                            strSurchargDesc = "12%"
                        ElseIf dblRetIncome > 100000000 Then
                            dblSurcharge = dblTaxAfterRebate * 0.12
                            strSurchargDesc = "12%"
                        ElseIf dblRetIncome >= 10000001 And dblRetIncome <= 10218980 Then
                            dblSurcharge = dblTaxAfterRebate * (dblPrivateCompanySurcharge / 100)
                            dblTreg = dblRetIncome - 10000000 - (dblRetIncome - 10000000) * (dblPrivateCompanySurcharge / 100)
                            If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                            strSurchargDesc = "7 %"
                        ElseIf dblRetIncome > 10000000 Then
                            dblSurcharge = dblTaxAfterRebate * 0.07
                            dblTreg = (dblRetIncome - 10000000) * ((100 - dblPrivateCompanySurcharge) / 100)
                            If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                            strSurchargDesc = "7%"
                        Else
                            dblSurcharge = 0
                            strSurchargDesc = ""
                        End If
                    Case Else
                        ' Before 2016-17: 10% above 100000000 and 5% above 10000000. Relief
                        ' applies only inside the narrow ranges, at 70% of the excess for the
                        ' lower band.
                        If (dblRetIncome >= 100000001 And dblRetIncome <= 102238810) Then
                            dblSurcharge = dblTaxAfterRebate * 0.1
                            dblTreg = 1500000 + (dblRetIncome - 100000000 - (dblTaxAfterRebate - 30000000))

                            If dblTreg < dblSurcharge Then dblSurcharge = dblTreg

                            strSurchargDesc = "10%"
                        ElseIf dblRetIncome > 100000000 Then
                            dblSurcharge = dblTaxAfterRebate * 0.1
                            strSurchargDesc = "10%"
                        ElseIf dblRetIncome >= 10000001 And dblRetIncome <= 10218980 Then
                            dblSurcharge = dblTaxAfterRebate * 0.05
                            dblTreg = (dblRetIncome - 10000000) * 0.7
                            If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                            strSurchargDesc = "5%"
                        ElseIf dblRetIncome > 10000000 Then
                            dblSurcharge = dblTaxAfterRebate * 0.05
                            strSurchargDesc = "5%"
                        Else
                            dblSurcharge = 0
                            strSurchargDesc = ""
                        End If
                End Select
            Case Else
                dblSurcharge = 0
                strSurchargDesc = ""
        End Select
        ' Shows the effective surcharge rate on frmTaxDetail when the form is visible. The
        ' division is floating point, so zero tax does not throw, and a rate that rounds to zero
        ' leaves the labels unchanged.
        If frmTaxDetail.Visible Then
            Dim dblSurRate As Double
            dblSurRate = dblSurcharge / dblTaxAfterRebate * 100
            dblSurRate = Math.Round(dblSurRate)
            If dblSurRate > 0 Then
                frmTaxDetail.lblSecRate.Text = "@" & dblSurRate.ToString & "%"
                frmTaxDetail.strSCRateArrears = "@" & dblSurRate.ToString & "%"
            End If
        End If
        CalcSC = Math.Round(dblSurcharge)
    End Function

    ''' <summary>
    ''' Firm surcharge above 10000000: 12% from 2019-20, the row's SurchargeSlab2Rate before that.
    ''' Up to 10542160 the surcharge is capped at 70% of the excess. For example, income 10100000
    ''' and tax 3000000 from 2019-20 give 12% = 360000 against a cap of 70000, so 70000. The shared
    ''' strAY chooses the rate, and CalcSC rounds the result.
    ''' </summary>
    Private Function FirmScCalculation(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double, ByRef TaxSlabAndRate As DataRow) As Double
        Dim dblSurcharge As Double
        Dim dblTreg As Double
        Dim strSurchargDesc As String

        If dblRetIncome >= 10000001 And dblRetIncome <= 10542160 Then
            If strAY >= "2019-20" Then
                dblSurcharge = dblTaxAfterRebate * 0.12
                strSurchargDesc = "12%"
            Else
                dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab2Rate")) / 100)
                strSurchargDesc = TaxSlabAndRate("SurchargeSlab2Rate") + "%"
            End If
            dblTreg = (dblRetIncome - 10000000) * 0.7
            If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
        ElseIf dblRetIncome > 10000000 Then
            If strAY >= "2019-20" Then
                dblSurcharge = dblTaxAfterRebate * 0.12
                strSurchargDesc = "12%"
            Else
                dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab2Rate")) / 100)
                strSurchargDesc = TaxSlabAndRate("SurchargeSlab2Rate") + "%"
            End If
        Else
            dblSurcharge = 0
            strSurchargDesc = ""
        End If
        FirmScCalculation = dblSurcharge
    End Function

    ''' <summary>
    ''' Surcharge for slab-rated assessees. From 2020-21 it rebuilds the surcharge by band from
    ''' components held in frmTaxDetail.SpecialRateTaxDetails. Each band computes an actual
    ''' surcharge, then the tax plus surcharge due at the band's lower bound. If the actual total
    ''' exceeds that plus the income above the bound, the excess is removed as marginal relief.
    ''' Earlier years keep a flat row-rate figure with simpler caps. The result is not rounded here.
    ''' </summary>
    Private Function IndRateScCalculation(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double, ByRef TaxSlabAndRate As DataRow, Optional IsAOP As Boolean = False, Optional IsMMR As Boolean = False) As Double
        '20-04-2020
        Dim dblTreg, dblMarginalRelief, dblSurcharge As Double
        Dim dblDividendTax As Double = 0
        Dim strSurchargDesc As String = ""

        dblRetIncome = BriteRexMain.RoundNumberToNearest10(dblRetIncome)
        ' Default surcharge at the row's SurchargeSlab1Rate. The pre-2020-21 cases only cap it,
        ' and any year not matched returns it unchanged.
        dblSurcharge = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate").ToString) / 100)
        ' Cases compare the row's AY text and the first match wins, so they must run from newest
        ' to oldest.
        Select Case TaxSlabAndRate("AY").ToString
            Case Is >= "2023-24"
                Dim dblSurchargRateInc As Double = 0
                Dim dblTaxIncomeToCalSurcharge As Double
                Dim dblSlabTax As Double
                Dim dblSlab1Surcharge As Double
                ' Band bounds are 5000000, 10000000, 20000000 and 50000000, with surcharge rates
                ' of 10, 15, 25 and 37 percent.
                Dim lngSlab1 As Double = 5000000, dblSlab1Rate As Double = 10
                Dim lngSlab2 As Double = 10000000, dblSlab2Rate As Double = 15
                Dim lngSlab3 As Double = 20000000, dblSlab3Rate As Double = 25
                Dim dblMaginalTS As Double = 50000000, dblMaginalSSR As Double = 37

                Dim SpecialRateTaxDetails As clsSpecialRateTaxDetails
                SpecialRateTaxDetails = frmTaxDetail.SpecialRateTaxDetails
                ' The two top bands are chosen on income net of dividends and of the 112A, 15%
                ' STCG and LTCG amounts. The 15% band tests dblRetIncome as it is.
                Dim dblNormalIncome As Double = dblRetIncome - (SpecialRateTaxDetails.DividendInc + SpecialRateTaxDetails.Ltcg112AIncome +
                                               SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome)

                ' Top band. Normal income for the average rate excludes every special-rate income
                ' except dividends, which are split out later.
                If dblNormalIncome > dblMaginalTS Then
                    strSurchargDesc = "37%"
                    BriteRexMain.strSurchargDesc = ""

                    'aggregate total income
                    dblTaxIncomeToCalSurcharge = dblRetIncome - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)

                    ' With agricultural income, slab tax is the difference of two
                    ' CalcIndividualTax calls, as in CalculateTax, with GetIncTaxSlab as the
                    ' threshold.
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblTaxIncomeToCalSurcharge, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    ' Average slab rate as a fraction, guarded against division by zero. For
                    ' example, slab tax 1500000 on 6000000 gives 0.25.
                    If dblSlabTax = 0 Or dblTaxIncomeToCalSurcharge = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblSlabTax / dblTaxIncomeToCalSurcharge) * 100) / 100
                    End If

                    'check if AOP/BOI option Max Marginal Rate
                    If IsAOP And IsMMR Then dblSurchargRateInc = 0.3

                    'Dividend
                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)

                    'Special rate Income Tax
                    Dim lngTax10IncDiv As Double = (dblDividendTax + SpecialRateTaxDetails.Ltcg112ATax +
                                  SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                  SpecialRateTaxDetails.Stcg15Tax) * 0.15
                    ' First step of the top band. Dividends at the average rate plus the 112A,
                    ' LTCG and 15% STCG taxes take a 15% surcharge; the 115BBC, 30% STCG and
                    ' winnings taxes take 37%.
                    Dim lngTax20IncDiv As Double = (SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Stcg30Tax +
                                       SpecialRateTaxDetails.WinningRecTax) * 0.37
                    ' Actual surcharge: normal income less dividends, at the average rate, times
                    ' 37%, plus both special parts.
                    Dim lngTax30IncDiv As Double = (dblTaxIncomeToCalSurcharge - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * 0.37 + lngTax10IncDiv + lngTax20IncDiv

                    ' Tax plus the full surcharge; it is compared below with the ceiling at the
                    ' bound.
                    Dim dblTaxWithSurcharge As Double = dblTaxAfterRebate + lngTax30IncDiv

                    'actual tax limit(50 crs)
                    Dim dblAGIAmt As Double = dblMaginalTS - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                 SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    ' Tax at the bound. The bound less the special-rate incomes goes through the
                    ' slabs.
                    Dim dblAGITax As Double
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblAGIAmt + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblAGIAmt, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    ' The surcharge rate due just at the bound, set by where dblAGIAmt lies.
                    Dim dblAGIRate As Double
                    If dblAGIAmt > dblMaginalTS Then
                        dblAGIRate = dblMaginalSSR / 100
                    ElseIf dblAGIAmt > lngSlab3 Then
                        dblAGIRate = dblSlab3Rate / 100
                    ElseIf dblAGIAmt > lngSlab2 Then
                        dblAGIRate = dblSlab2Rate / 100
                    ElseIf dblAGIAmt > lngSlab1 Then
                        dblAGIRate = dblSlab1Rate / 100
                    End If

                    ' Average slab rate at the bound, again guarded against zero.
                    If dblAGITax = 0 Or dblAGIAmt = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblAGITax / dblAGIAmt) * 100) / 100
                    End If

                    'check if AOP/BOI option Max Marginal Rate
                    If IsAOP And IsMMR Then dblSurchargRateInc = 0.3

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)

                    ' The special-rate taxes themselves, without surcharge, counted in the tax at
                    ' the bound.
                    Dim lngTax10DiffSSR As Double = SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                      SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                      SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax

                    ' Surcharge at the bound on normal income: the part net of dividends, at the
                    ' bound's average rate, times dblAGIRate.
                    Dim lngTax20DiffSSR As Double = (dblAGIAmt - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * dblAGIRate

                    ' Surcharge at the bound on special-rate taxes: dividends and equity gains at
                    ' 15%, the other items at 25%.
                    Dim lngTax15DiffSSR As Double = Math.Round(dblDividendTax * (dblSlab2Rate / 100))
                    lngTax15DiffSSR += SpecialRateTaxDetails.BBC115Tax * (dblSlab3Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Ltcg112ATax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWIndexTax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg15Tax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg30Tax * (dblSlab3Rate / 100)
                    lngTax15DiffSSR = Math.Round(lngTax15DiffSSR + SpecialRateTaxDetails.WinningRecTax * (dblSlab3Rate / 100))

                    ' dblSlab3 is the total tax plus surcharge due exactly at the bound.
                    Dim dblSlab1 As Double = dblAGITax + lngTax10DiffSSR
                    Dim dblSlab2 As Double = lngTax20DiffSSR + lngTax15DiffSSR
                    Dim dblSlab3 As Double = dblSlab1 + dblSlab2 'Marginal relief

                    '50 crs
                    Dim dblIncomeAboveSlab As Double = dblRetIncome - dblMaginalTS
                    ' Income above the bound, and how far the actual tax plus surcharge exceeds
                    ' the bound's total.
                    Dim dblArrearsDiffBSR As Double = dblTaxWithSurcharge - dblSlab3

                    ' Marginal relief. When the extra tax outruns the extra income, the difference
                    ' is taken off the surcharge. For example, a bound total of 17000000, income
                    ' 500000 above the bound and an actual total of 17800000 give relief of
                    ' 300000.
                    If dblArrearsDiffBSR > dblIncomeAboveSlab Then
                        dblMarginalRelief = dblTaxWithSurcharge - (dblSlab3 + dblIncomeAboveSlab)
                        dblSurcharge = lngTax30IncDiv - dblMarginalRelief
                    Else
                        dblSurcharge = lngTax30IncDiv
                    End If
                    'condition if Income between 2 to 5 crs
                ElseIf dblNormalIncome > lngSlab3 Then
                    ' Band above 20000000: the same steps with 25% in place of 37% and 20000000 as
                    ' the bound.
                    strSurchargDesc = "25%"
                    dblTaxIncomeToCalSurcharge = dblRetIncome - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)

                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblTaxIncomeToCalSurcharge, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If
                    If dblSlabTax = 0 Or dblTaxIncomeToCalSurcharge = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblSlabTax / dblTaxIncomeToCalSurcharge) * 100) / 100
                    End If

                    'check if AOP/BOI option Max Marginal Rate
                    If IsAOP And IsMMR Then dblSurchargRateInc = 0.3

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    Dim lngTax10IncDiv As Double = (dblDividendTax + SpecialRateTaxDetails.Ltcg112ATax +
                                      SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                      SpecialRateTaxDetails.Stcg15Tax) * 0.15
                    ' At this band the 115BBC, 30% STCG and winnings taxes take 25% rather than
                    ' 37%.
                    Dim lngTax20IncDiv As Double = (SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Stcg30Tax +
                                       SpecialRateTaxDetails.WinningRecTax) * (dblSlab3Rate / 100)
                    Dim lngTax30IncDiv As Double = (dblTaxIncomeToCalSurcharge - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * (dblSlab3Rate / 100) + lngTax10IncDiv + lngTax20IncDiv

                    Dim dblTaxWithSurcharge As Double = dblTaxAfterRebate + lngTax30IncDiv

                    ' Bound for this band: 20000000 less the special-rate incomes.
                    Dim dblAGIAmt As Double = lngSlab3 - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                 SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    Dim dblAGITax As Double
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblAGIAmt + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblAGIAmt, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    Dim dblAGIRate As Double
                    If dblAGIAmt > lngSlab3 Then
                        dblAGIRate = dblSlab3Rate / 100
                    ElseIf dblAGIAmt > lngSlab2 Then
                        dblAGIRate = dblSlab2Rate / 100
                    ElseIf dblAGIAmt > lngSlab1 Then
                        dblAGIRate = dblSlab1Rate / 100
                    End If

                    If dblAGITax = 0 Or dblAGIAmt = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblAGITax / dblAGIAmt) * 100) / 100
                    End If

                    'check if AOP/BOI option Max Marginal Rate
                    If IsAOP And IsMMR Then dblSurchargRateInc = 0.3

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)

                    'Special Income Rate Tax
                    Dim lngTax10DiffSSR As Double = SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                      SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                      SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax

                    Dim lngTax20DiffSSR As Double = (dblAGIAmt - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * dblAGIRate

                    ' At the 20000000 bound, dividends and equity-gain taxes take 15% and the
                    ' other special taxes the 15% band rate.
                    Dim lngTax15DiffSSR As Double = dblDividendTax * 0.15
                    lngTax15DiffSSR += SpecialRateTaxDetails.BBC115Tax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Ltcg112ATax * 0.15
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWIndexTax * 0.15
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWOIndexTax * 0.15
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg15Tax * 0.15
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg30Tax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.WinningRecTax * (dblSlab2Rate / 100)

                    Dim dblSlab1 As Double = dblAGITax + lngTax10DiffSSR
                    Dim dblSlab2 As Double = lngTax20DiffSSR + lngTax15DiffSSR
                    Dim dblSlab3 As Double = dblSlab1 + dblSlab2

                    Dim dblIncomeAboveSlab As Double = dblRetIncome - lngSlab3
                    Dim dblArrearsDiffBSR As Double = dblTaxWithSurcharge - dblSlab3

                    ' Relief follows the same rule as the top band.
                    If dblArrearsDiffBSR > dblIncomeAboveSlab Then
                        dblMarginalRelief = dblTaxWithSurcharge - (dblSlab3 + dblIncomeAboveSlab)
                        dblSurcharge = lngTax30IncDiv - dblMarginalRelief
                    Else
                        dblSurcharge = lngTax30IncDiv
                    End If
                ElseIf dblRetIncome > lngSlab2 Then 'slab As Income >1 Crore up to 2 Crore
                    ' Band above 10000000, tested on dblRetIncome. The actual surcharge is 15% of
                    ' normal tax at the average rate plus all special-rate taxes.
                    strSurchargDesc = "15%"
                    BriteRexMain.strSurchargDesc = ""
                    dblTaxIncomeToCalSurcharge = dblRetIncome - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)

                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblTaxIncomeToCalSurcharge, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If
                    If dblSlabTax = 0 Or dblTaxIncomeToCalSurcharge = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblSlabTax / dblTaxIncomeToCalSurcharge) * 100) / 100
                    End If

                    'check if AOP/BOI option Max Marginal Rate
                    If IsAOP And IsMMR Then dblSurchargRateInc = 0.3

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    Dim lngTaxSpecial As Double = dblDividendTax + (SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                     SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                     SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax)
                    ' Here every special-rate tax takes the same 15%, unlike the upper bands.
                    Dim lngTax30IncDiv As Double = ((dblTaxIncomeToCalSurcharge - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc + lngTaxSpecial) * 0.15
                    Dim dblTaxWithSurcharge As Double = dblTaxAfterRebate + lngTax30IncDiv

                    ' Bound for this band: 10000000 less the special-rate incomes.
                    Dim dblAGIAmt As Double = lngSlab2 - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                 SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    Dim dblAGITax As Double
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblAGIAmt + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblAGIAmt, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    ' At this bound only the 10% band applies, so dblAGIRate is 0.1 whenever
                    ' dblAGIAmt is above 5000000.
                    Dim dblAGIRate As Double
                    If dblAGIAmt > lngSlab2 Then
                        dblAGIRate = dblSlab2Rate / 100
                    ElseIf dblAGIAmt > lngSlab1 Then
                        dblAGIRate = dblSlab1Rate / 100
                    End If

                    If dblAGITax = 0 Or dblAGIAmt = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblAGITax / dblAGIAmt) * 100) / 100
                    End If

                    'check if AOP/BOI option Max Marginal Rate
                    If IsAOP And IsMMR Then dblSurchargRateInc = 0.3

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    lngTaxSpecial = SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                     SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                     SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax
                    ' The bound's surcharge on normal income uses dblAGIRate. The 112A and 15%
                    ' STCG taxes also take dblAGIRate, and the other special taxes take 10%.
                    Dim lngTax20DiffSSR As Double = (dblAGIAmt - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * dblAGIRate
                    Dim lngTax15DiffSSR As Double = dblDividendTax * dblAGIRate
                    lngTax15DiffSSR += SpecialRateTaxDetails.BBC115Tax * (dblSlab1Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Ltcg112ATax * dblAGIRate
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWIndexTax * (dblSlab1Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab1Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg15Tax * dblAGIRate
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg30Tax * (dblSlab1Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.WinningRecTax * (dblSlab1Rate / 100)

                    ' dblSlab1 adds the raw special taxes to the bound's slab tax, and dblSlab2
                    ' adds their surcharge at the bound.
                    Dim dblSlab1 As Double = dblAGITax + lngTaxSpecial
                    Dim dblSlab2 As Double = lngTax20DiffSSR + lngTax15DiffSSR
                    Dim dblSlab3 As Double = dblSlab1 + dblSlab2

                    Dim dblIncomeAboveSlab As Double = dblRetIncome - lngSlab2
                    Dim dblArrearsDiffBSR As Double = dblTaxWithSurcharge - dblSlab3

                    If dblArrearsDiffBSR > dblIncomeAboveSlab Then
                        dblMarginalRelief = dblTaxWithSurcharge - (dblSlab3 + dblIncomeAboveSlab)
                        dblSurcharge = lngTax30IncDiv - dblMarginalRelief
                    Else
                        dblSurcharge = lngTax30IncDiv
                    End If
                Else
                    ' Lowest band, reached whenever dblRetIncome is at most 10000000. The
                    ' surcharge is 10%, and at the 5000000 bound no surcharge is due, so the
                    ' ceiling is tax at the bound alone.
                    strSurchargDesc = "10%"
                    BriteRexMain.strSurchargDesc = ""

                    'aggregate total income
                    dblTaxIncomeToCalSurcharge = dblRetIncome - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)

                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        ' Without agricultural income, AgriInc is zero, so adding it here changes
                        ' nothing.
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSlabTax = 0 Or dblTaxIncomeToCalSurcharge = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblSlabTax / dblTaxIncomeToCalSurcharge) * 100) / 100
                    End If

                    'check if AOP/BOI option Max Marginal Rate
                    If IsAOP And IsMMR Then dblSurchargRateInc = 0.3

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    Dim lngTaxSpecial As Double = dblDividendTax + (SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                      SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                      SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax)
                    ' Actual surcharge at 10% of normal tax at the average rate plus all
                    ' special-rate taxes.
                    Dim lngTax30IncDiv As Double = ((dblTaxIncomeToCalSurcharge - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc + lngTaxSpecial) * 0.1

                    dblSlab1Surcharge = Math.Round(dblSlabTax * (dblSlab1Rate / 100))
                    Dim dblTaxWithSurcharge As Double = dblTaxAfterRebate + lngTax30IncDiv

                    ' Bound for this band: 5000000 less the special-rate incomes.
                    Dim dblAGIAmt As Double = lngSlab1 - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                 SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    Dim dblAGITax As Double
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblAGIAmt + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblAGIAmt, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    Dim dblSlab2 As Double = 0
                    Dim dblSlab3 As Double = 0
                    lngTaxSpecial = SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                     SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                     SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax
                    ' The ceiling is the slab tax at the bound plus the raw special taxes.
                    Dim dblSlab1 As Double = dblAGITax + lngTaxSpecial
                    Dim dblIncomeAboveSlab As Double = dblRetIncome - lngSlab1
                    Dim dblArrearsDiffBSR As Double = dblTaxWithSurcharge - dblSlab1
                    ' For example, with no special incomes, slab tax 1342500 on 5100000, tax after
                    ' rebate 1342500 and 1312500 at the bound: surcharge 134250 gives a total of
                    ' 1476750. That is 64250 over 1312500 + 100000, so the surcharge becomes
                    ' 70000.
                    If dblArrearsDiffBSR > dblIncomeAboveSlab Then
                        dblMarginalRelief = dblTaxWithSurcharge - (dblSlab1 + dblIncomeAboveSlab)
                        dblSurcharge = lngTax30IncDiv - dblMarginalRelief
                    Else
                        dblSurcharge = lngTax30IncDiv
                    End If
                End If
            ' 2020-21 to 2022-23 use the same band scheme, with three differences. Band choice
            ' nets only dividends, 112A and 15% STCG. LTCG with or without indexation is
            ' surcharged at the higher rate, alongside 115BBC. There is no maximum-marginal-rate
            ' override.
            Case Is >= "2020-21"
                Dim dblSurchargRateInc As Double = 0
                Dim dblTaxIncomeToCalSurcharge As Double
                Dim dblSlabTax As Double
                Dim dblSlab1Surcharge As Double
                Dim lngSlab1 As Double = 5000000, dblSlab1Rate As Double = 10 'After Change 23-07-2019 from 50 Lakh to 1 Crore
                Dim lngSlab2 As Double = 10000000, dblSlab2Rate As Double = 15 'After Change 23-07-2019 from 1 Crore to 5 Crore
                Dim lngSlab3 As Double = 20000000, dblSlab3Rate As Double = 25 'After Change 23-07-2019 from 5 Crore to 10 Crore
                Dim dblMaginalSTC As Double = 50000000, dblMaginalSSR As Double = 37 'After Change 23-07-2019 from 10 Crore to 15 Crore

                Dim SpecialRateTaxDetails As clsSpecialRateTaxDetails
                SpecialRateTaxDetails = frmTaxDetail.SpecialRateTaxDetails
                ' Only dividends, 112A gains and 15% STCG are removed before choosing between the
                ' two top bands.
                Dim dblNormalIncome As Double = dblRetIncome - (SpecialRateTaxDetails.DividendInc + SpecialRateTaxDetails.Ltcg112AIncome +
                                               SpecialRateTaxDetails.Stcg15Income)

                If dblNormalIncome > dblMaginalSTC Then 'After Change 23-07-2019 from 10 Crore to 15 Crore
                    strSurchargDesc = "37%"
                    BriteRexMain.strSurchargDesc = ""
                    dblTaxIncomeToCalSurcharge = dblRetIncome - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblTaxIncomeToCalSurcharge, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSlabTax = 0 Or dblTaxIncomeToCalSurcharge = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblSlabTax / dblTaxIncomeToCalSurcharge) * 100) / 100
                    End If
                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    ' Only dividends, 112A and 15% STCG take the 15% surcharge in this year range.
                    Dim lngTax10IncDiv As Double = (dblDividendTax + SpecialRateTaxDetails.Ltcg112ATax +
                                      SpecialRateTaxDetails.Stcg15Tax) * 0.15
                    ' LTCG with or without indexation joins 115BBC, 30% STCG and winnings at 37%.
                    Dim lngTax20IncDiv As Double = (SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                      SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax) * 0.37
                    Dim lngTax30IncDiv As Double = (dblTaxIncomeToCalSurcharge - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * 0.37 + lngTax10IncDiv + lngTax20IncDiv
                    Dim dblTaxWithSurcharge As Double = dblTaxAfterRebate + lngTax30IncDiv

                    Dim dblAGIAmt As Double = dblMaginalSTC - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome + SpecialRateTaxDetails.Stcg15Income +
                                                  SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    Dim dblAGITax As Double
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblAGIAmt + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblAGIAmt, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If
                    Dim dblAGIRate As Double
                    If dblAGIAmt > dblMaginalSTC Then
                        dblAGIRate = dblMaginalSSR / 100
                    ElseIf dblAGIAmt > lngSlab3 Then
                        dblAGIRate = dblSlab3Rate / 100
                    ElseIf dblAGIAmt > lngSlab2 Then
                        dblAGIRate = dblSlab2Rate / 100
                    ElseIf dblAGIAmt > lngSlab1 Then
                        dblAGIRate = dblSlab1Rate / 100
                    End If
                    If dblAGITax = 0 Or dblAGIAmt = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblAGITax / dblAGIAmt) * 100) / 100
                    End If
                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    Dim lngTax10DiffSSR As Double = SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                      SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                      SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax
                    Dim lngTax20DiffSSR As Double = (dblAGIAmt - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * dblAGIRate
                    Dim lngTax15DiffSSR As Double = Math.Round(dblDividendTax * (dblSlab2Rate / 100))
                    lngTax15DiffSSR += SpecialRateTaxDetails.BBC115Tax * (dblSlab3Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Ltcg112ATax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWIndexTax * (dblSlab3Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab3Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg15Tax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg30Tax * (dblSlab3Rate / 100)
                    lngTax15DiffSSR = Math.Round(lngTax15DiffSSR + SpecialRateTaxDetails.WinningRecTax * (dblSlab3Rate / 100))

                    Dim dblSlab1 As Double = dblAGITax + lngTax10DiffSSR
                    Dim dblSlab2 As Double = lngTax20DiffSSR + lngTax15DiffSSR
                    Dim dblSlab3 As Double = dblSlab1 + dblSlab2
                    Dim dblIncomeAboveSlab As Double = dblRetIncome - dblMaginalSTC
                    Dim dblArrearsDiffBSR As Double = dblTaxWithSurcharge - dblSlab3

                    If dblArrearsDiffBSR > dblIncomeAboveSlab Then
                        dblMarginalRelief = dblTaxWithSurcharge - (dblSlab3 + dblIncomeAboveSlab)
                        dblSurcharge = lngTax30IncDiv - dblMarginalRelief
                    Else
                        dblSurcharge = lngTax30IncDiv
                    End If
                ElseIf dblNormalIncome > lngSlab3 Then
                    strSurchargDesc = "25%"
                    dblTaxIncomeToCalSurcharge = dblRetIncome - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblTaxIncomeToCalSurcharge, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSlabTax = 0 Or dblTaxIncomeToCalSurcharge = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblSlabTax / dblTaxIncomeToCalSurcharge) * 100) / 100
                    End If
                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    Dim lngTax10IncDiv As Double = (dblDividendTax + SpecialRateTaxDetails.Ltcg112ATax +
                                      SpecialRateTaxDetails.Stcg15Tax) * 0.15
                    Dim lngTax20IncDiv As Double = (SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                      SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax) * (dblSlab3Rate / 100)
                    Dim lngTax30IncDiv As Double = (dblTaxIncomeToCalSurcharge - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * (dblSlab3Rate / 100) + lngTax10IncDiv + lngTax20IncDiv
                    Dim dblTaxWithSurcharge As Double = dblTaxAfterRebate + lngTax30IncDiv

                    ' At the 20000000 bound this year range also takes dividends out of the bound
                    ' income.
                    Dim dblAGIAmt As Double = lngSlab3 - (SpecialRateTaxDetails.DividendInc + SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                 SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    Dim dblAGITax As Double
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblAGIAmt + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblAGIAmt, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    Dim dblAGIRate As Double
                    If dblAGIAmt > lngSlab3 Then
                        dblAGIRate = dblSlab3Rate / 100
                    ElseIf dblAGIAmt > lngSlab2 Then
                        dblAGIRate = dblSlab2Rate / 100
                    ElseIf dblAGIAmt > lngSlab1 Then
                        dblAGIRate = dblSlab1Rate / 100
                    End If

                    If dblAGITax = 0 Or dblAGIAmt = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblAGITax / dblAGIAmt) * 100) / 100
                    End If
                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)

                    Dim lngTax10DiffSSR As Double = SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                     SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                     SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax
                    Dim lngTax20DiffSSR As Double = (dblAGIAmt - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * dblAGIRate
                    ' Surcharge at the bound on special taxes: dividends, 112A and 15% STCG at
                    ' 15%, the rest at the 15% band rate.
                    Dim lngTax15DiffSSR As Double = dblDividendTax * 0.15
                    lngTax15DiffSSR += SpecialRateTaxDetails.BBC115Tax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Ltcg112ATax * 0.15
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWIndexTax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg15Tax * 0.15
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg30Tax * (dblSlab2Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.WinningRecTax * (dblSlab2Rate / 100)

                    Dim dblSlab1 As Double = dblAGITax + lngTax10DiffSSR
                    Dim dblSlab2 As Double = lngTax20DiffSSR + lngTax15DiffSSR
                    Dim dblSlab3 As Double = dblSlab1 + dblSlab2
                    Dim dblIncomeAboveSlab As Double = dblRetIncome - lngSlab3
                    Dim dblArrearsDiffBSR As Double = dblTaxWithSurcharge - dblSlab3
                    If dblArrearsDiffBSR > dblIncomeAboveSlab Then
                        dblMarginalRelief = dblTaxWithSurcharge - (dblSlab3 + dblIncomeAboveSlab)
                        dblSurcharge = lngTax30IncDiv - dblMarginalRelief
                    Else
                        dblSurcharge = lngTax30IncDiv
                    End If

                ElseIf dblRetIncome > lngSlab2 Then 'slab As Income >1 Crore up to 2 Crore
                    strSurchargDesc = "15%"
                    BriteRexMain.strSurchargDesc = ""

                    dblTaxIncomeToCalSurcharge = dblRetIncome - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblTaxIncomeToCalSurcharge, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSlabTax = 0 Or dblTaxIncomeToCalSurcharge = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblSlabTax / dblTaxIncomeToCalSurcharge) * 100) / 100
                    End If

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    Dim lngTaxSpecial As Double = dblDividendTax + (SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                     SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                     SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax)

                    Dim lngTax30IncDiv As Double = ((dblTaxIncomeToCalSurcharge - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc + lngTaxSpecial) * 0.15
                    Dim dblTaxWithSurcharge As Double = dblTaxAfterRebate + lngTax30IncDiv
                    ' A readable explanation of the surcharge goes to the shared strSurchargDesc.
                    ' Relief appends two more parts, and no relief clears it.
                    BriteRexMain.strSurchargDesc = " (Actual Tax + Surcharge) " & dblTaxWithSurcharge.ToString & " = Actual Tax " & dblTaxAfterRebate.ToString & " + Actual Surcharge " & lngTax30IncDiv.ToString
                    Dim dblAGIAmt As Double = lngSlab2 - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    Dim dblAGITax As Double
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblAGIAmt + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblAGIAmt, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    Dim dblAGIRate As Double
                    If dblAGIAmt > lngSlab2 Then
                        dblAGIRate = dblSlab2Rate / 100
                    ElseIf dblAGIAmt > lngSlab1 Then
                        dblAGIRate = dblSlab1Rate / 100
                    End If
                    If dblAGITax = 0 Or dblAGIAmt = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblAGITax / dblAGIAmt) * 100) / 100
                    End If

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    lngTaxSpecial = SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                     SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                     SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax
                    Dim lngTax20DiffSSR As Double = (dblAGIAmt - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc * dblAGIRate
                    Dim lngTax15DiffSSR As Double = dblDividendTax * dblAGIRate
                    lngTax15DiffSSR += SpecialRateTaxDetails.BBC115Tax * (dblSlab1Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Ltcg112ATax * dblAGIRate
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWIndexTax * (dblSlab1Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.LtcgWOIndexTax * (dblSlab1Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg15Tax * dblAGIRate
                    lngTax15DiffSSR += SpecialRateTaxDetails.Stcg30Tax * (dblSlab1Rate / 100)
                    lngTax15DiffSSR += SpecialRateTaxDetails.WinningRecTax * (dblSlab1Rate / 100)
                    Dim dblSlab1 As Double = dblAGITax + lngTaxSpecial
                    Dim dblSlab2 As Double = lngTax20DiffSSR + lngTax15DiffSSR
                    Dim dblSlab3 As Double = dblSlab1 + dblSlab2
                    Dim dblIncomeAboveSlab As Double = dblRetIncome - lngSlab2
                    Dim dblArrearsDiffBSR As Double = dblTaxWithSurcharge - dblSlab3
                    If dblArrearsDiffBSR > dblIncomeAboveSlab Then
                        dblMarginalRelief = dblTaxWithSurcharge - (dblSlab3 + dblIncomeAboveSlab)
                        ' Relief appends the marginal-relief working to the explanation before the
                        ' surcharge is reduced.
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Marginal Relief = ActualTax & Surcharge " & dblTaxWithSurcharge.ToString & " - (Tax On Slab2 " & dblSlab3.ToString & " + Income Above Slab2 " & dblIncomeAboveSlab.ToString & ")"
                        dblSurcharge = lngTax30IncDiv - dblMarginalRelief
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Surcharge " & dblSurcharge.ToString & " = Actual Surcharge " & lngTax30IncDiv.ToString & " -  Marginal Relief " & dblMarginalRelief.ToString
                    Else
                        dblSurcharge = lngTax30IncDiv
                        BriteRexMain.strSurchargDesc = ""
                    End If
                Else 'dblRetIncome > dblSlab1 
                    strSurchargDesc = "10%"
                    BriteRexMain.strSurchargDesc = ""

                    dblTaxIncomeToCalSurcharge = dblRetIncome - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                 SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                  SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)

                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblSlabTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblTaxIncomeToCalSurcharge + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    If dblSlabTax = 0 Or dblTaxIncomeToCalSurcharge = 0 Then
                        dblSurchargRateInc = 0
                    Else
                        dblSurchargRateInc = ((dblSlabTax / dblTaxIncomeToCalSurcharge) * 100) / 100
                    End If

                    dblDividendTax = Math.Round(SpecialRateTaxDetails.DividendInc * dblSurchargRateInc)
                    Dim lngTaxSpecial As Double = dblDividendTax + (SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                     SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                     SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax)

                    ' Actual surcharge at 10%, with the same composition as the 15% band.
                    Dim dblTaxDifference As Double = ((dblTaxIncomeToCalSurcharge - SpecialRateTaxDetails.DividendInc) * dblSurchargRateInc + lngTaxSpecial) * 0.1
                    dblSlab1Surcharge = Math.Round(dblSlabTax * (dblSlab1Rate / 100))
                    Dim dblTaxWithSurcharge As Double = dblTaxAfterRebate + dblTaxDifference
                    BriteRexMain.strSurchargDesc = " (Actual Tax + Surcharge) " & dblTaxWithSurcharge.ToString & " = Actual Tax " & dblTaxAfterRebate.ToString & " + Actual Surcharge " & dblTaxDifference.ToString
                    Dim dblAGIAmt As Double = lngSlab1 - (SpecialRateTaxDetails.BBC115Income + SpecialRateTaxDetails.Ltcg112AIncome +
                                                SpecialRateTaxDetails.LtcgWIndexIncome + SpecialRateTaxDetails.LtcgWOIndexIncome +
                                                 SpecialRateTaxDetails.Stcg15Income + SpecialRateTaxDetails.Stcg30Income + SpecialRateTaxDetails.WinningRecIncome)
                    Dim dblAGITax As Double
                    If SpecialRateTaxDetails.AgriInc > 0 Then
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (dblAGIAmt + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, (BriteRexMain.GetIncTaxSlab + SpecialRateTaxDetails.AgriInc), TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Else
                        dblAGITax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblAGIAmt, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    End If

                    Dim dblSlab2 As Double = 0
                    Dim dblSlab3 As Double = 0
                    lngTaxSpecial = SpecialRateTaxDetails.BBC115Tax + SpecialRateTaxDetails.Ltcg112ATax +
                                   SpecialRateTaxDetails.LtcgWIndexTax + SpecialRateTaxDetails.LtcgWOIndexTax +
                                   SpecialRateTaxDetails.Stcg15Tax + SpecialRateTaxDetails.Stcg30Tax + SpecialRateTaxDetails.WinningRecTax
                    Dim dblSlab1 As Double = dblAGITax + lngTaxSpecial
                    Dim dblIncomeAboveSlab As Double = dblRetIncome - lngSlab1
                    Dim dblArrearsDiffBSR As Double = dblTaxWithSurcharge - dblSlab1
                    If dblArrearsDiffBSR > dblIncomeAboveSlab Then
                        dblMarginalRelief = dblTaxWithSurcharge - (dblSlab1 + dblIncomeAboveSlab)
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Marginal Relief = ActualTax & Surcharge " & dblTaxWithSurcharge.ToString & " - (Tax On Slab1 " & dblSlab1.ToString & " + Income Above Slab1 " & dblIncomeAboveSlab.ToString & ")"
                        dblSurcharge = dblTaxDifference - dblMarginalRelief
                        BriteRexMain.strSurchargDesc = BriteRexMain.strSurchargDesc & ", Surcharge " & dblSurcharge.ToString & " = Actual Surcharge " & dblTaxDifference.ToString & " -  Marginal Relief " & dblMarginalRelief.ToString
                    Else
                        dblSurcharge = dblTaxDifference
                        BriteRexMain.strSurchargDesc = ""
                    End If
                    ' A negative surcharge is clamped to zero in this band.
                    If dblSurcharge < 0 Then
                        dblSurcharge = 0
                    End If
                End If
            ' 2018-19 and 2019-20: above 10000000 the surcharge is 15%, capped at 10% of the slab
            ' tax on 10000000 plus 70% of the excess.
            Case Is >= "2018-19"
                'Actual Tax >10000000 then condtion Actual Surcharge is 15% on 1CR + Surcharge 15% on Actual tax after Actual Surcharge
                If dblRetIncome > 10000000 Then
                    dblSurcharge = dblTaxAfterRebate * 0.15
                    Dim dblSlabTax As Double = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, 10000000, TaxSlabAndRate, BriteRexMain.CategoryCode, BriteRexMain.strGender)
                    Dim dblSlabSurcharge As Double = dblSlabTax * 0.1
                    ' For example, income 10100000 caps the surcharge at a tenth of the slab tax
                    ' on 10000000 plus 100000 - 30000 = 70000.
                    dblTreg = dblSlabSurcharge + (dblRetIncome - 10000000) - (dblRetIncome - 10000000) * 0.3
                    If dblTreg < dblSurcharge Then dblSurcharge = dblTreg
                    strSurchargDesc = "15%"
                Else 'Actual Tax >5000000 
                    ' Otherwise the row-rate surcharge is capped at 70% of income above 5000000.
                    ' For example, 5050000 caps it at 35000.
                    dblTreg = (dblRetIncome - 5000000) * 0.7
                    If dblTreg < dblSurcharge Then
                        dblSurcharge = dblTreg
                        strSurchargDesc = strSurchargDesc
                    End If
                End If
            ' 2014-15 to 2017-18: the row-rate surcharge is capped at 70% of income above
            ' 10000000.
            Case Is >= "2014-15"
                'change 20-04-20
                dblTreg = (dblRetIncome - 10000000) * 0.7
                If dblTreg < dblSurcharge Then
                    dblSurcharge = dblTreg
                    strSurchargDesc = strSurchargDesc
                End If
            ' 2010-11 to 2013-14 carry no surcharge.
            Case Is >= "2010-11"
                dblSurcharge = 0
            ' 2006-07 to 2009-10: cap at 70% of the excess over 1000000, only within 1000010 to
            ' 1037310.
            Case Is >= "2006-07"
                If dblRetIncome >= 1000010 And dblRetIncome <= 1037310 Then
                    dblTreg = (dblRetIncome - 1000000) * 0.7
                    If dblTreg < dblSurcharge Then
                        dblSurcharge = dblTreg
                        strSurchargDesc = "(Marginal Rate)"
                    End If
                End If
            ' 2004-05 and 2005-06: the same cap at 850000, within 850010 to 884170.
            Case "2004-05", "2005-06"
                'surachrge 10% above rs 8.5 lakh
                If dblRetIncome >= 850010 And dblRetIncome <= 884170 Then
                    dblTreg = (dblRetIncome - 850000) * 0.7
                    If dblTreg < dblSurcharge Then
                        dblSurcharge = dblTreg
                        strSurchargDesc = "(Marginal Rate)"
                    End If
                End If

            ' 2003-04 and 2002-03: cap at 80% of the excess over 60000, within very narrow ranges.
            Case "2003-04"
                If dblRetIncome >= 60010 And dblRetIncome <= 60060 Then
                    dblTreg = (dblRetIncome - 60000) * 0.8
                    If dblTreg < dblSurcharge Then
                        dblSurcharge = dblTreg
                        strSurchargDesc = "(Marginal Rate)"
                    End If
                End If

            Case "2002-03"
                If dblRetIncome >= 60010 And dblRetIncome <= 60020 Then
                    dblTreg = (dblRetIncome - 60000) * 0.8
                    If dblTreg < dblSurcharge Then
                        dblSurcharge = dblTreg
                        strSurchargDesc = "(Marginal Rate)"
                    End If
                End If
        End Select
        ' The surcharge is returned unrounded; CalcSC rounds it.
        Return dblSurcharge
    End Function

    ''' <summary>
    ''' Surcharge on MAT/AMT tax. Bounds and rates come from the shared strAssesseeStatus and strAY.
    ''' Above a bound the surcharge is capped at the surcharge due at the bound plus the income
    ''' above it, less that income's tax. It updates frmMAT when visible, floors negatives at zero
    ''' and rounds the result.
    ''' </summary>
    Public Function CalcSCMAT(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double) As Double
        Dim dblSurchTemp As Double
        Dim dblTempRateInc As Double
        Dim dblTreg As Double
        Dim strSurchargDesc As String = ""
        Dim dblSlab1, dblSlab2, dblSlab3, dblSlab4 As Double
        Dim lngSlab1 As Double, lngSlab2 As Double, lngSlab3 As Double, lngSlab4 As Double
        ' Income is passed through RoundNumberToNearest10 first. A status not listed below gives
        ' zero.
        dblRetIncome = BriteRexMain.RoundNumberToNearest10(dblRetIncome)
        dblSurchTemp = 0
        strSurchargDesc = ""
        Select Case strAssesseeStatus
            Case "Public Company", "Private Company", "Foreign Company"
                ' Companies: 7% and 12% from 2016-17, 5% and 10% before, with bounds 10000000 and
                ' 100000000. dblTempRateInc is the MAT rate used in the cap, 15 from 2020-21 and
                ' 18.5 otherwise.
                If strAssesseeStatus = "Foreign Company" Then
                    dblSlab1 = 2
                    dblSlab2 = 5
                    lngSlab1 = 10000000
                    lngSlab2 = 100000000
                    dblTempRateInc = 18.5
                Else
                    If strAY >= "2020-21" Then
                        dblSlab1 = 7
                        dblSlab2 = 12
                        lngSlab1 = 10000000
                        lngSlab2 = 100000000
                        dblTempRateInc = 15
                    ElseIf strAY >= "2016-17" Then
                        dblSlab1 = 7
                        dblSlab2 = 12
                        lngSlab1 = 10000000
                        lngSlab2 = 100000000
                        dblTempRateInc = 18.5
                    Else
                        dblSlab1 = 5
                        dblSlab2 = 10
                        lngSlab1 = 10000000
                        lngSlab2 = 100000000
                        dblTempRateInc = 18.5
                    End If
                End If
                ' Upper company band. For example, rates 7 and 12 with dblTempRateInc 15 and
                ' income 100100000 give a cap of 100000000*0.15*0.07 + 100000 - 15000 = 1135000.
                If dblRetIncome > lngSlab2 Then
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab2) / 100)
                    dblTreg = (lngSlab2 * (dblTempRateInc / 100))
                    dblTreg = (dblTreg * (Val(dblSlab1) / 100))
                    dblTreg = dblTreg + (dblRetIncome - lngSlab2)
                    dblTreg = dblTreg - ((dblRetIncome - lngSlab2) * (dblTempRateInc / 100))
                    If dblTreg < dblSurchTemp Then dblSurchTemp = dblTreg
                    strSurchargDesc = dblSlab2.ToString & " %"
                ElseIf dblRetIncome > lngSlab1 Then
                    ' Lower company band. For example, income 10100000 and tax 1515000 give 7% =
                    ' 106050 against a cap of 100000 - 15000 = 85000, so 85000.
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab1) / 100)
                    dblTreg = dblRetIncome - lngSlab1 - ((dblRetIncome - lngSlab1) * (dblTempRateInc / 100))
                    If dblTreg < dblSurchTemp Then dblSurchTemp = dblTreg
                    strSurchargDesc = dblSlab1.ToString & " %"
                End If
            Case "Individual", "HUF", "AOP", "BOI", "Artificial Juridical Person" 'Add HUF changes on 20.07.2021, Changes for New Tax Regime Based on Income 08.04.2021
                ' Slab-rated statuses: four bands from 2020-21, at 10/15/25/37% above 5000000,
                ' 10000000, 20000000 and 50000000. Earlier years set only two bands and leave
                ' lngSlab3 and lngSlab4 at zero.
                If strAY >= "2020-21" Then
                    dblSlab1 = 10
                    dblSlab2 = 15
                    dblSlab3 = 25
                    dblSlab4 = 37
                    lngSlab1 = 5000000
                    lngSlab2 = 10000000
                    lngSlab3 = 20000000
                    lngSlab4 = 50000000
                ElseIf strAY >= "2018-19" Then
                    dblSlab1 = 10
                    dblSlab2 = 15
                    lngSlab1 = 5000000
                    lngSlab2 = 10000000
                    dblTempRateInc = 18.5
                ElseIf strAY = "2017-18" Then
                    dblSlab1 = 15
                    dblSlab2 = 15
                    lngSlab1 = 10000000
                    lngSlab2 = 10000000
                    dblTempRateInc = 18.5
                ElseIf strAY = "2016-17" Then
                    dblSlab1 = 12
                    dblSlab2 = 12
                    lngSlab1 = 10000000
                    lngSlab2 = 10000000
                    dblTempRateInc = 18.5
                ElseIf strAY = "2015-16" Then
                    dblSlab1 = 10
                    dblSlab2 = 10
                    lngSlab1 = 10000000
                    lngSlab2 = 10000000
                    dblTempRateInc = 18.5
                End If
                ' Top band cap: 37% of 50000000 surcharged at 25%, plus the excess above 50000000
                ' less 37% of that excess.
                If dblRetIncome > lngSlab4 Then
                    strSurchargDesc = "37%"
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab4) / 100)
                    dblTreg = (lngSlab4 * (dblSlab4 / 100))
                    dblTreg = (dblTreg * (Val(dblSlab3) / 100))
                    dblTreg = dblTreg + (dblRetIncome - lngSlab4)
                    dblTreg = dblTreg - ((dblRetIncome - lngSlab4) * (dblSlab4 / 100))
                    If dblTreg < dblSurchTemp Then dblSurchTemp = dblTreg
                    strSurchargDesc = dblSlab4.ToString & " %"
                ElseIf dblRetIncome > lngSlab3 Then
                    ' 25% band cap: 25% of 20000000 surcharged at 15%, plus the excess above
                    ' 20000000 less 25% of that excess.
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab3) / 100)
                    dblTreg = (lngSlab3 * (dblSlab3 / 100))
                    dblTreg = (dblTreg * (Val(dblSlab2) / 100))
                    dblTreg = dblTreg + (dblRetIncome - lngSlab3)
                    dblTreg = dblTreg - ((dblRetIncome - lngSlab3) * (dblSlab3 / 100))
                    If dblTreg < dblSurchTemp Then dblSurchTemp = dblTreg
                    strSurchargDesc = dblSlab3.ToString & " %"
                ElseIf dblRetIncome > lngSlab2 Then
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab2) / 100)
                    dblTreg = (lngSlab2 * (dblSlab3 / 100))
                    dblTreg = (dblTreg * (Val(dblSlab1) / 100))
                    dblTreg = dblTreg + (dblRetIncome - lngSlab2)
                    dblTreg = dblTreg - ((dblRetIncome - lngSlab2) * (dblSlab2 / 100))
                    If dblTreg < dblSurchTemp Then dblSurchTemp = dblTreg
                    strSurchargDesc = dblSlab2.ToString & " %"
                ElseIf dblRetIncome > lngSlab1 Then 'changes 08.04.2021
                    ' 10% band cap: the excess over 5000000 less 10% of it.
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab1) / 100)
                    dblTreg = dblRetIncome - lngSlab1 - ((dblRetIncome - lngSlab1) * (dblSlab1 / 100))
                    If dblTreg < dblSurchTemp Then dblSurchTemp = dblTreg
                    strSurchargDesc = dblSlab1.ToString & " %"
                End If
            Case "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm"
                ' Firms: 12% from 2016-17 and 10% before, with both bounds at 10000000 and an
                ' 18.5% rate in the cap. For example, income 10100000 gives a cap of
                ' 10000000*0.185*0.12 + 100000 - 18500 = 303500.
                If strAY >= "2016-17" Then
                    dblSlab1 = 12
                    lngSlab1 = 10000000
                    dblSlab2 = 12
                    lngSlab2 = 10000000
                    dblTempRateInc = 18.5
                Else
                    dblSlab1 = 10
                    lngSlab1 = 10000000
                    dblSlab2 = 10
                    lngSlab2 = 10000000
                    dblTempRateInc = 18.5
                End If
                If dblRetIncome > lngSlab2 Then
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab2) / 100)
                    dblTreg = (lngSlab2 * (dblTempRateInc / 100))
                    dblTreg = (dblTreg * (Val(dblSlab1) / 100))
                    dblTreg = dblTreg + (dblRetIncome - 10000000)
                    dblTreg = dblTreg - ((dblRetIncome - 10000000) * (dblTempRateInc / 100))
                    If dblTreg < dblSurchTemp Then dblSurchTemp = dblTreg
                    strSurchargDesc = dblSlab2.ToString & " %"
                ElseIf dblRetIncome > lngSlab1 Then
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab1) / 100)
                    dblTreg = dblRetIncome - lngSlab1 - ((dblRetIncome - lngSlab1) * (dblTempRateInc / 100))
                    If dblTreg < dblSurchTemp Then dblSurchTemp = dblTreg
                    strSurchargDesc = dblSlab1.ToString & " %"
                End If
        End Select
        ' The label shows the rate description only when frmMAT is on screen.
        If (frmMAT.Visible = True) Then frmMAT.lblSurcharge.Text = "Surcharge @ " & strSurchargDesc.ToString
        If dblSurchTemp < 0 Then
            dblSurchTemp = 0
        End If
        CalcSCMAT = Math.Round(dblSurchTemp)
    End Function

    ''' <summary>
    ''' Works out the capital-gains share of each advance-tax installment shortfall for the current
    ''' assessee (intAssesseeNo) and year. It uses the CGInstallmentBreakup table and the
    ''' installments already paid. Results fill AdvTaxTableShortFall at indices 0 to 4, each rounded
    ''' and floored at zero. Companies use cumulative liability shares of 15, 45, 75 and 100
    ''' percent; others use 30, 60 and 100 percent from the second installment. Index 4 comes from
    ''' the fifth table row.
    ''' </summary>
    Private Sub CalculateCGShortFall(ByVal strAY As String, ByVal strAssesseeStatus As String, ByVal dblTaxOnTotalIncome As Double, ByVal dblTaxAftTDS As Double, ByVal dblTDS As Double, ByVal dblLongTermSetOffAgainstCurrentYearIncome As Double, ByVal dblSTCGSetOffAgainstCurrentYearIncome As Double, ByVal dblLTCGAftSetoff As Double, ByVal dblSTCGIncomeAftSetoff As Double, ByVal dblLTCGTax As Double, ByVal blnSCApplicable As Boolean, ByVal dblSCRate As Double, ByVal AdvTaxTableInstallment() As Double, ByRef AdvTaxTableShortFall() As Double)
        Dim dblTaxOnSTCG As Double
        Dim dblSTCGTaxArray(5) As Double
        Dim intIndex As Integer
        ' Clears the output and working arrays, so AdvTaxTableShortFall and AdvTaxTableInstallment
        ' must each hold at least five elements.
        For intIndex = 0 To 4
            AdvTaxTableShortFall(intIndex) = 0
            dblSTCGTaxArray(intIndex) = 0
        Next
        Dim dblSTCGTotalTax As Double
        dblSTCGTotalTax = 0
        Dim MyCommand As SqlDataAdapter = New SqlDataAdapter
        Dim MyData As DataSet = New DataSet
        Dim MyTable As DataTable = New DataTable
        Dim StrSql As String
        Dim dblOldSTCGLiability As Double = 0
        Dim dbSTCGLiability As Double = 0
        Dim dblSTCGLiability As Double = 0
        Dim dblCGLiabilityRef As Double = 0
        ' AY is bound as a parameter, and the assessee number is concatenated as a number. Rows
        ' come back in installment order, which the per-row loop below relies on.
        StrSql = "Select * From CGInstallmentBreakup Where AssesseeNo =" & intAssesseeNo.ToString & " And AY =@AY Order by InstallmentNo"
        MyCommand = New SqlDataAdapter(StrSql, cnTPIT)
        MyCommand.SelectCommand.Parameters.AddWithValue("@AY", strAY)
        MyCommand.Fill(MyData, "CG")
        MyTable = MyData.Tables("CG")
        ' Sums over all rows, with a null sum from an empty table counted as zero. dblTaxOnSTCG is
        ' the total TotalAmount, compared with the gains below; dblOldSTCGLiability is the total
        ' CGTax.
        dblTaxOnSTCG = Val(IIf(IsDBNull(MyTable.Compute("Sum(TotalAmount)", "AssesseeNo =" & intAssesseeNo.ToString)), 0, MyTable.Compute("Sum(TotalAmount)", "AssesseeNo =" & intAssesseeNo.ToString)))
        dblOldSTCGLiability = Val(IIf(IsDBNull(MyTable.Compute("Sum(CGTax)", "AssesseeNo =" & intAssesseeNo.ToString)), 0, MyTable.Compute("Sum(CGTax)", "AssesseeNo =" & intAssesseeNo.ToString)))
        ' Two passes. The first always computes the liability, because it starts at zero. The
        ' second stops early when the liability is positive and the gains after set-off, with or
        ' without current-year set-offs, equal dblTaxOnSTCG. Otherwise it recomputes with the LTCG
        ' tax taken off the old liability.
        For intIndex = 1 To 2
            dblCGLiabilityRef = dblOldSTCGLiability
            If dblSTCGLiability > 0 And dblLTCGAftSetoff + dblSTCGIncomeAftSetoff = dblTaxOnSTCG Then
                Exit For
            ElseIf dblSTCGLiability > 0 And dblLTCGAftSetoff + dblSTCGIncomeAftSetoff + dblLongTermSetOffAgainstCurrentYearIncome + dblSTCGSetOffAgainstCurrentYearIncome = dblTaxOnSTCG Then
                Exit For
            Else
                ' When LTCG tax is below the old CG liability, only the remainder counts as
                ' already covered.
                If dblSTCGLiability > 0 And dblLTCGTax < dblOldSTCGLiability Then dblCGLiabilityRef = dblOldSTCGLiability - dblLTCGTax
                Select Case strAssesseeStatus
                    Case "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm", "Public Company", "Private Company"
                        If blnSCApplicable Then
                            ' Grosses the reference up by surcharge and then cess on both. For
                            ' non-companies, 100000 with 10% surcharge and a cess rate of 0.04
                            ' becomes 100000 + 10000 + 4400 = 114400.
                            dblCGLiabilityRef = dblCGLiabilityRef + (dblCGLiabilityRef * dblSCRate + ((dblCGLiabilityRef + (dblCGLiabilityRef * dblSCRate)) * dblCessRate))
                        Else
                            dblCGLiabilityRef = dblCGLiabilityRef + ((dblCGLiabilityRef) * dblCessRate)
                        End If
                    Case Else
                        If blnSCApplicable Then
                            dblCGLiabilityRef = dblCGLiabilityRef + (dblCGLiabilityRef * 0.1 + ((dblCGLiabilityRef + (dblCGLiabilityRef * 0.1)) * dblCessRate))
                        Else
                            dblCGLiabilityRef = dblCGLiabilityRef + ((dblCGLiabilityRef) * dblCessRate)
                        End If
                End Select
                ' Liability is the tax after TDS that the capital-gains reference does not already
                ' cover, floored at zero.
                dblSTCGLiability = IIf((dblTaxAftTDS - dblCGLiabilityRef) < 0, 0, (dblTaxAftTDS - dblCGLiabilityRef))
            End If
        Next
        dbSTCGLiability = 0
        For intIndex = 0 To 3
            Select Case strAssesseeStatus
                Case "Private Company", "Public Company"
                    Select Case intIndex
                        Case 0
                            If dblSTCGLiability * 0.12 - AdvTaxTableInstallment(intIndex) > 0 Then
                                AdvTaxTableShortFall(intIndex) = dblSTCGLiability * 0.15 - AdvTaxTableInstallment(intIndex)
                            Else
                                AdvTaxTableShortFall(intIndex) = 0
                            End If
                        Case 1
                            If (Math.Round(dblSTCGLiability * 0.36 - (AdvTaxTableInstallment(intIndex - 1) + AdvTaxTableInstallment(intIndex))) > 0) Then
                                AdvTaxTableShortFall(intIndex) = Math.Round(dblSTCGLiability * 0.45 - (AdvTaxTableInstallment(intIndex - 1) + AdvTaxTableInstallment(intIndex)))
                            Else
                                AdvTaxTableShortFall(intIndex) = 0
                            End If
                        Case 2
                            AdvTaxTableShortFall(intIndex) = Math.Round(dblSTCGLiability * 0.75 - ((AdvTaxTableInstallment(intIndex - 2) + AdvTaxTableInstallment(intIndex - 1)) + AdvTaxTableInstallment(intIndex)))
                        Case 3
                            AdvTaxTableShortFall(intIndex) = dblSTCGLiability - ((AdvTaxTableInstallment(intIndex - 3) + AdvTaxTableInstallment(intIndex - 2) + AdvTaxTableInstallment(intIndex - 1)) + AdvTaxTableInstallment(intIndex))
                    End Select
                Case Else
                    Select Case intIndex
                        Case 1
                            AdvTaxTableShortFall(intIndex) = dblSTCGLiability * 0.3 - AdvTaxTableInstallment(intIndex)
                        Case 2
                            AdvTaxTableShortFall(intIndex) = Math.Round(dblSTCGLiability * 0.6 - (AdvTaxTableInstallment(intIndex - 1) + AdvTaxTableInstallment(intIndex)))
                        Case 3
                            AdvTaxTableShortFall(intIndex) = dblSTCGLiability - ((AdvTaxTableInstallment(intIndex - 2) + AdvTaxTableInstallment(intIndex - 1)) + AdvTaxTableInstallment(intIndex))
                    End Select
            End Select
        Next
        Dim dblReqAmt As Double
        Dim dblOtherAmt As Double = 0
        Dim dblTDSAmt As Double = 0
        dblReqAmt = 0
        ' dblReqAmt and dblOtherAmt decide how much of the stored per-installment CGLiability is
        ' already met. With no remaining liability, the amount is the old CG tax less current tax
        ' and LTCG tax.
        If dblSTCGLiability = 0 And dblTaxOnTotalIncome >= 0 Then
            If dblTaxOnTotalIncome < dblTDS Then
                ' When TDS exceeds the tax, it is added back after dividing by 103 and multiplying
                ' by 100; for example, 103000 becomes 100000.
                dblTDSAmt = Math.Round(dblTDS / 103 * 100, 0)
                dblOtherAmt = dblOldSTCGLiability - (dblTaxOnTotalIncome + dblLTCGTax) + dblTDSAmt
            Else
                dblOtherAmt = dblOldSTCGLiability - (dblTaxOnTotalIncome + dblLTCGTax)
            End If
            dblReqAmt = dblReqAmt + dblOtherAmt
        Else
            ' Otherwise nothing is required when the gains match the stored total, with or without
            ' current-year set-offs.
            If dblLTCGAftSetoff + dblSTCGIncomeAftSetoff = dblTaxOnSTCG Then
                dblOtherAmt = 0
                dblReqAmt = dblReqAmt + dblOtherAmt
            ElseIf dblLongTermSetOffAgainstCurrentYearIncome + dblSTCGSetOffAgainstCurrentYearIncome + dblLTCGAftSetoff + dblSTCGIncomeAftSetoff = dblTaxOnSTCG Then
                dblOtherAmt = 0
                dblReqAmt = dblReqAmt + dblOtherAmt
            Else
                ' If they do not match, the LTCG tax is required only when it is below the old
                ' liability.
                If dblLTCGTax < dblOldSTCGLiability Then
                    dblOtherAmt = dblLTCGTax
                    dblReqAmt = dblReqAmt + dblOtherAmt
                Else
                    dblOtherAmt = 0
                    dblReqAmt = dblReqAmt + dblOtherAmt
                End If
            End If
        End If
        ' Per-installment liability; at most one slot is set below.
        Dim dblInstLia(5) As Double

        ' Takes the first row whose CGLiability reaches dblOtherAmt and stores it, less the
        ' required amount, at that row's position; it becomes zero when fully covered. The loop
        ' then stops and every other slot stays zero.
        For intIndex = 0 To MyTable.Rows.Count - 1
            Dim strInstLiability As Double = Val(IIf(IsDBNull(MyTable.Rows(intIndex)("CGLiability")), 0, MyTable.Rows(intIndex)("CGLiability")))
            If Val(strInstLiability) >= dblOtherAmt Then
                dblInstLia(intIndex) = IIf(strInstLiability <= dblReqAmt, 0, (strInstLiability - IIf(dblReqAmt < 0, 0, dblReqAmt)))
                Exit For
            Else
            End If
        Next
        ' Spreads that liability over the installments by cumulative share.
        For intIndex = 0 To 4
            Select Case strAssesseeStatus
                Case "Public Company", "Private Company"
                    Select Case intIndex
                        Case 0
                            dblSTCGTaxArray(intIndex) = dblInstLia(intIndex) * 0.15
                        Case 1
                            dblSTCGTaxArray(intIndex) = dblInstLia(intIndex) * 0.45
                        Case 2
                            dblSTCGTaxArray(intIndex) = dblInstLia(intIndex) * 0.75
                        Case 3
                            dblSTCGTaxArray(intIndex) = dblInstLia(intIndex)
                    End Select
                Case Else
                    Select Case intIndex
                        Case 0
                            dblSTCGTaxArray(intIndex) = 0
                        Case 1
                            dblSTCGTaxArray(intIndex) = dblInstLia(intIndex) * 0.3
                        Case 2
                            dblSTCGTaxArray(intIndex) = dblInstLia(intIndex) * 0.6
                        Case 3
                            dblSTCGTaxArray(intIndex) = dblInstLia(intIndex)
                    End Select
            End Select
            ' Slot 4 is the fifth row's CGTax when the table has at least five rows, and zero
            ' otherwise.
            If MyTable.Rows.Count >= 5 Then
                dblSTCGTaxArray(4) = Val(IIf(IsDBNull(MyTable.Rows(4)("CGTax")), 0, MyTable.Rows(4).Item("CGTax")))
            Else
                dblSTCGTaxArray(4) = 0
            End If
            ' With surcharge applicable, 10% surcharge and then cess are added. Without it only
            ' cess is added.
            If blnSCApplicable Then
                dblSTCGTaxArray(intIndex) = dblSTCGTaxArray(intIndex) + (dblSTCGTaxArray(intIndex) * 0.1)
                dblSTCGTaxArray(intIndex) = dblSTCGTaxArray(intIndex) + (dblSTCGTaxArray(intIndex) * dblCessRate)

            Else
                dblSTCGTaxArray(intIndex) = dblSTCGTaxArray(intIndex) + (dblSTCGTaxArray(intIndex) * dblCessRate)
                ' Without surcharge, slot 4 becomes the tax after TDS less all five installments
                ' paid, whenever its stored CG tax is positive.
                If intIndex = 4 Then
                    If dblSTCGTaxArray(4) > 0 Then
                        Dim dblTempTotal As Double = 0
                        Dim tabiintempIndex As Integer
                        For tabiintempIndex = 0 To 4
                            dblTempTotal = dblTempTotal + AdvTaxTableInstallment(tabiintempIndex)
                        Next tabiintempIndex
                        dblSTCGTaxArray(intIndex) = dblTaxAftTDS - dblTempTotal
                    End If
                End If
            End If
            ' Final shortfall per installment: the cumulative liability share plus the
            ' capital-gains share, less the cumulative payments.
            Select Case strAssesseeStatus
                Case "Private Company", "Public Company"
                    Select Case intIndex
                        Case 0
                            ' First company installment: the test uses 12% of liability plus 12/15
                            ' of the CG share against the first payment, and the shortfall is then
                            ' the 15% figure less that payment.
                            If dblSTCGLiability * 0.12 + dblSTCGTaxArray(intIndex) / 15 * 12 - AdvTaxTableInstallment(intIndex) > 0 Then
                                dblSTCGTaxArray(intIndex) = dblSTCGLiability * 0.15 + dblSTCGTaxArray(intIndex) - AdvTaxTableInstallment(intIndex)
                            Else
                                dblSTCGTaxArray(intIndex) = 0
                            End If
                        Case 1
                            If (Math.Round(dblSTCGLiability * 0.36 + dblSTCGTaxArray(intIndex) / 45 * 36 - (AdvTaxTableInstallment(intIndex - 1) + AdvTaxTableInstallment(intIndex))) > 0) Then
                                dblSTCGTaxArray(intIndex) = dblSTCGLiability * 0.45 + dblSTCGTaxArray(intIndex) - AdvTaxTableInstallment(intIndex)
                            Else
                                dblSTCGTaxArray(intIndex) = 0
                            End If
                        Case 2
                            dblSTCGTaxArray(intIndex) = Math.Round(dblSTCGLiability * 0.75 + dblSTCGTaxArray(intIndex) - ((AdvTaxTableInstallment(intIndex - 2) + AdvTaxTableInstallment(intIndex - 1)) + AdvTaxTableInstallment(intIndex)))
                        Case 3
                            dblSTCGTaxArray(intIndex) = dblSTCGLiability + dblSTCGTaxArray(intIndex) - ((AdvTaxTableInstallment(intIndex - 3) + AdvTaxTableInstallment(intIndex - 2) + AdvTaxTableInstallment(intIndex - 1)) + AdvTaxTableInstallment(intIndex))
                        Case 4
                            dblSTCGTaxArray(intIndex) = dblSTCGTaxArray(intIndex) - AdvTaxTableInstallment(intIndex)
                    End Select
                Case Else
                    Select Case intIndex
                        ' Non-company installments: index 0 stays zero, and index 4 keeps the
                        ' value computed above.
                        Case 1
                            dblSTCGTaxArray(intIndex) = dblSTCGLiability * 0.3 + dblSTCGTaxArray(intIndex) - AdvTaxTableInstallment(intIndex)
                        Case 2
                            dblSTCGTaxArray(intIndex) = Math.Round(dblSTCGLiability * 0.6 + dblSTCGTaxArray(intIndex) - (AdvTaxTableInstallment(intIndex - 1) + AdvTaxTableInstallment(intIndex)))
                        Case 3
                            dblSTCGTaxArray(intIndex) = dblSTCGLiability + dblSTCGTaxArray(intIndex) - ((AdvTaxTableInstallment(intIndex - 2) + AdvTaxTableInstallment(intIndex - 1)) + AdvTaxTableInstallment(intIndex))
                    End Select
            End Select
            ' Only positive shortfalls are reported, rounded to whole amounts.
            AdvTaxTableShortFall(intIndex) = IIf(dblSTCGTaxArray(intIndex) > 0, Math.Round(dblSTCGTaxArray(intIndex)), 0)

        Next
    End Sub

    ''' <summary>
    ''' Regular tax for AOP/BOI. Member interest and remuneration are summed from
    ''' AOPIncomeAllocation for the current assessee and year. With shares determined and
    ''' blnMemIncomeExceeds set, FirmTaxRate applies to income net of those sums. With shares
    ''' determined and the flag clear, slab tax applies as for individuals. Without shares
    ''' determined, FirmTaxRate applies to the whole income. The choice is recorded in
    ''' frmTaxDetail.blnAOPSlabRate for CalcSC, and the dblRegularTax passed in is overwritten in
    ''' every branch.
    ''' </summary>
    Private Function CalculateAOPTax(ByVal dblRegularTax As Double, ByVal dblRegularIncomeRounded As Double, ByVal FirmTaxRate As Double, ByVal lnSlab1 As Double, ByVal dblAgri As Double, ByVal strCategoryCode As String, ByVal drTaxRate As DataRow) As Double
        On Error GoTo Err_Handler
        Dim strMcStr As String = ""
        Dim dblRegIncome As Double
        Dim dblAOPInterestTotal, dblAOPRemunerationTotal As Double
        Dim dt As New DataTable

        ' The query is built from the shared assessee number and year, so both must belong to the
        ' assessee being taxed.
        BriteRexMain.StrSql = "Select * from AOPIncomeAllocation where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "'"
        dt = Connect.GetTable(BriteRexMain.StrSql)
        ' Null sums, when no allocation rows exist, become zero.
        dblAOPInterestTotal = IIf(IsDBNull(dt.Compute("Sum(Interest)", "")), 0, dt.Compute("Sum(Interest)", ""))
        dblAOPRemunerationTotal = IIf(IsDBNull(dt.Compute("Sum(Remuneration)", "")), 0, dt.Compute("Sum(Remuneration)", ""))

        ' These two form flags pick between the flat rate and the slab rates.
        If frmTaxDetail.blnMemSharesDetermined = True Then
            If frmTaxDetail.blnMemIncomeExceeds = True Then
                dblRegIncome = 0
                ' For example, income 1000000, interest 100000, remuneration 200000 and
                ' FirmTaxRate 0.3 give (1000000 - 300000) * 0.3 = 210000. A negative net income is
                ' floored at zero first.
                dblRegIncome = dblRegularIncomeRounded - (dblAOPInterestTotal + dblAOPRemunerationTotal)
                dblRegIncome = IIf(dblRegIncome > 0, dblRegIncome, 0)
                dblRegularTax = dblRegIncome * FirmTaxRate
                frmTaxDetail.blnAOPSlabRate = False
            Else
                dblRegIncome = 0

                dblRegIncome = dblRegularIncomeRounded - (dblAOPInterestTotal + dblAOPRemunerationTotal)
                dblRegIncome = IIf(dblRegIncome > 0, dblRegIncome, 0)
                ' The slab branch taxes the full rounded income less the threshold, treating
                ' agricultural income over 5000 as CalculateTax does.
                dblRegularTax = CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, dblRegularIncomeRounded + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate, strCategoryCode, BriteRexMain.strGender) - CalcIndividualTax(BriteRexMain.strAY, BriteRexMain.strResStatus, lnSlab1 + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate, strCategoryCode, BriteRexMain.strGender)
                frmTaxDetail.blnAOPSlabRate = True
            End If
        Else
            ' Shares not determined: FirmTaxRate applies to the whole income, with no reduction
            ' for members.
            dblRegularTax = dblRegularIncomeRounded * FirmTaxRate
            frmTaxDetail.blnAOPSlabRate = False
        End If
        CalculateAOPTax = Math.Round(dblRegularTax)
        Return CalculateAOPTax
Exit_Function:
        Return CalculateAOPTax
Err_Handler:
        ' Errors are logged and reported, and the function then returns whatever it held, 0 unless
        ' already assigned.
        ClsError.LogError("TaxDetails - CalculateAOPTax")
        ClsError.ReportErrors()
        Resume Exit_Function
    End Function

    ''' <summary>
    ''' Surcharge based on new-regime slab tax from CalcIndTax_NewRegime, with bands at 5000000,
    ''' 10000000, 20000000 and 50000000. In the top two bands the 112A and 111A gains and their tax,
    ''' held on frmTaxDetail, take only a 15% surcharge. Every band caps the surcharge with a
    ''' marginal-relief figure. Income at or below 5000000 returns 0, and the result is not rounded.
    ''' </summary>
    Public Function NewTaxRegimeSurchargeifOldRegimeOpted(ByVal dblRetIncome As Double, ByVal dblTaxAfterRebate As Double) As Double
        'changes 03-06-2020
        Dim lngSlab1 As Double = 5000000, dblSlab1 As String = "10"
        ' The rates are held as text and converted with Val where used.
        Dim lngSlab2 As Double = 10000000, dblSlab2 As String = "15"
        Dim lngSlab3 As Double = 20000000, dblSlab3 As String = "25"
        Dim lngMaginal As Double = 50000000, dblMaginal As String = "37"
        Dim dblSurchTemp As Double = 0

        ' Starts from 10% of all tax; each band below replaces or caps this figure.
        If dblRetIncome > lngSlab1 Then
            dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab1) / 100)
            Dim dblTaxSlabSur As Double
            Dim strSurchargeDesc As String
            If dblRetIncome > lngMaginal Then
                ' Above 50000000 with normal income also above it: the surcharge is 15% of the
                ' gains tax plus 37% of the rest.
                If (dblRetIncome - frmTaxDetail.dblLTCG112A_STCG111AInc) > 50000000 Then
                    Dim dblTax30 As Double = frmTaxDetail.dblLTCG112A_STCG111ATax * 0.15
                    Dim dblSlab37 As Double = (dblTaxAfterRebate - frmTaxDetail.dblLTCG112A_STCG111ATax) * 0.37
                    Dim dblSlabMaginal As Double = dblTax30 + dblSlab37
                    dblSurchTemp = dblTaxAfterRebate + dblSlabMaginal
                    Dim dblSlabMaginal_25 As Double = CalcIndTax_NewRegime(50000000 - frmTaxDetail.dblLTCG112A_STCG111AInc)
                    dblTaxSlabSur = dblSlabMaginal_25 * 1.25 + frmTaxDetail.dblLTCG112A_STCG111ATax * 1.15 + (dblRetIncome - lngMaginal)
                    Dim dblTreg As Double = 0
                    ' Relief compares tax plus that surcharge with the ceiling: tax on 50000000 of
                    ' normal income with 25% surcharge, the gains tax with 15%, plus income above
                    ' the bound. Any excess comes off the surcharge.
                    If dblSurchTemp > dblTaxSlabSur Then dblTreg = dblSurchTemp - dblTaxSlabSur : dblSurchTemp = dblSlabMaginal - dblTreg Else dblSurchTemp = dblSlabMaginal
                Else
                    strSurchargeDesc = "37%"
                    ' Above 50000000 only because of the gains: 25% applies to the tax net of
                    ' gains tax.
                    dblSurchTemp = (dblTaxAfterRebate - frmTaxDetail.dblLTCG112A_STCG111ATax) * (Val(dblSlab3) / 100)
                    Dim dblSlab25 As Double = CalcIndTax_NewRegime(lngSlab3)
                    Dim dblSlab25Tax As Double = dblSlab25 * (Val(dblSlab3) / 100)
                    ' That is capped by 25% of the tax on 20000000 plus income above 20000000,
                    ' less 30% of the income above 50000000; 15% on the gains tax is then added.
                    dblTaxSlabSur = dblSlab25Tax + (dblRetIncome - lngSlab3) - (dblRetIncome - lngMaginal) * 0.3

                    If dblTaxSlabSur < dblSurchTemp Then
                        dblSurchTemp = dblTaxSlabSur
                    End If
                    strSurchargeDesc = "25%"
                    '15% LTCG Portion remain 15% add to Surcharge after 50 Lakh
                    dblSurchTemp = dblSurchTemp + (frmTaxDetail.dblLTCG112A_STCG111ATax * (Val(dblSlab2) / 100))
                End If

            ElseIf dblRetIncome > lngSlab3 Then
                ' Between 20000000 and 50000000 with normal income above 20000000: the same split,
                ' with 25% on normal tax and 15% on the gains tax, and the ceiling built from the
                ' tax at 20000000.
                If (dblRetIncome - frmTaxDetail.dblLTCG112A_STCG111AInc) > 20000000 Then
                    strSurchargeDesc = "25%"
                    Dim dblTax15 As Double = frmTaxDetail.dblLTCG112A_STCG111ATax * 0.15
                    Dim dblSlab25 As Double = (dblTaxAfterRebate - frmTaxDetail.dblLTCG112A_STCG111ATax) * 0.25
                    Dim dblSlabMaginal As Double = dblTax15 + dblSlab25
                    dblSurchTemp = dblTaxAfterRebate + dblSlabMaginal
                    Dim dblSlabMaginal_15 As Double = CalcIndTax_NewRegime(20000000 - frmTaxDetail.dblLTCG112A_STCG111AInc)
                    dblTaxSlabSur = dblSlabMaginal_15 * 1.15 + frmTaxDetail.dblLTCG112A_STCG111ATax * 1.15 + (dblRetIncome - lngSlab3)
                    Dim dblTreg As Double = 0
                    If dblSurchTemp > dblTaxSlabSur Then dblTreg = dblSurchTemp - dblTaxSlabSur : dblSurchTemp = dblSlabMaginal - dblTreg Else dblSurchTemp = dblSlabMaginal
                Else
                    'UPTO ABOVE 2 Cr
                    dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab2) / 100)
                    ' Only the gains lift income over 20000000: 15% on all tax, capped by 10% of
                    ' the tax on 10000000 plus 70% of the income above 10000000.
                    Dim dblSlab15 As Double = CalcIndTax_NewRegime(lngSlab2)
                    Dim dblSlab15Tax As Double = dblSlab15 * (Val(dblSlab1) / 100)
                    dblTaxSlabSur = dblSlab15Tax + (dblRetIncome - lngSlab2) - (dblRetIncome - lngSlab2) * 0.3
                    If dblTaxSlabSur < dblSurchTemp Then
                        dblSurchTemp = dblTaxSlabSur
                    End If
                    strSurchargeDesc = "25%"
                End If
            ElseIf dblRetIncome > lngSlab2 Then
                ' For example, from 2024-25 the tax on 10000000 is 2700000. Income 10100000 and
                ' tax 2730000 give 15% = 409500 against a cap of 270000 + 70000 = 340000, so
                ' 340000.
                dblSurchTemp = dblTaxAfterRebate * (Val(dblSlab2) / 100)
                Dim dblSlab1RemTax As Double = CalcIndTax_NewRegime(lngSlab2)
                Dim dblSlab1Tax As Double = dblSlab1RemTax * (Val(dblSlab1) / 100)
                dblTaxSlabSur = dblSlab1Tax + (dblRetIncome - lngSlab2) - (dblRetIncome - lngSlab2) * 0.3
                If dblTaxSlabSur < dblSurchTemp Then
                    dblSurchTemp = dblTaxSlabSur
                End If
                strSurchargeDesc = "15%"
            Else
                ' Between 5000000 and 10000000: 10% capped at 70% of the excess, with no
                ' tax-at-bound term. For example, income 5100000 and tax 1400000 give 140000
                ' against 70000.
                dblTaxSlabSur = dblRetIncome - lngSlab1 - (dblRetIncome - lngSlab1) * 0.3
                If dblTaxSlabSur < dblSurchTemp Then
                    dblSurchTemp = dblTaxSlabSur
                End If
            End If
        End If
        Return dblSurchTemp
    End Function

    ''' <summary>
    ''' Returns the marginal slab rate for an income figure. Under the new regime from 2021-22 it
    ''' uses a fixed table; otherwise it reads the first row of dtTaxRate. For example, 1100000
    ''' under the new regime gives 0.2.
    ''' </summary>
    Public Function GetTaxRateForSTCGAppAndDividendInc(ByVal dblSTCGInc As Double, ByVal dtTaxRate As DataTable) As Double
        Dim dblTaxRate As Double

        ' New-regime bands start above 500000, so income at or below 500000 returns 0.
        If strAY >= "2021-22" And blnNewTaxRegime Then

            Select Case dblSTCGInc
                Case Is > 1500000
                    dblTaxRate = 0.3
                Case Is > 1250000
                    dblTaxRate = 0.25
                Case Is > 1000000
                    dblTaxRate = 0.2
                Case Is > 750000
                    dblTaxRate = 0.15
                Case Is > 500000
                    dblTaxRate = 0.1
            End Select
        Else

            ' An empty table returns 0. Only the top two row bands are checked, so income at or
            ' below Slab2Income also returns 0.
            If dtTaxRate.Rows.Count > 0 Then
                Dim lnSlab3Income As Double, dblSlab3Rate As Double
                Dim lnSlab2Income As Double, dblSlab2Rate As Double
                Dim lnSlab1Income As Double, dblSlab1Rate As Double
                lnSlab3Income = Val(dtTaxRate.Rows(0).Item("Slab3Income").ToString)
                dblSlab3Rate = Val((dtTaxRate.Rows(0).Item("Slab3Rate").ToString))
                lnSlab2Income = Val(dtTaxRate.Rows(0).Item("Slab2Income").ToString)
                dblSlab2Rate = Val(dtTaxRate.Rows(0).Item("Slab2Rate").ToString)
                lnSlab1Income = Val(dtTaxRate.Rows(0).Item("Slab1Income").ToString)
                dblSlab1Rate = Val(dtTaxRate.Rows(0).Item("Slab1Rate").ToString)

                ' Compares as numbers: above Slab3Income the Slab3Rate applies, above Slab2Income
                ' the Slab2Rate.
                Select Case dblSTCGInc
                    Case Is > lnSlab3Income
                        dblTaxRate = dblSlab3Rate
                    Case Is > lnSlab2Income
                        dblTaxRate = dblSlab2Rate
                End Select
            End If
        End If
        Return dblTaxRate
    End Function
End Module
