' Derives the tax figures for one assessee and one assessment year. First it works out the basic
' exemption amount from the slab table row for the year, then overrides it by regime, gender and
' senior category. Next it strips casual, special-section, STCG and NRI income out of total
' income, so that only the remainder goes through the status-specific rates. Each stripped portion
' is taxed at its own flat rate, and those amounts are added back to give the total tax. The 87A
' rebate is then taken off for resident individuals. Inputs come partly from parameters and partly
' from shared tables and open forms, so those must already hold the current assessee's data before
' the call.
Option Strict Off
Option Explicit On

Imports WAProAPI
Imports WAProAPI.cls_clsConnect
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports Microsoft.Office.Interop

Partial Module Module1

    ''' <summary>
    ''' Computes the regular slab tax, the separately taxed special-rate incomes, total tax and the
    ''' 87A rebate for one assessment year. It reads state from BriteRexMain, frmAssesseeIndex,
    ''' frmTaxDetail and frmAdvanceTax, so those must be loaded for the current assessee.
    ''' dblRegularIncome is recomputed here, not read, and the caller gets back the rounded regular
    ''' income.
    ''' </summary>
    Public Sub CalculateTax(ByVal strAY As String, ByVal strAssesseeResStatus As String, ByVal strAssesseeStatus As String, ByVal dblIncome As Double,
                            ByRef dblRegularIncome As Double, ByVal dblCasualIncome As Double, ByVal dblListedSecu15PerTaxSTCG As Double,
                            ByVal dblListedSecu15STCGAftSetoff As Double, ByVal dblLTCG10AftSetoff As Double,
                            ByVal dblLTCG20AftSetoff As Double, ByVal dblSTCGIncomeAftSetoff As Double, ByVal dblNetHPIncome As Double,
                            ByVal dblBussIncome As Double, ByVal dblOthSrcAftIntHeadSetOff As Double, ByVal dblOthTotalNRIIncome As Double,
                            ByVal dblAgri As Double, ByVal dblLTCGTax As Double, ByVal dblMaxMarginalIncome As Double, ByVal dblGrossTotalIncome As Double,
                            ByVal dblDeductionAmountUsed As Double, ByVal dblAMTBookProfit As Double, dblAMTDeduction10A As Double, dblAMTDeductionChapVI As Double,
                            ByRef dblRegularTax As Double, ByRef dblSTCG15PerTax As Double, ByRef dbl115BBCIncome As Double,
                            ByRef dbl115BBCTax As Double, ByRef dblNRIIncome As Double, ByRef dblMaxMarginalTax As Double,
                            ByRef dblTaxOnTotalIncome As Double, ByRef dblTaxOnReturnedIncome As Double, ByRef dblTaxAftRebate As Double,
                            ByRef strMATAMT As String, ByRef dblRebate87A As Double, ByRef dblSTCG15PerIncome As Double,
                            ByRef dblSTCGIncomeAftSetoff30 As Double, Optional ByVal dblMAT As Double = 0, Optional dblAOPInterestTotal As Double = 0,
                            Optional dblAOPRemunerationTotal As Double = 0, Optional blnAOPMaxMarginalRate As Boolean = False,
                            Optional ByVal blnAOPTrustOtherIncomeHead As Boolean = False, Optional ByVal blnAOPBOIMemSharesDetermined As Boolean = False,
                            Optional ByVal dblAnonymousDonation As Double = 0, Optional ByVal dblNRITax As Double = 0,
                            Optional ByVal blnAOPTaxedAtIndividaulRate As Boolean = False, Optional ByVal dbl44ADIncomeConsider As Double = 0,
                            Optional ByRef dblTaxExcluding44AD As Double = 0, Optional ByRef dbl115BBDIncome As Double = 0,
                            Optional ByRef dbl115BBDAIncome As Double = 0, Optional ByRef dbl115BBEIncome As Double = 0,
                            Optional ByRef dbl115BBFIncome As Double = 0, Optional ByRef dbl115A1bA As Double = 0,
                            Optional ByRef dbl115EAIncome As Double = 0, Optional ByRef dbl115BBGIncome As Double = 0,
                            Optional ByRef dblincDTAA As Double = 0, Optional ByRef dblincDTAATax As Double = 0, Optional ByVal dblDividendIncomeNonRes As Double = 0,
                            Optional ByVal dblVDA As Double = 0, Optional ByVal dblDividendIncome115A1AA As Double = 0,
                            Optional ByVal dblDividendIncome115AD1I As Double = 0, Optional ByVal dblDividendIncome115AC1B As Double = 0, Optional ByVal dblDividendIncome115ACA1A As Double = 0)
        ' The starting point of the slabs. It is used both as the lower bound when taking the
        ' difference between two slab calculations and as the threshold that STCG and NRI income
        ' may absorb.
        Dim lngBasicExemption As Long
        Dim dblSlab3Rate As Double
        Dim dblFirmRate As Double
        Dim dblRoundedRegularIncome As Double = 0
        ' This stays empty for anyone who is not an individual, and for an individual whose
        ' date-of-birth text is not a date. In that case neither the "V" nor the "S" override
        ' below applies.
        Dim strCategoryCode As String = ""


        ' Only the first four characters of the AY are passed, so "2024-25" becomes "2024". For
        ' all other assessees, the shared senior flags are cleared so that values from an earlier
        ' assessee are not reused.
        If strAssesseeStatus = "Individual" And IsDate(frmAssesseeIndex.txtDOB.Text) Then
            Connect.CheckSeniorCitizen(Microsoft.VisualBasic.Left(strAY, 4), frmAssesseeIndex.txtDOB.Text)
            strCategoryCode = BriteRexMain.CategoryCode()
        Else
            BriteRexMain.blnSeniorCitizen = False
            BriteRexMain.blnVerySeniorCitizen = False
        End If

        ' The filter string is built from strAY. Because drIndividual(0) is indexed below without
        ' a guard, the slab table must contain a row for this AY.
        Dim drIndividual() As DataRow = BriteRexMain.dtTaxSlabAndRate.Select("AY='" & strAY & "'")

        If drIndividual(0).ItemArray.Length > 0 Then
            ' AY strings have the form "YYYY-YY", so a plain string comparison orders them by
            ' year. For example, "2025-26" >= "2024-25" is True. From 2024-25, the new regime uses
            ' 300000 whatever the table holds.
            If strAY >= "2024-25" And BriteRexMain.blnNewTaxRegime Then
                lngBasicExemption = 300000
            Else
                ' For the old regime, or for years before 2024-25, the exemption comes from the
                ' table's Slab1Income column.
                lngBasicExemption = drIndividual(0).Item("Slab1Income")
            End If
            ' Slab3Rate is used later for maximum-marginal income and for local authorities.
            ' FirmRate is used for firms, for companies with no special option, and for trusts
            ' taxed at a flat rate.
            dblSlab3Rate = Val(drIndividual(0).Item("Slab3Rate"))
            dblFirmRate = Val(drIndividual(0).Item("FirmRate"))

            ' The gender and category overrides apply only to individuals who are not
            ' Non-Resident, that is Resident or R-NOR.
            If strAssesseeResStatus <> "Non-Resident" And strAssesseeStatus = "Individual" Then
                ' The female ladder tests years from the newest down, so the first AY bound met
                ' decides the amount. For example, "2011-12" fails the "2013-14" test, passes
                ' "2010-11" and gets 190000. Years before 2006-07 keep the table value.
                If BriteRexMain.strGender = "Female" Then

                    If strAY >= "2024-25" And BriteRexMain.blnNewTaxRegime Then
                        lngBasicExemption = 300000
                    Else
                        If Not strAY < "2015-16" Then
                            lngBasicExemption = 250000
                        Else
                            If Not strAY < "2013-14" Then
                                lngBasicExemption = 200000
                            Else
                                If Not strAY < "2010-11" Then
                                    lngBasicExemption = 190000
                                Else
                                    If Not strAY < "2009-10" Then
                                        lngBasicExemption = 180000
                                    Else
                                        If Not strAY < "2008-09" Then
                                            lngBasicExemption = 145000
                                        Else
                                            If Not strAY < "2006-07" Then lngBasicExemption = 135000
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' This runs after the gender ladder, so a senior category replaces the female
                ' amount. A female "S" assessee in "2016-17" under the old regime first gets
                ' 250000 and then 300000.
                If strCategoryCode = "V" Then
                    If strAY >= "2024-25" And BriteRexMain.blnNewTaxRegime Then
                        lngBasicExemption = 300000
                    Else
                        ' Under the new regime before 2024-25, category "V" uses 250000 instead of
                        ' 500000.
                        If BriteRexMain.blnNewTaxRegime Then
                            lngBasicExemption = 250000
                        Else
                            lngBasicExemption = 500000
                        End If
                    End If
                ElseIf strCategoryCode = "S" Then

                    If strAY >= "2024-25" And BriteRexMain.blnNewTaxRegime Then
                        lngBasicExemption = 300000
                    Else
                        If BriteRexMain.blnNewTaxRegime Then
                            lngBasicExemption = 250000
                        Else
                            ' Same top-down ladder as the female one. "2014-15" is matched
                            ' explicitly before the "2012-13" bound, and both give 250000.
                            If Not strAY < "2015-16" Then
                                lngBasicExemption = 300000
                            Else
                                If strAY = "2014-15" Then
                                    lngBasicExemption = 250000
                                Else
                                    If Not strAY < "2012-13" Then
                                        lngBasicExemption = 250000
                                    Else
                                        If Not strAY < "2011-12" Then
                                            lngBasicExemption = 240000
                                        Else
                                            If Not strAY < "2010-11" Then
                                                lngBasicExemption = 240000
                                            Else
                                                If Not strAY < "2009-10" Then
                                                    lngBasicExemption = 225000
                                                Else
                                                    If Not strAY < "2008-09" Then
                                                        lngBasicExemption = 195000
                                                    Else
                                                        If Not strAY < "2006-07" Then lngBasicExemption = 185000
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' These are ByRef outputs. They are reset here so that a trust without the other-income
        ' flag returns zero rather than the caller's old values.
        dbl115BBCIncome = 0
        dbl115BBCTax = 0

        ' Total income minus every portion that is taxed separately. The optional ByRef
        ' special-section incomes are read as inputs here. For example, 900000 total with 50000
        ' casual and 30000 VDA leaves 820000 before the STCG and NRI deductions.
        dblRegularIncome = dblIncome - dblCasualIncome - dbl115BBDIncome - dbl115BBDAIncome - dbl115BBEIncome - dbl115BBFIncome _
            - dbl115A1bA - dbl115EAIncome - dbl115BBGIncome - dblincDTAA - dblDividendIncomeNonRes - dblVDA _
            - dblDividendIncome115A1AA - dblDividendIncome115AD1I - dblDividendIncome115AC1B - dblDividendIncome115ACA1A
        ' A negative result is floored at zero, so the later subtractions start from a
        ' non-negative base.
        dblRegularIncome = IIf(dblRegularIncome > 0, dblRegularIncome, 0)

        'Tax on STCG 15% is calculated only when STCG 15% is not 0
        dblSTCG15PerTax = 0

        ' Entities other than individuals and HUFs always enter this branch. Individuals and HUFs
        ' enter only when income, including 20% LTCG, is above the basic exemption. The else
        ' branch handles the case where it is not.
        If Not (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Or (dblIncome + dblLTCG20AftSetoff > lngBasicExemption Or dblLTCG20AftSetoff > lngBasicExemption) Then

            If dblListedSecu15PerTaxSTCG > 0 Then
                ' The special-rate STCG is the smaller of the listed-security STCG and the total
                ' STCG after set-off. For example, 80000 and 50000 give 50000.
                dblListedSecu15STCGAftSetoff = IIf(dblListedSecu15PerTaxSTCG < dblSTCGIncomeAftSetoff, dblListedSecu15PerTaxSTCG, dblSTCGIncomeAftSetoff)
                ' This amount is removed from regular income so that it is taxed only at the
                ' special STCG rate.
                dblRegularIncome = dblRegularIncome - dblListedSecu15STCGAftSetoff

                ' The empty Then branch means that trusts and artificial juridical persons not
                ' taxed at individual rates skip the exemption absorption below.
                If (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person") And Not blnAOPTaxedAtIndividaulRate Then
                Else
                    If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate Then
                        If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR" Then
                            ' Any part of the basic exemption left unused by regular income and
                            ' LTCG is set against the STCG. For example, with an exemption of
                            ' 250000, regular income of 200000, no LTCG and STCG of 80000, the
                            ' shortfall of 50000 leaves 30000 taxable, and the result is floored
                            ' at 0.
                            If dblRegularIncome + dblLTCG10AftSetoff + dblLTCG20AftSetoff < lngBasicExemption Then
                                dblListedSecu15STCGAftSetoff = dblListedSecu15STCGAftSetoff - (lngBasicExemption - (dblRegularIncome + dblLTCG10AftSetoff + dblLTCG20AftSetoff))
                                If dblListedSecu15STCGAftSetoff < 0 Then dblListedSecu15STCGAftSetoff = 0
                            End If
                        End If
                    End If

                End If
                ' From 2025-26 the tax has two parts. The first is 20% of the STCG less the
                ' STCG111A column value, and the second is 15% of the STCG less the STCG20 column
                ' value, each rounded. For example, 100000 STCG with STCG111A 40000 and STCG20
                ' 60000 gives 12000 + 6000 = 18000. It is computed only when the advance-tax form
                ' shows a positive taxable income, and otherwise stays 0.
                If Not strAY < "2025-26" Then
                    If Val(frmAdvanceTax.txtTaxableIncome.Text) > 0 Then
                        dblSTCG15PerTax = Math.Round((dblListedSecu15STCGAftSetoff - Val(BriteRexMain.dtTaxDetails.Rows(0).Item("STCG111A").ToString)) * 0.2) _
                            + Math.Round((dblListedSecu15STCGAftSetoff - Val(BriteRexMain.dtTaxDetails.Rows(0).Item("STCG20").ToString)) * 0.15)
                    End If
                Else
                    ' Before 2025-26 the tax is a flat 15% and is left unrounded until just after
                    ' the rate selection.
                    dblSTCG15PerTax = dblListedSecu15STCGAftSetoff * 0.15
                End If

            End If
        Else
            ' Non-resident individuals and HUFs below the exemption still have STCG separated and
            ' taxed, but with no exemption absorption. This happens only when total income is
            ' positive.
            If (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") And strAssesseeResStatus = "Non-Resident" Then
                If dblIncome > 0 Then
                    If dblListedSecu15PerTaxSTCG > 0 Then
                        dblListedSecu15STCGAftSetoff = IIf(dblListedSecu15PerTaxSTCG < dblSTCGIncomeAftSetoff, dblListedSecu15PerTaxSTCG, dblSTCGIncomeAftSetoff)
                        dblRegularIncome = dblRegularIncome - dblListedSecu15STCGAftSetoff
                        If Not strAY < "2025-26" Then
                            If Val(frmAdvanceTax.txtTaxableIncome.Text) > 0 Then
                                dblSTCG15PerTax = Math.Round((dblListedSecu15STCGAftSetoff - Val(BriteRexMain.dtTaxDetails.Rows(0).Item("STCG111A").ToString)) * 0.2) _
                                    + Math.Round((dblListedSecu15STCGAftSetoff - Val(BriteRexMain.dtTaxDetails.Rows(0).Item("STCG20").ToString)) * 0.15)
                            End If
                        Else
                            dblSTCG15PerTax = dblListedSecu15STCGAftSetoff * 0.15
                        End If
                    End If
                End If
            Else

                ' Resident individuals and HUFs below the exemption have the STCG removed from
                ' regular income, but dblSTCG15PerTax remains 0.
                If (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") And dblListedSecu15STCGAftSetoff > 0 Then
                    dblRegularIncome = dblRegularIncome - dblListedSecu15STCGAftSetoff
                End If
            End If

        End If

        ' For trusts flagged with other-income heads, anonymous donations are taxed separately at
        ' 30% and counted into every total below.
        If (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") And blnAOPTrustOtherIncomeHead Then
            dbl115BBCIncome = Val(dblAnonymousDonation)
            If dbl115BBCIncome > 0 Then
                dbl115BBCTax = dbl115BBCIncome * 0.3
            End If
        End If

        ' NRI income is the sum of any losses under house property, business and other sources,
        ' plus the total NRI income, so losses reduce it. For example, -20000 from house property
        ' plus 100000 NRI income gives 80000. For entities other than foreign companies, this is
        ' computed only when total income is above the exemption.
        If Not strAssesseeStatus = "Foreign Company" Then
            If dblIncome > lngBasicExemption Then
                dblNRIIncome = IIf(dblNetHPIncome < 0, dblNetHPIncome, 0) + IIf(dblBussIncome < 0, dblBussIncome, 0) + IIf(dblOthSrcAftIntHeadSetOff < 0, dblOthSrcAftIntHeadSetOff, 0) + dblOthTotalNRIIncome

                If dblNRIIncome > 0 Then
                    dblRegularIncome = dblRegularIncome - dblNRIIncome
                    If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate Then
                        ' Any part of the exemption that regular income does not use is set
                        ' against NRI income. For example, with an exemption of 250000, regular
                        ' income of 200000 and NRI income of 80000, 30000 remains.
                        If dblRegularIncome < lngBasicExemption Then
                            dblNRIIncome = dblNRIIncome - (lngBasicExemption - dblRegularIncome)
                        End If
                    End If
                    ' dblNRITax is passed ByVal, so this 20% figure is used only inside this call,
                    ' in the totals for residential statuses other than Resident or Non-Resident.
                    If dblNRIIncome > 0 Then dblNRITax = dblNRIIncome * 0.2
                Else
                    dblNRITax = 0
                    dblNRIIncome = 0
                End If
            End If
        ElseIf strAssesseeStatus = "Foreign Company" Then
            ' For a foreign company, the NRI split is applied whatever the income level and with
            ' no exemption offset.
            dblNRIIncome = IIf(dblNetHPIncome < 0, dblNetHPIncome, 0) + IIf(dblBussIncome < 0, dblBussIncome, 0) + IIf(dblOthSrcAftIntHeadSetOff < 0, dblOthSrcAftIntHeadSetOff, 0) + dblOthTotalNRIIncome

            If dblNRIIncome > 0 Then
                dblRegularIncome = dblRegularIncome - dblNRIIncome
                If dblNRIIncome > 0 Then dblNRITax = dblNRIIncome * 0.2
            Else
                dblNRITax = 0
                dblNRIIncome = 0
            End If
        End If

        Dim dblRegularTaxExc44AD As Double = 0

        ' The rounded figure replaces dblRegularIncome and is what the caller receives ByRef.
        dblRoundedRegularIncome = RoundNumberToNearest10(dblRegularIncome)
        dblRegularIncome = dblRoundedRegularIncome
        ' This is a second base that leaves out the presumptive 44AD income the caller passes in.
        ' It goes through the same rounding, so both tax figures are built in parallel.
        dblRegularTaxExc44AD = RoundNumberToNearest10(dblRegularIncome - dbl44ADIncomeConsider)

        ' Each case sets dblRegularTax. Only some cases also set dblTaxExcluding44AD; foreign
        ' company, AOP/BOI, co-operative and local authority set regular tax alone.
        Select Case strAssesseeStatus
            Case "Individual", "HUF", "Artificial Juridical Person"
                ' The slab tax is the difference of two CalcIndividualTax results. Agricultural
                ' income above 5000 is added to both income and exemption, so it pushes other
                ' income into higher slabs without being taxed itself. For example, 600000 plus
                ' 100000 agricultural income gives tax(700000) minus tax(exemption + 100000).
                dblTaxExcluding44AD = CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularTaxExc44AD + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngBasicExemption + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender)
                dblRegularTax = CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularIncome + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngBasicExemption + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender)
            Case "AOP(Trust)", "Private Discretionary Trust", "Society Regd under Societies Regd Act", "Trust/Institution Regd u/s 12A"
                ' With the maximum-marginal box ticked, that income is taxed at Slab3Rate and only
                ' the rest goes through the slabs. For example, 200000 at a rate of 0.3 gives
                ' 60000 plus the slab tax on the remaining income.
                If frmAssesseeIndex.chkMMR.Checked = True Then
                    dblMaxMarginalTax = Math.Round(dblMaxMarginalIncome * dblSlab3Rate)
                    dblTaxExcluding44AD = dblMaxMarginalTax + CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularTaxExc44AD - dblMaxMarginalIncome + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngBasicExemption + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender)
                    dblRegularTax = dblMaxMarginalTax + CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularIncome - dblMaxMarginalIncome + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngBasicExemption + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender)
                Else
                    ' Otherwise, the second box taxes the whole base at FirmRate with no slabs.
                    If frmAssesseeIndex.chk30.Checked Then
                        dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * dblFirmRate)
                        dblRegularTax = Math.Round(dblRegularIncome * dblFirmRate)
                    Else
                        dblTaxExcluding44AD = CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularTaxExc44AD + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngBasicExemption + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender)
                        dblRegularTax = CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularIncome + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngBasicExemption + IIf(dblAgri > 5000, dblAgri, 0), drIndividual(0), strCategoryCode, BriteRexMain.strGender)
                    End If
                End If
            Case "Firm", "Professional Firm", "Unregistered Firm", "Private Company", "Public Company", "Limited Liability Firm"
                ' Case Is compares the AY strings in order and the first match wins, so "2020-21"
                ' must be tested before "2018-19".
                Select Case strAY
                    Case Is >= "2020-21"
                        ' The turnover flag is checked before any 115BA option and gives 25%.
                        ' 115BAA gives 22%, and 115BAB is split below.
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = "True" Then
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.25)
                            dblRegularTax = Math.Round(dblRegularIncome * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BA" Then
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.25)
                            dblRegularTax = Math.Round(dblRegularIncome * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BAA" Then
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.22)
                            dblRegularTax = Math.Round(dblRegularIncome * 0.22)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BAB" Then
                            ' Under 115BAB, the business income share is taxed at 15% and the rest
                            ' at 22%. For example, a base of 1000000 with 600000 business income
                            ' gives 90000 + 88000 = 178000. Both outputs here come from the split
                            ' of dblRegularTaxExc44AD.
                            If dblBussIncome > 0 Then
                                If dblRegularTaxExc44AD - dblBussIncome > 0 Then
                                    Dim dblRemainOtherIncome As Double
                                    dblRemainOtherIncome = dblRegularTaxExc44AD - dblBussIncome
                                    Dim dblBussIncomePart As Double
                                    dblBussIncomePart = dblRegularTaxExc44AD - dblRemainOtherIncome
                                    dblTaxExcluding44AD = Math.Round(dblBussIncomePart * 0.15)
                                    dblRegularTax = Math.Round(dblBussIncomePart * 0.15)
                                    dblTaxExcluding44AD = dblTaxExcluding44AD + Math.Round(dblRemainOtherIncome * 0.22)
                                    dblRegularTax = dblRegularTax + Math.Round(dblRemainOtherIncome * 0.22)
                                Else
                                    ' If business income covers the whole base, everything is
                                    ' taxed at 15%.
                                    dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.15)
                                    dblRegularTax = Math.Round(dblRegularIncome * 0.15)
                                End If
                            Else
                                ' Without positive business income, the whole base is taxed at
                                ' 22%.
                                dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.22)
                                dblRegularTax = Math.Round(dblRegularIncome * 0.22)
                            End If
                        Else
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * dblFirmRate)
                            dblRegularTax = Math.Round(dblRegularIncome * dblFirmRate)
                        End If
                    ' For 2018-19 and 2019-20, str115BA is compared with "True" rather than with a
                    ' section code.
                    Case Is >= "2018-19"
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = "True" Then
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.25)
                            dblRegularTax = Math.Round(dblRegularIncome * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "True" Then
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.25)
                            dblRegularTax = Math.Round(dblRegularIncome * 0.25)
                        Else
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * dblFirmRate)
                            dblRegularTax = Math.Round(dblRegularIncome * dblFirmRate)
                        End If
                    ' In 2017-18 the 115BA option is tested before turnover, and turnover gives
                    ' 29% instead of 25%.
                    Case "2017-18"
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "True" Then
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.25)
                            dblRegularTax = Math.Round(dblRegularIncome * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = "True" Then
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * 0.29)
                            dblRegularTax = Math.Round(dblRegularIncome * 0.29)
                        Else
                            dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * dblFirmRate)
                            dblRegularTax = Math.Round(dblRegularIncome * dblFirmRate)
                        End If
                    ' Any AY before 2017-18 uses FirmRate for all of these statuses.
                    Case Else
                        dblTaxExcluding44AD = Math.Round(dblRegularTaxExc44AD * dblFirmRate)
                        dblRegularTax = Math.Round(dblRegularIncome * dblFirmRate)
                End Select
            Case "Foreign Company"
                ' A foreign company pays a flat 40% on regular income. Its NRI income was already
                ' removed above.
                dblRegularTax = Math.Round(dblRegularIncome * 0.4)
            Case "AOP", "BOI"
                ' CalculateAOPTax gives the base figure. The AOPBOIConfig row for this assessee
                ' and AY can then replace it with a flat 40%.
                dblRegularTax = CalculateAOPTax(dblRegularTax, dblRegularIncome, dblFirmRate, lngBasicExemption, dblAgri, strCategoryCode, drIndividual(0))
                BriteRexMain.StrSql = "Select IsAnyMemberForeignCompany,PercentageOfMember from AOPBOIConfig " _
                    & "where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY.ToString) & "'"
                Dim dt As DataTable = Connect.GetTable(BriteRexMain.StrSql)
                Dim Str As String = ""
                Dim mem As Double = 0
                ' With no config row, Str stays "" and mem stays 0, so the CalculateAOPTax result
                ' is kept.
                If dt.Rows.Count > 0 Then
                    Str = dt.Rows(0)("IsAnyMemberForeignCompany").ToString
                    mem = Val(dt.Rows(0)("PercentageOfMember").ToString)
                End If
                If Str = "Yes" Or mem > 0 Then
                    dblRegularTax = Math.Round(dblRegularIncome * 0.4)
                End If
            ' Co-operatives from 2021-22 that chose the new regime use the new-regime routine. All
            ' others use the slab row.
            Case "Co-operative Society", "Co-operative Bank"
                'As per new compliance
                If strAY >= "2021-22" And BriteRexMain.blnNewTaxRegime Then
                    dblRegularTax = CalcCoOpSocityNewRegimTax(dblRegularIncome)
                Else
                    dblRegularTax = CalcCoOpSocityTax(dblRegularIncome, drIndividual(0))
                End If
            Case "Local Authority"
                ' A local authority is taxed at a flat Slab3Rate on regular income.
                dblRegularTax = Math.Round(dblRegularIncome * dblSlab3Rate)

        End Select
        'Remove negative values
        dblRegularTax = IIf(dblRegularTax > 0, Math.Round(dblRegularTax), 0)
        ' Negative results are floored at zero. For example, when regular income is below the
        ' exemption, the two-slab difference can be negative.
        dblTaxExcluding44AD = IIf(dblTaxExcluding44AD > 0, dblTaxExcluding44AD, 0)

        ' When there is no maximum-marginal income and the members' shares are determined, an AOP
        ' or BOI has interest and remuneration taken out of the returned income, floored at 0.
        ' Because the tax was already computed, only the income returned to the caller changes.
        ' For example, 500000 with 120000 interest and remuneration returns 380000.
        If Not dblMaxMarginalIncome > 0 Then
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                If blnAOPBOIMemSharesDetermined Then
                    Dim dblAOPIncome As Double
                    dblAOPIncome = 0
                    dblAOPIncome = dblRegularIncome - (dblAOPInterestTotal + dblAOPRemunerationTotal)
                    dblAOPIncome = IIf(dblAOPIncome > 0, dblAOPIncome, 0)
                    dblRegularIncome = dblAOPIncome
                End If
            Else
                dblRegularIncome = dblRegularIncome
                dblRegularTax = dblRegularTax
            End If
        End If
        ' The STCG tax is rounded once here, so every total below adds the same whole number.
        dblSTCG15PerTax = Math.Round(dblSTCG15PerTax)

        ' Resident and Non-Resident totals leave out dblNRITax, while the other branch adds it.
        ' Each special income is rounded separately at its own rate: casual 30%, 115BBD 15%,
        ' 115BBE 60%, VDA 30%, and so on.
        If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "Non-Resident" Then
            If strAssesseeResStatus = "Resident" Then
                ' In the Resident branch, the special taxes are added onto the 44AD-excluded slab
                ' tax. The Non-Resident branch starts from dblRegularTax instead.
                dblTaxExcluding44AD = dblTaxExcluding44AD + dblCasualIncome * 0.3 + IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) + dbl115BBCTax _
                                                   + Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) _
                                                   + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115BBGIncome * 0.1) + Math.Round(dbl115EAIncome * 0.2) + dblincDTAATax _
                                                   + Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) + Math.Round(dblDividendIncomeNonRes * 0.2) + Math.Round(dblVDA * 0.3) _
                                                   + Math.Round(dblDividendIncome115A1AA * 0.1) + Math.Round(dblDividendIncome115AD1I * 0.2) + Math.Round(dblDividendIncome115AC1B * 0.1) + Math.Round(dblDividendIncome115ACA1A * 0.1)
            Else
                dblTaxExcluding44AD = dblRegularTax + dblCasualIncome * 0.3 + IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) + dbl115BBCTax _
                                                   + Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) _
                                                   + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115EAIncome * 0.2) + Math.Round(dbl115BBGIncome * 0.1) + dblincDTAATax _
                                                   + Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) + Math.Round(dblDividendIncomeNonRes * 0.2) + Math.Round(dblVDA * 0.3) _
                                                   + Math.Round(dblDividendIncome115A1AA * 0.1) + Math.Round(dblDividendIncome115AD1I * 0.2) + Math.Round(dblDividendIncome115AC1B * 0.1) + Math.Round(dblDividendIncome115ACA1A * 0.1)
            End If
            ' The total tax on income is the regular tax plus every separately taxed amount. For
            ' example, 50000 regular tax plus 40000 casual income (12000) plus 18000 STCG tax
            ' gives 80000.
            dblTaxOnTotalIncome = dblRegularTax + dblCasualIncome * 0.3 + IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) + dbl115BBCTax _
                                                   + Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) _
                                                   + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115EAIncome * 0.2) + Math.Round(dbl115BBGIncome * 0.1) + dblincDTAATax _
                                                   + Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) + Math.Round(dblDividendIncomeNonRes * 0.2) + Math.Round(dblVDA * 0.3) _
                                                   + Math.Round(dblDividendIncome115A1AA * 0.1) + Math.Round(dblDividendIncome115AD1I * 0.2) + Math.Round(dblDividendIncome115AC1B * 0.1) + Math.Round(dblDividendIncome115ACA1A * 0.1)
        Else
            dblTaxExcluding44AD = dblRegularTax + dblCasualIncome * 0.3 + IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) + dblNRITax + dbl115BBCTax _
                                                   + Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) _
                                                   + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115EAIncome * 0.2) + Math.Round(dbl115BBGIncome * 0.1) + dblincDTAATax _
                                                   + Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) + Math.Round(dblDividendIncomeNonRes * 0.2) + Math.Round(dblVDA * 0.3) _
                                                   + Math.Round(dblDividendIncome115A1AA * 0.1) + Math.Round(dblDividendIncome115AD1I * 0.2) + Math.Round(dblDividendIncome115AC1B * 0.1) + Math.Round(dblDividendIncome115ACA1A * 0.1)
            dblTaxOnTotalIncome = dblRegularTax + dblCasualIncome * 0.3 + IIf(dblSTCG15PerTax < 0, 0, dblSTCG15PerTax) + dblNRITax + dbl115BBCTax _
                                                   + Math.Round(dbl115BBDIncome * 0.15) + Math.Round(dbl115BBDAIncome * 0.1) + Math.Round(dbl115BBEIncome * 0.6) + Math.Round(dbl115BBFIncome * 0.1) _
                                                   + Math.Round(dbl115A1bA * 0.1) + Math.Round(dbl115EAIncome * 0.2) + Math.Round(dbl115BBGIncome * 0.1) + dblincDTAATax _
                                                   + Math.Round(dblSTCGIncomeAftSetoff30 * 0.3) + Math.Round(dblDividendIncomeNonRes * 0.2) + Math.Round(dblVDA * 0.3) _
                                                   + Math.Round(dblDividendIncome115A1AA * 0.1) + Math.Round(dblDividendIncome115AD1I * 0.2) + Math.Round(dblDividendIncome115AC1B * 0.1) + Math.Round(dblDividendIncome115ACA1A * 0.1)
        End If
        'Make tax cents free
        dblTaxOnTotalIncome = Math.Round(dblTaxOnTotalIncome)
        ' The LTCG tax is passed in already computed and is added after rounding. The
        ' 44AD-excluded figure receives the same addition.
        dblTaxOnReturnedIncome = dblTaxOnTotalIncome + dblLTCGTax
        dblTaxExcluding44AD = dblTaxExcluding44AD + dblLTCGTax
        Dim dblTotalForRebate As Double
        ' The income tested against the rebate limits is gross total income less deductions, plus
        ' casual income and the TaxableDividend column, less the loss set-off shown on the tax
        ' form. For example, 800000 - 150000 + 0 + 20000 - 0 = 670000.
        dblTotalForRebate = Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text)

        ' Only resident or R-NOR individuals not under AMT get a rebate. For anyone else,
        ' dblRebate87A is left as passed in.
        If (strAssesseeStatus = "Individual" And (strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR")) And strMATAMT <> "AMT" Then

            If strAY >= "2024-25" And BriteRexMain.blnNewTaxRegime Then 'budget 2023-24 for applied 87A

                ' A missing Rebate87A option counts as "False". The result is stored in the shared
                ' BriteRexMain setting.
                If BriteRexMain.dtOption.Select("KeyName ='Rebate87A'").Length > 0 Then
                    ' The option table's value is copied as text, so only the exact string "False"
                    ' selects the regular-income method below.
                    BriteRexMain.strRebate87AOnNormalIncome = BriteRexMain.dtOption.Select("KeyName ='Rebate87A'")(0).Item("KeyValue").ToString
                Else
                    BriteRexMain.strRebate87AOnNormalIncome = "False"
                End If

                'for 2024-25 slab
                If BriteRexMain.strRebate87AOnNormalIncome = "False" Then
                    ' This method looks only at regular tax and regular income. Up to 700000, the
                    ' rebate is the tax capped at 25000. Between 700000 and 727778, the rebate is
                    ' the tax less the income above 700000. For example, income of 710000 with tax
                    ' of 26000 gives 16000. The 25000 cap in that band applies only when
                    ' agricultural income is 5000 or less.
                    If dblRegularTax > 25000 And dblRegularIncome <= 700000 Then
                        dblRebate87A = 25000
                    ElseIf dblRegularTax <= 25000 And dblRegularIncome <= 700000 Then
                        dblRebate87A = Math.Round(dblRegularTax)
                    ElseIf dblRegularIncome > 700000 And dblRegularIncome <= 727778 Then
                        dblRebate87A = 0
                        Dim dblTaxAftProgressive As Double = dblRegularTax
                        If (Math.Round(dblTaxAftProgressive, 0) - (Math.Round(dblRegularIncome, 0) - 700000)) > 0 And dblAgri > 5000 Then
                            dblRebate87A = (Math.Round(dblTaxAftProgressive, 0) - (Math.Round(dblRegularIncome, 0) - 700000))
                        ElseIf (Math.Round(dblTaxAftProgressive, 0) - (Math.Round(dblRegularIncome, 0) - 700000)) > 0 And dblAgri <= 5000 Then
                            dblRebate87A = (Math.Round(dblTaxAftProgressive, 0) - (Math.Round(dblRegularIncome, 0) - 700000))
                            If dblRebate87A >= 25000 Then
                                dblRebate87A = 25000
                            End If
                        End If
                        If dblRebate87A < 0 Then
                            dblRebate87A = 0
                        End If
                    Else
                        dblRebate87A = 0
                    End If
                Else
                    ' This method tests total tax plus LTCG tax, minus the LTCG sheet value in
                    ' cell (2, 2), against dblTotalForRebate instead of regular income.
                    Dim dblLTCGTaxAtBeginning1046 As Double
                    dblLTCGTaxAtBeginning1046 = Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value)
                    ' When the sheet value equals the tax that remains after taking it away, no
                    ' rebate is given.
                    If dblLTCGTaxAtBeginning1046 = dblTaxOnTotalIncome + dblLTCGTax - dblLTCGTaxAtBeginning1046 Then
                        dblRebate87A = 0
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblLTCGTaxAtBeginning1046 > 25000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 700000 Then
                        dblRebate87A = 25000
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblLTCGTaxAtBeginning1046 <= 25000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 700000 Then
                        ' The rebate here is the total tax plus any excess of LTCG tax over the
                        ' sheet value. A negative excess counts as 0.
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + IIf(dblLTCGTax - dblLTCGTaxAtBeginning1046 < 0, 0, dblLTCGTax - dblLTCGTaxAtBeginning1046))

                    ElseIf Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) > 700000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 727778 Then
                        dblRebate87A = 0
                        Dim dblTaxAftProgressive As Double = dblTaxOnTotalIncome + dblLTCGTax - dblLTCGTaxAtBeginning1046
                        ' Marginal relief works as in the "False" path, but on the total for
                        ' rebate: tax less the amount above 700000, floored at 0, with no 25000
                        ' cap.
                        If (Math.Round(dblTaxAftProgressive, 0) - (Math.Round(dblTotalForRebate, 0) - 700000)) > 0 Then
                            dblRebate87A = (Math.Round(dblTaxAftProgressive, 0) - (Math.Round(dblTotalForRebate, 0) - 700000))
                        End If
                        If dblRebate87A < 0 Then
                            dblRebate87A = 0
                        End If
                    Else
                        dblRebate87A = 0
                    End If
                End If
            Else
                ' Rebate as per new scheme applied from A.Y. 2013-14
                If strAY >= "2020-21" Then
                    ' Old regime from 2020-21: the cap is 12500 and the income limit 500000. The
                    ' same sheet-value equality check gives 0.
                    Dim dblLTCGTaxAtBeginning2 As Double
                    dblLTCGTaxAtBeginning2 = Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value)
                    If dblLTCGTaxAtBeginning2 = dblTaxOnTotalIncome + dblLTCGTax - dblLTCGTaxAtBeginning2 Then
                        dblRebate87A = 0
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblLTCGTaxAtBeginning2 > 12500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = 12500
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax - dblLTCGTaxAtBeginning2 <= 12500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + IIf(dblLTCGTax - dblLTCGTaxAtBeginning2 < 0, 0, dblLTCGTax - dblLTCGTaxAtBeginning2))
                    Else
                        dblRebate87A = 0
                    End If
                ElseIf Not strAY < "2018-19" Then
                    ' For 2018-19 and 2019-20 the cap is 2500 and the limit 350000. The sheet
                    ' equality check applies only from 2019-20.
                    If Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value) = dblTaxOnTotalIncome + dblLTCGTax And strAY >= "2019-20" Then
                        dblRebate87A = 0
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax > 2500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 350000 Then
                        dblRebate87A = 2500
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 2500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 350000 Then
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + dblLTCGTax)
                    Else
                        dblRebate87A = 0
                    End If
                ElseIf strAY = "2017-18" Then
                    ' For 2017-18 the cap is 5000 and the limit 500000, with no sheet check.
                    If dblTaxOnTotalIncome + dblLTCGTax > 5000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = 5000
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 5000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + dblLTCGTax)
                    Else
                        dblRebate87A = 0
                    End If
                Else
                    ' Every AY before 2017-18 uses a 2000 cap and a 500000 limit. This income test
                    ' leaves out the TaxableDividend column.
                    If dblTaxOnTotalIncome + dblLTCGTax > 2000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = 2000
                    ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 2000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                        dblRebate87A = Math.Round(dblTaxOnTotalIncome + dblLTCGTax)
                    Else
                        dblRebate87A = 0
                    End If
                End If
            End If

        End If

        ' The tax after rebate is the returned-income tax less the rebate. For example, 30000 -
        ' 25000 = 5000.
        dblTaxAftRebate = dblTaxOnReturnedIncome - dblRebate87A

        'Set hidden returned ctrl's
        dblSTCG15PerIncome = dblListedSecu15STCGAftSetoff

    End Sub

End Module
