' Computes, for one assessee and assessment year, the advance-tax shortfall and the matching
' interest for each of five instalments, and returns them through the ByRef pairs
' dblShort1..dblShort5 and dbl234C1..dbl234C5. It first fills and adjusts this form's capital-gain
' breakup grid with dividend and lottery amounts. It then reads brought-forward losses and set-off
' figures from the database and works out how much of the tax after TDS is not covered by
' capital-gain tax. An instalment loop turns grid columns into a cumulative amount due, compares
' it with the advance tax paid in frmTaxDetail's grid, and caps or zeroes each shortfall. The loop
' must run in order because later instalments read the class-level dblShortFall3 and dblShortFall4
' set by earlier ones; the form closes itself when done.
Imports BriteRexTP1
Imports BriteRexTP2
Imports BriteRexTP4
Imports BriteRexTP3
Imports BriteRexTP5

Imports System.Data.OleDb
Imports System.Web.HttpUtility
Imports System.Math

Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    'Used new for Company
    Sub CalculateCGShortFall_WithoutCGSlabExemption(ByVal blnCompany As Boolean, ByVal blnSCApplicable As Boolean, ByVal dblSCPercentRate As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double, ByRef dblShort3 As Double, ByRef dblShort4 As Double, ByRef dblShort5 As Double, ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double, ByRef dbl234C4 As Double, ByRef dbl234C5 As Double)
        'dblShortFall holds the actual Short fall Value 

        Dim rsReadValue As DataTable
        ' Holds the breakup grid's total from cell (6,6) in the first half, but is reloaded from
        ' cell (5,7) on every pass of the instalment loop, so its meaning differs between the two
        ' halves.
        Dim dblCGAfterlsset As Double
        ' First holds the rebate figure from frmTaxDetail's cell (0,1), then is reused in the
        ' instalment loop as the cumulative amount due for the current instalment.
        Dim dblCGSet As Double
        Dim dblPartA As Double

        ' Tax after TDS less the grossed-up capital-gain balance, floored at 0; a zero value is
        ' what sends the code into the main shortfall branch below.
        Dim dblLTCGAfterSetOff As Double
        Dim dblLTCGAfterLSet As Double
        Dim DblBFLTCG As Double
        Dim dblBFSTCG As Double
        Dim dblTaxAftTDS As Double
        Dim dblSLBFSTCG As Double
        Dim dblBFLTCGBalSetOff As Double
        Dim dblBFSTCGBalSetOff As Double
        Dim intRow As Short
        Dim iCtr As Short
        Dim dblLTCGTaxableIns As Double
        Dim singlejCtr As Short
        Dim dblTaxableIncome As Double
        Dim dblNetTaxableWithSurcharge As Double
        Dim dblNetTaxPayableIncludingSC As Double
        ' Local overall shortfall taken from frmTaxDetail, distinct from the class-level
        ' dblShortFall1..dblShortFall5 that carry per-instalment figures between loop passes.
        Dim dblShortFall As Double
        Dim dblLTCGTaxLiability As Double


        ' The grid must be loaded before the additions below, because each addition reads the
        ' cell's current value through Val and adds to it.
        LoadCGBreakup()


        'Short 5A New Code

        If Val(frmTaxDetail.dbl115BBDAIncome) > 0 Then

            ' Only one branch of this If/ElseIf runs. The five quarter amounts go into column 1
            ' when 115BBDA income exists, otherwise into column 4 when 2020-21 dividend exists,
            ' and never into both.
            Call LoadDividend()

            ' Val turns an empty cell into 0, so each addition adds to whatever LoadCGBreakup left
            ' there. Rows 1 to 5 always take dbl1605, dbl1609, dbl1612, dbl1603 and dbl3103 in
            ' that fixed order.
            sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value) + dbl1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 1).Value) + dbl1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value) + dbl1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) + dbl1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) + dbl3103

        ElseIf Val(frmTaxDetail.dblDiv2021) > 0 Then

            Call LoadDividend()

            sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value) + dbl1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value) + dbl1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value) + dbl1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + dbl1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value) + dbl3103

        End If

        ' The year test is a string comparison and matches year order because every value has the
        ' same "YYYY-YY" shape, so "2023-24" >= "2022-23" holds. "And" does not short-circuit, so
        ' dtTaxDetails must have a row 0 whatever the year.
        If Val(dtTaxDetails.Rows(0)("CasualIncome").ToString()) > 0 And strAY >= "2022-23" Then
            Call LoadWinningLot()


            ' Lottery winnings per quarter go into column 5, using the same row order as the
            ' dividend amounts.
            sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 5).Value) + dblWin1605
            sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 5).Value) + dblWin1609
            sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 5).Value) + dblWin1612
            sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 5).Value) + dblWin1603
            sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value) + dblWin3103

        End If



        'LOGIC NOT CLEAR

        For intRow = 1 To sprCapitalGainBreakUp_Sheet1.NonEmptyRowCount - 1
            ' Writes 0.3 into column 14 on rows 1 to NonEmptyRowCount - 1; row 0 is never touched.
            ' If the count is 1 or less, the loop does not run.
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 14).Value = 0.3
        Next

        ' The 44AD figures are used only for a non-company whose 44AD tax differs from the
        ' ordinary figure and is either positive or backed by 44AD interest income. In every other
        ' case the ordinary tax-after-TDS and the shortfall cell (4,2) are used.
        If Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text) And (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And blnCompany = False Then
            dblTaxAftTDS = Val(frmTaxDetail.txtTaxAfterTDS44AD.Text)
            dblShortFall = Val(frmTaxDetail.txtTaxExcluding44AD.Text)
        Else
            dblTaxAftTDS = Val(frmTaxDetail.txtTaxAftTDS.Text)
            dblShortFall = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(4, 2).Value)
        End If

        ' Caps 112A long-term gain at 100000: an input of 150000 becomes 100000, while 60000 stays
        ' 60000.
        If Val(frmTaxDetail.dblLTCG112AInc) > 100000 Then
            dblLTCGTaxableIns = 100000
        Else
            dblLTCGTaxableIns = Val(frmTaxDetail.dblLTCG112AInc)
        End If

        ' Tax at 10% plus 4% on that tax; only the first part is rounded. For 100000 this gives
        ' 10000 + 400 = 10400, and for 60000 it gives 6000 + 240 = 6240.
        dblLTCGTaxLiability = Round(dblLTCGTaxableIns * 0.1) + dblLTCGTaxableIns * 0.1 * 0.04
        ' Folds the 112A tax into the total, so every later comparison against dblTaxAftTDS
        ' includes it.
        dblTaxAftTDS = dblTaxAftTDS + dblLTCGTaxLiability

        'Initilize shortfall variable
        dblShortFall1 = 0
        ' These are class-level fields, so they are cleared here. Otherwise a previous call's
        ' dblShortFall3 or dblShortFall4 would feed the final instalment of this call.
        dblShortFall2 = 0
        dblShortFall3 = 0
        dblShortFall4 = 0
        dblShortFall5 = 0

        ' Lets the UI process pending messages before the database reads.
        Application.DoEvents()


        DblBFLTCG = 0
        dblBFSTCG = 0

        ' Apostrophes in strAY are doubled so that the year literal stays one SQL string;
        ' intAssesseeNo is a number and goes in unquoted.
        StrSql = "Select LTCG10,LTCG20,STCG15,STCG30,STCGOther From BfLosses" & _
                                " Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"

        rsReadValue = GetTable(StrSql)

        ' With no row for this assessee and year, both brought-forward totals stay at 0.
        If rsReadValue.Rows.Count > 0 Then
            ' Long-term total is the sum of the 10% and 20% columns, and short-term is the sum of
            ' the three STCG columns; blank values count as 0 through Val.
            DblBFLTCG = Val(rsReadValue.Rows(0)("LTCG10").ToString) + Val(rsReadValue.Rows(0)("LTCG20").ToString)
            dblBFSTCG = Val(rsReadValue.Rows(0)("STCG15").ToString) + Val(rsReadValue.Rows(0)("STCG30").ToString) + Val(rsReadValue.Rows(0)("STCGOther").ToString)
        Else
            DblBFLTCG = 0
            dblBFSTCG = 0
        End If

        dblLTCGAfterSetOff = 0
        dblLTCGAfterLSet = 0
        dblBFLTCGBalSetOff = 0

        ' Starts as the rebate amount and is used as such in the shortfall branch below.
        dblCGSet = Val(frmTaxDetail.sprRebate_Sheet1.Cells(0, 1).Value)
        dblCGAfterlsset = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value)

        'Find Balance CG

        If dblCGAfterlsset < 0 Then
            ' A negative grid total means nothing is left to set off, so the balance is 0 rather
            ' than the value in cell (6,7).
            dblBFLTCGBalSetOff = 0
        Else
            dblBFLTCGBalSetOff = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value)
        End If

        rsReadValue.Clear()
        rsReadValue = New DataTable

        ' Each needed SourceOfIncome label must have a row in this table whenever it has any rows,
        ' because every lookup indexes the first match directly.
        StrSql = "Select * From BfLossesSetOff" & _
                 " Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"

        rsReadValue = GetTable(StrSql)

        If rsReadValue.Rows.Count > 0 Then

            ' Each term runs the same Select twice, once for the DBNull test and once for the
            ' value; a null CurrYearIncome counts as 0. The 10% and 20% long-term rows are summed.
            dblLTCGAfterLSet = Val(IIf(IsDBNull(rsReadValue.Select("SourceOfIncome='LTCG Taxable @10%'")(0).Item("CurrYearIncome")), 0, rsReadValue.Select("SourceOfIncome='LTCG Taxable @10%'")(0).Item("CurrYearIncome")))
            dblLTCGAfterLSet = dblLTCGAfterLSet + Val(IIf(IsDBNull(rsReadValue.Select("SourceOfIncome='LTCG Taxable @20%'")(0).Item("CurrYearIncome")), 0, rsReadValue.Select("SourceOfIncome='LTCG Taxable @20%'")(0).Item("CurrYearIncome")))

            ' Short-term total adds the 15%, 30% and normal-rate rows.
            dblSLBFSTCG = Val(IIf(IsDBNull(rsReadValue.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0).Item("CurrYearIncome")), 0, rsReadValue.Select("SourceOfIncome='STCG Taxable @ 15 %'")(0).Item("CurrYearIncome")))
            dblSLBFSTCG = dblSLBFSTCG + Val(IIf(IsDBNull(rsReadValue.Select("SourceOfIncome='STCG Taxable @ 30%'")(0).Item("CurrYearIncome")), 0, rsReadValue.Select("SourceOfIncome='STCG Taxable @ 30%'")(0).Item("CurrYearIncome")))
            dblSLBFSTCG = dblSLBFSTCG + Val(IIf(IsDBNull(rsReadValue.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")), 0, rsReadValue.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")))

            ' Takes only the normal-rate short-term row. When the table is empty this stays at its
            ' default of 0.
            dblBFSTCGBalSetOff = Val(IIf(IsDBNull(rsReadValue.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")), 0, rsReadValue.Select("SourceOfIncome='STCG Taxable @ Normal Rates'")(0).Item("CurrYearIncome")))

        Else
            dblLTCGAfterLSet = 0
            dblSLBFSTCG = 0
        End If


        rsReadValue.Dispose()

        If strAY >= "2022-23" Then
            ' From 2022-23 onward, the quarterly lottery winnings count as short-term gain.
            dblSLBFSTCG = dblSLBFSTCG + dblWin1605 + dblWin1609 + dblWin1612 + dblWin1603 + dblWin3103
        End If

        If strAY <= "2020-21" Then
            ' Up to 2020-21, dividend amounts join the long-term total. Later years add them to
            ' short-term gain and to the normal-rate balance, which feeds the 30% deduction at the
            ' shortfall test.
            dblLTCGAfterLSet = dblLTCGAfterLSet + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103

        Else
            dblSLBFSTCG = dblSLBFSTCG + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
            dblBFSTCGBalSetOff = dblBFSTCGBalSetOff + dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103
        End If
        If (dblLTCGAfterLSet = 0 And dblSLBFSTCG = 0) Then
            ' With no current-year gain of either kind, the balance is forced to 0 whatever cell
            ' (6,7) held.
            dblBFLTCGBalSetOff = 0
        End If

        ' Two passes are made. On the first, dblLTCGAfterSetOff is still 0 from its reset, so only
        ' the third exit test can fire; the second pass can use the first pass's result.
        For singlejCtr = 1 To 2
            ' Each pass starts again from the raw balance, so the gross-up below is never applied
            ' twice.
            dblTaxableIncome = dblBFLTCGBalSetOff

            ' Stops once the current-year gains alone account for the whole grid total and some
            ' tax is left over.
            If dblLTCGAfterSetOff > 0 And (dblLTCGAfterLSet + dblSLBFSTCG) = dblCGAfterlsset Then
                Exit For
            End If

            If dblLTCGAfterSetOff > 0 And (dblLTCGAfterLSet + dblSLBFSTCG + DblBFLTCG + dblBFSTCG) = dblCGAfterlsset Then
                Exit For
            End If

            ' Stops when nothing is left over, the gains plus brought-forward amounts match the
            ' total, and the overall shortfall is 0.
            If dblLTCGAfterSetOff = 0 And (dblLTCGAfterLSet + dblSLBFSTCG + DblBFLTCG + dblBFSTCG) = dblCGAfterlsset And dblShortFall = 0 Then
                Exit For
            End If

            If dblLTCGAfterSetOff > 0 And Val(frmTaxDetail.txtLTCGTax.Text) < dblBFLTCGBalSetOff Then
                ' On the second pass, if the long-term tax is smaller than the balance, the
                ' balance is reduced by that tax before the gross-up.
                dblTaxableIncome = dblBFLTCGBalSetOff - Val(frmTaxDetail.txtLTCGTax.Text)
            End If

            If blnSCApplicable = True Then
                ' Surcharge is added first and cess is charged on the result. A balance of 10000
                ' with rates of 0.1 and 0.04 gives 10000 + 1000 + 11000 * 0.04 = 11440; without
                ' surcharge it gives 10400.
                dblTaxableIncome = dblTaxableIncome + dblTaxableIncome * dblSCPercentRate + (dblTaxableIncome + dblTaxableIncome * dblSCPercentRate) * dblCessRate
            Else
                dblTaxableIncome = dblTaxableIncome + dblTaxableIncome * dblCessRate
            End If

            ' The IIf floors the result at 0. With a tax after TDS of 50000 and a grossed-up
            ' balance of 10400, it gives 39600.
            dblLTCGAfterSetOff = IIf((dblTaxAftTDS - dblTaxableIncome) < 0, 0, dblTaxAftTDS - dblTaxableIncome)

        Next singlejCtr

        'GET THE VALUE OF SURCHAGE ON704
        dblNetTaxableWithSurcharge = 0

        For iCtr = 0 To 5
            ' Clears column 9 on rows 0 to 5, so only the single row chosen below ends up holding
            ' a value.
            sprCapitalGainBreakUp_Sheet1.Cells(iCtr, 9).Value = 0
        Next iCtr

        ' The main branch runs only when the grossed-up gain uses up the whole tax after TDS and
        ' the shortfall is at least the rebate.
        If dblLTCGAfterSetOff = 0 And dblShortFall - dblCGSet >= 0 Then
            If blnSCApplicable = True Then
                ' Strips the gross-up from the TDS figure. With no surcharge and a cess of 0.04, a
                ' TDS of 10400 gives 10400 / 104 * 100 = 10000.
                dblNetTaxableWithSurcharge = Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (100 * dblSCPercentRate) + 3) * 100, 0)
            Else
                dblNetTaxableWithSurcharge = Round(Val(frmTaxDetail.txtTDS.Text) / (100 + (dblCessRate * 100)) * 100, 0)
            End If
            Dim dblnetDenominatorValue As Double = 0
            If blnSCApplicable = True Then
                ' Dividing an amount by this and multiplying by 100 reverses the gross-up; with a
                ' 0.04 cess the denominator is 104.
                dblnetDenominatorValue = (100 + (100 * dblSCPercentRate) + (100 + (100 * dblSCPercentRate)) * dblCessRate)
            Else
                dblnetDenominatorValue = (100 + dblCessRate * 100)
            End If

            ' The normal-rate short-term balance is treated as taxed at 30% before the remaining
            ' shortfall is compared with the TDS net of surcharge and cess.
            If dblShortFall - (dblBFSTCGBalSetOff * 0.3) < dblNetTaxableWithSurcharge Then
                dblNetTaxPayableIncludingSC = Val(frmTaxDetail.txtLTCGTax.Text)
                Dim dblTaxPaidBeforeAdvanceTax As Double
                dblTaxPaidBeforeAdvanceTax = Val(frmTaxDetail.sprTaxDetails_Sheet1.Cells(1, 2).Value)
                Dim dblSTCgTax As Double = 0
                dblSTCgTax = Round(dblBFSTCGBalSetOff * 0.3)
                ' The balance is reduced by the net shortfall, the rounded long-term tax, the tax
                ' paid before advance tax and the rounded short-term tax, and the TDS base is then
                ' added back.
                dblTaxableIncome = dblBFLTCGBalSetOff - (dblShortFall - dblCGSet + Round(dblNetTaxPayableIncludingSC) + dblTaxPaidBeforeAdvanceTax + dblSTCgTax) + dblNetTaxableWithSurcharge
            Else

                Dim dblCGTaxLiability As Double
                ' Long-term tax plus 10% of the five quarterly dividend amounts.
                dblCGTaxLiability = Val(frmTaxDetail.txtLTCGTax.Text) + (dbl1605 + dbl1609 + dbl1612 + dbl1603 + dbl3103) * 0.1
                If dblTaxAftTDS > 0 Then
                    If Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) <> Val(frmTaxDetail.txtTaxAftTDS.Text) And (Val(frmTaxDetail.txtTaxAfterTDS44AD.Text) > 0 Or frmTaxDetail.dbl44ADIncomeForInterest > 0) And blnCompany = False Then
                        ' In the 44AD case, the net tax after TDS, with surcharge and cess
                        ' removed, is taken away from the balance.
                        dblTaxableIncome = dblBFLTCGBalSetOff - Round(dblTaxAftTDS / dblnetDenominatorValue * 100, 0)
                    Else
                        dblTaxableIncome = dblBFLTCGBalSetOff - (dblShortFall - dblCGSet + dblCGTaxLiability)
                    End If
                Else
                    dblTaxableIncome = dblBFLTCGBalSetOff - (dblShortFall - dblCGSet + dblCGTaxLiability)
                End If
                ' Cleared after use; the value does not carry beyond this branch.
                dblCGTaxLiability = 0
            End If
        ElseIf (dblLTCGAfterLSet + dblSLBFSTCG = dblCGAfterlsset And Val(frmTaxDetail.txtTaxOnTotalIncome.Text) > 0) Then
            ' The remaining cases are tried in this order: gains equal to the total with tax on
            ' total income, gains equal to the total without it, gains plus brought-forward
            ' amounts equal to the total, long-term tax below the balance, and finally 0.
            dblTaxableIncome = 0
        ElseIf dblLTCGAfterLSet + dblSLBFSTCG = dblCGAfterlsset Then
            dblTaxableIncome = dblBFLTCGBalSetOff - Val(frmTaxDetail.txtTaxOnTotalIncome.Text) + dblCGSet
        ElseIf (DblBFLTCG + dblBFSTCG + dblLTCGAfterLSet + dblSLBFSTCG = dblCGAfterlsset) Then
            dblTaxableIncome = 0
        ElseIf Val(frmTaxDetail.txtLTCGTax.Text) < dblBFLTCGBalSetOff Then
            dblTaxableIncome = Val(frmTaxDetail.txtLTCGTax.Text)
        Else
            dblTaxableIncome = 0
        End If

        For iCtr = 1 To 5
            ' Writes the figure only into the first row from 1 to 5 whose column 8 is at least
            ' that figure, with negatives stored as 0. If no row qualifies, column 9 stays all
            ' zero.
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(iCtr, 8).Value) >= dblTaxableIncome Then
                sprCapitalGainBreakUp_Sheet1.Cells(iCtr, 9).Value = IIf(dblTaxableIncome < 0, 0, dblTaxableIncome)
                Exit For
            End If
        Next iCtr

        'FOR THE INTEREST CALCULATION

        For iCtr = 0 To 4

            ' Companies, and any year from 2017-18, take the amount due from column 11; older
            ' non-company years use column 12. Part A comes from column 10 in both cases. A zero
            ' balance zeroes both.
            If blnCompany = True Or strAY >= "2017-18" Then
                If dblBFLTCGBalSetOff = 0 Then
                    dblCGSet = 0
                    dblPartA = 0
                Else
                    dblCGSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(iCtr + 1, 11).Value)
                    dblPartA = Val(sprCapitalGainBreakUp_Sheet1.Cells(iCtr + 1, 10).Value)
                End If
            Else
                If dblBFLTCGBalSetOff = 0 Then
                    dblCGSet = 0
                    dblPartA = 0
                Else
                    dblCGSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(iCtr + 1, 12).Value)
                    dblPartA = Val(sprCapitalGainBreakUp_Sheet1.Cells(iCtr + 1, 10).Value)
                End If
            End If


            ' Cell (5,7) is reloaded each pass and decides the overrides for instalments 3 and 4.
            dblCGAfterlsset = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 7).Value)


            If blnSCApplicable = True Then
                ' Applied in sequence, so the amount becomes x * (1 + surcharge) * (1 + cess).
                dblCGSet = dblCGSet + (dblCGSet * dblSCPercentRate)
                dblCGSet = dblCGSet + (dblCGSet * dblCessRate)

                dblPartA = dblPartA + (dblPartA * dblSCPercentRate)
                dblPartA = dblPartA + (dblPartA * dblCessRate)
            Else
                dblCGSet = dblCGSet + (dblCGSet * dblCessRate)
                dblPartA = dblPartA + (dblPartA * dblCessRate)
            End If

            ' The last instalment's amount is what remains after the advance tax in the text box
            ' and the shortfall already counted at the previous instalment. This relies on
            ' iteration 3 having run first.
            If iCtr = 4 Then
                If dblCGAfterlsset > 0 Then
                    If (blnCompany = True Or strAY >= "2017-18") Then
                        dblCGSet = dblTaxAftTDS - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall4
                    Else
                        dblCGSet = dblTaxAftTDS - Val(frmTaxDetail.txtAdvTax.Text) - dblShortFall3
                    End If
                End If
            ElseIf (iCtr = 3 And dblCGAfterlsset = 0 And dblLTCGAfterSetOff = 0) Then
                ' With no grid balance and nothing left over, the third instalment is due on the
                ' whole tax after TDS.
                dblCGSet = dblTaxAftTDS

            ElseIf ((iCtr = 3) And (dblCGAfterlsset > 0 And dblLTCGAfterSetOff = 0)) Then
                ' With a positive balance, the third instalment is due on the rounded tax less
                ' that balance.
                dblCGSet = (Round(dblTaxAftTDS)) - dblCGAfterlsset

            ElseIf (iCtr = 2 And dblLTCGAfterSetOff = 0 And (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)) > 0) Then
                If (blnCompany = True Or strAY >= "2017-18") Then
                    ' Replaces the amount due with 75% of Part A only when that 75% still exceeds
                    ' the three payments made so far; otherwise the grid amount stays.
                    If Round((dblPartA * (75 / 100)) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then
                        dblCGSet = Round(dblPartA * (75 / 100))
                    End If

                Else

                    ' Older non-company years use 60% of the tax after TDS, measured against
                    ' payments in rows 1 and 2 only.
                    If Round((dblLTCGAfterSetOff * (6 / 10)) + dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value))) > 0 Then
                        dblCGSet = Round(dblTaxAftTDS * (6 / 10))
                    End If
                End If

            ElseIf (iCtr = 1 And dblLTCGAfterSetOff = 0 And (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)) > 0) Then
                If (blnCompany = True Or strAY >= "2017-18") Then
                    ' In this branch dblLTCGAfterSetOff is 0, so only the dblCGSet term counts;
                    ' 36/45 of the due amount is 80% of it.
                    If Round((dblLTCGAfterSetOff * (36 / 100)) + (dblCGSet / 45 * 36) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                        dblCGSet = Round(dblPartA * (45 / 100))
                    End If
                Else
                    If Round(((dblLTCGAfterSetOff * (30 / 100)) + dblCGSet) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value), 0) > 0 Then
                        ' Older non-company years use 30% of the tax after TDS at their first
                        ' instalment.
                        dblCGSet = Round(dblTaxAftTDS * (30 / 100), 0)
                    End If
                End If
            End If

            ' Each case turns this instalment's amount due into a shortfall, where the amount due
            ' is the share of dblLTCGAfterSetOff plus dblCGSet and the shortfall is that amount
            ' less the sum of the paid cells (n, 3). Companies and later years step through 15%,
            ' 45%, 75% and 100%. Older non-company years have no first-instalment case and use
            ' rows 1 to 3 at 30%, 60% and 100%.
            Select Case iCtr
                Case 0
                    If (blnCompany = True) Then
                        ' A shortfall is counted only when the first payment is below 80% of the
                        ' amount due, since dblCGSet / 15 * 12 is 0.8 * dblCGSet. With 10000 due,
                        ' a payment of 7000 gives a shortfall of 3000, while a payment of 8500
                        ' gives 0.
                        If (dblLTCGAfterSetOff * (12 / 100)) + (dblCGSet / 15 * 12) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                            dblShortFall1 = (dblLTCGAfterSetOff * (15 / 100)) + dblCGSet - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            If dblShortFall1 > 0 Then
                                dblShort1 = Round(dblShortFall1)
                                ' Drops the part below 100, then takes 1% times 3: a shortfall of
                                ' 12345.67 becomes 12300, and 12300 * 0.01 * 3 = 369.
                                dbl234C1 = Round(((dblShortFall1 - dblShortFall1 Mod 100) * (1 / 100)) * 3)
                            Else
                                dblShort1 = 0
                                dbl234C1 = 0
                            End If
                        Else
                            dblShortFall1 = 0
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If

                    ElseIf (blnCompany = False And strAY >= "2017-18") Then
                        If (dblLTCGAfterSetOff * (12 / 100)) + (dblCGSet / 15 * 12) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) > 0 Then
                            dblShortFall1 = (dblLTCGAfterSetOff * (15 / 100)) + dblCGSet - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            ' For a non-company, the shortfall is capped at 15% of the tax after
                            ' TDS less the first payment.
                            If dblShortFall1 > (dblTaxAftTDS * (15 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) Then
                                dblShortFall1 = (dblTaxAftTDS * (15 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value)
                            End If

                            If dblShortFall1 > 0 Then
                                dblShort1 = Round(dblShortFall1)
                                dbl234C1 = Round(((dblShortFall1 - dblShortFall1 Mod 100) * (1 / 100)) * 3)
                            Else
                                dblShort1 = 0
                                dbl234C1 = 0
                            End If
                        Else
                            dblShortFall1 = 0
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                    End If
                Case 1
                    If (blnCompany = True) Then
                        If Round((dblLTCGAfterSetOff * (36 / 100)) + (dblCGSet / 45 * 36) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                            ' Companies measure 45% of the due amount against the first two
                            ' payments, with no cap from tax after TDS.
                            dblShortFall2 = (dblLTCGAfterSetOff * (45 / 100)) + dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                            If (dblShortFall2 > 0) Then
                                dblShort2 = Round(dblShortFall2) ' AS PER THE PRACTICE CODE HAVE BEEN WRITTEN ON 18.02.2014
                                dbl234C2 = Round(((dblShortFall2 - dblShortFall2 Mod 100) * (1 / 100)) * 3)
                            Else
                                dblShort2 = 0
                                dbl234C2 = 0
                            End If
                        Else
                            dblShortFall2 = 0
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                    ElseIf (blnCompany = False And strAY >= "2017-18") Then
                        If Round((dblLTCGAfterSetOff * (36 / 100)) + (dblCGSet / 45 * 36) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))) > 0 Then
                            dblShortFall2 = (dblLTCGAfterSetOff * (45 / 100)) + dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value))
                            ' Cap for the same instalment: 45% of the tax after TDS less the first
                            ' two payments.
                            If dblShortFall2 > (dblTaxAftTDS * (45 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then
                                dblShortFall2 = (dblTaxAftTDS * (45 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                            End If

                            If dblShortFall2 > 0 Then
                                dblShort2 = Round(dblShortFall2)
                                dbl234C2 = Round(((dblShortFall2 - dblShortFall2 Mod 100) * (1 / 100)) * 3)
                            Else
                                dblShort2 = 0
                                dbl234C2 = 0
                            End If
                        Else
                            dblShortFall2 = 0
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If

                    Else
                        ' Older non-company years put their first instalment into dblShortFall1
                        ' and dblShort1, use only payment row 1, and cap at 30% of the tax after
                        ' TDS.
                        dblShortFall1 = (dblLTCGAfterSetOff * (30 / 100)) + dblCGSet - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                        If dblShortFall1 > (dblTaxAftTDS * (30 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) Then
                            dblShortFall1 = (dblTaxAftTDS * (30 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value)
                        End If
                        ' Records in frmTaxDetail's advance-tax grid the 30% share used for this
                        ' instalment.
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.3
                        If dblShortFall1 > 0 Then
                            dblShort1 = Round(dblShortFall1)
                            dbl234C1 = Round(((dblShortFall1 - dblShortFall1 Mod 100) * (1 / 100)) * 3)
                        Else
                            dblShort1 = 0
                            dbl234C1 = 0
                        End If
                    End If

                Case 2
                    If (blnCompany = True) Then
                        ' The shortfall is rounded before the sign test, so an amount below 0.5
                        ' counts as no shortfall.
                        dblShortFall3 = Round(((dblLTCGAfterSetOff * (75 / 100)) + dblCGSet) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        If dblShortFall3 > 0 Then
                            dblShort3 = Round(dblShortFall3)
                            dbl234C3 = Round(((dblShortFall3 - dblShortFall3 Mod 100) * (1 / 100)) * 3)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                    ElseIf (blnCompany = False And strAY >= "2017-18") Then
                        dblShortFall3 = Round(((dblLTCGAfterSetOff * (75 / 100)) + dblCGSet) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        ' Cap: 75% of the tax after TDS less the first three payments.
                        If dblShortFall3 > (dblTaxAftTDS * (75 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then
                            dblShortFall3 = (dblTaxAftTDS * (75 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        End If

                        If dblShortFall3 > 0 Then
                            dblShort3 = Round(dblShortFall3)
                            dbl234C3 = Round(((dblShortFall3 - dblShortFall3 Mod 100) * (1 / 100)) * 3)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                    Else
                        ' The older regime's second instalment is 60%, goes into the second slot,
                        ' and records 0.6 in the advance-tax grid.
                        dblShortFall2 = Round((dblLTCGAfterSetOff * (60 / 100)) + dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)))
                        If dblShortFall2 > (dblTaxAftTDS * (60 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) Then
                            dblShortFall2 = (dblTaxAftTDS * (60 / 100)) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) - Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value)
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.6
                        If dblShortFall2 > 0 Then
                            dblShort2 = Round(dblShortFall2)
                            dbl234C2 = Round(((dblShortFall2 - dblShortFall2 Mod 100) * (1 / 100)) * 3)
                        Else
                            dblShort2 = 0
                            dbl234C2 = 0
                        End If
                    End If

                Case 3
                    If (blnCompany = True) Then
                        ' The full amount due is measured against all four payments and capped at
                        ' the tax after TDS less those payments.
                        dblShortFall4 = (dblLTCGAfterSetOff + dblCGSet) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        If dblShortFall4 > (dblTaxAftTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))) Then
                            dblShortFall4 = (dblTaxAftTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)))
                        End If

                        If dblShortFall4 > 0 Then
                            dblShort4 = Round(dblShortFall4)
                            ' The last two instalments use a factor of 1 instead of 3: a shortfall
                            ' of 5050 becomes 5000 * 0.01 = 50.
                            dbl234C4 = Round(((dblShortFall4 - dblShortFall4 Mod 100) * (1 / 100)) * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If
                    ElseIf (blnCompany = False And strAY >= "2017-18") Then
                        ' Because this value subtracts the amount due, the shortfall below reduces
                        ' to the text-box tax after TDS plus the 112A tax less the four payments.
                        ' The amount due cancels out.
                        Dim dblTaxSurCGAndCess As Double = Val(frmTaxDetail.txtTaxAftTDS.Text) + dblLTCGTaxLiability - (dblLTCGAfterSetOff + dblCGSet)
                        If strAY >= "2018-19" Then
                            dblShortFall4 = dblTaxSurCGAndCess + dblLTCGAfterSetOff + dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            If dblShortFall4 > dblTaxSurCGAndCess + dblTaxAftTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then
                                dblShortFall4 = dblTaxSurCGAndCess + dblTaxAftTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            End If
                        Else
                            ' Before 2018-19 the shortfall is the amount due less the four
                            ' payments, capped at the tax after TDS less those payments.
                            dblShortFall4 = dblLTCGAfterSetOff + dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            If dblShortFall4 > dblTaxAftTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value)) Then
                                dblShortFall4 = dblTaxAftTDS - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                            End If
                        End If


                        If dblShortFall4 > 0 Then
                            dblShort4 = Round(dblShortFall4)
                            dbl234C4 = Round(((dblShortFall4 - dblShortFall4 Mod 100) * (1 / 100)) * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If
                    Else
                        ' The older regime's final instalment uses payment rows 1 to 3, is capped
                        ' at the tax after TDS, and records a factor of 1 in the grid.
                        dblShortFall3 = (dblLTCGAfterSetOff + dblCGSet) - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value))
                        If dblShortFall3 > dblTaxAftTDS Then
                            dblShortFall3 = dblTaxAftTDS
                        End If
                        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1
                        If dblShortFall3 > 0 Then
                            dblShort3 = Round(dblShortFall3)
                            dbl234C3 = Round(((dblShortFall3 - dblShortFall3 Mod 100) * (1 / 100)) * 1)
                        Else
                            dblShort3 = 0
                            dbl234C3 = 0
                        End If
                    End If

                Case 4
                    If (blnCompany = True) Then
                        ' Subtracts all five payments and the fourth-instalment shortfall. If the
                        ' result is not positive but the amount due and the grid balance are, the
                        ' whole amount due becomes the shortfall.
                        dblShortFall5 = dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShortFall4
                        If dblShortFall5 > 0 Then
                            dblShort5 = Round(dblShortFall5)
                            dbl234C5 = Round(((dblShortFall5 - dblShortFall5 Mod 100) * (1 / 100)) * 1)
                        ElseIf dblCGSet > 0 And dblCGAfterlsset > 0 Then
                            dblShort5 = Round(dblCGSet)
                            dbl234C5 = Round(((dblCGSet - dblCGSet Mod 100) * (1 / 100)) * 1)
                        Else
                            dblShort5 = 0
                            dbl234C5 = 0
                        End If
                    ElseIf (blnCompany = False And strAY >= "2017-18") Then
                        ' Same rule as for companies, except that a negative fourth-instalment
                        ' shortfall counts as 0 instead of raising this one.
                        dblShortFall5 = dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - (If(dblShortFall4 < 0, 0, dblShortFall4))
                        If dblShortFall5 > 0 Then
                            dblShort5 = Round(dblShortFall5)
                            dbl234C5 = Round(((dblShortFall5 - dblShortFall5 Mod 100) * (1 / 100)) * 1)
                        ElseIf dblCGSet > 0 And dblCGAfterlsset > 0 Then
                            dblShort5 = Round(dblCGSet)
                            dbl234C5 = Round(((dblCGSet - dblCGSet Mod 100) * (1 / 100)) * 1)
                        Else
                            dblShort5 = 0
                            dbl234C5 = 0
                        End If
                    Else
                        ' The older regime subtracts payment rows 1 to 4 and the rounded third
                        ' shortfall dblShort3. In this path dblShort5 and dbl234C5 are never
                        ' assigned, so they keep the values the caller passed in.
                        dblShortFall4 = dblCGSet - (Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(4, 3).Value)) - dblShort3
                        If dblShortFall4 > 0 Then
                            dblShort4 = Round(dblShortFall4)
                            dbl234C4 = Round(((dblShortFall4 - dblShortFall4 Mod 100) * (1 / 100)) * 1)
                        ElseIf dblCGSet > 0 And dblCGAfterlsset > 0 Then
                            dblShort4 = Round(dblCGSet)
                            dbl234C4 = Round(((dblCGSet - dblCGSet Mod 100) * (1 / 100)) * 1)
                        Else
                            dblShort4 = 0
                            dbl234C4 = 0
                        End If
                    End If
            End Select
        Next iCtr
        ' The results go back only through the ByRef arguments and the class fields, and the form
        ' closes once they are set.
        Me.Close()
    End Sub

End Class
