' Recomputes the whole tax computation on the tax detail form and writes every figure into its
' text boxes, its spread sheets and the shared SpecialRateTaxDetails record. ReCalculateTaxDetails
' runs as one fixed pipeline: Module1.TakeDeductions produces total income, frmMAT supplies the
' book-profit or alternative tax, a long-term gain routine and then a main tax routine fill the
' shared dbl fields, and the results go into fixed and appended sheet rows. Assessment years are
' compared as strings, and "2025-26" selects between CalculateLTCGTax/CalculateTax and their
' FromAY2025 counterparts. Later steps read text boxes written by earlier ones and call
' CalculateTaxPayable in between, so moving a step changes the totals.
Imports FarPoint.Win.Spread.Model
Imports BriteRex.API21.MDL
Imports System.Web.HttpUtility
Imports System.Math
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmTaxDetail
    Inherits Form

    ''' <summary>
    ''' Runs the full recalculation from deductions to final payable. It relies on form-level state
    ''' (strAY, strAssesseeStatus, strResStatus, the dbl income fields, dtTaxSlabAndRate,
    ''' dtAssessee) being loaded before it is called. It returns nothing; all results land in
    ''' fields, text boxes and sheet cells.
    ''' </summary>
    Public Sub ReCalculateTaxDetails()
        ' Starts at 0 and goes to the tax routine only in the branches where CalTax44ADIncome is
        ' positive. Its value after that call is shown as the tax excluding 44AD and is the base
        ' of the 44AD after-TDS figure at the end.
        Dim i As Double

        ' Every head of income after set-off is passed in, and so is the sum of all special-rate
        ' incomes as the last argument. The code below reads dblIncome and dblDeductionAmountUsed,
        ' both of which are in this argument list, so this call must run before anything that uses
        ' total income or the allowed deduction.
        Module1.TakeDeductions(strResStatus, strAssesseeStatus, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblSalaryIncomeAftCurrSetoff, dblNetHPIncomeAftSetoff, dblBussIncomeAftSetoff, dblSpeculationProfitAftSetoff, dblSTCGIncomeAftSetoff, dblOthSrcAftIntHeadSetOff, Val(txtCasualIncome.Text), dblRaceHorsesProfitAftSetoff, Val(txtOthIncome.Text), 0, dblDeduction, Val(txtHPIncome.Text), Val(txtOthIncome.Text), dblIncomeBefDed, dblIncome, dblDeductionAmountUsed, 0, 0, 0, False, 0, 0, 0, dblSpecifiedProfitAftSetoff, dbl115BBDAIncome + dbl115BBEIncome + dbl115BBFIncome + dbl115A1bA + dbl115EAIncome + dbl115BBGIncome + dblIncDTAA + dblDividendIncomeNonRes + dbl115BBDIncome + dblVDA + dblDividendIncome115A1AA + dblDividendIncome115AD1I + dblDividendIncome115AC1B + dblDividendIncome115ACA1A + dblInterestIncome115A1A2 + dblInterestIncome115A1A2A + dblInterestIncome194LC + dblInterestIncome194LD)

        ' For the two trust statuses the manual adjustment box is added to income.
        ' dblMaxMarginalIncome takes the adjusted figure before the 2015-16 floor is applied, so
        ' in that year it can stay negative while dblIncome is raised to 0.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            dblIncome = dblIncome + Val(txtAOPTrustTotalAdjustment.Text)
            dblMaxMarginalIncome = dblIncome
            If strAY = "2015-16" And dblIncome < 0 Then
                dblIncome = 0
            End If
        End If

        ' The displayed total income also includes the 30% short-term gain, while dblIncome itself
        ' is left without it for the tax routines below.
        txtIncome.Text = RoundNumberToNearest10(dblIncome + dblSTCGIncomeAftSetoff30)

        ' Holds frmMAT's total alternative tax. It stays 0 for trusts where MATApplicable is not
        ' "True", and for companies whose MAT credit is not allowable, so the MAT/AMT switch near
        ' the end cannot trigger for them.
        Dim dblAMTTax As Double = 0

        ' Any status ending in "Company" uses book profit through LoadBookProfit. Every other
        ' status, and trusts only when the assessee row flags MATApplicable, uses
        ' LoadAMATCDetails. Each branch then reads its figures back from frmMAT's text boxes.
        If strAssesseeStatus.EndsWith("Company") Then
            ' LoadBookProfit still runs when MAT credit is not allowable, but all MAT figures are
            ' zeroed afterwards. dblAMTSC is not reset in this branch.
            If bnlMATCreditNotAllowable = True Then
                frmMAT.LoadBookProfit()
                dblAMT = 0
                dblBookProfit = 0
                dblAMTTax = 0
            Else
                frmMAT.LoadBookProfit()
                dblAMT = Val(frmMAT.txtMAT.Text)
                dblBookProfit = Val(frmMAT.txtBookProfit.Text)
                dblAMTSC = Val(frmMAT.txtSurcharge.Text)
                dblAMTTax = Val(frmMAT.txtTotTax.Text)
            End If
        Else
            If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                ' The flag is compared as the text "True" taken from the first assessee row, so
                ' any other stored form of the value counts as not applicable.
                If dtAssessee.Rows(0).Item("MATApplicable").ToString = "True" Then
                    frmMAT.LoadAMATCDetails()
                    dblAMT = Val(frmMAT.txtMAT.Text)
                    dblBookProfit = Val(frmMAT.txtBookProfit.Text)
                    dblAMTTax = Val(frmMAT.txtTotTax.Text)
                End If
            Else
                frmMAT.LoadAMATCDetails()
                dblAMT = Val(frmMAT.txtMAT.Text)
                dblBookProfit = Val(frmMAT.txtBookProfit.Text)
                dblAMTSC = Val(frmMAT.txtSurcharge.Text)
                dblAMTTax = Val(frmMAT.txtTotTax.Text)
            End If
        End If
        ' Runs on every path, including trusts that skipped the MAT load, so frmMAT saves whatever
        ' it currently holds.
        frmMAT.SaveData()

        ' The allowed deduction is written here and read back with Val as an argument to the tax
        ' routine, so this line has to come before those calls.
        txtAllowableDeduction.Text = dblDeductionAmountUsed

        Dim incSlab As Long

        ' Picks the slab row for the current assessment year from the cached table. Only the first
        ' matching row is used.
        Dim aryTaxSlab() As DataRow = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        ' When that row has no items, incSlab stays 0, and every later "> incSlab" test reduces to
        ' a test against zero.
        If aryTaxSlab(0).ItemArray.Length > 0 Then
            ' And binds tighter than Or in Visual Basic. This evaluates as (year from 2024-25 And
            ' Individual) Or HUF Or AOP Or BOI Or (Artificial Juridical Person And a valid date of
            ' birth And Resident). As a result, HUF, AOP and BOI take GetIncTaxSlab in every year.
            If strAY >= "2024-25" And strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" And IsDate(frmAssesseeIndex.txtDOB.Text) And strResStatus = "Resident" Then
                incSlab = GetIncTaxSlab()
            Else
                ' For earlier years only a resident Individual with a valid date of birth gets the
                ' computed slab. Everyone else gets the table's Slab1Income value.
                If strAssesseeStatus = "Individual" And IsDate(frmAssesseeIndex.txtDOB.Text) And strResStatus = "Resident" Then
                    incSlab = GetIncTaxSlab()
                Else
                    incSlab = CType(aryTaxSlab(0).Item("Slab1Income"), Long)
                End If
            End If
        End If

        ' The exempt part of long-term gains under 112A. Its cap is 125000 from 2025-26 on the 10%
        ' and 12.5% gains together, and 100000 from 2019-20 on the 10% gain alone. It is used only
        ' in the pre-2025-26 LTCG figure passed to the tax routine.
        Dim dblMinimumTaxabaleIncomeLTCG125 As Double = 0

        ' Example: gains of 100000 at 10% and 80000 at 12.5% (sum 180000) with 112A income of
        ' 150000 give 125000, because the sum covers the 112A income. With 112A income of 200000
        ' the sum falls short, so the exemption is the sum, 180000. When the year qualifies but
        ' the sum is not positive, control drops to the older branch, which applies if the 10%
        ' gain alone is positive.
        If strAY >= "2025-26" And dblLTCG10AfterSetoff + dblLTCG125AfterSetoff > 0 Then
            If dblLTCG112AInc > 0 Then
                ' When 112A income does not exceed the cap, the value is left at its starting 0.
                If dblLTCG112AInc > 125000 Then
                    If (dblLTCG10AfterSetoff + dblLTCG125AfterSetoff) >= dblLTCG112AInc Then
                        dblMinimumTaxabaleIncomeLTCG125 = 125000
                    Else
                        dblMinimumTaxabaleIncomeLTCG125 = IIf((dblLTCG10AfterSetoff + dblLTCG125AfterSetoff) < 0, 0, (dblLTCG10AfterSetoff + dblLTCG125AfterSetoff))
                    End If
                Else
                    dblMinimumTaxabaleIncomeLTCG125 = dblMinimumTaxabaleIncomeLTCG125
                End If
            Else
                dblMinimumTaxabaleIncomeLTCG125 = 0
            End If
        Else
            ' Same rule for 2019-20 to 2024-25 with a 100000 cap. Example: a 10% gain of 150000
            ' against 112A income of 120000 gives 100000, and against 200000 it gives 150000.
            If strAY >= "2019-20" And dblLTCG10AfterSetoff > 0 Then
                If dblLTCG112AInc > 0 Then
                    If dblLTCG112AInc > 100000 Then
                        If dblLTCG10AfterSetoff >= dblLTCG112AInc Then
                            dblMinimumTaxabaleIncomeLTCG125 = 100000
                        Else
                            dblMinimumTaxabaleIncomeLTCG125 = IIf(dblLTCG10AfterSetoff < 0, 0, dblLTCG10AfterSetoff)
                        End If
                    Else
                        dblMinimumTaxabaleIncomeLTCG125 = dblMinimumTaxabaleIncomeLTCG125
                    End If
                Else
                    dblMinimumTaxabaleIncomeLTCG125 = 0
                End If
            End If
        End If


        ' Passed to CalculateLTCGTax in the pre-2025-26 branch and read again afterwards. Only
        ' when it is True does the pre-2025-26 LTCG base handed to the tax routine become
        ' non-zero.
        Dim blnAYPreviousLTCG As Boolean = False

        ' Chooses the income base for the long-term gain routine. The base is total income rounded
        ' to the nearest 10, less the 111A short-term gain (and from 2025-26 the 20% short-term
        ' gain). Casual income is also removed when there is casual income and the 20% gain
        ' exceeds the slab, and 115BBDA dividends are removed in the last case.
        ' blnMemSharesDetermined is forwarded only by the first two calls; the others pass False.
        If strAY >= "2025-26" Then
            ' Example: rounded income 900000, 111A gain 100000, 20% gain 0 and casual income 50000
            ' give a base of 750000, when the 20% long-term gain is above the slab.
            If dblLTCG20AfterSetoff > incSlab And dblCasualIncome > 0 Then
                Call CalculateLTCGTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dblSTCG20IncomeAftSetoff111A - dblCasualIncome, dblLTCG10AfterSetoff, dblLTCG125AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG125Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG112A10AftSetoff, dblLTCG112A125AftSetoff, dblLTCGNormal10AftSetoff, dblLTCGNormal125AftSetoff, blnMemSharesDetermined)
            Else
                If dblLTCG20AfterSetoff > incSlab Then
                    Call CalculateLTCGTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dblSTCG20IncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG125AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG125Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG112A10AftSetoff, dblLTCG112A125AftSetoff, dblLTCGNormal10AftSetoff, dblLTCGNormal125AftSetoff, blnMemSharesDetermined)
                Else
                    ' Reached only when the 20% gain alone is within the slab but the gain plus
                    ' the 111A short-term gain exceeds it.
                    If (dblLTCG20AfterSetoff + dblSTCGIncomeAftSetoff111A) > incSlab Then
                        If dblLTCG20AfterSetoff > incSlab Then
                            Call CalculateLTCGTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, 0, dblLTCG10AfterSetoff, dblLTCG125AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG125Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG112A10AftSetoff, dblLTCG112A125AftSetoff, dblLTCGNormal10AftSetoff, dblLTCGNormal125AftSetoff, False)
                        Else
                            Call CalculateLTCGTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dblSTCG20IncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG125AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG125Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG112A10AftSetoff, dblLTCG112A125AftSetoff, dblLTCGNormal10AftSetoff, dblLTCGNormal125AftSetoff, False)
                        End If
                    Else
                        ' Income below the slab and income above it lead to the same call. Income
                        ' exactly equal to the slab, or a 20% gain that is not positive, falls
                        ' through to the 115BBDA test.
                        If (dblIncome < incSlab) And dblLTCG20AfterSetoff > 0 Then
                            Call CalculateLTCGTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dblSTCG20IncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG125AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG125Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG112A10AftSetoff, dblLTCG112A125AftSetoff, dblLTCGNormal10AftSetoff, dblLTCGNormal125AftSetoff, False)
                        Else
                            If (dblIncome > incSlab) And dblLTCG20AfterSetoff > 0 Then
                                Call CalculateLTCGTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dblSTCG20IncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG125AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG125Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG112A10AftSetoff, dblLTCG112A125AftSetoff, dblLTCGNormal10AftSetoff, dblLTCGNormal125AftSetoff, False)
                            Else
                                ' When income plus the 12.5% gain crosses the slab and 115BBDA
                                ' dividends and the 12.5% gain are both positive, the dividends
                                ' are also taken out of the base.
                                If (dblIncome + dblLTCG125AfterSetoff > incSlab) And dbl115BBDAIncome > 0 And dblLTCG125AfterSetoff > 0 Then
                                    Call CalculateLTCGTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dblSTCG20IncomeAftSetoff111A - dbl115BBDAIncome, dblLTCG10AfterSetoff, dblLTCG125AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG125Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG112A10AftSetoff, dblLTCG112A125AftSetoff, dblLTCGNormal10AftSetoff, dblLTCGNormal125AftSetoff, False)
                                Else
                                    Call CalculateLTCGTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dblSTCG20IncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG125AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG125Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG112A10AftSetoff, dblLTCG112A125AftSetoff, dblLTCGNormal10AftSetoff, dblLTCGNormal125AftSetoff, False)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' Pre-2025-26 version of the same case ladder. It uses CalculateLTCGTax, which takes
            ' no 12.5% or 20% short-term figures, and it tests the 10% gain where the newer ladder
            ' tests the 12.5% gain.
            If dblLTCG20AfterSetoff > incSlab And dblCasualIncome > 0 Then
                Call CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dblCasualIncome, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, blnAYPreviousLTCG, blnMemSharesDetermined)
            Else
                If dblLTCG20AfterSetoff > incSlab Then
                    Call CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, blnAYPreviousLTCG, blnMemSharesDetermined)
                Else
                    If ((dblLTCG20AfterSetoff + dblSTCGIncomeAftSetoff111A) > incSlab) Then
                        If (dblLTCG20AfterSetoff > incSlab) Then
                            Call CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, 0, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, blnAYPreviousLTCG, False)
                        Else
                            Call CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, blnAYPreviousLTCG, False)
                        End If
                    Else
                        If (dblIncome < incSlab) And dblLTCG20AfterSetoff > 0 Then
                            Call CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, blnAYPreviousLTCG, False)
                        Else
                            If (dblIncome > incSlab) And dblLTCG20AfterSetoff > 0 Then
                                Call CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, blnAYPreviousLTCG, False)
                            Else
                                ' Example: income 240000 plus a 10% gain of 20000 against a 250000
                                ' slab, with 115BBDA dividends of 30000. This case applies, and
                                ' the base becomes rounded income less the 111A gain and the
                                ' 30000.
                                If (dblIncome + dblLTCG10AfterSetoff > incSlab) And dbl115BBDAIncome > 0 And dblLTCG10AfterSetoff > 0 Then
                                    Call CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A - dbl115BBDAIncome, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, blnAYPreviousLTCG, False)
                                Else
                                    Call CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome) - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, blnAYPreviousLTCG, False)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Sums the three long-term gain taxes filled by the routine above and rounds half away
        ' from zero. The other Round calls below use Math.Round's default, which rounds a half to
        ' the even neighbour (2.5 becomes 2).
        txtLTCGTax.Text = Round(dblLTG10Tax + dblLTG20Tax + dblLTG125Tax, 0, MidpointRounding.AwayFromZero)

        ' Both are cleared before the tax routine receives them, and sheet rows 1 and 8 are filled
        ' from them afterwards. Any value left over from an earlier run is therefore not shown
        ' unless the routine sets it again.
        dblSTCG15PerIncome = 0
        dblSTCG20PerIncome = 0

        Dim dblAMTAllowableDeduction As Double

        ' A positive result selects the tax calls below that pass this amount and i. Otherwise 0
        ' is passed for both.
        dblAMTAllowableDeduction = CalTax44ADIncome()

        Dim dblLTCG10AfterSetoffPrev As Double = 0
        Dim dblLTCG125AfterSetoffPrev As Double = 0

        ' From 2025-26 the tax routine gets the 10% and 12.5% gains split into their 112A and
        ' normal parts after set-off. For earlier years it gets the 10% and 12.5% gains less the
        ' 112A exemption, and only when the LTCG routine set blnAYPreviousLTCG.
        If strAY >= "2025-26" Then
            dblLTCG10AfterSetoffPrev = dblLTCG112A10AftSetoff + dblLTCGNormal10AftSetoff
            dblLTCG125AfterSetoffPrev = dblLTCG112A125AftSetoff + dblLTCGNormal125AftSetoff
        Else
            If blnAYPreviousLTCG = False Then
                dblLTCG10AfterSetoffPrev = 0
            Else
                ' Example: a 10% gain of 150000, no 12.5% gain and an exemption of 100000 give
                ' 50000 for the tax routine.
                dblLTCG10AfterSetoffPrev = dblLTCG10AfterSetoff + dblLTCG125AfterSetoff - dblMinimumTaxabaleIncomeLTCG125
            End If
        End If

        ' The 2025-26 routine also receives the 20% short-term gain twice, the 12.5% LTCG base,
        ' dblSTCG20PerTax/Income and the four interest incomes. The older routine has no such
        ' parameters.
        If strAY >= "2025-26" Then
            If dblAMTAllowableDeduction > 0 Then
                Call CalculateTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome), dblRegularIncome, dblCasualIncome, dblSTCGIncomeAftSetoff111A, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG10AfterSetoffPrev, dblLTCG125AfterSetoffPrev, dblLTCG20AfterSetoff, dblSTCGIncomeAftSetoff, Val(txtHPIncome.Text), Val(txtBussIncome.Text), dblOthSrcAftIntHeadSetOff, dblOthTotalNRIIncome, dblAgri, dblLTCGTax, dblMaxMarginalIncome, dblGrossTotalIncome, Val(txtAllowableDeduction.Text), dblAMTBookProfit, dblAMTDeduction10A, dblAMTDeductionChapVI, dblRegularTax, dblSTCG15PerTax, dblSTCG20PerTax, dbl115BBCIncome, dbl115BBCTax, dblNRIIncome, dblMaxMarginalTax, dblTaxOnTotalIncome, dblTaxOnReturnedIncome, dblTaxAfterRebate, strMATAMT, dblRebate87A, dblSTCG15PerIncome, dblSTCG20PerIncome, dblSTCGIncomeAftSetoff30, dblAMT, 0, 0, False, False, False, 0, 0, blnMemSharesDetermined, dblAMTAllowableDeduction, i, dbl115BBDIncome, dbl115BBDAIncome, dbl115BBEIncome, dbl115BBFIncome, dbl115A1bA, dbl115EAIncome, dbl115BBGIncome, dblincDTAA, dblincDTAATax, dblDividendIncomeNonRes, dblVDA, dblDividendIncome115A1AA, dblDividendIncome115AD1I, dblDividendIncome115AC1B, dblDividendIncome115ACA1A, dblInterestIncome115A1A2, dblInterestIncome115A1A2A, dblInterestIncome194LC, dblInterestIncome194LD)
            Else
                Call CalculateTaxFromAY2025(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome), dblRegularIncome, dblCasualIncome, dblSTCGIncomeAftSetoff111A, dblSTCGIncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblSTCG20IncomeAftSetoff111A, dblLTCG10AfterSetoffPrev, dblLTCG125AfterSetoffPrev, dblLTCG20AfterSetoff, dblSTCGIncomeAftSetoff, Val(txtHPIncome.Text), Val(txtBussIncome.Text), dblOthSrcAftIntHeadSetOff, dblOthTotalNRIIncome, dblAgri, dblLTCGTax, dblMaxMarginalIncome, dblGrossTotalIncome, Val(txtAllowableDeduction.Text), dblAMTBookProfit, dblAMTDeduction10A, dblAMTDeductionChapVI, dblRegularTax, dblSTCG15PerTax, dblSTCG20PerTax, dbl115BBCIncome, dbl115BBCTax, dblNRIIncome, dblMaxMarginalTax, dblTaxOnTotalIncome, dblTaxOnReturnedIncome, dblTaxAfterRebate, strMATAMT, dblRebate87A, dblSTCG15PerIncome, dblSTCG20PerIncome, dblSTCGIncomeAftSetoff30, dblAMT, 0, 0, False, False, False, 0, 0, blnMemSharesDetermined, 0, 0, dbl115BBDIncome, dbl115BBDAIncome, dbl115BBEIncome, dbl115BBFIncome, dbl115A1bA, dbl115EAIncome, dbl115BBGIncome, dblincDTAA, dblincDTAATax, dblDividendIncomeNonRes, dblVDA, dblDividendIncome115A1AA, dblDividendIncome115AD1I, dblDividendIncome115AC1B, dblDividendIncome115ACA1A, dblInterestIncome115A1A2, dblInterestIncome115A1A2A, dblInterestIncome194LC, dblInterestIncome194LD)
            End If
        Else
            If dblAMTAllowableDeduction > 0 Then
                Call CalculateTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome), dblRegularIncome, dblCasualIncome, dblSTCGIncomeAftSetoff111A, dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoffPrev, dblLTCG20AfterSetoff, dblSTCGIncomeAftSetoff, Val(txtHPIncome.Text), Val(txtBussIncome.Text), dblOthSrcAftIntHeadSetOff, dblOthTotalNRIIncome, dblAgri, dblLTCGTax, dblMaxMarginalIncome, dblGrossTotalIncome, Val(txtAllowableDeduction.Text), dblAMTBookProfit, dblAMTDeduction10A, dblAMTDeductionChapVI, dblRegularTax, dblSTCG15PerTax, dbl115BBCIncome, dbl115BBCTax, dblNRIIncome, dblMaxMarginalTax, dblTaxOnTotalIncome, dblTaxOnReturnedIncome, dblTaxAfterRebate, strMATAMT, dblRebate87A, dblSTCG15PerIncome, dblSTCGIncomeAftSetoff30, dblAMT, 0, 0, False, False, False, 0, 0, blnMemSharesDetermined, dblAMTAllowableDeduction, i, dbl115BBDIncome, dbl115BBDAIncome, dbl115BBEIncome, dbl115BBFIncome, dbl115A1bA, dbl115EAIncome, dbl115BBGIncome, dblincDTAA, dblincDTAATax, dblDividendIncomeNonRes, dblVDA, dblDividendIncome115A1AA, dblDividendIncome115AD1I, dblDividendIncome115AC1B, dblDividendIncome115ACA1A)

            Else
                Call CalculateTax(strAY, strResStatus, strAssesseeStatus, RoundNumberToNearest10(dblIncome), dblRegularIncome, dblCasualIncome, dblSTCGIncomeAftSetoff111A, dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoffPrev, dblLTCG20AfterSetoff, dblSTCGIncomeAftSetoff, Val(txtHPIncome.Text), Val(txtBussIncome.Text), dblOthSrcAftIntHeadSetOff, dblOthTotalNRIIncome, dblAgri, dblLTCGTax, dblMaxMarginalIncome, dblGrossTotalIncome, Val(txtAllowableDeduction.Text), dblAMTBookProfit, dblAMTDeduction10A, dblAMTDeductionChapVI, dblRegularTax, dblSTCG15PerTax, dbl115BBCIncome, dbl115BBCTax, dblNRIIncome, dblMaxMarginalTax, dblTaxOnTotalIncome, dblTaxOnReturnedIncome, dblTaxAfterRebate, strMATAMT, dblRebate87A, dblSTCG15PerIncome, dblSTCGIncomeAftSetoff30, dblAMT, 0, 0, False, False, False, 0, 0, blnMemSharesDetermined, 0, 0, dbl115BBDIncome, dbl115BBDAIncome, dbl115BBEIncome, dbl115BBFIncome, dbl115A1bA, dbl115EAIncome, dbl115BBGIncome, dblincDTAA, dblincDTAATax, dblDividendIncomeNonRes, dblVDA, dblDividendIncome115A1AA, dblDividendIncome115AD1I, dblDividendIncome115AC1B, dblDividendIncome115ACA1A)

            End If
        End If

        ' Fixed rows of the tax sheet. Row 0 is casual income at 30%, row 1 the 15% short-term
        ' gain, row 2 the 30% short-term gain (filled further down), row 4 regular income, row 5
        ' NRI income (income only), row 6 115BBC, row 7 maximum marginal income and row 8 the 20%
        ' short-term gain.
        sprTaxDetails_Sheet1.Cells(0, 1).Value = Round(dblCasualIncome)
        ' Example: casual income of 10000 shows tax of 3000.
        sprTaxDetails_Sheet1.Cells(0, 2).Value = Round(dblCasualIncome * 0.3)

        sprTaxDetails_Sheet1.Cells(1, 1).Value = Round(dblSTCG15PerIncome)

        sprTaxDetails_Sheet1.Cells(1, 2).Value = Round(dblSTCG15PerTax)

        sprTaxDetails_Sheet1.Cells(4, 1).Value = Round(dblRegularIncome)
        sprTaxDetails_Sheet1.Cells(4, 2).Value = Round(dblRegularTax)

        sprTaxDetails_Sheet1.Cells(5, 1).Value = Round(dblNRIIncome)

        sprTaxDetails_Sheet1.Cells(6, 1).Value = Round(dbl115BBCIncome)
        sprTaxDetails_Sheet1.Cells(6, 2).Value = Round(dbl115BBCTax)

        sprTaxDetails_Sheet1.Cells(7, 1).Value = Round(dblMaxMarginalIncome)
        sprTaxDetails_Sheet1.Cells(7, 2).Value = Round(dblMaxMarginalTax)

        sprTaxDetails_Sheet1.Cells(8, 1).Value = Round(dblSTCG20PerIncome)
        sprTaxDetails_Sheet1.Cells(8, 2).Value = Round(dblSTCG20PerTax)

        ' Clears data only, from row 9 (or row 8 before 2025-26) to the end, so rows appended by
        ' an earlier run do not remain. Before 2025-26 this also wipes the 20% short-term values
        ' just written to row 8.
        If strAY >= "2025-26" Then
            sprTaxDetails_Sheet1.ClearRange(9, 0, sprTaxDetails_Sheet1.RowCount, sprTaxDetails_Sheet1.ColumnCount, True)
        Else
            sprTaxDetails_Sheet1.ClearRange(8, 0, sprTaxDetails_Sheet1.RowCount, sprTaxDetails_Sheet1.ColumnCount, True)
        End If
        ' Each special-rate income appends a row. The sheet grows by one and NonEmptyRowCount
        ' gives the index to write, so every entry lands right after the rows already holding
        ' data. The blocks run in a fixed order, which fixes the order of the rows.
        If dbl115BBDIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "u/s 115BBD"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dbl115BBDIncome)
            ' The tax is income times the rate, rounded. Example: 40000 at 15% shows 6000.
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dbl115BBDIncome * 0.15)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "15 %"
        End If

        If dbl115BBGIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Carbon Credits u/s 115BBG"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dbl115BBGIncome)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dbl115BBGIncome * 0.1)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "10 %"
        End If

        If dbl115BBDAIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Dividend u/s 115BBDA"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dbl115BBDAIncome)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dbl115BBDAIncome * 0.1)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "10 %"
        End If
        If dbl115BBEIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Deemed Income u/s 115BBE"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dbl115BBEIncome)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dbl115BBEIncome * 0.6)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "60 %"
            ' The 115BBE surcharge is 25% of the rounded 60% tax in the row. Example: 100000 of
            ' income gives tax 60000 and surcharge 15000. The surcharge is added into txtTaxPlusSC
            ' below.
            txtSurcharge115BBE.Text = Round(Val(sprTaxDetails_Sheet1.Cells(mI, 2).Value) * 0.25)
        End If

        If dbl115BBFIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Income u/s 115BBF"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dbl115BBFIncome)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dbl115BBFIncome * 0.1)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "10 %"
        End If
        If dbl115A1bA > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "u/s 115A(1)(b)(A)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dbl115A1bA)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dbl115A1bA * 0.1)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "10 %"
        End If
        If dbl115EAIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Investment Income u/s 115E(a)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dbl115EAIncome)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dbl115EAIncome * 0.2)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "20 %"
        End If

        ' The DTAA row shows the income and the tax computed by the tax routine without rounding,
        ' and has no rate text, because the rate depends on the treaty.
        If dblIncDTAA > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount

            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "OS income chargeable @ DTAA rates"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = dblIncDTAA
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = dblIncDTAATax
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = ""
        End If

        ' The 30% short-term gain is written into fixed row 2, not into the appended row index.
        If dblSTCGIncomeAftSetoff30 > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(2, 1).Value = dblSTCGIncomeAftSetoff30
            sprTaxDetails_Sheet1.Cells(2, 2).Value = Round(dblSTCGIncomeAftSetoff30 * 0.3)

        End If

        ' Besides the row, each dividend and interest block stores its rounded tax in a form-level
        ' field, using the same rate as the row.
        If dblDividendIncomeNonRes > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Dividends u/s 115A(1)(a)(i)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblDividendIncomeNonRes)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblDividendIncomeNonRes * 0.2)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "20 %"
            dblDividendIncomeNonResTax = Round(dblDividendIncomeNonRes * 0.2)
        End If

        If dblDividendIncome115AC1B > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Dividends u/s 115AC"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblDividendIncome115AC1B)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblDividendIncome115AC1B * 0.1)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "10 %"
            dblDividendIncome115AC1BTax = Round(dblDividendIncome115AC1B * 0.1)
        End If

        If dblDividendIncome115A1AA > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Dividends u/s 115A(1)(a)(A)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblDividendIncome115A1AA)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblDividendIncome115A1AA * 0.1)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "10 %"
            dblDividendIncome115A1AATax = Round(dblDividendIncome115A1AA * 0.1)
        End If

        If dblDividendIncome115ACA1A > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Dividends u/s 115ACA(1)(a)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblDividendIncome115ACA1A)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblDividendIncome115ACA1A * 0.1)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "10 %"
            dblDividendIncome115ACA1ATax = Round(dblDividendIncome115ACA1A * 0.1)
        End If

        If dblDividendIncome115AD1I > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Dividends u/s 115AD(1)(i)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblDividendIncome115AD1I)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblDividendIncome115AD1I * 0.2)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "20 %"
            dblDividendIncome115AD1ITax = Round(dblDividendIncome115AD1I * 0.2)
        End If

        If dblInterestIncome115A1A2 > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Interest Recieved u/s 115A(1)(a)(ii)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblInterestIncome115A1A2)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblInterestIncome115A1A2 * 0.2)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "20 %"
            dblInterestIncome115A1A2Tax = Round(dblInterestIncome115A1A2 * 0.2)
        End If

        If dblInterestIncome115A1A2A > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Interest Recieved u/s 115A(1)(a)(iia)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblInterestIncome115A1A2A)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblInterestIncome115A1A2A * 0.05)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "5 %"
            dblInterestIncome115A1A2ATax = Round(dblInterestIncome115A1A2A * 0.05)
        End If

        If dblInterestIncome194LC > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            ' The income field is named after 194LC, but the row label gives the 115A(1)(a)(iiaa)
            ' description. The 194LD block below uses (iiab) in the same way.
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Interest Recieved u/s 115A(1)(a)(iiaa)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblInterestIncome194LC)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblInterestIncome194LC * 0.05)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "5 %"
            dblInterestIncome194LCTax = Round(dblInterestIncome194LC * 0.05)
        End If
        If dblInterestIncome194LD > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Interest Recieved u/s 115A(1)(a)(iiab)"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblInterestIncome194LD)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblInterestIncome194LD * 0.05)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "5 %"
            dblInterestIncome194LDTax = Round(dblInterestIncome194LD * 0.05)
        End If

        ' Virtual digital asset income is taxed at 30%. Example: 20000 shows tax 6000.
        If dblVDA > 0 Then
            sprTaxDetails_Sheet1.RowCount += 1
            Dim mI As Int16 = sprTaxDetails_Sheet1.NonEmptyRowCount
            sprTaxDetails_Sheet1.Cells(mI, 0).Text = "Virtual Asset u/s 115BBH"
            sprTaxDetails_Sheet1.Cells(mI, 1).Value = Round(dblVDA)
            sprTaxDetails_Sheet1.Cells(mI, 2).Value = Round(dblVDA * 0.3)
            sprTaxDetails_Sheet1.Cells(mI, 3).Text = "30 %"
            dblVDATax = Round(dblVDA * 0.3)
        End If

        ' These totals come straight from the tax routine. The MAT/AMT switch below can overwrite
        ' the returned-income box.
        txtTaxOnTotalIncome.Text = Round(dblTaxOnTotalIncome)

        txtTaxOnReturnedIncome.Text = Round(dblTaxOnReturnedIncome)

        ' Fills the shared special-rate record. Several values are read back from the LTCG sheet
        ' cells: row 0 without indexation, row 1 with indexation, row 2 the 112A tax, rows 4 and 5
        ' the 12.5% figures. So the LTCG routine must have filled that sheet before this point.
        ' Negative 112A and 15% short-term incomes are stored as 0.
        SpecialRateTaxDetails.BBC115Income = dbl115BBCIncome
        SpecialRateTaxDetails.BBC115Tax = dbl115BBCTax
        SpecialRateTaxDetails.Ltcg112AIncome = IIf(dblLTCG112AInc < 0, 0, dblLTCG112AInc)
        SpecialRateTaxDetails.Ltcg112ATax = Val(sprLTCG_Sheet1.Cells(2, 2).Value)

        SpecialRateTaxDetails.LtcgWIndexIncome = Val(sprLTCG_Sheet1.Cells(1, 1).Value)
        SpecialRateTaxDetails.LtcgWIndexTax = Val(sprLTCG_Sheet1.Cells(1, 2).Value)
        SpecialRateTaxDetails.LtcgWOIndexIncome = Val(sprLTCG_Sheet1.Cells(0, 1).Value)
        SpecialRateTaxDetails.LtcgWOIndexTax = Val(sprLTCG_Sheet1.Cells(0, 2).Value)
        SpecialRateTaxDetails.Stcg15Income = IIf(dblSTCGIncomeAftSetoff111A < 0, 0, dblSTCGIncomeAftSetoff111A)
        SpecialRateTaxDetails.Stcg15Tax = dblSTCG15PerTax
        SpecialRateTaxDetails.Stcg30Income = dblSTCGIncomeAftSetoff30
        SpecialRateTaxDetails.Stcg30Tax = Round(dblSTCGIncomeAftSetoff30 * 0.3)
        ' Casual income and its tax are read from row 0 of the tax sheet, so they carry the
        ' rounding applied there.
        SpecialRateTaxDetails.WinningRecIncome = Val(sprTaxDetails_Sheet1.Cells(0, 1).Value)
        SpecialRateTaxDetails.WinningRecTax = Val(sprTaxDetails_Sheet1.Cells(0, 2).Value)
        SpecialRateTaxDetails.DividendInc = dblDiv2021
        SpecialRateTaxDetails.Stcg20Income = dblSTCG20IncomeAftSetoff111A
        SpecialRateTaxDetails.Stcg20Tax = dblSTCG20PerTax

        SpecialRateTaxDetails.Ltcg112A125Income = Val(sprLTCG_Sheet1.Cells(4, 1).Value)
        SpecialRateTaxDetails.Ltcg112A125Tax = Val(sprLTCG_Sheet1.Cells(4, 2).Value)
        SpecialRateTaxDetails.Ltcg125Income = Val(sprLTCG_Sheet1.Cells(5, 1).Value)
        SpecialRateTaxDetails.Ltcg125Tax = Val(sprLTCG_Sheet1.Cells(5, 2).Value)

        ' 115BBDA dividends, when positive, replace the dividend figure set from dblDiv2021 just
        ' above.
        If dbl115BBDAIncome > 0 Then
            SpecialRateTaxDetails.DividendInc = dbl115BBDAIncome
        End If

        ' Agricultural income is recorded only above 5000. Example: 5000 is stored as 0, and 5001
        ' is stored as is.
        SpecialRateTaxDetails.AgriInc = IIf(dblAgri > 5000, dblAgri, 0)

        ' The 87A rebate is shown in the rebate sheet and its box when positive. Otherwise both
        ' are blanked and the box is set to 0, so no figure from an earlier run remains.
        If dblRebate87A > 0 Then
            sprRebate_Sheet1.Cells(0, 0).Text = "87A"
            sprRebate_Sheet1.Cells(0, 1).Text = Round(dblRebate87A)
            txtRebate88.Text = dblRebate87A
        Else
            sprRebate_Sheet1.Cells(0, 0).Text = ""
            sprRebate_Sheet1.Cells(0, 1).Text = ""
            txtRebate88.Text = 0
        End If
        ' The MAT button is blanked here and given text only when the alternative tax wins below.
        btnMAT.Text = ""

        txtTaxExcluding44AD.Text = Round(i)
        ' CalculateTaxPayable runs right after the rebated tax is set. txtSC is read right after
        ' it, so the surcharge used in the sum is whatever that call leaves in the box.
        txtTaxAftRebate.Text = Round(Val(dblTaxAfterRebate))
        CalculateTaxPayable()
        txtTaxPlusSC.Text = Val(txtTaxAftRebate.Text) + Val(txtSC.Text) + Val(txtSurcharge115BBE.Text)
        'TPCP-2894: Cess calculation on DTAA income
        If dblIncDTAATax > 0 And strAssesseeStatus = "Foreign Company" Then
            ' For a foreign company with DTAA tax, cess is charged on the tax plus surcharge less
            ' the DTAA tax. Example: with a cess rate of 0.04, 500000 less 100000 gives 16000.
            txtCess.Text = Round((Val(txtTaxPlusSC.Text) - dblIncDTAATax) * dblCessRate)
        Else
            txtCess.Text = Round(Val(txtTaxPlusSC.Text) * dblCessRate)
        End If

        'TXPR-6597: Do not calculate SC and Cess on DTAA Income
        If blnDoNotCalSCandCessOnDTAAIncome = True And dblIncDTAATax > 0 Then
            ' When this flag is set, the same exclusion applies to any status with DTAA tax. Only
            ' cess is recomputed here; the surcharge already in txtTaxPlusSC is left as is.
            txtCess.Text = Round((Val(txtTaxPlusSC.Text) - dblIncDTAATax) * dblCessRate)

        End If

        txtTaxPlusCess.Text = Val(txtTaxPlusSC.Text) + Val(txtCess.Text)
        ' Compares frmMAT's total alternative tax with the regular tax plus cess. When the
        ' alternative is higher, the base MAT/AMT (not the total) replaces the tax, and surcharge
        ' and cess are rebuilt on top of it. Example: an alternative total of 120000 against
        ' 110000 switches the form to MAT or AMT. Cess on the switched amount never excludes DTAA
        ' tax.
        Select Case strAssesseeStatus
            Case "Public Company", "Private Company", "Foreign Company"
                If dblAMTTax > Val(txtTaxPlusCess.Text) Then
                    strMATAMT = "MAT"
                    btnMAT.Text = strMATAMT
                    dblTaxOnReturnedIncome = dblAMT
                    dblTaxAfterRebate = dblAMT
                    txtTaxOnReturnedIncome.Text = Round(dblTaxOnReturnedIncome)
                    txtTaxAftRebate.Text = Round(Val(dblTaxAfterRebate))

                    txtSC.Text = dblAMTSC
                    ' A negative surcharge read from frmMAT is floored at zero before it enters
                    ' the total.
                    If Val(txtSC.Text) < 0 Then
                        txtSC.Text = 0
                    End If

                    txtTaxPlusSC.Text = Val(txtTaxAftRebate.Text) + Val(txtSC.Text) + Val(txtSurcharge115BBE.Text)
                    txtCess.Text = Round(Val(txtTaxPlusSC.Text) * dblCessRate)
                    txtTaxPlusCess.Text = Val(txtTaxPlusSC.Text) + Val(txtCess.Text)
                    btnMAT.Width = 43
                Else
                    strMATAMT = ">>"
                End If
            Case "Limited Liability Firm"
                ' Unlike the company and default cases, the firm case does not use frmMAT's
                ' surcharge. It calls CalculateTaxPayable again and uses whatever that leaves in
                ' txtSC.
                If dblAMTTax > Val(txtTaxPlusCess.Text) Then
                    strMATAMT = "AMT"
                    btnMAT.Text = strMATAMT
                    dblTaxOnReturnedIncome = dblAMT
                    dblTaxAfterRebate = dblTaxOnReturnedIncome
                    txtTaxOnReturnedIncome.Text = Round(dblTaxOnReturnedIncome)
                    txtTaxAftRebate.Text = Round(Val(dblTaxAfterRebate))
                    CalculateTaxPayable()
                    txtTaxPlusSC.Text = Val(txtTaxAftRebate.Text) + Val(txtSC.Text) + Val(txtSurcharge115BBE.Text)
                    txtCess.Text = Round(Val(txtTaxPlusSC.Text) * dblCessRate)
                    txtTaxPlusCess.Text = Val(txtTaxPlusSC.Text) + Val(txtCess.Text)
                    btnMAT.Width = 43
                Else
                    strMATAMT = ">>"
                End If
            ' Trusts make no comparison here, so strMATAMT and the regular-tax boxes stay as
            ' computed.
            Case "AOP(Trust)", "Trust/Institution Regd u/s 12A"
            Case Else
                If dblAMTTax > Val(txtTaxPlusCess.Text) Then
                    strMATAMT = "AMT"
                    btnMAT.Text = strMATAMT
                    dblTaxOnReturnedIncome = dblAMT
                    dblTaxAfterRebate = dblAMT
                    txtTaxOnReturnedIncome.Text = Round(dblTaxOnReturnedIncome)
                    txtTaxAftRebate.Text = Round(Val(dblTaxAfterRebate))
                    txtSC.Text = dblAMTSC
                    If Val(txtSC.Text) < 0 Then
                        txtSC.Text = 0
                    End If
                    txtTaxPlusSC.Text = Val(txtTaxAftRebate.Text) + Val(txtSC.Text) + Val(txtSurcharge115BBE.Text)
                    txtCess.Text = Round(Val(txtTaxPlusSC.Text) * dblCessRate)
                    txtTaxPlusCess.Text = Val(txtTaxPlusSC.Text) + Val(txtCess.Text)
                    btnMAT.Width = 43
                Else
                    strMATAMT = ">>"
                End If
        End Select

        'TPCP-4469: after recalculation the 115JAA amount is calculated again
        chk115JAAAutoCalc_CheckedChanged(Nothing, Nothing)
        'TPITI2-63: condition for Relief 89
        StrSql = "Select ReliefExclCG from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' order by PreviousYear"
        ' The assessment year is escaped for a MySQL string literal: backslashes are doubled, then
        ' single quotes are doubled. The result is compared with the text "True" to choose the
        ' relief variant that excludes capital gains.
        StrReliefExclCG = GetSqlvalue(StrSql, Nothing)
        ' Relief under 89 is computed when the first income-head row flags salary as "1". When
        ' there are no income-head rows, it is computed only during advance tax calculation with a
        ' non-zero salary income in the first tax-details row.
        If dtIncomeHead.Rows.Count > 0 Then
            If dtIncomeHead.Rows(0).Item("Sal").ToString = "1" Then
                If StrReliefExclCG = "True" Then
                    CalculateRelief89ExcludeCG()
                Else
                    CalcRelief89()

                End If
            End If
        Else
            If blnAdvTaxCalc And Not Val(dtTaxDetails.Rows(0).Item("SalIncome").ToString) = 0 Then
                If StrReliefExclCG = "True" Then
                    CalculateRelief89ExcludeCG()
                Else
                    CalcRelief89()

                End If
            End If
        End If
        ' Net figures after relief and tax credit, then after TDS. They read the boxes the relief
        ' routines may have just changed, so these lines must follow those routines.
        txtTaxAftReliefAndCredit.Text = Val(txtTaxPlusCess.Text) - Val(txtRelief.Text) - Val(txtTaxCredit.Text)
        txtTaxAftTDS.Text = Val(txtTaxAftReliefAndCredit.Text) - Val(txtTDS.Text)
        ' Estimates the net tax on the 44AD base i. i is raised by the ratio of surcharge to
        ' rebated tax and then by cess, and the rebate, relief, credit and TDS are taken off. Only
        ' the ratio set last in strTemp is used. Example: surcharge 10000 on tax 100000 gives 0.1,
        ' and i of 50000 becomes 55000 before cess.
        If Val(txtSC.Text) > 0 Then
            Dim strTemp As String
            strTemp = Replace(lblSecRate.Text, "@", "")
            strTemp = Val(Trim(Replace(strTemp, "%", ""))) / 100
            strTemp = Val(txtSC.Text) / Val(txtTaxAftRebate.Text)
            txtTaxAfterTDS44AD.Text = i + i * Val(strTemp) + (i + i * Val(strTemp)) * dblCessRate - dblRebate87A - Val(txtRelief.Text) - Val(txtTaxCredit.Text) - Val(txtTDS.Text)
        Else
            ' Without a surcharge, only cess is added to i before the same deductions.
            txtTaxAfterTDS44AD.Text = i + i * dblCessRate - dblRebate87A - Val(txtRelief.Text) - Val(txtTaxCredit.Text) - Val(txtTDS.Text)

        End If

        ' Runs once more after relief, credit and TDS are final, so the payable figures it
        ' produces use the settled boxes.
        CalculateTaxPayable()

    End Sub


End Class
