Imports System.Data.OleDb
Imports System.IO.Path
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Module Module1
    ''' <summary>
    ''' Fills AdvTaxTableShortFall slots 0 to 4 with the advance-tax shortfall per instalment once
    ''' capital-gains tax is separated out; both arrays need at least five elements. Companies use
    ''' cumulative shares of 15, 45, 75 and 100%, other assessees 30, 60 and 100% from slot 1, so
    ''' slot 0 stays 0 for them.
    ''' </summary>
    Private Sub CalculateCGShortFall(ByVal strAY As String, ByVal strAssesseeStatus As String, ByVal dblTaxOnTotalIncome As Double, _
                                     ByVal dblTaxAftTDS As Double, ByVal dblTDS As Double, _
                                     ByVal dblLongTermSetOffAgainstCurrentYearIncome As Double, _
                                     ByVal dblSTCGSetOffAgainstCurrentYearIncome As Double, _
                                     ByVal dblLTCGAftSetoff As Double, ByVal dblSTCGIncomeAftSetoff As Double, ByVal dblLTCGTax As Double, _
                                     ByVal blnSCApplicable As Boolean, ByVal dblSCRate As Double, ByVal AdvTaxTableInstallment() As Double, _
                                     ByRef AdvTaxTableShortFall() As Double)
        Dim dblTotalCGLiability As Double
        Dim dblTotalCGTax As Double
        Dim dblTotalShortFall(5), dblCGTaxLastQuarter As Double
        Dim intCtr As Integer

        'initialise the shortfall array
        For intCtr = 0 To 4
            AdvTaxTableShortFall(intCtr) = 0
            dblTotalShortFall(intCtr) = 0

        Next intCtr
        dblCGTaxLastQuarter = 0
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim strCGSql As String
        Dim dblTotalCGTax3rdQuarter As Double = 0
        Dim dblCGTax3rdQuarter As Double = 0
        strCGSql = "Select * From CGInstallmentBreakup Where AssesseeNo =" + intAssesseeNo.ToString + " And AY = @AY Order by InstallmentNo"

        da = New SqlDataAdapter(strCGSql, cnTPIT)
        da.SelectCommand.Parameters.AddWithValue("@AY", strAY)
        da.Fill(ds, "CG")
        dt = ds.Tables("CG")

        ' Compute returns DBNull when there are no CG rows, so both totals fall back to 0.
        dblTotalCGLiability = Val(IIf(IsDBNull(dt.Compute("Sum(TotalAmount)", "AssesseeNo =" + intAssesseeNo.ToString)), 0, dt.Compute("Sum(TotalAmount)", "AssesseeNo =" + intAssesseeNo.ToString)))
        dblTotalCGTax = Val(IIf(IsDBNull(dt.Compute("Sum(CGTax)", "AssesseeNo =" + intAssesseeNo.ToString)), 0, dt.Compute("Sum(CGTax)", "AssesseeNo =" + intAssesseeNo.ToString)))
        'if LTCG exists and theyabove total CG Liability aft SetOff also includes a short term component, then add that short term component too
        'before it was assumed that this situation would not happen and only one chapter-VI A loss will be set off against all cg income incl LTCG u/s 112
        'the STCG income may happen in the following situation, say there is STCL b/f of say : 90,000 and there is LTCG of 1,00,000,
        'in this case all the STCL available is fully set off against LTCG and henc if the TaxLiabilityonTotalincome after setoff is say 25000
        'the CG Tax Liability is lower least according to LTCG Set off but due to STCG as part of normal income it will be higher than the LTCG
        'tax calculated on the set off basis and hence it needs to be compared with the so called TaxLiabilityontotal income
        For intInstallmentCtr = 1 To 2
            dblTotalCGTax3rdQuarter = dblTotalCGTax

            'Rev Note for AY2010-11 : Interest also to be calculated on the difference
            'between 3rd quarter Advance tax and tax on returned income
            'even though this difference is not from advance tax but from Normal Tax.
            If dblCGTaxLastQuarter > 0 And (dblLTCGAftSetoff + dblSTCGIncomeAftSetoff) = dblTotalCGLiability Then
                Exit For
            ElseIf dblCGTaxLastQuarter > 0 And (dblLTCGAftSetoff + dblSTCGIncomeAftSetoff + dblLongTermSetOffAgainstCurrentYearIncome + dblSTCGSetOffAgainstCurrentYearIncome) = dblTotalCGLiability Then
                Exit For
            ElseIf dblCGTaxLastQuarter > 0 And dblLTCGTax < dblTotalCGTax Then
                dblTotalCGTax3rdQuarter = dblTotalCGTax - dblLTCGTax
            End If

            Select Case strAssesseeStatus
                Case "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm", _
                     "Public Company", "Private Company"
                    If blnSCApplicable Then
                        ' Surcharge is added first and cess is charged on tax plus surcharge: with
                        ' dblSCRate 0.1 and dblCessRate 0.04, 100,000 becomes 114,400.
                        dblCGTax3rdQuarter = dblTotalCGTax3rdQuarter + dblTotalCGTax3rdQuarter * dblSCRate + (dblTotalCGTax3rdQuarter + dblTotalCGTax3rdQuarter * dblSCRate) * dblCessRate
                    Else
                        dblCGTax3rdQuarter = dblTotalCGTax3rdQuarter + dblTotalCGTax3rdQuarter * dblCessRate
                    End If
                Case Else
                    ' Statuses other than firms and companies use a fixed 10% surcharge instead of
                    ' dblSCRate.
                    If blnSCApplicable Then
                        dblCGTax3rdQuarter = dblTotalCGTax3rdQuarter + dblTotalCGTax3rdQuarter * 0.1 + (dblTotalCGTax3rdQuarter + dblTotalCGTax3rdQuarter * 0.1) * dblCessRate
                    Else
                        dblCGTax3rdQuarter = dblTotalCGTax3rdQuarter + dblTotalCGTax3rdQuarter * dblCessRate
                    End If
            End Select
            ' What is left of the tax after TDS once CG tax with surcharge and cess is removed,
            ' floored at 0; the instalment shares below are taken of this figure.
            dblCGTaxLastQuarter = IIf(dblTaxAftTDS - dblCGTax3rdQuarter < 0, 0, dblTaxAftTDS - dblCGTax3rdQuarter)

        Next intInstallmentCtr

        Dim dblRemainingCGLiability As Double = 0
        For intInstallmentCtr = 0 To 3
            If (strAssesseeStatus = "Private Company") Or (strAssesseeStatus = "Public Company") Then
                Select Case intInstallmentCtr
                    Case 0
                        ' The first instalment is only charged when payment is under 12% of that
                        ' figure, but the shortfall is then measured against 15%: with 100,000 due
                        ' and 10,000 paid, 5,000.
                        If (dblCGTaxLastQuarter * 0.12 - AdvTaxTableInstallment(intInstallmentCtr)) > 0 Then
                            AdvTaxTableShortFall(intInstallmentCtr) = dblCGTaxLastQuarter * 0.15 - AdvTaxTableInstallment(intInstallmentCtr)
                        Else
                            AdvTaxTableShortFall(intInstallmentCtr) = 0
                        End If
                    Case 1
                        If Math.Round(dblCGTaxLastQuarter * 0.36 - (AdvTaxTableInstallment(intInstallmentCtr - 1) + AdvTaxTableInstallment(intInstallmentCtr))) > 0 Then
                            AdvTaxTableShortFall(intInstallmentCtr) = Math.Round(dblCGTaxLastQuarter * 0.45 - (AdvTaxTableInstallment(intInstallmentCtr - 1) + AdvTaxTableInstallment(intInstallmentCtr)))
                        Else
                            AdvTaxTableShortFall(intInstallmentCtr) = 0
                        End If
                    Case 2
                        AdvTaxTableShortFall(intInstallmentCtr) = Math.Round(dblCGTaxLastQuarter * 0.75 - (AdvTaxTableInstallment(intInstallmentCtr - 2) + AdvTaxTableInstallment(intInstallmentCtr - 1) + AdvTaxTableInstallment(intInstallmentCtr)))
                    Case 3
                        AdvTaxTableShortFall(intInstallmentCtr) = dblCGTaxLastQuarter - (AdvTaxTableInstallment(intInstallmentCtr - 3) + AdvTaxTableInstallment(intInstallmentCtr - 2) + AdvTaxTableInstallment(intInstallmentCtr - 1) + AdvTaxTableInstallment(intInstallmentCtr))
                End Select
            Else
                Select Case intInstallmentCtr 'specify advance tax shortfall only for the last 3 quarters
                    Case 1
                        AdvTaxTableShortFall(intInstallmentCtr) = dblCGTaxLastQuarter * 0.3 - AdvTaxTableInstallment(intInstallmentCtr)

                    Case 2
                        AdvTaxTableShortFall(intInstallmentCtr) = Math.Round(dblCGTaxLastQuarter * 0.6 - (AdvTaxTableInstallment(intInstallmentCtr - 1) + AdvTaxTableInstallment(intInstallmentCtr)))

                    Case 3
                        AdvTaxTableShortFall(intInstallmentCtr) = dblCGTaxLastQuarter - (AdvTaxTableInstallment(intInstallmentCtr - 2) + AdvTaxTableInstallment(intInstallmentCtr - 1) + AdvTaxTableInstallment(intInstallmentCtr))
                End Select
            End If
        Next

        Dim dblTotalCGTax1rdQuarter As Double = 0
        Dim dblCGTax1rdQuarter As Double = 0
        ' dblRemainingCGLiability starts at 0, so after this block it equals
        ' dblTotalCGTax1rdQuarter.
        If dblCGTaxLastQuarter = 0 And dblTaxOnTotalIncome >= 0 Then
            If dblTaxOnTotalIncome < dblTDS Then
                ' Treats dblTDS as including 3% on top and strips it: 10,300 becomes 10,000.
                dblCGTax1rdQuarter = Math.Round(dblTDS / 103 * 100, 0)
                dblTotalCGTax1rdQuarter = (dblTotalCGTax - (dblTaxOnTotalIncome + dblLTCGTax)) + dblCGTax1rdQuarter
            Else
                dblTotalCGTax1rdQuarter = dblTotalCGTax - (dblTaxOnTotalIncome + dblLTCGTax)
            End If
            dblRemainingCGLiability = dblRemainingCGLiability + dblTotalCGTax1rdQuarter

        ElseIf (dblLTCGAftSetoff + dblSTCGIncomeAftSetoff) = dblTotalCGLiability Then
            dblTotalCGTax1rdQuarter = 0
            dblRemainingCGLiability = dblRemainingCGLiability + dblTotalCGTax1rdQuarter
        ElseIf (dblLongTermSetOffAgainstCurrentYearIncome + dblSTCGSetOffAgainstCurrentYearIncome + dblLTCGAftSetoff + dblSTCGIncomeAftSetoff) = dblTotalCGLiability Then
            dblTotalCGTax1rdQuarter = 0
            dblRemainingCGLiability = dblRemainingCGLiability + dblTotalCGTax1rdQuarter
        ElseIf dblLTCGTax < dblTotalCGTax Then
            dblTotalCGTax1rdQuarter = dblLTCGTax
            dblRemainingCGLiability = dblRemainingCGLiability + dblTotalCGTax1rdQuarter
        Else
            dblTotalCGTax1rdQuarter = 0
            dblRemainingCGLiability = dblRemainingCGLiability + dblTotalCGTax1rdQuarter
        End If
        Dim dblCGLiabilityAftExcessAdvTax(5) As Double
        ' Rows come in InstallmentNo order and the row index becomes the slot. Only the first row
        ' whose CGLiability reaches dblTotalCGTax1rdQuarter gets a value, reduced by the remaining
        ' liability, with a negative remainder taken as 0: 50,000 less 20,000 gives 30,000. Other
        ' slots stay 0.
        For intCtr = 0 To dt.Rows.Count - 1
            'If TotalCGTax for the current year exceeds the Excess Advance Tax Paid during the year
            'then Deduct the Excess Advance Tax Paid during the Year from TotalLTCG Tax for the current Year
            'Else Set the Current Year's TotaLTCG tax as Zero as the Excess Advance Tax Paid during the year
            'is not greater than total LTCG Tax for the Current Year
            'rearrange position according to Date Sorted Field Due on 05/06/2013.

            Dim dblCGLiability = Val(IIf(IsDBNull(dt.Rows(intCtr).Item("CGLiability")), 0, dt.Rows(intCtr).Item("CGLiability")))

            If Val(dblCGLiability) >= dblTotalCGTax1rdQuarter Then
                dblCGLiabilityAftExcessAdvTax(intCtr) = IIf(dblCGLiability <= dblRemainingCGLiability, 0, dblCGLiability - IIf(dblRemainingCGLiability < 0, 0, dblRemainingCGLiability))
                Exit For
            End If


        Next intCtr
        For intCtr = 0 To 4
            If (strAssesseeStatus = "Private Company") Or (strAssesseeStatus = "Public Company") Then
                Select Case intCtr
                    Case 0
                        dblTotalShortFall(intCtr) = dblCGLiabilityAftExcessAdvTax(intCtr) * 0.15
                    Case 1
                        dblTotalShortFall(intCtr) = dblCGLiabilityAftExcessAdvTax(intCtr) * 0.45
                    Case 2
                        dblTotalShortFall(intCtr) = dblCGLiabilityAftExcessAdvTax(intCtr) * 0.75
                    Case 3
                        dblTotalShortFall(intCtr) = dblCGLiabilityAftExcessAdvTax(intCtr)
                End Select
            Else
                Select Case intCtr
                    Case 0
                        dblTotalShortFall(intCtr) = 0
                    Case 1
                        dblTotalShortFall(intCtr) = dblCGLiabilityAftExcessAdvTax(intCtr) * 0.3
                    Case 2
                        dblTotalShortFall(intCtr) = dblCGLiabilityAftExcessAdvTax(intCtr) * 0.6
                    Case 3
                        dblTotalShortFall(intCtr) = dblCGLiabilityAftExcessAdvTax(intCtr)
                End Select
            End If
            ' Slot 4 takes CGTax from the fifth row when there are at least five rows; it is reset
            ' on every pass but read only when intCtr is 4.
            If dt.Rows.Count >= 5 Then
                dblTotalShortFall(4) = Val(IIf(IsDBNull(dt.Rows(4).Item("CGTax")), 0, dt.Rows(4).Item("CGTax")))
            Else
                dblTotalShortFall(4) = 0
            End If
            If blnSCApplicable Then
                ' Here a flat 10% surcharge applies for every status, then cess on the sum.
                dblTotalShortFall(intCtr) = dblTotalShortFall(intCtr) + (dblTotalShortFall(intCtr)) * 0.1
                dblTotalShortFall(intCtr) = dblTotalShortFall(intCtr) + dblTotalShortFall(intCtr) * dblCessRate
            Else
                dblTotalShortFall(intCtr) = dblTotalShortFall(intCtr) + dblTotalShortFall(intCtr) * dblCessRate
                ' Without surcharge, a positive slot 4 is replaced by tax after TDS less all five
                ' instalments paid.
                If intCtr = 4 Then
                    If dblTotalShortFall(4) > 0 Then
                        Dim dblInstallment As Double = 0
                        For intCtr1 = 0 To 4
                            dblInstallment = dblInstallment + AdvTaxTableInstallment(intCtr1)
                        Next intCtr1
                        dblTotalShortFall(intCtr) = dblTaxAftTDS - dblInstallment
                    End If

                End If

            End If
            If (strAssesseeStatus = "Private Company") Or (strAssesseeStatus = "Public Company") Then
                Select Case intCtr
                    Case 0
                        ' Dividing by 15 and multiplying by 12 rescales the 15% CG share to 12%
                        ' for the threshold test, e.g. 15,000 to 12,000; the 45 to 36 test below
                        ' does the same.
                        If (dblCGTaxLastQuarter * 0.12 + ((dblTotalShortFall(intCtr) / 15) * 12) - AdvTaxTableInstallment(intCtr)) > 0 Then
                            dblTotalShortFall(intCtr) = dblCGTaxLastQuarter * 0.15 + dblTotalShortFall(intCtr) - AdvTaxTableInstallment(intCtr)
                        Else
                            dblTotalShortFall(intCtr) = 0
                        End If
                    Case 1
                        If Math.Round(dblCGTaxLastQuarter * 0.36 + ((dblTotalShortFall(intCtr) / 45) * 36) - (AdvTaxTableInstallment(intCtr - 1) + AdvTaxTableInstallment(intCtr))) > 0 Then
                            dblTotalShortFall(intCtr) = dblCGTaxLastQuarter * 0.45 + dblTotalShortFall(intCtr) - AdvTaxTableInstallment(intCtr)
                        Else
                            dblTotalShortFall(intCtr) = 0
                        End If
                    Case 2
                        dblTotalShortFall(intCtr) = Math.Round(dblCGTaxLastQuarter * 0.75 + dblTotalShortFall(intCtr) - (AdvTaxTableInstallment(intCtr - 2) + AdvTaxTableInstallment(intCtr - 1) + AdvTaxTableInstallment(intCtr)))
                    Case 3
                        dblTotalShortFall(intCtr) = dblCGTaxLastQuarter + dblTotalShortFall(intCtr) - (AdvTaxTableInstallment(intCtr - 3) + AdvTaxTableInstallment(intCtr - 2) + AdvTaxTableInstallment(intCtr - 1) + AdvTaxTableInstallment(intCtr))
                    Case 4
                        ' A company's slot 4 is only reduced by the fifth instalment; for other
                        ' assessees slot 4 passes through unchanged.
                        dblTotalShortFall(intCtr) = dblTotalShortFall(intCtr) - AdvTaxTableInstallment(intCtr)
                End Select
            Else
                Select Case intCtr
                    Case 1
                        dblTotalShortFall(intCtr) = dblCGTaxLastQuarter * 0.3 + dblTotalShortFall(intCtr) - AdvTaxTableInstallment(intCtr)

                    Case 2
                        dblTotalShortFall(intCtr) = Math.Round(dblCGTaxLastQuarter * 0.6 + dblTotalShortFall(intCtr) - (AdvTaxTableInstallment(intCtr - 1) + AdvTaxTableInstallment(intCtr)))

                    Case 3
                        dblTotalShortFall(intCtr) = dblCGTaxLastQuarter + dblTotalShortFall(intCtr) - (AdvTaxTableInstallment(intCtr - 2) + AdvTaxTableInstallment(intCtr - 1) + AdvTaxTableInstallment(intCtr))
                End Select
            End If


            ' Negative shortfalls become 0; Math.Round rounds halves to even, so 2.5 becomes 2.
            AdvTaxTableShortFall(intCtr) = IIf(dblTotalShortFall(intCtr) > 0, Math.Round(dblTotalShortFall(intCtr)), 0)

        Next
    End Sub
    ''' <summary>
    ''' Returns the rounded regular tax of an association of persons. Member interest and
    ''' remuneration are summed from AOPIncomeAllocation; no rows gives 0.
    ''' </summary>
    Private Function CalculateAOPTax(ByVal dblRegularTax As Double, ByVal dblRegularIncomeRounded As Double, _
        ByVal FirmTaxRate As Double, ByVal lnSlab1 As Double, ByVal dblAgri As Double, _
        ByVal strCategoryCode As String, ByVal drTaxRate As DataRow) As Double
        On Error GoTo L1
        CalculateAOPTax = 0
        Dim strErrDescr As String = ""
        Dim dblSumLnInt, dblSumLn75, dblEquatedIncome As Double
        Dim dblTotalMemberIncomeEq As Double

        Dim dtAOP As New DataTable
        StrSql = "Select * from AOPIncomeAllocation where AssesseeNo=" & intAssesseeNo.ToString & _
                                    " and AY=@AY"
        Dim daAOP As New SqlDataAdapter(StrSql, cnTPIT)
        daAOP.SelectCommand.Parameters.AddWithValue("@AY", strAY)
        daAOP.Fill(dtAOP)

        dblSumLnInt = IIf(IsDBNull(dtAOP.Compute("Sum(Interest)", "")), 0, dtAOP.Compute("Sum(Interest)", ""))
        dblSumLn75 = IIf(IsDBNull(dtAOP.Compute("Sum(Remuneration)", "")), 0, dtAOP.Compute("Sum(Remuneration)", ""))

        If frmTaxDetail.blnMemSharesDetermined Then
            If frmTaxDetail.blnMemIncomeExceeds Then
                dblTotalMemberIncomeEq = 0
                ' Member interest and remuneration are deducted and the result floored at 0 before
                ' the firm rate applies.
                dblTotalMemberIncomeEq = dblRegularIncomeRounded - (dblSumLnInt + dblSumLn75)
                dblTotalMemberIncomeEq = IIf(dblTotalMemberIncomeEq > 0, dblTotalMemberIncomeEq, 0)
                dblRegularTax = dblTotalMemberIncomeEq * FirmTaxRate

                frmTaxDetail.blnAOPSlabRate = False
            Else

                dblTotalMemberIncomeEq = 0
                dblTotalMemberIncomeEq = dblRegularIncomeRounded - (dblSumLnInt + dblSumLn75)
                dblTotalMemberIncomeEq = IIf(dblTotalMemberIncomeEq > 0, dblTotalMemberIncomeEq, 0)
                ' Slab tax on income minus slab tax on lnSlab1 taxes only the band above lnSlab1.
                ' Agricultural income over 5,000 is added to both, so it lifts the band without
                ' being taxed itself.
                dblRegularTax = CalcIndividualTax(strAY, strResStatus, dblRegularIncomeRounded + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate, strCategoryCode, strGender) - _
                                CalcIndividualTax(strAY, strResStatus, lnSlab1 + IIf(dblAgri > 5000, dblAgri, 0), drTaxRate, strCategoryCode, strGender)

                ' Only the slab path sets blnAOPSlabRate to True.
                frmTaxDetail.blnAOPSlabRate = True
            End If
        Else

            ' Without determined member shares, the whole rounded income is taxed at FirmTaxRate.
            dblRegularTax = dblRegularIncomeRounded * FirmTaxRate

            frmTaxDetail.blnAOPSlabRate = False
        End If
