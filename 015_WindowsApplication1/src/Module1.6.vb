' Computes the tax on the 10% and 20% long-term capital gain buckets for one assessment year. It
' takes the basic exemption limit from GetIncTaxSlab or the dtTaxSlabAndRate row for that year,
' and reduces dblLTCG10AftSetoff by the frmTaxDetail.dblLTCG112AInc amount. For resident
' Individual, HUF, Artificial Juridical Person or AOP-at-individual-rate assessees, any basic
' exemption left unused by dblIncome is then absorbed by LTCG20, STCG111A, the 112A balance and
' LTCG10, in an order picked by a chain of numbered cases. The bucket amounts are written to
' column 1 of frmTaxDetail.sprLTCG_Sheet1, and the taxes are returned through the ByRef arguments.
' Before 2025-26 the final 10% tax is read back from column 2 of that sheet, so the sheet's column
' 2 must reflect the freshly written column 1.
Option Strict Off
Option Explicit On
Partial Module Module1

    ''' <summary>
    ''' The tax results come back through dblListedSecu10PerTax, dblListedSecu20PerTax and
    ''' dblLTCGTax. blnLTCG10IncDedSlabRate is never initialised here, so the caller's incoming
    ''' value survives unless a case sets it True or the negative-LTCG20 clean-up resets it to
    ''' False.
    ''' </summary>
    Public Sub CalculateLTCGTax(ByVal strAY As String, ByVal strAssesseeResStatus As String, ByVal strAssesseeStatus As String, ByVal dblIncome As Double, _
                                          ByVal dblLTCG10AftSetoff As Double, ByVal dblLTCG20AftSetoff As Double, _
                                          ByRef dblListedSecu10PerTax As Double, ByRef dblListedSecu20PerTax As Double, ByRef dblLTCGTax As Double, _
                                    ByVal dblSTCG111AIncome As Double, ByRef blnLTCG10IncDedSlabRate As Boolean, Optional ByVal blnAOPTaxedAtIndividaulRate As Boolean = False)
        On Error GoTo PROC_ERR
        Dim drArr() As DataRow
        Dim lngBasicExemptionLimit As Long
        Dim dblTaxableIncome As Double
        ' Starts True and is changed only in the branch where the whole unused exemption exceeds
        ' all the gains, which decides the last display branch.
        Dim blnFirstLTCG10FullySetoff As Boolean = True
        ' Set True only when LTCG10 exactly equals the 112A amount, so LTCG10 is rebuilt from the
        ' balance above the threshold.
        Dim blnLTCG10AftSegregated As Boolean = False
        ' Records LTCG10 right after the 112A reduction. On the segregated path it is recorded
        ' while LTCG10 is zero, so a positive value here means that path was not taken.
        Dim dblLTCG10AftUsedSetoffActPos10 As Double = 0
        ' Apostrophes in the year are doubled so the value stays a valid literal inside the
        ' DataTable filter expression. If no row matches, indexing drArr(0) raises an error that
        ' jumps to PROC_ERR before any ByRef output is written.
        drArr = dtTaxSlabAndRate.Select("AY='" & Replace(strAY, "'", "''") & "'")
        If drArr(0).ItemArray.Length > 0 Then
            ' And binds tighter than Or, so the year test applies only to Individual and the
            ' date-of-birth test only to Artificial Juridical Person. HUF, AOP and BOI always take
            ' GetIncTaxSlab here.
            If strAY >= "2024-25" And strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or
                 strAssesseeStatus = "Artificial Juridical Person" And IsDate(frmAssesseeIndex.txtDOB.Text) Then
                lngBasicExemptionLimit = GetIncTaxSlab()
            Else
                'STEP 6 : CALCULATE TAX
                If strAssesseeStatus = "Individual" And IsDate(frmAssesseeIndex.txtDOB.Text) Then
                    ' Before that year, only an Individual with a valid date of birth gets an
                    ' age-dependent limit; every other status uses the first slab income from the
                    ' rate table.
                    lngBasicExemptionLimit = GetIncTaxSlab()
                Else
                    lngBasicExemptionLimit = drArr(0).Item("Slab1Income")
                End If
            End If
        End If
        Dim dblLTCG112AExemptionLimit As Double = 0
        Dim dblLTCG112ABalanceLimit As Double = 0
        ' The amount read from the tax detail form, not a fixed statutory figure. It is compared
        ' against a 125000 threshold from 2025-26 and 100000 before that.
        dblLTCG112AExemptionLimit = Val(frmTaxDetail.dblLTCG112AInc)
        ' Assessment years are compared as strings, which orders correctly only because every
        ' value has the same "YYYY-YY" shape.
        If strAY >= "2019-20" And dblLTCG10AftSetoff > 0 Then
            If dblLTCG112AExemptionLimit > 0 Then
                ' From 2025-26, a 112A amount above 125000 splits into the part deducted from
                ' LTCG10 and a balance above the threshold.
                If strAY >= "2025-26" And dblLTCG112AExemptionLimit > 125000 Then
                    'Updated dbllTCG10Aftsetoff
                    If dblLTCG10AftSetoff >= dblLTCG112AExemptionLimit Then
                        ' Example: LTCG10 300000 and 112A 200000 leave LTCG10 at 100000, record
                        ' 100000 as used, and give a balance of 75000.
                        dblLTCG10AftSetoff = dblLTCG10AftSetoff - dblLTCG112AExemptionLimit
                        dblLTCG10AftUsedSetoffActPos10 = dblLTCG10AftSetoff
                        dblLTCG112ABalanceLimit = (dblLTCG112AExemptionLimit - 125000)
                    Else
                        ' Here LTCG10 is below the 112A amount, so the balance is LTCG10 less the
                        ' threshold, and both are zeroed if that is negative. Example: LTCG10
                        ' 150000 gives a balance of 25000 while LTCG10 stays 150000.
                        dblLTCG112ABalanceLimit = IIf(dblLTCG10AftSetoff < 0, 0, dblLTCG10AftSetoff)
                        dblLTCG112ABalanceLimit = dblLTCG112ABalanceLimit - 125000
                        If dblLTCG112ABalanceLimit < 0 Then
                            dblLTCG112ABalanceLimit = 0
                            dblLTCG10AftSetoff = 0
                        End If
                    End If
                    ' True only when LTCG10 exactly equalled the 112A amount. For example, both
                    ' 200000 leave LTCG10 at 0 and the balance at 75000, so LTCG10 becomes 75000
                    ' and is marked segregated.
                    If dblLTCG10AftSetoff = 0 And dblLTCG112ABalanceLimit > 0 Then
                        dblLTCG10AftSetoff = dblLTCG10AftSetoff + dblLTCG112ABalanceLimit
                        blnLTCG10AftSegregated = True
                    End If
                Else
                    ' The same split for years up to 2024-25, using the 100000 threshold.
                    If strAY <= "2024-25" And dblLTCG112AExemptionLimit > 100000 Then
                        'Updated dbllTCG10Aftsetoff
                        If dblLTCG10AftSetoff >= dblLTCG112AExemptionLimit Then
                            dblLTCG10AftSetoff = dblLTCG10AftSetoff - dblLTCG112AExemptionLimit
                            dblLTCG10AftUsedSetoffActPos10 = dblLTCG10AftSetoff
                            dblLTCG112ABalanceLimit = (dblLTCG112AExemptionLimit - 100000)
                        Else
                            dblLTCG112ABalanceLimit = IIf(dblLTCG10AftSetoff < 0, 0, dblLTCG10AftSetoff)
                            dblLTCG112ABalanceLimit = dblLTCG112ABalanceLimit - 100000
                            If dblLTCG112ABalanceLimit < 0 Then
                                dblLTCG112ABalanceLimit = 0
                                dblLTCG10AftSetoff = 0
                            End If
                        End If
                        If dblLTCG10AftSetoff = 0 And dblLTCG112ABalanceLimit > 0 Then
                            dblLTCG10AftSetoff = dblLTCG10AftSetoff + dblLTCG112ABalanceLimit
                            blnLTCG10AftSegregated = True
                        End If
                    Else
                        ' The amount is at or under its year's threshold, so it simply reduces
                        ' LTCG10, floored at zero, and leaves no balance. Example: LTCG10 90000
                        ' less 80000 gives 10000.
                        dblLTCG10AftSetoff = IIf((dblLTCG10AftSetoff - dblLTCG112AExemptionLimit) < 0, 0, (dblLTCG10AftSetoff - dblLTCG112AExemptionLimit))
                        dblLTCG10AftUsedSetoffActPos10 = dblLTCG10AftSetoff
                        dblLTCG112ABalanceLimit = 0
                    End If
                End If
            Else
                ' With no positive 112A amount, LTCG10 is unchanged and is recorded as the used
                ' value.
                dblLTCG10AftUsedSetoffActPos10 = dblLTCG10AftSetoff
            End If
        End If
        ' Only these statuses, or an AOP flagged to be taxed at the individual rate, get the
        ' unused basic exemption absorbed against capital gains.
        If strAssesseeStatus = "" Or strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate Then
            If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR" Then
                ' dblTaxableIncome is reused to hold the unused part of the basic exemption and
                ' stays 0 when income reaches the limit. Example: limit 300000 and income 180000
                ' give 120000.
                If dblIncome < lngBasicExemptionLimit Then
                    dblTaxableIncome = lngBasicExemptionLimit - dblIncome
                End If
                If dblTaxableIncome > 0 Then
                    ' When the gains together can absorb the unused exemption, one of the numbered
                    ' cases decides the order. Otherwise the Else branch lets the exemption wipe
                    ' out LTCG20 and then LTCG10.
                    If dblSTCG111AIncome + dblLTCG20AftSetoff + dblLTCG112ABalanceLimit + dblLTCG10AftSetoff >= dblTaxableIncome Then
                        ' With an LTCG20 amount present, LTCG20 absorbs the exemption first, then
                        ' STCG111A, then the 112A balance.
                        If dblLTCG20AftSetoff <> 0 Then
                            If dblLTCG20AftSetoff > dblTaxableIncome Then
                                ' LTCG20 covers the whole unused exemption. Example: LTCG20 200000
                                ' against 120000 leaves 80000 of LTCG20.
                                dblLTCG20AftSetoff = dblLTCG20AftSetoff - dblTaxableIncome
                                dblTaxableIncome = 0
                            Else
                                dblTaxableIncome = dblTaxableIncome - dblLTCG20AftSetoff
                                dblLTCG20AftSetoff = 0
                                If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                    ' This subtraction is not floored, so the remaining exemption
                                    ' can go negative when STCG111A exceeds it. The next step then
                                    ' does not run.
                                    dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                    If dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 Then
                                        If dblLTCG112ABalanceLimit > dblTaxableIncome Then
                                            ' The balance keeps what exceeds the remaining
                                            ' exemption, rounded to whole units with midpoints
                                            ' away from zero.
                                            dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                            dblTaxableIncome = 0
                                        Else
                                            If dblTaxableIncome > dblLTCG112ABalanceLimit Then
                                                dblLTCG112ABalanceLimit = 0
                                                dblTaxableIncome = dblTaxableIncome - dblLTCG112ABalanceLimit
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' CASE 2 covers no LTCG20, no STCG111A and some ordinary income below
                            ' the limit. The remaining exemption is taken straight from the
                            ' balance. LTCG10 is assigned before the balance is floored, so it can
                            ' end negative, and that sends it to the 20%-only branch later.
                            If dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 And dblIncome > 0 And dblSTCG111AIncome <= 0 And dblTaxableIncome <> lngBasicExemptionLimit And blnLTCG10AftSegregated Then 'CASE 2
                                dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                dblLTCG10AftSetoff = dblLTCG112ABalanceLimit 'assign balance value to dblLTCG10AftSetoff
                                ' Tells the caller that part of the 10% gain has been absorbed by
                                ' the slab exemption.
                                blnLTCG10IncDedSlabRate = True
                                If dblLTCG112ABalanceLimit < 0 Then
                                    dblLTCG112ABalanceLimit = 0
                                End If
                            Else
                                ' CASE 3 covers no income at all, so the whole basic limit is
                                ' unused, and a balance larger than that limit absorbs it.
                                ' Example: limit 300000 and balance 400000 leave 100000 as the new
                                ' LTCG10.
                                If dblSTCG111AIncome = 0 And dblLTCG112ABalanceLimit > 0 And dblIncome = 0 And dblLTCG112ABalanceLimit > lngBasicExemptionLimit And dblTaxableIncome = lngBasicExemptionLimit And blnLTCG10AftSegregated Then 'CASE 3
                                    dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                    dblLTCG10AftSetoff = dblLTCG112ABalanceLimit 'assign balance value to dblLTCG10AftSetoff
                                    blnLTCG10IncDedSlabRate = True
                                    If dblLTCG112ABalanceLimit < 0 Then
                                        dblLTCG112ABalanceLimit = 0
                                    End If
                                Else
                                    ' CASE 6 and 7 for 2025-26 onward: STCG111A below the limit
                                    ' first reduces the exemption, and only the remainder comes
                                    ' out of a balance above 125000.
                                    If strAY >= "2025-26" And dblSTCG111AIncome > 0 And dblSTCG111AIncome < lngBasicExemptionLimit And dblLTCG112ABalanceLimit > 125000 And dblTaxableIncome > 0 And dblIncome > 0 And dblIncome < lngBasicExemptionLimit And dblTaxableIncome <> lngBasicExemptionLimit And blnLTCG10AftSegregated Then
                                        'CASE 6 & 7
                                        If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                            dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                        End If
                                        If dblTaxableIncome > 0 Then
                                            dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                            ' LTCG10 takes the balance floored at zero, so an
                                            ' exemption larger than the balance leaves no 10%
                                            ' gain.
                                            dblLTCG10AftSetoff = IIf(dblLTCG112ABalanceLimit < 0, 0, dblLTCG112ABalanceLimit)
                                            blnLTCG10IncDedSlabRate = True
                                            If dblLTCG112ABalanceLimit < 0 Then
                                                dblLTCG112ABalanceLimit = 0
                                            End If
                                        End If
                                    Else
                                        ' The same treatment without a year check, using the
                                        ' 100000 threshold, so it also catches later years whose
                                        ' balance lies between 100000 and 125000.
                                        If dblSTCG111AIncome > 0 And dblSTCG111AIncome < lngBasicExemptionLimit And dblLTCG112ABalanceLimit > 100000 And dblTaxableIncome > 0 And dblIncome > 0 And dblIncome < lngBasicExemptionLimit And dblTaxableIncome <> lngBasicExemptionLimit And blnLTCG10AftSegregated Then 'CASE 6 & 7
                                            If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                                dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                            End If
                                            If dblTaxableIncome > 0 Then
                                                dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                                dblLTCG10AftSetoff = IIf(dblLTCG112ABalanceLimit < 0, 0, dblLTCG112ABalanceLimit)
                                                blnLTCG10IncDedSlabRate = True
                                                If dblLTCG112ABalanceLimit < 0 Then
                                                    dblLTCG112ABalanceLimit = 0
                                                End If
                                            End If
                                        Else
                                            ' Case 37: STCG111A is present and the balance already
                                            ' exceeds the unused exemption. The exemption is
                                            ' reduced by STCG111A first and the rest is taken from
                                            ' the balance.
                                            If dblSTCG111AIncome > 0 And dblLTCG112ABalanceLimit > dblTaxableIncome And dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 And dblIncome > 0 And dblIncome < lngBasicExemptionLimit And
                                            dblTaxableIncome <> lngBasicExemptionLimit And blnLTCG10AftSegregated Then '37
                                                Dim dblRegularInc As Double = frmTaxDetail.dblRegularIncome
                                                If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                                    dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                                End If
                                                If dblTaxableIncome > 0 Then
                                                    dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                                    dblLTCG10AftSetoff = IIf(dblLTCG112ABalanceLimit < 0, 0, dblLTCG112ABalanceLimit)
                                                    blnLTCG10IncDedSlabRate = True
                                                    If dblLTCG112ABalanceLimit < 0 Then
                                                        dblLTCG112ABalanceLimit = 0
                                                    End If
                                                End If
                                            Else
                                                ' Case 37.2 is the variant with no ordinary income,
                                                ' so the full basic limit is available before
                                                ' STCG111A is applied.
                                                If dblSTCG111AIncome > 0 And dblLTCG112ABalanceLimit > dblTaxableIncome And dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 And dblIncome = 0 And blnLTCG10AftSegregated Then '37.2
                                                    Dim dblRegularInc As Double = frmTaxDetail.dblRegularIncome
                                                    If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                                        dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                                    End If
                                                    If dblTaxableIncome > 0 Then
                                                        dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                                        dblLTCG10AftSetoff = IIf(dblLTCG112ABalanceLimit < 0, 0, dblLTCG112ABalanceLimit)
                                                        blnLTCG10IncDedSlabRate = True
                                                        If dblLTCG112ABalanceLimit < 0 Then
                                                            dblLTCG112ABalanceLimit = 0
                                                        End If
                                                    End If
                                                Else
                                                    ' Here STCG111A exceeds the balance. The balance is
                                                    ' rebuilt from the full 112A amount, not from the
                                                    ' previous balance, and the year's threshold is
                                                    ' removed again to get LTCG10.
                                                    If dblSTCG111AIncome > 0 And dblSTCG111AIncome > dblLTCG112ABalanceLimit And dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 And dblIncome > 0 And dblIncome < lngBasicExemptionLimit And
                                                       dblTaxableIncome <> lngBasicExemptionLimit And blnLTCG10AftSegregated Then '37 Case
                                                        If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                                            dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                                        End If
                                                        If dblTaxableIncome > 0 Then
                                                            ' Example: 112A 200000 and 10000 of exemption left
                                                            ' after STCG111A give a balance of 190000. That is
                                                            ' 65000 of LTCG10 from 2025-26, or 90000 before.
                                                            dblLTCG112ABalanceLimit = dblLTCG112AExemptionLimit - dblTaxableIncome
                                                            If strAY >= "2025-26" Then
                                                                dblLTCG10AftSetoff = IIf(dblLTCG112ABalanceLimit - 125000 < 0, 0, dblLTCG112ABalanceLimit - 125000)
                                                            Else
                                                                dblLTCG10AftSetoff = IIf(dblLTCG112ABalanceLimit - 100000 < 0, 0, dblLTCG112ABalanceLimit - 100000)
                                                            End If
                                                            blnLTCG10IncDedSlabRate = True
                                                            If dblLTCG112ABalanceLimit < 0 Then
                                                                dblLTCG112ABalanceLimit = 0
                                                            End If
                                                        End If
                                                    Else
                                                        'CASE 9 and CASE 10
                                                        If dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 And dblIncome > 0 And dblIncome < lngBasicExemptionLimit And
                                                   dblTaxableIncome <> lngBasicExemptionLimit And blnLTCG10AftSegregated Then
                                                            If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                                                dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                                            End If
                                                            If dblTaxableIncome > 0 Then
                                                                dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                                                dblLTCG10AftSetoff = IIf(dblLTCG112ABalanceLimit < 0, 0, dblLTCG112ABalanceLimit)
                                                                blnLTCG10IncDedSlabRate = True
                                                                If dblLTCG112ABalanceLimit < 0 Then
                                                                    dblLTCG112ABalanceLimit = 0
                                                                End If
                                                            End If
                                                        Else
                                                            ' Non-segregated path, since the used value is
                                                            ' positive only there. The remaining exemption is
                                                            ' taken from STCG111A, then the balance, then
                                                            ' LTCG10, each step stopping once the exemption
                                                            ' reaches zero.
                                                            If dblLTCG112ABalanceLimit > dblTaxableIncome And dblLTCG10AftUsedSetoffActPos10 > 0 And dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 And dblIncome > 0 And dblIncome < lngBasicExemptionLimit And
                                                           dblTaxableIncome <> lngBasicExemptionLimit Then 'CASE 10 and CASE 11, balance LTCG is setoff against the basic limit
                                                                Dim dblRegularInc As Double = frmTaxDetail.dblRegularIncome
                                                                If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                                                    dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                                                End If
                                                                If dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 Then
                                                                    If dblLTCG112ABalanceLimit > dblTaxableIncome Then
                                                                        dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                                                        dblTaxableIncome = 0
                                                                    Else
                                                                        dblTaxableIncome = dblTaxableIncome - dblLTCG112ABalanceLimit
                                                                        dblLTCG112ABalanceLimit = 0
                                                                    End If
                                                                End If
                                                                If dblTaxableIncome > 0 And dblLTCG10AftUsedSetoffActPos10 > 0 Then
                                                                    ' On this path the used value and LTCG10 still hold
                                                                    ' the same amount, so comparing one and reducing the
                                                                    ' other gives the same result.
                                                                    If dblLTCG10AftUsedSetoffActPos10 > dblTaxableIncome Then
                                                                        dblLTCG10AftSetoff = Math.Round(dblLTCG10AftSetoff - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                                                        dblTaxableIncome = 0
                                                                    Else
                                                                        dblTaxableIncome = dblTaxableIncome - dblLTCG10AftSetoff 'CASE 37.2 lTCG112A=Basic ExemptionLimit
                                                                        dblLTCG10AftSetoff = 0
                                                                    End If
                                                                End If
                                                            Else
                                                                ' Case 37.3 covers no ordinary income, no balance
                                                                ' and STCG111A above zero. The exemption reduced by
                                                                ' STCG111A is then taken from LTCG10.
                                                                If dblSTCG111AIncome > 0 And dblSTCG111AIncome > dblLTCG112ABalanceLimit And dblTaxableIncome > 0 And dblLTCG112ABalanceLimit = 0 And dblIncome = 0 And
                                                           Not blnLTCG10AftSegregated Then 'CASE 37.3, balance LTCG is not transferred to the basic limit
                                                                    Dim dblRegularInc As Double = frmTaxDetail.dblRegularIncome
                                                                    If dblSTCG111AIncome >= 0 And dblTaxableIncome > 0 Then
                                                                        dblTaxableIncome = dblTaxableIncome - dblSTCG111AIncome
                                                                    End If
                                                                    If dblTaxableIncome > 0 And dblLTCG112ABalanceLimit > 0 Then
                                                                        If dblLTCG112ABalanceLimit > dblTaxableIncome Then
                                                                            dblLTCG112ABalanceLimit = Math.Round(dblLTCG112ABalanceLimit - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                                                            dblTaxableIncome = 0
                                                                        Else
                                                                            dblTaxableIncome = dblTaxableIncome - dblLTCG112ABalanceLimit
                                                                            dblLTCG112ABalanceLimit = 0
                                                                        End If
                                                                    End If
                                                                    If dblTaxableIncome > 0 And dblLTCG10AftUsedSetoffActPos10 > 0 Then
                                                                        If dblLTCG10AftUsedSetoffActPos10 > dblTaxableIncome Then
                                                                            dblLTCG10AftSetoff = Math.Round(dblLTCG10AftSetoff - dblTaxableIncome, 0, MidpointRounding.AwayFromZero)
                                                                            dblTaxableIncome = 0
                                                                        Else
                                                                            dblTaxableIncome = dblTaxableIncome - dblLTCG10AftSetoff 'CASE 37.2 lTCG112A=Basic ExemptionLimit
                                                                            dblLTCG10AftSetoff = 0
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
                        End If
                        ' Any LTCG20 still negative after the cases is reset to zero and the
                        ' slab-rate flag is cleared. Both branches do the same thing.
                        If dblLTCG20AftSetoff < 0 And dblLTCG112ABalanceLimit <= 0 Then 'dblLTCG20AftSetoff is not zero
                            dblLTCG20AftSetoff = 0
                            blnLTCG10IncDedSlabRate = False
                        ElseIf dblLTCG20AftSetoff < 0 Then
                            dblLTCG20AftSetoff = 0
                            blnLTCG10IncDedSlabRate = False
                        End If
                    Else 'Long term capital gain 10% is fully setoff against tax
                        ' The unused exemption exceeds all the gains combined. It consumes LTCG20
                        ' first, and any shortfall left as a negative LTCG20 is carried into
                        ' LTCG10.
                        dblLTCG20AftSetoff = dblLTCG20AftSetoff - dblTaxableIncome
                        If dblLTCG20AftSetoff < 0 Then
                            ' Records whether LTCG10 still equalled the balance before the carry,
                            ' which selects the final display branch.
                            If dblLTCG10AftSetoff = dblLTCG112ABalanceLimit Then
                                blnFirstLTCG10FullySetoff = True
                            Else
                                blnFirstLTCG10FullySetoff = False
                            End If
                            ' Example: LTCG20 50000, LTCG10 30000 and an exemption of 100000 give
                            ' LTCG20 -50000. LTCG10 becomes -20000 and is floored to 0.
                            dblLTCG10AftSetoff = dblLTCG10AftSetoff + dblLTCG20AftSetoff
                            dblLTCG20AftSetoff = 0
                            dblLTCG10AftSetoff = IIf(dblLTCG10AftSetoff > 0, dblLTCG10AftSetoff, 0)
                            blnLTCG10IncDedSlabRate = True
                        End If
                    End If
                End If
            End If
        End If

        ' Both tax outputs are cleared so a branch that sets only one leaves the other at zero.
        dblListedSecu10PerTax = 0
        dblListedSecu20PerTax = 0
        If dblLTCG10AftSetoff > 0 Then
            If strAY >= "2025-26" Then
                ' From 2025-26 only the 12.5% rate applies to LTCG10, and LTCG20 is not taxed in
                ' this branch. Math.Round uses banker's rounding here. Example: 55000 gives 6875.
                dblListedSecu10PerTax = Math.Round(dblLTCG10AftSetoff * 0.125)
            Else
                dblListedSecu10PerTax = Math.Round(dblLTCG10AftSetoff * 0.1)
                dblListedSecu20PerTax = Math.Round(dblLTCG20AftSetoff * 0.2)
            End If
        Else
            ' When no 10% gain remains, only the 20% tax is charged, and this product is not
            ' rounded.
            dblListedSecu20PerTax = dblLTCG20AftSetoff * 0.2 '20% LTCG if not any STCG or LTCG 10%
        End If
        ' Column 1 of rows 0, 1 and 2 is zeroed so values from an earlier run do not remain when a
        ' branch writes only some rows.
        frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(1, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = 0
        If strAY >= "2019-20" And dblLTCG10AftSetoff > 0 Then
            If dblLTCG112ABalanceLimit > 0 Or dblLTCG10AftSetoff > 0 Then
                ' Row 0 of column 1 shows LTCG10 and row 2 shows the 112A balance when LTCG10
                ' exceeds the 112A amount.
                If dblLTCG10AftSetoff > dblLTCG112AExemptionLimit Then
                    frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
                    frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112ABalanceLimit
                Else
                    'LTCG fully setoff
                    If dblLTCG10AftSetoff >= dblLTCG112AExemptionLimit Then
                        frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff - dblLTCG112AExemptionLimit
                        frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112ABalanceLimit

                    Else
                        ' For the segregated case, the rebuilt LTCG10 is shown in row 2 rather
                        ' than row 0.
                        If blnLTCG10AftSegregated And dblLTCG10AftSetoff < dblLTCG112ABalanceLimit And dblLTCG112ABalanceLimit > 100000 Then 'case 140
                            frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG10AftSetoff
                        Else
                            If Not blnLTCG10AftSegregated And blnFirstLTCG10FullySetoff And dblLTCG10AftSetoff < dblLTCG112ABalanceLimit And dblLTCG112ABalanceLimit > 100000 Then 'updated case 49 Y 2019-20
                                frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
                                frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112ABalanceLimit
                            Else
                                ' This test uses strResStatus, which is not the
                                ' strAssesseeResStatus parameter passed to this routine.
                                If Not blnLTCG10AftSegregated And blnFirstLTCG10FullySetoff And dblLTCG10AftSetoff < dblLTCG112ABalanceLimit And dblLTCG112ABalanceLimit > 0 And strResStatus = "Non-Resident" Then
                                    frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
                                    frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112ABalanceLimit
                                Else
                                    ' After the exemption carried into LTCG10, the amount above
                                    ' 100000 goes to row 2. At or below 100000, the whole LTCG10
                                    ' goes there.
                                    If Not blnFirstLTCG10FullySetoff Then
                                        If dblLTCG10AftSetoff > 100000 Then
                                            frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG10AftSetoff - 100000
                                        Else
                                            frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG10AftSetoff
                                        End If
                                    Else
                                        ' Shows the LTCG10 recorded right after the 112A
                                        ' reduction, before any exemption absorption.
                                        frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = Math.Round(dblLTCG10AftUsedSetoffActPos10)
                                        frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112ABalanceLimit
                                    End If
                                End If
                            End If

                        End If
                    End If
                End If
            Else
                frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
            End If
            ' From 2025-26 the 12.5% tax is recomputed from LTCG10. Before that, the value
            ' computed earlier is replaced by the sum of column 2 in rows 2 and 0 as the sheet
            ' holds them now.
            If strAY >= "2025-26" Then
                dblListedSecu10PerTax = Math.Round(dblLTCG10AftSetoff * 0.125)
            Else
                dblListedSecu10PerTax = (Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 2).Value) + Val(frmTaxDetail.sprLTCG_Sheet1.Cells(0, 2).Value))
            End If
        Else
            '20% LTCG is all setoff
            frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AftSetoff
        End If
        ' The total is the sum of the two bucket taxes as they stand after the sheet read-back.
        dblLTCGTax = dblListedSecu20PerTax + dblListedSecu10PerTax
        ' Row 1 always shows LTCG20 after the exemption absorption, even when it is zero.
        frmTaxDetail.sprLTCG_Sheet1.Cells(1, 1).Text = dblLTCG20AftSetoff

        GoTo ExitProc
PROC_ERR:
        ' Any runtime error is logged with its description and stack trace. The ByRef outputs keep
        ' whatever values they had reached.
        ErrorLog(Err.Description, Err.GetException.StackTrace)
        ' Resume clears the error state and leaves through ExitProc, so the caller gets no
        ' exception.
        Resume ExitProc
ExitProc:
    End Sub
End Module
