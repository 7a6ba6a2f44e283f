' Works out an assessee's tax on this form and shows it. Deductions are taken first. A minimum or
' alternate tax figure comes from frmMAT, and long-term gains tax from CalculateLTCGTax.
' CalculateTax then splits income into its rate heads, and the spreadsheet rows and text boxes are
' filled from the results. The tax on returned income is built up through surcharge, cess, relief,
' credit and TDS. The steps share many form- and module-level fields, so each one relies on what
' the steps before it wrote, and ReCalculateTaxDetails has to run them in this order.
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.ClsError
Imports WindowsApplication1.SpecialRateTaxDetails

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

#Region "Functions"

    ''' <summary>
    ''' Recomputes the whole tax figure from the current income fields and writes every result back
    ''' into the form's controls and shared fields.
    ''' </summary>
    Public Sub ReCalculateTaxDetails()
        ' Any runtime error jumps to ErrHandler, which logs it and then leaves through Ex.
        ' Controls already updated keep their new values.
        On Error GoTo ErrHandler

        Dim dblIncTaxSlab As Long
        Dim dblBasicTax As Double
        ' dblIncome and dblDeductionAmountUsed are both passed here and read after the call. The
        ' last argument lumps all special-rate incomes into a single sum, from 115BBDA through
        ' virtual assets.
        Call TakeDeductions(strResStatus, strAssesseeStatus, dblSTCGIncomeAftSetoff111A, dblSalaryIncomeAftCurrSetoff, dblNetHPIncomeAftSetoff, dblBussIncomeAftSetoff, dblSpeculationProfitAftSetoff, dblSTCGIncomeAftSetoff, dblOthSrcAftIntHeadSetOff, Val(txtCasualIncome.Text), dblRaceHorsesProfitAftSetoff, Val(txtOthIncome.Text), 0, dblDeduction, Val(txtHPIncome.Text), Val(txtOthIncome.Text), dblIncomeBefDed, dblIncome, dblDeductionAmountUsed, 0, 0, 0, False, 0, 0, 0, dblSpecifiedProfitAftSetoff, dbl115BBDAIncome + dbl115BBEIncome + dbl115BBFIncome + dbl115A1bA + dbl115EAIncome + dbl115BBGIncome + dblincDTAA + dblDividendIncomeNonRes + dbl115BBDIncome + dblVDA)

        ' Trust assessees get a manual total adjustment added to income. The maximum marginal
        ' income is copied before any clamp, so it can stay negative.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            dblIncome = dblIncome + Val(txtAOPTrustTotalAdjustment.Text)
            dblMaxMarginalIncome = dblIncome
            ' Income is floored at zero only for assessment year 2015-16. In other years a
            ' negative adjusted income goes through unchanged.
            If strAY = "2015-16" And dblIncome < 0 Then
                dblIncome = 0
            End If
        End If

        ' Income shown includes the 30% short-term gains, rounded to the nearest 10.
        txtIncome.Text = RoundNumberToNearest10(dblIncome + dblSTCGIncomeAftSetoff30)

        Dim dblMATAmount As Double = 0

        ' Any status ending in "Company" takes the book-profit path. When MAT credit is not
        ' allowable, book profit is still loaded, but dblMATAmount stays 0, so the later MAT
        ' comparison does not pick MAT unless tax plus cess is below zero.
        If strAssesseeStatus.EndsWith("Company") Then
            If bnlMATCreditNotAllowable = True Then
                frmMAT.LoadBookProfit()
                dblAMT = 0
                dblBookProfit = 0
                dblMATAmount = 0
            Else
                frmMAT.LoadBookProfit()
                dblAMT = Val(frmMAT.txtMAT.Text)
                dblBookProfit = Val(frmMAT.txtBookProfit.Text)
                dblAMTSC = Val(frmMAT.txtSurcharge.Text)
                dblMATAmount = Val(frmMAT.txtTotTax.Text)
            End If
        ElseIf strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            ' Trusts load the alternate tax details only when the assessee row flags MATApplicable
            ' as "True". Otherwise dblMATAmount stays 0.
            If dtAssessee.Rows(0)("MATApplicable").ToString = "True" Then
                frmMAT.LoadAMATCDetails()
                dblAMT = Val(frmMAT.txtMAT.Text)
                dblBookProfit = Val(frmMAT.txtBookProfit.Text)
                dblMATAmount = Val(frmMAT.txtTotTax.Text)
            End If
        Else
            ' All other statuses always load the alternate tax details and take its surcharge as
            ' well.
            frmMAT.LoadAMATCDetails()
            dblAMT = Val(frmMAT.txtMAT.Text)
            dblBookProfit = Val(frmMAT.txtBookProfit.Text)
            dblAMTSC = Val(frmMAT.txtSurcharge.Text)
            dblMATAmount = Val(frmMAT.txtTotTax.Text)
        End If
        ' frmMAT is saved whichever branch ran above.
        frmMAT.SaveData()

        txtAllowableDeduction.Text = dblDeductionAmountUsed

        ' A row for the current assessment year must exist in dtTaxSlabAndRate. If Select finds
        ' none, indexing element 0 raises an error, and the handler exits before any tax is
        ' calculated.
        Dim drowArrTaxSlabAndRate() As DataRow = dtTaxSlabAndRate.Select("AY='" & strAY & "'")

        If drowArrTaxSlabAndRate(0).ItemArray.Length > 0 Then
            ' Only resident individuals with a valid date of birth get their first slab from
            ' GetIncTaxSlab. Everyone else uses Slab1Income from the year's table row.
            If strAssesseeStatus = "Individual" And IsDate(frmAssesseeIndex.txtDOB.Text) And strResStatus = "Resident" Then
                dblIncTaxSlab = GetIncTaxSlab()
            Else
                dblIncTaxSlab = CLng(drowArrTaxSlabAndRate(0)!Slab1Income)
            End If
        End If

        Dim dblLTCGTax10Normal As Double = 0
        ' Assessment years are compared as strings. This works because the "YYYY-YY" form sorts
        ' the same way as the years.
        If strAY >= "2019-20" And dblLTCG10AfterSetoff > 0 Then
            If dblLTCG112AInc > 0 Then
                ' The 100000 figure is the part of 10% long-term gains treated as normal. For
                ' example, with 112A income of 250000 and 10% gains of 300000, 300000 >= 250000
                ' gives 100000. If the gains were 80000 instead, the whole 80000 would be taken.
                If dblLTCG112AInc > 100000 Then
                    If dblLTCG10AfterSetoff >= dblLTCG112AInc Then
                        dblLTCGTax10Normal = 100000
                    Else
                        dblLTCGTax10Normal = IIf(dblLTCG10AfterSetoff < 0, 0, dblLTCG10AfterSetoff)
                    End If
                Else
                    dblLTCGTax10Normal = dblLTCGTax10Normal
                End If

            Else
                dblLTCGTax10Normal = 0

            End If

        End If

        Dim bln111ATax As Boolean = False
        ' The chain below only chooses the base income passed to CalculateLTCGTax. The first match
        ' wins. Casual income is taken out when 20% gains exceed the slab and casual income
        ' exists. Next, 111A short-term gains are taken out. 115BBDA dividends are taken out only
        ' in the 10%-gains case. Otherwise full income is passed. For example, with a slab of
        ' 250000, 20% gains of 300000 and no casual income, the second branch passes dblIncome
        ' minus the 111A gains.
        If dblLTCG20AfterSetoff > dblIncTaxSlab And dblCasualIncome > 0 Then
            CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, dblIncome - dblCasualIncome, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, bln111ATax, blnMemSharesDetermined)
        ElseIf dblLTCG20AfterSetoff > dblIncTaxSlab Then
            CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, dblIncome - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, bln111ATax, blnMemSharesDetermined)
        ElseIf dblLTCG20AfterSetoff + dblSTCGIncomeAftSetoff111A > dblIncTaxSlab Then
            If dblLTCG20AfterSetoff > dblIncTaxSlab Then
                CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, 0, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, bln111ATax, False)
            Else
                CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, dblIncome - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, bln111ATax, False)
            End If
        ElseIf dblIncome < dblIncTaxSlab And dblLTCG20AfterSetoff > 0 Then
            CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, dblIncome - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, bln111ATax, False)
        ElseIf dblIncome > dblIncTaxSlab And dblLTCG20AfterSetoff > 0 Then
            CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, dblIncome - dblSTCGIncomeAftSetoff111A, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, bln111ATax, False)
        ElseIf dblIncome + dblLTCG10AfterSetoff > dblIncTaxSlab And dbl115BBDAIncome > 0 And dblLTCG10AfterSetoff > 0 Then
            CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, dblIncome - dbl115BBDAIncome, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, bln111ATax, False)
        Else
            CalculateLTCGTax(strAY, strResStatus, strAssesseeStatus, dblIncome, dblLTCG10AfterSetoff, dblLTCG20AfterSetoff, dblLTG10Tax, dblLTG20Tax, dblLTCGTax, dblSTCGIncomeAftSetoff111A, bln111ATax, False)
        End If
        ' The displayed long-term gains tax is the 10% and 20% parts added together, then rounded.
        txtLTCGTax.Text = Math.Round(dblLTG10Tax + dblLTG20Tax)

        ' STCG15 income is zeroed before CalculateTax receives it, so a value left from an earlier
        ' run is not carried forward.
        dblSTCG15PerIncome = 0

        Dim dbl44AD As Double = CalTax44ADIncome()

        Dim dbLTCGTax10 As Double = 0

        ' The 10% figure passed to CalculateTax is the gains left above the normal part, for
        ' example 300000 − 100000 = 200000. It is zero if bln111ATax is False after the
        ' CalculateLTCGTax call.
        If Not bln111ATax = True Then
            dbLTCGTax10 = 0
        Else
            dbLTCGTax10 = dblLTCG10AfterSetoff - dblLTCGTax10Normal
        End If

        ' The two calls differ only in the 44AD tax and basic tax arguments. When there is no 44AD
        ' tax, zeros are passed, dblBasicTax is never handed over, and it stays 0 for the later
        ' 44AD totals.
        If dbl44AD > 0 Then
            CalculateTax(strAY, strResStatus, strAssesseeStatus, dblIncome, dblRegularIncome, dblCasualIncome, dblSTCGIncomeAftSetoff111A, dblSTCGIncomeAftSetoff111A, dbLTCGTax10, dblLTCG20AfterSetoff, dblSTCGIncomeAftSetoff, Val(txtHPIncome.Text), Val(txtBussIncome.Text), dblOthSrcAftIntHeadSetOff, dblOthTotalNRIIncome, dblAgri, dblLTCGTax, dblMaxMarginalIncome, dblGrossTotalIncome, Val(txtAllowableDeduction.Text), dblAMTBookProfit, dblAMTDeduction10A, dblAMTDeductionChapVI, dblRegularTax, dblSTCG15PerTax, dbl115BBCIncome, dbl115BBCTax, dblNRIIncome, dblMaxMarginalTax, dblTaxOnTotalIncome, dblTaxOnReturnedIncome, dblTaxAfterRebate, strMATAMT, dblRebate87A, dblSTCG15PerIncome, dblSTCGIncomeAftSetoff30, dblAMT, 0, 0, False, False, False, 0, 0, blnMemSharesDetermined, dbl44AD, dblBasicTax, dbl115BBDIncome, dbl115BBDAIncome, dbl115BBEIncome, dbl115BBFIncome, dbl115A1bA, dbl115EAIncome, dbl115BBGIncome, dblincDTAA, dblincDTAATax, dblDividendIncomeNonRes, dblVDA)
        Else
            CalculateTax(strAY, strResStatus, strAssesseeStatus, dblIncome, dblRegularIncome, dblCasualIncome, dblSTCGIncomeAftSetoff111A, dblSTCGIncomeAftSetoff111A, dbLTCGTax10, dblLTCG20AfterSetoff, dblSTCGIncomeAftSetoff, Val(txtHPIncome.Text), Val(txtBussIncome.Text), dblOthSrcAftIntHeadSetOff, dblOthTotalNRIIncome, dblAgri, dblLTCGTax, dblMaxMarginalIncome, dblGrossTotalIncome, Val(txtAllowableDeduction.Text), dblAMTBookProfit, dblAMTDeduction10A, dblAMTDeductionChapVI, dblRegularTax, dblSTCG15PerTax, dbl115BBCIncome, dbl115BBCTax, dblNRIIncome, dblMaxMarginalTax, dblTaxOnTotalIncome, dblTaxOnReturnedIncome, dblTaxAfterRebate, strMATAMT, dblRebate87A, dblSTCG15PerIncome, dblSTCGIncomeAftSetoff30, dblAMT, 0, 0, False, False, False, 0, 0, blnMemSharesDetermined, 0, 0, dbl115BBDIncome, dbl115BBDAIncome, dbl115BBEIncome, dbl115BBFIncome, dbl115A1bA, dbl115EAIncome, dbl115BBGIncome, dblincDTAA, dblincDTAATax, dblDividendIncomeNonRes, dblVDA)
        End If

        ' Rows 0 to 7 are fixed heads. The casual income tax is worked out here directly at 30%
        ' rather than taken from CalculateTax.
        sprTaxDetails_Sheet1.Cells(0, 1).Value = Math.Round(dblCasualIncome)
        sprTaxDetails_Sheet1.Cells(0, 2).Value = Math.Round(dblCasualIncome * 0.3)
        sprTaxDetails_Sheet1.Cells(1, 1).Value = Math.Round(dblSTCG15PerIncome)
        sprTaxDetails_Sheet1.Cells(1, 2).Value = Math.Round(dblSTCG15PerTax)
        sprTaxDetails_Sheet1.Cells(4, 1).Value = Math.Round(dblRegularIncome)
        sprTaxDetails_Sheet1.Cells(4, 2).Value = Math.Round(dblRegularTax)
        sprTaxDetails_Sheet1.Cells(5, 1).Value = Math.Round(dblNRIIncome)
        sprTaxDetails_Sheet1.Cells(6, 1).Value = Math.Round(dbl115BBCIncome)
        sprTaxDetails_Sheet1.Cells(6, 2).Value = Math.Round(dbl115BBCTax)
        sprTaxDetails_Sheet1.Cells(7, 1).Value = Math.Round(dblMaxMarginalIncome)
        sprTaxDetails_Sheet1.Cells(7, 2).Value = Math.Round(dblMaxMarginalTax)
        ' Everything from row 8 down is cleared before the optional heads are added. Each head
        ' below grows RowCount by one and writes at NonEmptyRowCount, the index just after the
        ' last row holding data. Stale rows would shift where new ones land.
        sprTaxDetails_Sheet1.ClearRange(8, 0, sprTaxDetails_Sheet1.RowCount, sprTaxDetails_Sheet1.ColumnCount, True)
        Dim iSheet As Short
        If dbl115BBDIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "u/s 115BBD"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dbl115BBDIncome)
            ' Tax in each optional row is income times that head's rate, rounded. For example,
            ' 115BBD income of 200000 gives a tax of 30000 at 15%.
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dbl115BBDIncome * 0.15)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "15 %"
        End If
        If dbl115BBGIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "Carbon Credits u/s 115BBG"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dbl115BBGIncome)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dbl115BBGIncome * 0.1)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "10 %"
        End If
        If dbl115BBDAIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "Dividend u/s 115BBDA"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dbl115BBDAIncome)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dbl115BBDAIncome * 0.1)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "10 %"
        End If
        If dbl115BBEIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "Deemed Income u/s 115BBE"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dbl115BBEIncome)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dbl115BBEIncome * 0.6)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "60 %"
            ' The 115BBE surcharge is 25% of the 60% tax just written. For example, income of
            ' 1000000 gives a tax of 600000 and a surcharge of 150000.
            txtSurcharge115BBE.Text = Math.Round(Val(sprTaxDetails_Sheet1.Cells(iSheet, 2).Value) * 0.25)
        End If
        If dbl115BBFIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "Income u/s 115BBF"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dbl115BBFIncome)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dbl115BBFIncome * 0.1)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "10 %"
        End If
        If dbl115A1bA > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "u/s 115A(1)(b)(A)"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dbl115A1bA)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dbl115A1bA * 0.1)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "10 %"
        End If
        If dbl115EAIncome > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "Investment Income u/s 115E(a)"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dbl115EAIncome)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dbl115EAIncome * 0.2)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "20 %"
        End If
        If dblincDTAA > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "OS income chargeable @ DTAA rates"
            ' The DTAA row shows income and tax unrounded, as supplied, with no rate text.
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = (dblincDTAA)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = (dblincDTAATax)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = ""
        End If
        ' The 30% short-term gains go into the fixed cells of row 2, not into the row just
        ' appended.
        If dblSTCGIncomeAftSetoff30 > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(2, 1).Value = (dblSTCGIncomeAftSetoff30)
            sprTaxDetails_Sheet1.Cells(2, 2).Value = Math.Round(dblSTCGIncomeAftSetoff30 * 0.3)
        End If
        If dblDividendIncomeNonRes > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "Dividends u/s 115A(1)(a)(i)"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dblDividendIncomeNonRes)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dblDividendIncomeNonRes * 0.2)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "20 %"
        End If
        If dblVDA > 0 Then
            sprTaxDetails_Sheet1.RowCount = sprTaxDetails_Sheet1.RowCount + 1
            iSheet = CShort(sprTaxDetails_Sheet1.NonEmptyRowCount)
            sprTaxDetails_Sheet1.Cells(iSheet, 0).Text = "Virtual Asset u/s 115BBH"
            sprTaxDetails_Sheet1.Cells(iSheet, 1).Value = Math.Round(dblVDA)
            sprTaxDetails_Sheet1.Cells(iSheet, 2).Value = Math.Round(dblVDA * 0.3)
            sprTaxDetails_Sheet1.Cells(iSheet, 3).Text = "30 %"
        End If
        txtTaxOnTotalIncome.Text = Math.Round(dblTaxOnTotalIncome)
        txtTaxOnReturnedIncome.Text = Math.Round(dblTaxOnReturnedIncome)

        ' The shared summary fields below are copied from this run's results. Negative 112A and
        ' 111A incomes are clamped to 0.
        BBC115Income = dbl115BBCIncome
        BBC115Tax = dbl115BBCTax

        Ltcg112AIncome = IIf(dblLTCG112AInc < 0, 0, dblLTCG112AInc)
        ' Long-term figures are read back from the sprLTCG sheet. Row 0 holds gains without
        ' indexation, row 1 gains with indexation, and row 2 holds the 112A tax.
        Ltcg112ATax = Val(sprLTCG_Sheet1.Cells(2, 2).Value)
        LtcgWIndexIncome = Val(sprLTCG_Sheet1.Cells(1, 1).Value)
        LtcgWIndexTax = Val(sprLTCG_Sheet1.Cells(1, 2).Value)
        LtcgWOIndexIncome = Val(sprLTCG_Sheet1.Cells(0, 1).Value)
        LtcgWOIndexTax = Val(sprLTCG_Sheet1.Cells(0, 2).Value)
        Stcg15Income = IIf(dblSTCGIncomeAftSetoff111A < 0, 0, dblSTCGIncomeAftSetoff111A)
        Stcg15Tax = dblSTCG15PerTax
        Stcg30Income = dblSTCGIncomeAftSetoff30
        Stcg30Tax = Math.Round(dblSTCGIncomeAftSetoff30 * 0.3)
        ' Winnings are read from row 0 of the tax details sheet, which was just written above.
        WinningRecIncome = Val(sprTaxDetails_Sheet1.Cells(0, 1).Value)
        WinningRecTax = Val(sprTaxDetails_Sheet1.Cells(0, 2).Value)

        DividendInc = dblDiv2021

        ' Agricultural income is reported only when it exceeds 5000. Otherwise 0 is reported.
        AgriInc = IIf(dblAgri > 5000, dblAgri, 0)
        ' The 87A rebate row and text box are filled only for a positive rebate. Otherwise they
        ' are blanked, or set to 0.
        If dblRebate87A > 0 Then
            sprRebate_Sheet1.Cells(0, 0).Text = "87A"
            sprRebate_Sheet1.Cells(0, 1).Text = Math.Round(dblRebate87A)
            txtRebate88.Text = dblRebate87A
        Else
            sprRebate_Sheet1.Cells(0, 0).Text = ""
            sprRebate_Sheet1.Cells(0, 1).Text = ""
            txtRebate88.Text = 0

        End If

        ' The MAT button is blanked here. It gets "MAT" or "AMT" later only when the alternate tax
        ' wins.
        btnMAT.Text = ""
        'Apply MAT or AMT
        txtTaxExcluding44AD.Text = Math.Round(dblBasicTax)
        txtTaxAftRebate.Text = Math.Round(Val(dblTaxAfterRebate))
        ' CalculateTaxPayable runs before the surcharge box is read for the tax-plus-surcharge
        ' total.
        Call CalculateTaxPayable()


        ' Tax plus surcharge is tax after rebate, plus surcharge, plus the 115BBE surcharge. Cess
        ' is that sum times dblCessRate. For example, 100000 + 10000 + 0 = 110000, and a rate of
        ' 0.04 gives a cess of 4400, for 114400 in all.
        txtTaxPlusSC.Text = Val(txtTaxAftRebate.Text) + Val(txtSC.Text) + Val(txtSurcharge115BBE.Text)
        txtCess.Text = Math.Round(Val(txtTaxPlusSC.Text) * dblCessRate)
        txtTaxPlusCess.Text = Val(txtTaxPlusSC.Text) + Val(txtCess.Text)

        Select Case strAssesseeStatus
            Case "Public Company", "Private Company", "Foreign Company"
                ' The alternate tax replaces regular tax only when the total taken from frmMAT is
                ' strictly greater than tax plus cess. Then dblAMT becomes the tax and its
                ' surcharge replaces txtSC, floored at 0, and the totals are recomputed the same
                ' way as above.
                If dblMATAmount > Val(txtTaxPlusCess.Text) Then
                    strMATAMT = "MAT"
                    btnMAT.Text = strMATAMT
                    dblTaxOnReturnedIncome = dblAMT
                    dblTaxAfterRebate = dblAMT
                    txtTaxOnReturnedIncome.Text = Math.Round(dblTaxOnReturnedIncome)
                    txtTaxAftRebate.Text = Math.Round(Val(dblTaxAfterRebate))
                    txtSC.Text = dblAMTSC
                    If Val(txtSC.Text) < 0 Then
                        txtSC.Text = 0
                    End If
                    txtTaxPlusSC.Text = Val(txtTaxAftRebate.Text) + Val(txtSC.Text) + Val(txtSurcharge115BBE.Text)
                    txtCess.Text = Math.Round(Val(txtTaxPlusSC.Text) * dblCessRate)
                    txtTaxPlusCess.Text = Val(txtTaxPlusSC.Text) + Val(txtCess.Text)
                    btnMAT.Width = 43
                Else
                    strMATAMT = ">>"
                End If
            Case "Limited Liability Firm"
                ' For limited liability firms, the surcharge comes from CalculateTaxPayable rather
                ' than from dblAMTSC.
                If dblMATAmount > Val(txtTaxPlusCess.Text) Then
                    strMATAMT = "AMT"
                    btnMAT.Text = strMATAMT
                    dblTaxOnReturnedIncome = dblAMT
                    dblTaxAfterRebate = dblTaxOnReturnedIncome
                    txtTaxOnReturnedIncome.Text = Math.Round(dblTaxOnReturnedIncome)
                    txtTaxAftRebate.Text = Math.Round(Val(dblTaxAfterRebate))
                    Call CalculateTaxPayable()

                    txtTaxPlusSC.Text = Val(txtTaxAftRebate.Text) + Val(txtSC.Text) + Val(txtSurcharge115BBE.Text)
                    txtCess.Text = Math.Round(Val(txtTaxPlusSC.Text) * dblCessRate)
                    txtTaxPlusCess.Text = Val(txtTaxPlusSC.Text) + Val(txtCess.Text)
                    btnMAT.Width = 43
                Else
                    strMATAMT = ">>"
                End If
            ' Trusts have no branch here, so regular tax always stands for them and strMATAMT is
            ' left unchanged.
            Case "AOP(Trust)", "Trust/Institution Regd u/s 12A"
            Case Else
                If dblMATAmount > Val(txtTaxPlusCess.Text) Then
                    strMATAMT = "AMT"
                    btnMAT.Text = strMATAMT
                    dblTaxOnReturnedIncome = dblAMT
                    dblTaxAfterRebate = dblAMT
                    txtTaxOnReturnedIncome.Text = Math.Round(dblTaxOnReturnedIncome)
                    txtTaxAftRebate.Text = Math.Round(Val(dblTaxAfterRebate))
                    txtSC.Text = dblAMTSC
                    If Val(txtSC.Text) < 0 Then
                        txtSC.Text = 0
                    End If
                    txtTaxPlusSC.Text = Val(txtTaxAftRebate.Text) + Val(txtSC.Text) + Val(txtSurcharge115BBE.Text)
                    txtCess.Text = Math.Round(Val(txtTaxPlusSC.Text) * dblCessRate)
                    txtTaxPlusCess.Text = Val(txtTaxPlusSC.Text) + Val(txtCess.Text)
                    btnMAT.Width = 43
                Else
                    strMATAMT = ">>"
                End If
        End Select

        ' The checkbox handler is called directly, with no sender or arguments, to rerun its logic
        ' on the new figures.
        chk115JAAAutoCalc_CheckedChanged(Nothing, Nothing)

        ' Relief is calculated when the first income-head row flags salary with "1". If there are
        ' no income-head rows, it is calculated only in advance-tax mode with non-zero salary
        ' income.
        If dtIncomeHead.Rows.Count > 0 Then
            If dtIncomeHead.Rows(0)("Sal").ToString = "1" Then
                Call CalcRelief89()
            End If
        Else
            If blnAdvTaxCalc And Not Val(dtTaxDetails.Rows(0)("SalIncome").ToString) = 0 Then
                Call CalcRelief89()
            End If
        End If

        ' Relief and tax credit are taken off tax plus cess, and TDS is then taken off that
        ' result.
        txtTaxAftReliefAndCredit.Text = Val(txtTaxPlusCess.Text) - Val(txtRelief.Text) - Val(txtTaxCredit.Text)

        txtTaxAftTDS.Text = Val(txtTaxAftReliefAndCredit.Text) - Val(txtTDS.Text)

        ' With a surcharge, the 44AD total applies the effective rate, which is surcharge divided
        ' by tax after rebate. For example, 10000 / 100000 = 0.1, so a basic tax of 50000 becomes
        ' 55000 before cess. Rebate, relief, credit and TDS are then taken off.
        If Val(txtSC.Text) > 0 Then
            Dim strSecRate As String
            strSecRate = Replace(lblSecRate.Text, "@", "")
            strSecRate = Val(Trim(Replace(strSecRate, "%", ""))) / 100
            strSecRate = Val(txtSC.Text) / Val(txtTaxAftRebate.Text)
            txtTaxAfterTDS44AD.Text = dblBasicTax + (dblBasicTax * Val(strSecRate)) + ((dblBasicTax + dblBasicTax * Val(strSecRate)) * dblCessRate) - dblRebate87A - Val(txtRelief.Text) - Val(txtTaxCredit.Text) - Val(txtTDS.Text)
            strSecRate = Nothing
        Else
            txtTaxAfterTDS44AD.Text = dblBasicTax + (dblBasicTax * dblCessRate) - dblRebate87A - Val(txtRelief.Text) - Val(txtTaxCredit.Text) - Val(txtTDS.Text)
        End If
        ' CalculateTaxPayable runs again so that the payable figures reflect relief, credit and
        ' TDS.
        Call CalculateTaxPayable()

' Shared exit point. Both the normal path and the error path leave through here.
Ex:     Exit Sub
ErrHandler:
        ' The error is logged with this method's location before it is reported. Resume Ex then
        ' clears the error state and exits.
        LogError("frmTaxDetail - ReCalculateTaxDetails()")
        ReportErrors()
        Resume Ex
    End Sub
#End Region


End Class
