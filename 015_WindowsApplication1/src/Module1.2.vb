' Computes an assessee's income tax for one assessment year in one long procedure. It takes the
' basic exemption slab from the year's dtTaxSlabAndRate row and adjusts it for regime, gender and
' age category. It then separates slab-rate income from every flat-rate income, lets unused
' exemption absorb listed short-term gains, and taxes the slab income by assessee status. The
' flat-rate taxes are added to that, the passed-in LTCG tax follows, and resident individuals get
' a rebate under year-specific caps before the tax after rebate is set. Results go back through
' ByRef parameters, while module state (blnNewTaxRegime, strGender, dtTaxDetails,
' dblBasicExemptionLimit, the senior-citizen flags) and controls on frmAssesseeIndex and
' frmTaxDetail are read or written directly, so these must be loaded for the assessee before the
' call.
Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Environment
Imports System.Math

Partial Module Module1

    ''' <summary>
    ''' Most ByRef outputs are overwritten here, but dblRebate87A, dblNRIIncome and
    ''' dblMaxMarginalTax are assigned only on some branches and otherwise keep the caller's value.
    ''' The listed-securities STCG amounts are ByVal and are reduced locally by the unused
    ''' exemption; the taxed remainders come back in dblSTCG20PerIncome and dblSTCG15PerIncome.
    ''' Assessment years are compared as text, which orders correctly only while every year string
    ''' has the same "YYYY-YY" shape.
    ''' </summary>
    Public Sub CalculateTaxFromAY2025(ByVal strAY As String, ByVal strAssesseeResStatus As String, ByVal strAssesseeStatus As String, ByVal dblIncome As Double, ByRef dblRegularIncome As Double, ByVal dblCasualIncome As Double, ByVal dblListedSecu15PerTaxSTCG As Double, ByVal dblListedSecu15STCGAftSetoff As Double, ByVal dblListedSecu20PerTaxSTCG As Double, ByVal dblListedSecu20STCGAftSetoff As Double, ByVal dblLTCG10AftSetoff As Double, ByVal dblLTCG125AftSetoff As Double, ByVal dblLTCG20AftSetoff As Double, ByVal dblSTCGIncomeAftSetoff As Double, ByVal dblNetHPIncome As Double, ByVal dblBussIncome As Double, ByVal dblOthSrcAftIntHeadSetOff As Double, ByVal dblOthTotalNRIIncome As Double, ByVal dblAgri As Double, ByVal dblLTCGTax As Double, ByVal dblMaxMarginalIncome As Double, ByVal dblGrossTotalIncome As Double, ByVal dblDeductionAmountUsed As Double, ByVal dblAMTBookProfit As Double, ByVal dblAMTDeduction10A As Double, ByVal dblAMTDeductionChapVI As Double, ByRef dblRegularTax As Double, ByRef dblSTCG15PerTax As Double, ByRef dblSTCG20PerTax As Double, ByRef dbl115BBCIncome As Double, ByRef dbl115BBCTax As Double, ByRef dblNRIIncome As Double, ByRef dblMaxMarginalTax As Double, ByRef dblTaxOnTotalIncome As Double, ByRef dblTaxOnReturnedIncome As Double, ByRef dblTaxAftRebate As Double, ByRef strMATAMT As String, ByRef dblRebate87A As Double, ByRef dblSTCG15PerIncome As Double, ByRef dblSTCG20PerIncome As Double, ByRef dblSTCGIncomeAftSetoff30 As Double, Optional ByVal dblMAT As Double = 0, Optional ByVal dblAOPInterestTotal As Double = 0, Optional ByVal dblAOPRemunerationTotal As Double = 0, Optional ByVal blnAOPMaxMarginalRate As Boolean = False, Optional ByVal blnAOPTrustOtherIncomeHead As Boolean = False, Optional ByVal blnAOPBOIMemSharesDetermined As Boolean = False, Optional ByVal dblAnonymousDonation As Double = 0, Optional ByVal dblNRITax As Double = 0, Optional ByVal blnAOPTaxedAtIndividaulRate As Boolean = False, Optional ByVal dbl44ADIncomeConsider As Double = 0, Optional ByRef dblTaxExcluding44AD As Double = 0, Optional ByRef dbl115BBDIncome As Double = 0, Optional ByRef dbl115BBDAIncome As Double = 0, Optional ByRef dbl115BBEIncome As Double = 0, Optional ByRef dbl115BBFIncome As Double = 0, Optional ByRef dbl115A1bA As Double = 0, Optional ByRef dbl115EAIncome As Double = 0, Optional ByRef dbl115BBGIncome As Double = 0, Optional ByRef dblincDTAA As Double = 0, Optional ByRef dblincDTAATax As Double = 0, Optional ByVal dblDividendIncomeNonRes As Double = 0, Optional ByVal dblVDA As Double = 0, Optional ByVal dblDividendIncome115A1AA As Double = 0, Optional ByVal dblDividendIncome115AD1I As Double = 0, Optional ByVal dblDividendIncome115AC1B As Double = 0, Optional ByVal dblDividendIncome115ACA1A As Double = 0, Optional ByVal dblInterestIncome115A1A2 As Double = 0, Optional ByVal dblInterestIncome115A1A2A As Double = 0, Optional ByVal dblInterestIncome194LC As Double = 0, Optional ByVal dblInterestIncome194LD As Double = 0)

        ' lngSlab1 is the basic exemption limit. It comes from the table and is then overridden by
        ' regime, gender and age category, and every later shortfall step measures against it.
        Dim lngSlab1 As Long
        Dim dblRentingRate, dblFirmRate As Double
        ' strCategory stays empty unless an individual has a parseable date of birth, so the "V"
        ' and "S" slab overrides below apply only in that case.
        Dim strCategory As String = ""

        ' VB's And evaluates both operands, so IsDate runs even for non-individuals. Only an
        ' individual with a valid date on frmAssesseeIndex gets the age check, and the first four
        ' characters of strAY (the starting year) are passed as the year.
        If strAssesseeStatus = "Individual" And IsDate(frmAssesseeIndex.txtDOB.Text) Then
            CheckSeniorCitizen(Left(strAY, 4), frmAssesseeIndex.txtDOB.Text)
            strCategory = CategoryCode()
        Else
            ' Clearing the shared senior-citizen flags stops a previous assessee's age status from
            ' carrying into slab lookups for a non-individual or for an individual with no date of
            ' birth.
            blnSeniorCitizen = False
            blnVerySeniorCitizen = False
        End If

        ' The filter returns only this year's rate row. dtRows(0) is indexed throughout the
        ' method, so the table must hold a row for every year passed in.
        Dim dtRows() As DataRow = dtTaxSlabAndRate.Select("AY='" & strAY & "'")                 'Retrives the exact row from the data table for the given AY

        If dtRows(0).ItemArray.Length > 0 Then              'Gets only if there exists any slab or rate, numbers of rows is greated than 0
            ' Year strings compare as text, so "2026-27" >= "2024-25" holds. Under the new regime
            ' the slab is fixed at 400000 from "2026-27" and at 300000 from "2024-25"; otherwise
            ' the Slab1Income column is used.
            If strAY >= "2026-27" And blnNewTaxRegime = True Then
                lngSlab1 = 400000
            Else
                If strAY >= "2024-25" And blnNewTaxRegime = True Then
                    lngSlab1 = 300000
                Else
                    lngSlab1 = dtRows(0)("Slab1Income")                  'Slab entry from the row is taken and assigned to the a variable
                End If
            End If

            ' Val turns a blank or non-numeric cell into 0. The Slab3Rate value is later the rate
            ' on max marginal income for trusts and the whole rate for local authorities. FirmRate
            ' is the default flat rate for firms and companies and for the chk30 trust option.
            dblRentingRate = CDbl(Val(dtRows(0)("Slab3Rate")))                 'Rate entry from the row is taken and assigned to the a variable
            dblFirmRate = CDbl(Val(dtRows(0)("FirmRate")))                     'Rate entry from the row for the firms is taken and assigned to the a variable
            ' Resident and R-NOR individuals get slab overrides in this order: the female table
            ' first, then the "V" and "S" categories. When both apply, the age category replaces
            ' the gender value.
            If strAssesseeResStatus <> "Non-Resident" And strAssesseeStatus = "Individual" Then
                If strGender = "Female" Then
                    'Code added on 22/07/2022
                    If strAY >= "2026-27" And blnNewTaxRegime = True Then
                        lngSlab1 = 400000
                    Else
                        If strAY >= "2024-25" And blnNewTaxRegime = True Then
                            lngSlab1 = 300000
                        Else
                            ' These are the old-regime female slabs by year. For example,
                            ' "2012-13" is below "2013-14" but not below "2010-11", so it gets
                            ' 190000. Years before "2006-07" keep the table value.
                            If strAY >= "2015-16" Then
                                lngSlab1 = 250000
                            ElseIf strAY >= "2013-14" Then
                                lngSlab1 = 200000
                            ElseIf strAY >= "2010-11" Then
                                lngSlab1 = 190000
                            ElseIf strAY >= "2009-10" Then
                                lngSlab1 = 180000
                            ElseIf strAY >= "2008-09" Then
                                lngSlab1 = 145000
                            ElseIf strAY >= "2006-07" Then
                                lngSlab1 = 135000
                            End If
                        End If
                    End If
                End If
                ' Category "V" gets 500000 under the old regime in every year, and 250000 under
                ' the new regime before "2024-25".
                If strCategory = "V" Then
                    'Code added on 22/07/2022
                    If strAY >= "2026-27" And blnNewTaxRegime = True Then
                        lngSlab1 = 400000
                    Else
                        If strAY >= "2024-25" And blnNewTaxRegime = True Then
                            lngSlab1 = 300000
                        Else
                            If blnNewTaxRegime = True Then
                                lngSlab1 = 250000
                            Else
                                lngSlab1 = 500000
                            End If
                        End If
                    End If
                ElseIf strCategory = "S" Then
                    'Code added on 22/07/2022
                    If strAY >= "2026-27" And blnNewTaxRegime = True Then
                        lngSlab1 = 400000
                    Else
                        If strAY >= "2024-25" And blnNewTaxRegime = True Then
                            lngSlab1 = 300000
                        Else
                            'Code added on 22/07/2022
                            If blnNewTaxRegime = True Then
                                lngSlab1 = 250000
                            Else
                                ' These are the old-regime "S" slabs by year. "2014-15" is matched
                                ' by its own equality test, and a year such as "2010-11" falls to
                                ' 240000.
                                If strAY >= "2015-16" Then
                                    lngSlab1 = 300000
                                ElseIf strAY = "2014-15" Then
                                    lngSlab1 = 250000
                                ElseIf strAY >= "2012-13" Then
                                    lngSlab1 = 250000
                                ElseIf strAY >= "2011-12" Then
                                    lngSlab1 = 240000
                                ElseIf strAY >= "2010-11" Then
                                    lngSlab1 = 240000
                                ElseIf strAY >= "2009-10" Then
                                    lngSlab1 = 225000
                                ElseIf strAY >= "2008-09" Then
                                    lngSlab1 = 195000
                                ElseIf strAY >= "2006-07" Then
                                    lngSlab1 = 185000
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Publishes the chosen slab to module state so that other code can read it after this
        ' call.
        dblBasicExemptionLimit = lngSlab1
        dbl115BBCIncome = 0
        dbl115BBCTax = 0
        ' Regular income is what is left for slab rates after casual income and every income taxed
        ' at its own flat rate below are removed. A negative result is floored at 0: a total of
        ' 300000 with 350000 of special income gives 0, not -50000.
        dblRegularIncome = dblIncome - dblCasualIncome - dbl115BBDIncome - dbl115BBDAIncome - dbl115BBEIncome - dbl115BBFIncome - dbl115A1bA - dbl115EAIncome - dbl115BBGIncome - dblincDTAA - dblDividendIncomeNonRes - dblVDA - dblDividendIncome115A1AA - dblDividendIncome115AD1I - dblDividendIncome115AC1B - dblDividendIncome115ACA1A - dblInterestIncome115A1A2 - dblInterestIncome115A1A2A - dblInterestIncome194LC - dblInterestIncome194LD        'Income on which regular rate has to be applied
        dblRegularIncome = IIf(dblRegularIncome > 0, dblRegularIncome, 0)                                                                                        'Checked for minus value
        dblSTCG15PerTax = 0
        dblSTCG20PerTax = 0

        ' dblLowerTaxIncome carries unused exemption over to flat-rate gains. It starts at 0, so
        ' any path that skips the shortfall block gives no relief.
        Dim dblLowerTaxIncome As Double = 0

        ' Listed-securities STCG is also removed from regular income, but never by more than
        ' dblSTCGIncomeAftSetoff. With 80000 at 20% and 50000 at 15% against 100000 after set-off,
        ' the 130000 total exceeds 100000, so only 100000 is removed.
        If dblListedSecu20PerTaxSTCG > 0 Or dblListedSecu15PerTaxSTCG > 0 Then
            If (dblListedSecu20PerTaxSTCG + dblListedSecu15PerTaxSTCG) > dblSTCGIncomeAftSetoff Then
                dblRegularIncome = dblRegularIncome - dblSTCGIncomeAftSetoff
            Else
                dblRegularIncome = dblRegularIncome - dblListedSecu20PerTaxSTCG - dblListedSecu15PerTaxSTCG
            End If
        End If

        ' Rounding happens before the exemption comparisons, so the shortfall below is worked on
        ' the rounded figure.
        dblRegularIncome = RoundNumberToNearest10(dblRegularIncome)
        ' Trust-type statuses that are not taxed at individual rates skip the shortfall block, so
        ' no exemption is lent to capital gains.
        If (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person") And blnAOPTaxedAtIndividaulRate = False Then
            'Lines modified on 03-02-2023
            'Regular Income on Taxable Total Income excluding 115BBC
            'Same siince separate AOP BBC income won't be entered
            'First Slab adjustement is not applicable at all for all cases
            'Max Marginal adjustement is applicable for all along with LTCG which should not be reduced from Income as it is taxed at different rate

        Else
            If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate = True Then
                ' Only resident and R-NOR assessees carry unused exemption over to flat-rate
                ' gains; for non-residents dblLowerTaxIncome stays 0.
                If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR" Then 'Modified after discussion with a Chartered Accountant
                    'This is done to balance 10% slab to 20% slab
                    '               "will be considered upto 2.5 Lakhs as exemption limit is 3 Lakhs"
                    If dblRegularIncome < lngSlab1 Then
                        ' A slab of 300000 with regular income of 220000 leaves 80000 of unused
                        ' exemption to set against gains taxed at flat rates.
                        dblLowerTaxIncome = lngSlab1 - dblRegularIncome
                    End If
                    'Modified on 29-10-2021, taxation at slab level is not applicable for non-individual cases
                    'Only individual cases applicable as per the Act.
                    If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate = True Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                        ' For trust-type statuses and for those taxed at individual rates, the
                        ' shortfall is kept only when ChkBasicLimit on frmTaxDetail is ticked.
                        If frmTaxDetail.ChkBasicLimit.Checked = False Then
                            dblLowerTaxIncome = 0
                        End If
                    End If
                    ' dblLTCG20AftSetoff takes the shortfall first and in full, so the shortfall
                    ' can go negative here. A negative value then fails every later "> 0" test,
                    ' and no STCG is relieved.
                    If dblLTCG20AftSetoff > 0 Then
                        dblLowerTaxIncome = dblLowerTaxIncome - dblLTCG20AftSetoff
                    End If
                    ' dblLTCG125AftSetoff may absorb only the part of the shortfall beyond the
                    ' listed STCG total, so that amount stays reserved for STCG. Example:
                    ' shortfall 200000, STCG 50000 + 30000, LTCG 150000. The excess over STCG is
                    ' 120000, the LTCG covers all of it, and the shortfall drops to 80000.
                    If dblLowerTaxIncome - dblListedSecu20PerTaxSTCG - dblListedSecu15PerTaxSTCG > 0 And dblLTCG125AftSetoff > 0 Then
                        If dblLTCG125AftSetoff >= (dblLowerTaxIncome - dblListedSecu20PerTaxSTCG - dblListedSecu15PerTaxSTCG) Then
                            dblLowerTaxIncome = dblLowerTaxIncome - (dblLowerTaxIncome - dblListedSecu20PerTaxSTCG - dblListedSecu15PerTaxSTCG)
                        Else
                            dblLowerTaxIncome = dblLowerTaxIncome - dblLTCG125AftSetoff
                        End If
                    End If
                    ' dblLTCG10AftSetoff is handled the same way on whatever shortfall is left
                    ' after the previous step, again keeping the listed STCG total in reserve.
                    If dblLowerTaxIncome - dblListedSecu20PerTaxSTCG - dblListedSecu15PerTaxSTCG > 0 And dblLTCG10AftSetoff > 0 Then
                        If dblLTCG10AftSetoff >= (dblLowerTaxIncome - dblListedSecu20PerTaxSTCG - dblListedSecu15PerTaxSTCG) Then
                            dblLowerTaxIncome = dblLowerTaxIncome - (dblLowerTaxIncome - dblListedSecu20PerTaxSTCG - dblListedSecu15PerTaxSTCG)
                        Else
                            dblLowerTaxIncome = dblLowerTaxIncome - dblLTCG10AftSetoff
                        End If
                    End If
                End If
            End If
        End If

        ' The remaining shortfall goes to the 20% STCG before the 15% STCG, so the higher-rate
        ' gain is relieved first. Continuing the example, 80000 clears the 50000 at 20%, and the
        ' leftover 30000 clears the 30000 at 15%, leaving both taxes at 0.
        If dblLowerTaxIncome > 0 Then
            If dblListedSecu20PerTaxSTCG >= dblLowerTaxIncome Then
                dblListedSecu20PerTaxSTCG = dblListedSecu20PerTaxSTCG - dblLowerTaxIncome
                dblLowerTaxIncome = 0
            Else
                dblLowerTaxIncome = dblLowerTaxIncome - dblListedSecu20PerTaxSTCG
                dblListedSecu20PerTaxSTCG = 0
            End If
        End If
        If dblLowerTaxIncome > 0 Then
            If dblListedSecu15PerTaxSTCG >= dblLowerTaxIncome Then
                dblListedSecu15PerTaxSTCG = dblListedSecu15PerTaxSTCG - dblLowerTaxIncome
                dblLowerTaxIncome = 0
            Else
                dblLowerTaxIncome = dblLowerTaxIncome - dblListedSecu15PerTaxSTCG
                dblListedSecu15PerTaxSTCG = 0

            End If
        End If

        ' These are the ByVal gain amounts after exemption relief, returned so callers have the
        ' taxed base.
        dblSTCG20PerIncome = dblListedSecu20PerTaxSTCG
        dblSTCG15PerIncome = dblListedSecu15PerTaxSTCG

        ' Flat taxes on the relieved gains. They are rounded only after the status-specific tax
        ' has been computed.
        dblSTCG20PerTax = dblListedSecu20PerTaxSTCG * 0.2
        dblSTCG15PerTax = dblListedSecu15PerTaxSTCG * 0.15

        ' Trusts flagged for the other-income head take dblAnonymousDonation as dbl115BBCIncome
        ' and tax it at 30%. For every other assessee both values stay at the zero set earlier.
        If (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") And blnAOPTrustOtherIncomeHead = True Then
            dbl115BBCIncome = Val(dblAnonymousDonation)
            If dbl115BBCIncome > 0 Then
                dbl115BBCTax = dbl115BBCIncome * 0.3
            End If
        End If

        ' For assessees other than foreign companies this block runs only when dblIncome exceeds
        ' the slab; otherwise dblNRIIncome and dblNRITax keep their incoming values.
        If strAssesseeStatus <> "Foreign Company" Then
            If dblIncome > lngSlab1 Then
                'Below assigned doubles are expected to be -ve if any -ve value
                'Modifed on 26-09-2021, Only those -ve incomes are proposed to be included in NRI income calculation
                dblNRIIncome = IIf(dblNetHPIncome < 0, dblNetHPIncome, 0) + IIf(dblBussIncome < 0, dblBussIncome, 0) + IIf(dblOthSrcAftIntHeadSetOff < 0, dblOthSrcAftIntHeadSetOff, 0) + dblOthTotalNRIIncome
                ' dblNRIIncome adds only the negative parts of the house, business and
                ' other-source figures to dblOthTotalNRIIncome, so losses on those heads reduce
                ' it. When it is positive, it is removed from regular income and taxed at 20%
                ' instead.
                If dblNRIIncome > 0 Then
                    dblRegularIncome = dblRegularIncome - dblNRIIncome
                    'Code to set off the loss of other head only after exempting the basic exemption slab for other than individual cases has been moved from GuiFunction to here for all cases
                    If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate = True Then
                        ' Individual-like statuses first let NRI income fill any gap between
                        ' regular income and the slab. Example: NRI income 100000, regular income
                        ' left 200000, slab 250000. The 50000 gap is exempt, so 50000 is taxed at
                        ' 20%, giving 10000.
                        If dblRegularIncome < lngSlab1 Then
                            dblNRIIncome = dblNRIIncome - (lngSlab1 - dblRegularIncome)
                        End If
                    End If
                    If dblNRIIncome > 0 Then
                        dblNRITax = dblNRIIncome * 0.2
                    End If
                Else
                    ' A zero or negative sum means nothing is taxed here, and both figures are
                    ' reset to 0.
                    dblNRITax = 0
                    dblNRIIncome = 0
                End If
            End If
        Else
            ' Foreign companies get the same split, but without the slab test and without the
            ' exemption fill.
            If strAssesseeStatus = "Foreign Company" Then
                'Below assigned doubles are expected to be -ve if any -ve value
                dblNRIIncome = IIf(dblNetHPIncome < 0, dblNetHPIncome, 0) + IIf(dblBussIncome < 0, dblBussIncome, 0) + IIf(dblOthSrcAftIntHeadSetOff < 0, dblOthSrcAftIntHeadSetOff, 0) + dblOthTotalNRIIncome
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
        Dim dblTotalIncome As Double = 0
        Dim dblTaxableIncome As Double                                                                 ''Variable is decalared
        dblTaxableIncome = dblRegularIncome
        dblRegularIncome = dblTaxableIncome
        ' dblTotalIncome excludes dbl44ADIncomeConsider and is used only for dblTaxExcluding44AD;
        ' dblRegularIncome drives dblRegularTax.
        dblTotalIncome = RoundNumberToNearest10(dblRegularIncome - dbl44ADIncomeConsider)

        Select Case strAssesseeStatus
            Case "Individual", "HUF", "Artificial Juridical Person"       'Conditions for selecting the assesses status for the calculation of tax

                ' Slab tax is the difference of two CalcIndividualTax calls: one on income, one on
                ' lngSlab1, with agricultural income above 5000 added to both. Because the same
                ' dblAgri is added to both sides, agricultural income shifts which slabs the other
                ' income falls into, and the second call removes the figure CalcIndividualTax
                ' yields at the slab plus agricultural income.
                dblTaxExcluding44AD = CalcIndividualTax(strAY, strAssesseeResStatus, dblTotalIncome + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngSlab1 + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender)
                dblRegularTax = CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularIncome + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngSlab1 + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender)
                'Code added on 09-01-07
            Case "AOP(Trust)", "Private Discretionary Trust", "Society Regd under Societies Regd Act", "Trust/Institution Regd u/s 12A"
                'Rate tax
                If frmAssesseeIndex.chkMMR.Checked = True Then
                    dblMaxMarginalTax = Round(dblMaxMarginalIncome * dblRentingRate)
                    dblTaxExcluding44AD = dblMaxMarginalTax + CalcIndividualTax(strAY, strAssesseeResStatus, dblTotalIncome - dblMaxMarginalIncome + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngSlab1 + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender)
                    dblRegularTax = dblMaxMarginalTax + CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularIncome - dblMaxMarginalIncome + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngSlab1 + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender)
                ElseIf frmAssesseeIndex.chk30.Checked = True Then
                    ' chk30 taxes the whole income at the FirmRate value with no slab relief.
                    dblTaxExcluding44AD = Round(dblTotalIncome * dblFirmRate)
                    dblRegularTax = Round(dblRegularIncome * dblFirmRate)
                Else
                    dblTaxExcluding44AD = CalcIndividualTax(strAY, strAssesseeResStatus, dblTotalIncome + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngSlab1 + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender)
                    dblRegularTax = CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularIncome + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender) - CalcIndividualTax(strAY, strAssesseeResStatus, lngSlab1 + IIf(dblAgri > 5000, dblAgri, 0), dtRows(0), strCategory, strGender)
                End If

            Case "Firm", "Professional Firm", "Unregistered Firm", "Private Company", "Public Company", "Limited Liability Firm"
                Select Case strAY
                    Case Is >= "2020-21"
                        ' The tests run in order, so a company with blnTurnOver "True" gets 25%
                        ' even if str115BA names another option. Both form fields are compared as
                        ' text.
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = "True" Then
                            dblTaxExcluding44AD = Round(dblTotalIncome * 0.25)
                            dblRegularTax = Round(dblRegularIncome * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BA" Then
                            dblTaxExcluding44AD = Round(dblTotalIncome * 0.25)
                            dblRegularTax = Round(dblRegularIncome * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BAA" Then
                            dblTaxExcluding44AD = Round(dblTotalIncome * 0.22)
                            dblRegularTax = Round(dblRegularIncome * 0.22)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "115BAB" Then
                            ' Under "115BAB", dblOtherInc ends up equal to dblBussIncome and is
                            ' taxed at 15%, while dblBusiInc holds the remainder at 22%. A total
                            ' of 1000000 with business income of 600000 gives 600000 times 0.15
                            ' plus 400000 times 0.22, which is 178000.
                            If dblBussIncome > 0 Then
                                If (dblTotalIncome - dblBussIncome) > 0 Then
                                    Dim dblBusiInc As Double = dblTotalIncome - dblBussIncome
                                    Dim dblOtherInc As Double = dblTotalIncome - dblBusiInc
                                    dblTaxExcluding44AD = Round(dblOtherInc * 0.15)
                                    dblRegularTax = Round(dblOtherInc * 0.15)
                                    dblTaxExcluding44AD = dblTaxExcluding44AD + Round(dblBusiInc * 0.22)
                                    dblRegularTax = dblRegularTax + Round(dblBusiInc * 0.22)
                                Else
                                    ' When business income equals or exceeds the total, the whole
                                    ' income is taxed at 15%.
                                    dblTaxExcluding44AD = Round(dblTotalIncome * 0.15)
                                    dblRegularTax = Round(dblRegularIncome * 0.15)
                                End If
                            Else
                                ' With no positive business income, the 22% rate applies to the
                                ' whole income.
                                dblTaxExcluding44AD = Round(dblTotalIncome * 0.22)
                                dblRegularTax = Round(dblRegularIncome * 0.22)
                            End If
                        Else
                            dblTaxExcluding44AD = Round(dblTotalIncome * dblFirmRate)
                            dblRegularTax = Round(dblRegularIncome * dblFirmRate)
                        End If
                    ' From "2018-19" to "2019-20" only the 25% options exist, and here str115BA is
                    ' tested against "True" rather than against an option name.
                    Case Is >= "2018-19"
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = "True" Then
                            dblTaxExcluding44AD = Round(dblTotalIncome * 0.25)
                            dblRegularTax = Round(dblRegularIncome * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "True" Then
                            dblTaxExcluding44AD = Round(dblTotalIncome * 0.25)
                            dblRegularTax = Round(dblRegularIncome * 0.25)
                        Else
                            dblTaxExcluding44AD = Round(dblTotalIncome * dblFirmRate)
                            dblRegularTax = Round(dblRegularIncome * dblFirmRate)
                        End If
                    ' For "2017-18" the str115BA test comes first at 25%, and the turnover flag
                    ' then gives 29%.
                    Case "2017-18"
                        If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.str115BA = "True" Then
                            dblTaxExcluding44AD = Round(dblTotalIncome * 0.25)
                            dblRegularTax = Round(dblRegularIncome * 0.25)
                        ElseIf (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And frmTaxDetail.blnTurnOver = "True" Then
                            dblTaxExcluding44AD = Round(dblTotalIncome * 0.29)
                            dblRegularTax = Round(dblRegularIncome * 0.29)
                        Else
                            dblTaxExcluding44AD = Round(dblTotalIncome * dblFirmRate)
                            dblRegularTax = Round(dblRegularIncome * dblFirmRate)
                        End If
                    ' Earlier years use the FirmRate value for all of these statuses.
                    Case Else
                        dblTaxExcluding44AD = Round(dblTotalIncome * dblFirmRate)
                        dblRegularTax = Round(dblRegularIncome * dblFirmRate)
                End Select
            Case "Foreign Company"
                'Checked for year
                If strAY >= "2025-26" Then
                    ' Foreign companies pay 35% from "2025-26" and 40% before that, on the whole
                    ' regular income.
                    dblRegularTax = Round(dblRegularIncome * 0.35)
                Else
                    'Changed as per BJP 2015
                    dblRegularTax = Round(dblRegularIncome * 0.4)
                End If

            Case "AOP", "BOI"
                ' CalculateAOPTax gives the base tax. A row in AOPBOIConfig for this assessee and
                ' year can then replace it with a flat 35% on the whole regular income.
                dblRegularTax = CalculateAOPTax(dblRegularTax, dblRegularIncome, dblFirmRate, lngSlab1, dblAgri, strCategory, dtRows(0))
                StrSql = "Select IsAnyMemberForeignCompany,PercentageOfMember from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                Dim dtAOPBOI As DataTable = GetTable(StrSql)
                Dim strIsAnyMemberForeignCompany As String = ""
                Dim dblPercentageOfMember As Double = 0

                ' If there is no config row, the defaults stand and so does the computed tax.
                If dtAOPBOI.Rows.Count > 0 Then
                    strIsAnyMemberForeignCompany = dtAOPBOI.Rows(0)("IsAnyMemberForeignCompany").ToString
                    dblPercentageOfMember = Val(dtAOPBOI.Rows(0)("PercentageOfMember").ToString)
                End If

                ' Either a foreign-company member or any positive PercentageOfMember triggers the
                ' flat rate.
                If strIsAnyMemberForeignCompany = "Yes" Or dblPercentageOfMember > 0 Then
                    'Changes are verified on 02-02-2022
                    dblRegularTax = Round(dblRegularIncome * 0.35)
                End If
            Case "Co-operative Society", "Co-operative Bank"
                ' Co-operatives use a separate new-regime routine from "2021-22"; the older
                ' routine reads its rates from the year's row.
                If strAY >= "2021-22" And blnNewTaxRegime = True Then
                    'Code added on 24/06/2022
                    dblRegularTax = CalcCoOpSocityNewRegimTax(dblRegularIncome)
                Else
                    dblRegularTax = CalcCoOpSocityTax(dblRegularIncome, dtRows(0))
                End If

            Case "Local Authority"
                ' Local authorities pay the Slab3Rate value on the whole regular income.
                dblRegularTax = Round(dblRegularIncome * dblRentingRate)
        End Select
        ' A negative result, such as a slab difference below zero, is clamped to 0; a positive tax
        ' is rounded.
        dblRegularTax = IIf(dblRegularTax > 0, Round(dblRegularTax), 0)
        dblTaxExcluding44AD = IIf(dblTaxExcluding44AD > 0, dblTaxExcluding44AD, 0)
        If dblMaxMarginalIncome > 0 Then
        Else
            ' For AOP or BOI with determined member shares and no max marginal income, the
            ' returned dblRegularIncome is cut by members' interest and remuneration and floored
            ' at 0. For example, 500000 less 120000 interest and 80000 remuneration returns
            ' 300000. dblRegularTax was already computed and does not change.
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                If blnAOPBOIMemSharesDetermined Then
                    Dim dblAOPRemuInterestLimit As Double

                    dblAOPRemuInterestLimit = 0
                    dblAOPRemuInterestLimit = dblRegularIncome - (dblAOPInterestTotal + dblAOPRemunerationTotal)
                    dblAOPRemuInterestLimit = IIf(dblAOPRemuInterestLimit > 0, dblAOPRemuInterestLimit, 0)
                    dblRegularIncome = dblAOPRemuInterestLimit
                End If
            Else
                dblRegularIncome = dblRegularIncome
                dblRegularTax = dblRegularTax
            End If
        End If
        ' The STCG taxes are rounded here, after the 0.2 and 0.15 products, so the sums below work
        ' on whole amounts.
        dblSTCG20PerTax = Round(dblSTCG20PerTax)
        dblSTCG15PerTax = Round(dblSTCG15PerTax)

        ' The Resident and Non-Resident totals leave out dblNRITax, which is added only in the
        ' last branch, for example for R-NOR. Each special income is multiplied by its fixed rate
        ' and rounded on its own, while casual income at 30% is rounded only as part of the total.
        If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "Non-Resident" Then
            If strAssesseeResStatus = "Resident" Then
                ' For residents, dblTaxExcluding44AD starts from its own slab tax on income
                ' without dbl44ADIncomeConsider; the other branches start it from dblRegularTax.
                ' The summed STCG tax is counted only when it is not negative.
                dblTaxExcluding44AD = dblTaxExcluding44AD + (dblCasualIncome * 0.3) + IIf(dblSTCG15PerTax + dblSTCG20PerTax < 0, 0, (dblSTCG15PerTax + dblSTCG20PerTax)) + dbl115BBCTax + Round(dbl115BBDIncome * 0.15) + Round(dbl115BBDAIncome * 0.1) + Round(dbl115BBEIncome * 0.6) + Round(dbl115BBFIncome * 0.1) + Round(dbl115A1bA * 0.1) + Round(dbl115BBGIncome * 0.1) + Round(dbl115EAIncome * 0.2) + dblincDTAATax + Round(dblSTCGIncomeAftSetoff30 * 0.3) + Round(dblDividendIncomeNonRes * 0.2) + Round(dblVDA * 0.3) + Round(dblDividendIncome115A1AA * 0.1) + Round(dblDividendIncome115AD1I * 0.2) + Round(dblDividendIncome115AC1B * 0.1) + Round(dblDividendIncome115ACA1A * 0.1) + Round(dblInterestIncome115A1A2 * 0.2) + Round(dblInterestIncome115A1A2A * 0.05) + Round(dblInterestIncome194LC * 0.05) + Round(dblInterestIncome194LD * 0.05)   'Rate tax + Marginal tax
            Else
                dblTaxExcluding44AD = dblRegularTax + (dblCasualIncome * 0.3) + IIf(dblSTCG15PerTax + dblSTCG20PerTax < 0, 0, (dblSTCG15PerTax + dblSTCG20PerTax)) + dbl115BBCTax + Round(dbl115BBDIncome * 0.15) + Round(dbl115BBDAIncome * 0.1) + Round(dbl115BBEIncome * 0.6) + Round(dbl115BBFIncome * 0.1) + Round(dbl115A1bA * 0.1) + Round(dbl115EAIncome * 0.2) + Round(dbl115BBGIncome * 0.1) + dblincDTAATax + Round(dblSTCGIncomeAftSetoff30 * 0.3) + Round(dblDividendIncomeNonRes * 0.2) + Round(dblVDA * 0.3) + Round(dblDividendIncome115A1AA * 0.1) + Round(dblDividendIncome115AD1I * 0.2) + Round(dblDividendIncome115AC1B * 0.1) + Round(dblDividendIncome115ACA1A * 0.1) + Round(dblInterestIncome115A1A2 * 0.2) + Round(dblInterestIncome115A1A2A * 0.05) + Round(dblInterestIncome194LC * 0.05) + Round(dblInterestIncome194LD * 0.05)   'Rate tax + Marginal tax
            End If
            ' dblTaxOnTotalIncome is the regular tax plus every flat-rate tax, but not the LTCG
            ' tax, which is added next.
            dblTaxOnTotalIncome = dblRegularTax + (dblCasualIncome * 0.3) + IIf(dblSTCG15PerTax + dblSTCG20PerTax < 0, 0, (dblSTCG15PerTax + dblSTCG20PerTax)) + dbl115BBCTax + Round(dbl115BBDIncome * 0.15) + Round(dbl115BBDAIncome * 0.1) + Round(dbl115BBEIncome * 0.6) + Round(dbl115BBFIncome * 0.1) + Round(dbl115A1bA * 0.1) + Round(dbl115EAIncome * 0.2) + Round(dbl115BBGIncome * 0.1) + dblincDTAATax + Round(dblSTCGIncomeAftSetoff30 * 0.3) + Round(dblDividendIncomeNonRes * 0.2) + Round(dblVDA * 0.3) + Round(dblDividendIncome115A1AA * 0.1) + Round(dblDividendIncome115AD1I * 0.2) + Round(dblDividendIncome115AC1B * 0.1) + Round(dblDividendIncome115ACA1A * 0.1) + Round(dblInterestIncome115A1A2 * 0.2) + Round(dblInterestIncome115A1A2A * 0.05) + Round(dblInterestIncome194LC * 0.05) + Round(dblInterestIncome194LD * 0.05)
        Else
            dblTaxExcluding44AD = dblRegularTax + (dblCasualIncome * 0.3) + IIf(dblSTCG15PerTax + dblSTCG20PerTax < 0, 0, (dblSTCG15PerTax + dblSTCG20PerTax)) + dblNRITax + dbl115BBCTax + Round(dbl115BBDIncome * 0.15) + Round(dbl115BBDAIncome * 0.1) + Round(dbl115BBEIncome * 0.6) + Round(dbl115BBFIncome * 0.1) + Round(dbl115A1bA * 0.1) + Round(dbl115EAIncome * 0.2) + Round(dbl115BBGIncome * 0.1) + dblincDTAATax + Round(dblSTCGIncomeAftSetoff30 * 0.3) + Round(dblDividendIncomeNonRes * 0.2) + Round(dblVDA * 0.3) + Round(dblDividendIncome115A1AA * 0.1) + Round(dblDividendIncome115AD1I * 0.2) + Round(dblDividendIncome115AC1B * 0.1) + Round(dblDividendIncome115ACA1A * 0.1) + Round(dblInterestIncome115A1A2 * 0.2) + Round(dblInterestIncome115A1A2A * 0.05) + Round(dblInterestIncome194LC * 0.05) + Round(dblInterestIncome194LD * 0.05)
            dblTaxOnTotalIncome = dblRegularTax + (dblCasualIncome * 0.3) + IIf(dblSTCG15PerTax + dblSTCG20PerTax < 0, 0, (dblSTCG15PerTax + dblSTCG20PerTax)) + dblNRITax + dbl115BBCTax + Round(dbl115BBDIncome * 0.15) + Round(dbl115BBDAIncome * 0.1) + Round(dbl115BBEIncome * 0.6) + Round(dbl115BBFIncome * 0.1) + Round(dbl115A1bA * 0.1) + Round(dbl115EAIncome * 0.2) + Round(dbl115BBGIncome * 0.1) + dblincDTAATax + Round(dblSTCGIncomeAftSetoff30 * 0.3) + Round(dblDividendIncomeNonRes * 0.2) + Round(dblVDA * 0.3) + Round(dblDividendIncome115A1AA * 0.1) + Round(dblDividendIncome115AD1I * 0.2) + Round(dblDividendIncome115AC1B * 0.1) + Round(dblDividendIncome115ACA1A * 0.1) + Round(dblInterestIncome115A1A2 * 0.2) + Round(dblInterestIncome115A1A2A * 0.05) + Round(dblInterestIncome194LC * 0.05) + Round(dblInterestIncome194LD * 0.05)
        End If

        dblTaxOnTotalIncome = Round(dblTaxOnTotalIncome)
        'Implemented from AY 2019-20
        dblTaxOnReturnedIncome = dblTaxOnTotalIncome + dblLTCGTax
        dblTaxExcluding44AD = dblTaxExcluding44AD + dblLTCGTax
        Dim dblGTILesDedu As Double
        dblGTILesDedu = Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text)
        ' The rebate is worked out only for resident or R-NOR individuals not under "AMT".
        ' Everyone else keeps whatever dblRebate87A the caller passed in, and that value is still
        ' subtracted at the end.
        If strAssesseeStatus = "Individual" And (strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR") Then
            If strMATAMT <> "AMT" Then
                ' New regime from "2026-27": the tax is rebated in full up to 60000 when income is
                ' at most 1200000.
                If strAY >= "2026-27" And blnNewTaxRegime = True Then
                    'Code added 27/05/2025
                    Dim dblTaxForRebate As Double = dblRegularTax
                    If dblTaxForRebate > 60000 And dblRegularIncome <= 1200000 Then
                        dblRebate87A = 60000
                    ElseIf dblTaxForRebate <= 60000 And dblRegularIncome <= 1200000 Then
                        dblRebate87A = Round(dblTaxForRebate)
                    ElseIf dblRegularIncome > 1200000 And dblRegularIncome < 1275000 Then
                        ' Between 1200000 and 1275000 the tax is recomputed without agricultural
                        ' income, and the rebate is tax less (income less 1200000). If income is
                        ' 1210000 and the tax comes to 61500, the rebate is 51500 and 10000 is
                        ' left to pay. When dblAgri is above 5000 the 60000 cap is not applied.
                        ' Negative results become 0.
                        dblTaxForRebate = CalcIndividualTax(strAY, strAssesseeResStatus, dblRegularIncome, dtRows(0), strCategory, strGender)
                        dblRebate87A = 0
                        If Round(dblTaxForRebate, 0) > 0 And dblAgri > 5000 Then
                            dblRebate87A = Round(dblTaxForRebate, 0) - (Round(dblRegularIncome, 0) - 1200000)
                        ElseIf (Round(dblTaxForRebate, 0) - (Round(dblRegularIncome, 0) - 1200000)) > 0 And dblAgri <= 5000 Then
                            dblRebate87A = Round(dblTaxForRebate, 0) - (Round(dblRegularIncome, 0) - 1200000)
                            If dblRebate87A >= 60000 Then dblRebate87A = 60000
                        End If
                        If dblRebate87A < 0 Then
                            dblRebate87A = 0
                        End If
                    Else
                        dblRebate87A = 0
                    End If
                Else
                    ' New regime for "2025-26": the rebate is capped at 25000 for income up to
                    ' 700000.
                    If strAY >= "2025-26" And blnNewTaxRegime = True Then
                        'Code added 25/05/2024
                        If dblRegularTax > 25000 And dblRegularIncome <= 700000 Then
                            dblRebate87A = 25000
                        ElseIf dblRegularTax <= 25000 And dblRegularIncome <= 700000 Then
                            dblRebate87A = Round(dblRegularTax)
                        ElseIf dblRegularIncome > 700000 And dblRegularIncome <= 727778 Then     'Condition corrected for no slab between 700000 to 727780
                            ' Above 700000 and up to 727778, the rebate is dblRegularTax less
                            ' (income less 700000), capped at 25000 when dblAgri is 5000 or less.
                            ' Income of 710000 with tax of 26000 gives a rebate of 16000, leaving
                            ' 10000 to pay. Income beyond 727778 gets no rebate.
                            dblRebate87A = 0
                            Dim dblIncomeTaxAfterRebate As Double = dblRegularTax
                            If Round(dblIncomeTaxAfterRebate, 0) - (Round(dblRegularIncome, 0) - 700000) > 0 And dblAgri > 5000 Then
                                dblRebate87A = Round(dblIncomeTaxAfterRebate, 0) - (Round(dblRegularIncome, 0) - 700000)
                            ElseIf Round(dblIncomeTaxAfterRebate, 0) - (Round(dblRegularIncome, 0) - 700000) > 0 And dblAgri <= 5000 Then
                                'Code modified on 23/06/2025 on discussion with a Chartered Accountant
                                dblRebate87A = Round(dblIncomeTaxAfterRebate, 0) - (Round(dblRegularIncome, 0) - 700000)
                                'Code to accommodate the increased rebset need to be given the while setting net taxable income exceerds 700000 and if the difference between net taxable income and 700000 is less than
                                'actual rebate of 25000  then difference should be given as rebate
                                If dblRebate87A >= 25000 Then dblRebate87A = 25000
                            End If
                            If dblRebate87A < 0 Then
                                dblRebate87A = 0
                            End If
                        Else
                            dblRebate87A = 0
                        End If

                    Else
                        ' All old-regime years from "2020-21", and new-regime years before
                        ' "2025-26", use the 12500 rule. dblLtcg adds spread cells (2,2) and (4,2)
                        ' of the LTCG sheet on frmTaxDetail.
                        If strAY >= "2020-21" Then
                            'Conditions added for AY 2023-24
                            'Implemented on 10-04-2024
                            'The above implementation is a business decision and has been advised by the Customer, To be removed from AY 2025-26 Onvards
                            Dim dblLtcg As Double = Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value) + Val(frmTaxDetail.sprLTCG_Sheet1.Cells(4, 2).Value)
                            ' The rebate is 0 when dblLtcg equals the total tax less dblLtcg.
                            ' Otherwise the income test takes GTI less deductions used, adds
                            ' casual income and the TaxableDividend of the first dtTaxDetails row,
                            ' and subtracts the loss set-off typed on frmTaxDetail; the result
                            ' must be at most 500000.
                            If dblLtcg = dblTaxOnTotalIncome + dblLTCGTax - dblLtcg Then
                                dblRebate87A = 0
                            Else
                                If dblTaxOnTotalIncome + dblLTCGTax - dblLtcg > 12500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                                    dblRebate87A = 12500
                                Else
                                    'As per Finance bill 2024 dated 14-04-2024 STCG(Rebate allowed) is also considered in rebate
                                    If dblTaxOnTotalIncome + dblLTCGTax - dblLtcg <= 12500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                                        ' Below the 12500 cap, the rebate is the tax on total
                                        ' income plus any positive excess of dblLTCGTax over
                                        ' dblLtcg, rounded.
                                        dblRebate87A = Round(dblTaxOnTotalIncome + IIf(dblLTCGTax - dblLtcg < 0, 0, dblLTCGTax - dblLtcg))
                                    Else
                                        dblRebate87A = 0
                                    End If
                                End If
                            End If
                        Else
                            ' For "2018-19" and "2019-20" the cap is 2500 with an income limit of
                            ' 350000. From "2019-20", when spread cell (2,2) matches the total tax
                            ' including LTCG, there is no rebate.
                            If strAY >= "2018-19" Then
                                'Implemented from AY 2019-20
                                'Changed the condition from '>=' to '=' on 04-06-2019
                                'Note the excluding LTCG Rebate logic may be inappropriate
                                'But this is big design change which may take atleast an month of effort for retesting
                                'Hence agreed to this for AY 2019-20
                                If Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value) = dblTaxOnTotalIncome + dblLTCGTax And strAY >= "2019-20" Then
                                    dblRebate87A = 0
                                ElseIf dblTaxOnTotalIncome + dblLTCGTax > 2500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 350000 Then
                                    dblRebate87A = 2500
                                    'Before Change for AY 2017-18, AY 2018-19
                                ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 2500 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 350000 Then
                                    'Modified on 09-02-2020, rounding of dblTaxOnTotalIncome + dblLTCGTax was not done for single digit not sure why it is not done
                                    dblRebate87A = Round(dblTaxOnTotalIncome + dblLTCGTax)
                                Else
                                    dblRebate87A = 0
                                End If
                            Else
                                'Change implemented from AY 2017-18 on 06-02-2018
                                'Change OLD Tax<=2500 and GTI<=350000
                                'Tax<=5000 and GTI<=500000
                                If strAY = "2017-18" Then
                                    ' For "2017-18" the cap is 5000 with an income limit of
                                    ' 500000.
                                    If dblTaxOnTotalIncome + dblLTCGTax > 5000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                                        dblRebate87A = 5000
                                    ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 5000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString) - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                                        dblRebate87A = Round(dblTaxOnTotalIncome + dblLTCGTax)
                                    Else
                                        dblRebate87A = 0
                                    End If
                                Else
                                    ' Earlier years cap the rebate at 2000 with an income limit of
                                    ' 500000, and this income test leaves out TaxableDividend.
                                    If dblTaxOnTotalIncome + dblLTCGTax > 2000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                                        dblRebate87A = 2000
                                    ElseIf dblTaxOnTotalIncome + dblLTCGTax <= 2000 And Val(dblGrossTotalIncome) - dblDeductionAmountUsed + dblCasualIncome - Val(frmTaxDetail.txtTotalLossSetOff.Text) <= 500000 Then
                                        dblRebate87A = Round(dblTaxOnTotalIncome + dblLTCGTax)
                                    Else
                                        dblRebate87A = 0
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The rebate is subtracted from the tax that includes LTCG tax, so 30000 of tax with a
        ' 12500 rebate leaves 17500.
        dblTaxAftRebate = dblTaxOnReturnedIncome - dblRebate87A

    End Sub

End Module
