' Computes an assessee's total income after deductions from per-head income figures that have
' already been set off, and returns it through ByRef parameters. Deductions apply only to the part
' of income left after removing casual income, no-deduction income and the capped short-term gain,
' and those amounts are added back afterwards. Non-residents and foreign companies get a second
' limit built from positive heads, and any deduction beyond it is added back to income. For AOP
' and BOI assessees whose member shares are set, interest and remuneration are then taken off.
Imports BriteRex.API21

Imports WindowsApplication1.DE
Imports WindowsApplication1.CLS
Imports System.Math
Imports RestSharp
Imports Newtonsoft.Json
Imports System.Web

Partial Module Module1
    ''' <summary>
    ''' Sets dblIncomeBefDed, dblIncome and dblDeductionAmountUsed. If the income before deductions
    ''' is negative, dblIncome equals that negative figure and dblDeductionAmountUsed keeps the
    ''' value the caller passed in.
    ''' </summary>
    Public Sub TakeDeductions(ByVal strAssesseeResStatus As String, ByVal strAssesseeStatus As String,
                              ByVal dblListedSecu15PerTaxSTCG As Double, ByVal dblListedSecu20PerTaxSTCG As Double,
                              ByVal dblSalaryIncomeAftCurrSetoff As Double, ByVal dblNetHPIncomeAftSetoff As Double,
                              ByVal dblBussIncomeAftSetoff As Double, ByVal dblSpeculationProfitAftSetoff As Double, ByVal dblSTCGIncomeAftSetoff As Double, ByVal dblTotalOthIncomeAftSetoff As Double,
                              ByVal dblCasualIncome As Double, ByVal dblRaceHorsesProfitAftSetoff As Double, ByVal dblTotalOthPerIncome As Double, ByVal dblOthTotalNRIIncome As Double,
                              ByVal dblDeductibleAmtTotal As Double, ByVal dblNetHPIncome As Double, ByVal dblOthSrcAftIntHeadSetOff As Double,
                              ByRef dblIncomeBefDed As Double, ByRef dblIncome As Double, ByRef dblDeductionAmountUsed As Double, Optional ByVal dblAOPTrustAdditionAmt As Double = 0,
                              Optional ByVal dblBussIncome As Double = 0, Optional ByVal dblBPIncomeTrust As Double = 0, Optional ByVal blnAOPBOIMemSharesDetermined As Boolean = False,
                              Optional ByVal dblAOPInterestTotal As Double = 0, Optional ByVal dblAOPRemunerationTotal As Double = 0, Optional ByVal dblAOPTrustDeductionAmt As Double = 0, Optional ByVal dblSpecifiedProfitAftSetoff As Double = 0, Optional ByVal dblNoDectionIncome As Double = 0)

        Dim dblDeductionAmountTotalLimitExclusive As Double, dblSTCGIncomeAftSetoffCumul As Double
        dblIncomeBefDed = dblSalaryIncomeAftCurrSetoff + dblNetHPIncomeAftSetoff + dblBussIncomeAftSetoff + dblSpeculationProfitAftSetoff + dblSpecifiedProfitAftSetoff + dblSTCGIncomeAftSetoff + dblTotalOthIncomeAftSetoff + dblCasualIncome + dblRaceHorsesProfitAftSetoff + dblNoDectionIncome

        ' Both AOP/trust amounts are reset on entry, so values passed by the caller for them have
        ' no effect, and only the business-income excess computed next changes the base.
        dblAOPTrustAdditionAmt = 0 : dblAOPTrustDeductionAmt = 0
        ' Adds the rounded positive excess of business income over the trust's business income,
        ' e.g. 500000 and 300000 add 200000; any excess of 0 or less adds nothing.
        dblAOPTrustAdditionAmt += Math.Round(IIf((dblBussIncome - Val(dblBPIncomeTrust)) > 0, dblBussIncome - Val(dblBPIncomeTrust), 0))
        dblIncomeBefDed += dblAOPTrustAdditionAmt - dblAOPTrustDeductionAmt
        ' Caps short-term gain at the listed 15% and 20% gains, e.g. gain 80000 and listed
        ' 50000+20000 give 70000.
        dblSTCGIncomeAftSetoffCumul = IIf(dblSTCGIncomeAftSetoff < (dblListedSecu15PerTaxSTCG + dblListedSecu20PerTaxSTCG), dblSTCGIncomeAftSetoff, dblListedSecu15PerTaxSTCG + dblListedSecu20PerTaxSTCG)

        dblIncome = dblIncomeBefDed
        If dblIncomeBefDed >= 0 Then
            ' Deductions reach only what remains after removing the excluded income, e.g.
            ' 1000000-100000 casual-70000 gain-150000 deductions gives 680000.
            dblIncome = dblIncomeBefDed - dblCasualIncome - dblNoDectionIncome - IIf(dblSTCGIncomeAftSetoffCumul < 0, 0, dblSTCGIncomeAftSetoffCumul) - dblDeductibleAmtTotal

            If dblIncome >= 0 Then
                dblDeductionAmountUsed = dblDeductibleAmtTotal
            Else
                ' A negative remainder shrinks the deduction used, e.g. with deductions of 900000
                ' the remainder is -70000, so 830000 is used.
                dblDeductionAmountUsed = dblDeductibleAmtTotal + dblIncome
            End If

            dblIncome = IIf(dblIncome < 0, 0, dblIncome)
            ' Clamps at zero, then adds the excluded amounts back; the 680000 case yields 850000.
            dblIncome = dblIncome + IIf(dblSTCGIncomeAftSetoffCumul < 0, 0, dblSTCGIncomeAftSetoffCumul) + dblCasualIncome + dblNoDectionIncome
        End If

        If strAssesseeResStatus = "Non-Resident" Or strAssesseeStatus = "Foreign Company" Then
            Dim lngDeductionAmountUsed As Long = CLng(dblDeductionAmountUsed)
            ' Subtracting the negative parts of house property, business and other-source income
            ' adds their size back to the limit base.
            dblDeductionAmountTotalLimitExclusive = dblSalaryIncomeAftCurrSetoff + dblCasualIncome +
                                        IIf(dblNetHPIncomeAftSetoff > 0, dblNetHPIncomeAftSetoff, 0) +
                                        IIf(dblBussIncomeAftSetoff > 0, dblBussIncomeAftSetoff, 0) +
                                        IIf(dblSpeculationProfitAftSetoff > 0, dblSpeculationProfitAftSetoff, 0) +
                                        IIf(dblSTCGIncomeAftSetoff > 0, dblSTCGIncomeAftSetoff, 0) +
                                        IIf(dblRaceHorsesProfitAftSetoff > 0, dblRaceHorsesProfitAftSetoff, 0) +
                                        IIf(dblTotalOthPerIncome > 0, dblTotalOthPerIncome, 0) - dblOthTotalNRIIncome -
                                        IIf(dblNetHPIncome < 0, dblNetHPIncome, 0) - IIf(dblBussIncome < 0, dblBussIncome, 0) -
                                        IIf(dblOthSrcAftIntHeadSetOff < 0, dblOthSrcAftIntHeadSetOff, 0)

            dblSTCGIncomeAftSetoffCumul = IIf(dblSTCGIncomeAftSetoff < (dblListedSecu15PerTaxSTCG + dblListedSecu20PerTaxSTCG), dblSTCGIncomeAftSetoff, dblListedSecu15PerTaxSTCG + dblListedSecu20PerTaxSTCG)

            Dim dblIncomeBefDeductionLimitExclusive As Double
            If dblIncomeBefDed < dblDeductionAmountTotalLimitExclusive Then dblIncomeBefDeductionLimitExclusive = dblIncomeBefDed Else dblIncomeBefDeductionLimitExclusive = dblDeductionAmountTotalLimitExclusive
            If dblIncomeBefDeductionLimitExclusive >= 0 Then
                dblIncomeBefDeductionLimitExclusive = dblIncomeBefDeductionLimitExclusive - dblCasualIncome - dblSTCGIncomeAftSetoffCumul - dblDeductionAmountUsed
                If dblIncomeBefDeductionLimitExclusive >= 0 Then
                Else
                    dblDeductionAmountUsed = dblDeductibleAmtTotal + dblIncomeBefDeductionLimitExclusive
                End If
            End If

            ' Adds back the gap between the first-pass deduction and the limited deduction.
            dblIncome = dblIncome + (lngDeductionAmountUsed - dblDeductionAmountUsed)
        End If

        If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            If blnAOPBOIMemSharesDetermined = True Then
                Dim dblIncomeCalcult As Double
                dblIncomeCalcult = dblIncome - (dblAOPInterestTotal + dblAOPRemunerationTotal)
                dblIncomeCalcult = IIf(dblIncomeCalcult > 0, dblIncomeCalcult, 0)
                ' FormatNumber rounds to whole units with digit grouping, and its string is
                ' converted back to Double on assignment.
                dblIncome = FormatNumber(dblIncomeCalcult, 0, TriState.True, TriState.False, TriState.True)
            End If
        End If
    End Sub

End Module