L0:
        CalculateAOPTax = Math.Round(dblRegularTax)
        Exit Function
' Any error is logged and reported, then L0 returns the rounded dblRegularTax as it stood, which
' is the passed-in value if the failure came before it was reassigned.
L1:
        strErrDescr = "TaxDetails - CalculateAOPTax"
        ClsError.LogError(strErrDescr)
        ClsError.ReportErrors()
        Resume L0
    End Function
    ''' <summary>
    ''' Returns the surcharge on dblTaxAfterRebate, not the tax. It is 0 up to 5,000,000 of income;
    ''' above that a banded rate applies, lowered wherever a capped comparison figure is smaller.
    ''' Rates are kept as text and read with Val.
    ''' </summary>
    Public Function NewTaxRegimeSurchargeifOldRegimeOpted(ByVal dblRetIncome As Double, ByVal dblTaxAfterRebate As Double) As Double
        Dim dblThreshold2 As Double = 5000000
        Dim dblSrchgThreshold2 As String = "10"
        Dim dblThreshold3 As Double = 10000000
        Dim dblSrchgThreshold3 As String = "15"
        Dim dblThreshold4 As Double = 20000000
        Dim dblSrchgThreshold4 As String = "25"
        Dim dblThreshold5 As Double = 50000000
        Dim dblSrchgThreshold5 As String = "37"
        NewTaxRegimeSurchargeifOldRegimeOpted = 0
        'Updated u/s 115BAC for AY2025-26 onwards
        If dblRetIncome > dblThreshold2 Then
            'New Tax Regime Based Computation of Tax
            'Reverted back to comparison amongst old regime tax computation and new regime tax computation
            'and not as per normal standard tax computation because as per standard computation rate of surcharge when you exceed 2 cr income threshold is 15% in old regime
            'However, in the new regime rate of surcharge will reduce in slabs of 10% from 15% 
            'With a higher rate of Surcharge as per new regime as compared to old regime, it is possible that even though applicable rate of surcharge
            'under new regime is higher vis a vis the old regime but due to the preferential exemption route the tax liability under new regime will also
            'be lower vis a vis the old regime tax liability even though the surchrage rate under new regime is higher. (The concept of optimisation
            'with incorporation of all situations in place and following both the regimes to see which makes for lower tax will harm) 

            NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAfterRebate * (Val(dblSrchgThreshold2) / 100)

            Dim dblTaxAsPerNewRegime As Double
            Dim dblSrchg37_AsOnDateThreshold As String

            If dblRetIncome > dblThreshold5 Then
                ' Special income (dblLTCG112A_STCG111AInc) is left out when testing the 50,000,000
                ' threshold; only if the rest still exceeds it is the 37% comparison used, else
                ' the 25% path below.
                If (dblRetIncome - frmTaxDetail.dblLTCG112A_STCG111AInc) > 50000000 Then
                    Dim dblNewRegimeUptoExempt111A_IndividualTax As Double
                    Dim dblTotaller40B, dblNewRegime111A_112A_EquivIncTax As Double
                    Dim dblOldRegime111A_112A_Inc_Tax_plus_remainingNonSpecial_Inc_Tax As Double
                    '111A, 112A etc tax alone from BreakUp
                    dblNewRegimeUptoExempt111A_IndividualTax = frmTaxDetail.dblLTCG112A_STCG111ATax * 0.15
                    '111A, 112A etc tax alone from Regular Tax deducted from Total Inc Tax
                    dblOldRegime111A_112A_Inc_Tax_plus_remainingNonSpecial_Inc_Tax = (dblTaxAfterRebate - frmTaxDetail.dblLTCG112A_STCG111ATax) * 0.37
                    '111A, 112A etc tax and regular tax together Taxed at 37% in Old
                    dblTotaller40B = dblNewRegimeUptoExempt111A_IndividualTax + dblOldRegime111A_112A_Inc_Tax_plus_remainingNonSpecial_Inc_Tax

                    ' The comparison figure is the full tax plus the surcharge built above: 15% on
                    ' special-income tax and 37% on the remaining tax.
                    NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAfterRebate + dblTotaller40B

                    Dim dblOldRegimeLinkedToExcess_111A_112A_Exempt As Double

                    dblOldRegimeLinkedToExcess_111A_112A_Exempt = CalcIndTax_NewRegime(50000000 - frmTaxDetail.dblLTCG112A_STCG111AInc)

                    ' Ceiling: tax from CalcIndTax_NewRegime on 50,000,000 less special income,
                    ' raised by 25%, plus special-income tax raised by 15%, plus every rupee above
                    ' 50,000,000.
                    dblNewRegime111A_112A_EquivIncTax = dblOldRegimeLinkedToExcess_111A_112A_Exempt * 1.25 + _
                                                        frmTaxDetail.dblLTCG112A_STCG111ATax * 1.15 + _
                                                        (dblRetIncome - dblThreshold5) 'and 111A, tax after 112A tax
                    Dim dblSrchgRel_Surcharge As Double = 0
                    ' When tax plus surcharge exceeds that ceiling, the surcharge is cut by the
                    ' excess; otherwise it stays at dblTotaller40B.
                    If NewTaxRegimeSurchargeifOldRegimeOpted > dblNewRegime111A_112A_EquivIncTax Then
                        dblSrchgRel_Surcharge = NewTaxRegimeSurchargeifOldRegimeOpted - dblNewRegime111A_112A_EquivIncTax
                        NewTaxRegimeSurchargeifOldRegimeOpted = dblTotaller40B - dblSrchgRel_Surcharge
                    Else
                        NewTaxRegimeSurchargeifOldRegimeOpted = dblTotaller40B
                    End If
                Else
                    dblSrchg37_AsOnDateThreshold = "37%"
                    'shifted to exempt 112A from Surcharge Computation Base instead of 1% surcharge as exempt from tax and Surcharge both before.
                    NewTaxRegimeSurchargeifOldRegimeOpted = CDbl((dblTaxAfterRebate - frmTaxDetail.dblLTCG112A_STCG111ATax) * (Val(dblSrchgThreshold4) / 100))

                    'Surcharge Relief Not allowed on Special Incomes, Only on Non specified Incomes
                    'not applicable for now
                    ' 4 Cr  tax computation
                    Dim dblL40DIndividualTax_2CRCapped As Double = CalcIndTax_NewRegime(20000000)
                    Dim dblL40DSrchg As Double = dblL40DIndividualTax_2CRCapped * (Val(dblSrchgThreshold4) / 100)
                    ' L40D is sum of Sr Cit Tax Capped on 2 Cr 5cr taxable income + surcharge on the capped tax + 
                    ' tax on remaining income calculated on normal tax rates at 37% slab + 
                    ' Surcharge on the tax on the remaining income at 37% + Tax on 111A + Surcharge on 111A tax.

                    '1% surcharge related to exempt tax from threshold 5cr to 5.005 cr totally exempt in new regime so 
                    'added here to work as an upper limit for our surcharge calculated at low threshold comparison
                    dblTaxAsPerNewRegime = dblL40DSrchg + (dblRetIncome - dblThreshold4) - (dblRetIncome - dblThreshold5) * 0.3
                    ' Cap is 25% of the tax returned for 20,000,000, plus income above 20,000,000,
                    ' less 30% of income above 50,000,000; the smaller figure wins.
                    If dblTaxAsPerNewRegime < NewTaxRegimeSurchargeifOldRegimeOpted Then NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAsPerNewRegime
                    dblSrchg37_AsOnDateThreshold = "25%"
                    'shifted to exempt 112A from Surcharge Computation Base already done above to provide for upper tax limit itself above.
                    'so no need to repeat this calc for 112A only.
                    NewTaxRegimeSurchargeifOldRegimeOpted = (CDbl(NewTaxRegimeSurchargeifOldRegimeOpted + frmTaxDetail.dblLTCG112A_STCG111ATax * (Val(dblSrchgThreshold3) / 100)))
                End If
            ElseIf dblRetIncome > dblThreshold4 Then
                ' Same structure at 20,000,000: special income is left out of the test, 25% goes
                ' on other tax and 15% on special tax, limited by the ceiling below.
                If (dblRetIncome - frmTaxDetail.dblLTCG112A_STCG111AInc) > 20000000 Then
                    dblSrchg37_AsOnDateThreshold = "25%"
                    Dim dblOldRegimeLinkedToExcess_111A_112A_Exempt As Double
                    Dim dblNewRegimeUptoExempt111A_IndividualTax As Double
                    Dim dblTotaller40B, dblNewRegime111A_112A_EquivIncTax As Double
                    Dim dblOldRegime111A_112A_Inc_Tax_plus_remainingNonSpecial_Inc_Tax As Double

                    '111A, 112A etc tax alone from BreakUp
                    dblNewRegimeUptoExempt111A_IndividualTax = frmTaxDetail.dblLTCG112A_STCG111ATax * 0.15
                    '111A, 112A etc tax alone from Regular Tax deducted from Total Inc Tax
                    dblOldRegime111A_112A_Inc_Tax_plus_remainingNonSpecial_Inc_Tax = (dblTaxAfterRebate - frmTaxDetail.dblLTCG112A_STCG111ATax) * 0.25

                    dblTotaller40B = dblNewRegimeUptoExempt111A_IndividualTax + dblOldRegime111A_112A_Inc_Tax_plus_remainingNonSpecial_Inc_Tax

                    NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAfterRebate + dblTotaller40B

                    'L40D is sum of Sr Cit Tax Capped on 2 Cr 5cr taxable income + surcharge on the capped tax +
                    ' tax on remaining income calculated on normal tax rates at 25% slab + 
                    ' Surcharge on the tax on the remaining income at 25% + Tax on 112A + Surcharge on 112A tax.
                    dblOldRegimeLinkedToExcess_111A_112A_Exempt = CalcIndTax_NewRegime(20000000 - frmTaxDetail.dblLTCG112A_STCG111AInc)
                    ' Ceiling: tax on 20,000,000 less special income raised by 15%, special-income
                    ' tax raised by 15%, plus income above 20,000,000.
                    dblNewRegime111A_112A_EquivIncTax = dblOldRegimeLinkedToExcess_111A_112A_Exempt * 1.15 + _
                                                        frmTaxDetail.dblLTCG112A_STCG111ATax * 1.15 + _
                                                        (dblRetIncome - dblThreshold4) 'and 111A, tax after 112A tax included in Igross (Exempt 112A also included)
                    Dim dblSrchgRel_Surcharge As Double = 0
                    If NewTaxRegimeSurchargeifOldRegimeOpted > dblNewRegime111A_112A_EquivIncTax Then
                        dblSrchgRel_Surcharge = NewTaxRegimeSurchargeifOldRegimeOpted - dblNewRegime111A_112A_EquivIncTax
                        NewTaxRegimeSurchargeifOldRegimeOpted = dblTotaller40B - dblSrchgRel_Surcharge
                    Else
                        NewTaxRegimeSurchargeifOldRegimeOpted = dblTotaller40B
                    End If

                Else
                    ' Special income keeps the rest at or below 20,000,000, so a flat 15% of the
                    ' whole tax is used, capped by 10% of the tax at 10,000,000 plus 70% of income
                    ' above 10,000,000.
                    NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAfterRebate * (Val(dblSrchgThreshold3) / 100)
                    ' 2 Cr tax computation
                    Dim dblL40DIndividualTax_2CRCapped As Double = CalcIndTax_NewRegime(10000000)
                    Dim dblL40DSrchg As Double = dblL40DIndividualTax_2CRCapped * (Val(dblSrchgThreshold2) / 100)
                    ' L40D is sum of Sr Cit Tax Capped on 1 Cr 2cr taxable income + surcharge on the capped tax +
                    ' tax on remaining income calculated on normal tax rates at 25% slab + 
                    ' Surcharge on the tax on the remaining income at 25%.
                    dblTaxAsPerNewRegime = dblL40DSrchg + (dblRetIncome - dblThreshold3) - (dblRetIncome - dblThreshold3) * 0.3
                    If dblTaxAsPerNewRegime < NewTaxRegimeSurchargeifOldRegimeOpted Then

                        NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAsPerNewRegime
                    End If
                    dblSrchg37_AsOnDateThreshold = "25%"
                End If
            ElseIf dblRetIncome > dblThreshold3 Then
                ' Income of 10,000,001 to 20,000,000: 15% of tax, capped by 10% of the tax at
                ' 10,000,000 plus 70% of income above 10,000,000.
                NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAfterRebate * (Val(dblSrchgThreshold3) / 100)
                ' 1 Cr tax computation
                Dim dblL40DIndividualTax_1CRCapped As Double = CalcIndTax_NewRegime(10000000)
                Dim dblL40DSrchg As Double = dblL40DIndividualTax_1CRCapped * (Val(dblSrchgThreshold2) / 100)
                ' L40D is sum of Sr Cit Tax Capped on 1 Cr 2cr taxable income + surcharge on the capped tax +
                ' tax on remaining income calculated on normal tax rates at 15% slab.
                dblTaxAsPerNewRegime = dblL40DSrchg + (dblRetIncome - dblThreshold3) - (dblRetIncome - dblThreshold3) * 0.3
                ' Example: at income 10,100,000 the cap adds 70,000, which is 70% of the 100,000
                ' excess, to the surcharge on the capped tax.
                If dblTaxAsPerNewRegime < NewTaxRegimeSurchargeifOldRegimeOpted Then

                    NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAsPerNewRegime
                End If
                dblSrchg37_AsOnDateThreshold = "15%"
            Else
                ' 50 lacs tax computation
                'too low stage no need for this check at this stage when it may follow new regime surcharge rates
                'L40D is tax on maximised individaul slab of income as well as reaching extra tax at 25%,37% and 39% 
                'so simply giving no surcharge relief if reached at this stage as this works as an upper limit for effective surcharge relief anyways.
                'But for the 25% threshold reliefs though provided 30% relief here to give an upper threshold relief. 
                dblTaxAsPerNewRegime = (dblRetIncome - dblThreshold2) - (dblRetIncome - dblThreshold2) * 0.3
                ' Example: income 5,010,000 and tax 1,300,000 give a 10% surcharge of 130,000, but
                ' 70% of the 10,000 above the threshold is 7,000, so 7,000 is returned.
                If dblTaxAsPerNewRegime < NewTaxRegimeSurchargeifOldRegimeOpted Then

                    NewTaxRegimeSurchargeifOldRegimeOpted = dblTaxAsPerNewRegime
                End If
            End If

        End If
    End Function

    ''' <summary>
    ''' Returns the top slab rate reached by dblSTCGInc, or 0 below the lowest band. Cases are
    ''' tested in descending order, so the first match is the highest band: 1,000,000 under the
    ''' 2024-25 new regime gives 0.15.
    ''' </summary>
    Public Function GetTaxRateForSTCGAppAndDividendInc(ByVal dblSTCGInc As Double, ByVal dtTaxRate As DataTable) As Double
        GetTaxRateForSTCGAppAndDividendInc = 0

        ' strAY is compared as text, which orders correctly only while every year has the same
        ' "YYYY-YY" form.
        If strAY >= "2024-25" And blnNewTaxRegime Then

            Select Case dblSTCGInc
                Case Is > 1500000
                    GetTaxRateForSTCGAppAndDividendInc = 0.3
                Case Is > 1200000
                    GetTaxRateForSTCGAppAndDividendInc = 0.2
                Case Is > 900000
                    GetTaxRateForSTCGAppAndDividendInc = 0.15
                Case Is > 600000
                    GetTaxRateForSTCGAppAndDividendInc = 0.1

            End Select
        ElseIf strAY >= "2021-22" And blnNewTaxRegime Then

            Select Case dblSTCGInc
                Case Is > 1500000
                    GetTaxRateForSTCGAppAndDividendInc = 0.3
                Case Is > 1250000
                    GetTaxRateForSTCGAppAndDividendInc = 0.25
                Case Is > 1000000
                    GetTaxRateForSTCGAppAndDividendInc = 0.2
                Case Is > 750000
                    GetTaxRateForSTCGAppAndDividendInc = 0.15
                Case Is > 500000
                    GetTaxRateForSTCGAppAndDividendInc = 0.1

            End Select
        Else
            ' The old regime and earlier years read rates from the first row of dtTaxRate. Only
            ' Slab3 and Slab2 are checked, so income at or below Slab2Income, or an empty table,
            ' gives 0.
            If dtTaxRate.Rows.Count > 0 Then
                Dim dblTaxSlab3Inc As Double = Val(dtTaxRate.Rows(0)("Slab3Income").ToString)
                Dim dblTaxSlab3Rate As Double = Val(dtTaxRate.Rows(0)("Slab3Rate").ToString)
                Dim dblTaxSlab2Inc As Double = Val(dtTaxRate.Rows(0)("Slab2Income").ToString)
                Dim dblTaxSlab2Rate As Double = Val(dtTaxRate.Rows(0)("Slab2Rate").ToString)
                Dim dblTaxSlab1Inc As Double = Val(dtTaxRate.Rows(0)("Slab1Income").ToString)
                Dim dblTaxSlab1Rate As Double = Val(dtTaxRate.Rows(0)("Slab1Rate").ToString)

                Select Case dblSTCGInc
                    Case Is > dblTaxSlab3Inc
                        GetTaxRateForSTCGAppAndDividendInc = dblTaxSlab3Rate
                    Case Is > dblTaxSlab2Inc
                        GetTaxRateForSTCGAppAndDividendInc = dblTaxSlab2Rate
                End Select
            End If
        End If

    End Function

End Module
