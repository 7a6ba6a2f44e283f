' Works out interest on advance-tax shortfalls for the tax-detail form and shows it in the
' advance-tax grid and its total textboxes. CalculateInterest234CFor89Relief sums the relief-grid
' rows coded "89", picks a tax base from the form's tax textboxes and status flags, and passes it
' to one of two schedule methods: a five-row one starting at grid row 0, or a four-row one using
' rows 1 to 4. Each schedule method writes the required cumulative fraction, the required amount,
' the base and the paid ratio into the grid, and returns the shortfall and interest for each
' installment by reference. The caller then writes those values into columns 5 and 6.
' CalculateAdvTaxSheetTotal rebuilds the totals from columns 3 and 6, so it has to run after those
' writes.
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sums relief, decides whether interest applies at all and which schedule to use, and writes
    ''' the results. It may then hand the grid to CalculateInterest234CForCGGain before the totals
    ''' are rebuilt.
    ''' </summary>
    Private Sub CalculateInterest234CFor89Relief()
        ' This relief sum is added to every base passed to the schedule methods, so the interest
        ' base is the chosen tax figure plus this amount.
        Dim dblReliefAmt As Double = 0
        Dim dblAdvTaxInstall1 As Double = 0
        Dim dblAdvTaxInstall2 As Double = 0
        Dim dblAdvTaxInstall3 As Double = 0
        Dim dblAdvTaxInstall4 As Double = 0
        Dim dblAdvTaxInstall5 As Double = 0
        Dim dbl234CInstall1 As Double = 0
        Dim dbl234CInstall2 As Double = 0
        Dim dbl234CInstall3 As Double = 0
        Dim dbl234CInstall4 As Double = 0
        Dim dbl234CInstall5 As Double = 0

        ' Only rows whose column 0 text is exactly "89" count, and column 1 is read with Val, so a
        ' blank or non-numeric amount adds 0. Example: rows ("89", 5000), ("90", 3000) and ("89",
        ' 2000) give 7000.
        If sprReliefDetails_Sheet1.NonEmptyRowCount > 0 Then
            For i As Integer = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                If sprReliefDetails_Sheet1.Cells(i, 0).Text = "89" Then
                    dblReliefAmt = dblReliefAmt + Val(sprReliefDetails_Sheet1.Cells(i, 1).Value)
                End If
            Next
        End If




        ' No interest is charged when tax after TDS is under 10000, or for a resident senior or
        ' very senior citizen with blnBPIncome False. Because the two halves are joined by Or,
        ' either one is enough. The interest total is zeroed and columns 5 and 6 of every
        ' non-empty row are blanked before the totals are rebuilt.
        If Val(txtTaxAftTDS.Text) < 10000 Or (strResStatus = "Resident" And (blnSeniorCitizen Or blnVerySeniorCitizen) And Not blnBPIncome) Then
            txt234C.Text = 0
            For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                sprAdvanceTax_Sheet1.Cells(i, 5).Text = ""
                sprAdvanceTax_Sheet1.Cells(i, 6).Text = ""
            Next
            CalculateAdvTaxSheetTotal()
        Else
            ' strAY is compared as text, which orders correctly only while every year keeps the
            ' same "yyyy-yy" shape. From this year on, every assessee, company or not, goes
            ' through the five-row schedule.
            If strAY >= "2017-18" Then
                ' Here tax after TDS and the 44AD figure differ and tax is positive, so the base
                ' comes from the 44AD figure or from the difference, chosen by the cases below.
                If (Val(txtTaxAftTDS.Text) <> Val(txtTaxAfterTDS44AD.Text)) And Val(txtTaxAftTDS.Text) > 0 Then
                    Dim dblIncom As Double

                    ' If the 44AD figure and dbl44ADIncomeForInterest are both 0, the base is the
                    ' difference, which here equals tax after TDS. If the 44AD figure is 0 or less
                    ' and dbl44ADIncomeForInterest is positive, the 44AD figure itself is used,
                    ' which is 0 or negative. Otherwise a positive 44AD figure is used and a
                    ' negative one falls back to tax after TDS. Example: tax 80000 and 44AD 30000
                    ' give a base of 30000 plus relief.
                    If Val(txtTaxAfterTDS44AD.Text) = 0 And dbl44ADIncomeForInterest = 0 Then
                        dblIncom = Val(txtTaxAftTDS.Text) - Val(txtTaxAfterTDS44AD.Text)
                    ElseIf Val(txtTaxAfterTDS44AD.Text) <= 0 And dbl44ADIncomeForInterest > 0 Then 'For 234C interest while 44AD income is set as positive
                        dblIncom = Val(txtTaxAfterTDS44AD.Text)
                    Else
                        dblIncom = If(Val(txtTaxAfterTDS44AD.Text) < 0, Val(txtTaxAftTDS.Text), Val(txtTaxAfterTDS44AD.Text))
                    End If


                    CalculateInterest234CCompnany(Val(dblIncom) + dblReliefAmt, _
                                                dblAdvTaxInstall1, dblAdvTaxInstall2, dblAdvTaxInstall3, dblAdvTaxInstall4, dblAdvTaxInstall5, _
                                                dbl234CInstall1, dbl234CInstall2, dbl234CInstall3, dbl234CInstall4, dbl234CInstall5)
                ElseIf (Val(txtTaxAftTDS.Text) = Val(txtTaxAfterTDS44AD.Text)) And ((Val(txtTaxAfterTDS44AD.Text) > 0) Or (dbl44ADIncomeForInterest > 0)) Then 'For 234C interest while 44AD income is set as positive
                    Dim dblIncom As Double

                    ' Both figures are equal here, so the difference is 0 and the base passed on
                    ' is only the "89" relief sum. Example: both at 50000 with relief of 4000 give
                    ' a base of 4000.
                    dblIncom = Val(txtTaxAftTDS.Text) - Val(txtTaxAfterTDS44AD.Text)

                    CalculateInterest234CCompnany(Val(dblIncom) + dblReliefAmt, _
                                                dblAdvTaxInstall1, dblAdvTaxInstall2, dblAdvTaxInstall3, dblAdvTaxInstall4, dblAdvTaxInstall5, _
                                                dbl234CInstall1, dbl234CInstall2, dbl234CInstall3, dbl234CInstall4, dbl234CInstall5)
                Else
                    ' Reached when the figures are equal with no positive 44AD amount, or when tax
                    ' after TDS is 0 or less. Plain tax after TDS plus relief is then the base.
                    CalculateInterest234CCompnany(Val(txtTaxAftTDS.Text) + dblReliefAmt, _
                                            dblAdvTaxInstall1, dblAdvTaxInstall2, dblAdvTaxInstall3, dblAdvTaxInstall4, dblAdvTaxInstall5, _
                                            dbl234CInstall1, dbl234CInstall2, dbl234CInstall3, dbl234CInstall4, dbl234CInstall5)
                End If


                ' The five-row schedule fills grid rows 0 to 4, with the shortfall in column 5 and
                ' the interest in column 6.
                sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblAdvTaxInstall1
                sprAdvanceTax_Sheet1.Cells(0, 6).Value = dbl234CInstall1
                sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblAdvTaxInstall2
                sprAdvanceTax_Sheet1.Cells(1, 6).Value = dbl234CInstall2
                sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblAdvTaxInstall3
                sprAdvanceTax_Sheet1.Cells(2, 6).Value = dbl234CInstall3
                sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblAdvTaxInstall4
                sprAdvanceTax_Sheet1.Cells(3, 6).Value = dbl234CInstall4
                sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblAdvTaxInstall5
                sprAdvanceTax_Sheet1.Cells(4, 6).Value = dbl234CInstall5
            Else
                ' Before 2017-18, only the three company statuses use the five-row schedule, and
                ' every other status uses the four-row one.
                If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
                    CalculateInterest234CCompnany(Val(txtTaxAftTDS.Text) + dblReliefAmt, _
                                            dblAdvTaxInstall1, dblAdvTaxInstall2, dblAdvTaxInstall3, dblAdvTaxInstall4, dblAdvTaxInstall5, _
                                            dbl234CInstall1, dbl234CInstall2, dbl234CInstall3, dbl234CInstall4, dbl234CInstall5)
                    sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblAdvTaxInstall1
                    sprAdvanceTax_Sheet1.Cells(0, 6).Value = dbl234CInstall1
                    sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblAdvTaxInstall2
                    sprAdvanceTax_Sheet1.Cells(1, 6).Value = dbl234CInstall2
                    sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblAdvTaxInstall3
                    sprAdvanceTax_Sheet1.Cells(2, 6).Value = dbl234CInstall3
                    sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblAdvTaxInstall4
                    sprAdvanceTax_Sheet1.Cells(3, 6).Value = dbl234CInstall4
                    sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblAdvTaxInstall5
                    sprAdvanceTax_Sheet1.Cells(4, 6).Value = dbl234CInstall5
                Else
                    ' With differing totals, a positive 44AD figure or a positive
                    ' dbl44ADIncomeForInterest switches the non-company base to the 44AD figure
                    ' plus relief.
                    If (Val(txtTaxAftTDS.Text) <> Val(txtTaxAfterTDS44AD.Text)) And ((Val(txtTaxAfterTDS44AD.Text) > 0) Or (dbl44ADIncomeForInterest > 0)) Then 'For 234C interest while 44AD income is set as positive
                        CalculateInterest234COtherThanComp(Val(txtTaxAfterTDS44AD.Text) + dblReliefAmt, _
                                                dblAdvTaxInstall1, dblAdvTaxInstall2, dblAdvTaxInstall3, dblAdvTaxInstall4, _
                                                dbl234CInstall1, dbl234CInstall2, dbl234CInstall3, dbl234CInstall4)
                    Else
                        CalculateInterest234COtherThanComp(Val(txtTaxAftTDS.Text) + dblReliefAmt, _
                                                dblAdvTaxInstall1, dblAdvTaxInstall2, dblAdvTaxInstall3, dblAdvTaxInstall4, _
                                                dbl234CInstall1, dbl234CInstall2, dbl234CInstall3, dbl234CInstall4)
                    End If

                    ' The four-row schedule's first installment lands in grid row 1, so row 0
                    ' keeps whatever columns 5 and 6 already held.
                    sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblAdvTaxInstall1
                    sprAdvanceTax_Sheet1.Cells(1, 6).Value = dbl234CInstall1
                    sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblAdvTaxInstall2
                    sprAdvanceTax_Sheet1.Cells(2, 6).Value = dbl234CInstall2
                    sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblAdvTaxInstall3
                    sprAdvanceTax_Sheet1.Cells(3, 6).Value = dbl234CInstall3
                    sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblAdvTaxInstall4
                    sprAdvanceTax_Sheet1.Cells(4, 6).Value = dbl234CInstall4
                End If
            End If

            ' When the button reads "MAT" or "AMT", the gains-based recalculation is skipped and
            ' the values just written stand.
            If btnMAT.Text = "MAT" Or btnMAT.Text = "AMT" Then

            Else
                If dtIncomeHead.Rows.Count > 0 Then

                    ' And binds tighter than Or, so blnAdvTaxCalc being True triggers the
                    ' recalculation on its own. Otherwise the CG flag in the first income-head row
                    ' must be "1" and at least one gains textbox must be nonzero. The later
                    ' branches also trigger it for a positive dbl115BBDAIncome or dblDiv2021, or
                    ' for positive casual income from 2022-23 on.
                    If dtIncomeHead.Rows(0)("CG").ToString = "1" And (Val(txtLTCG.Text) <> 0 Or Val(txtSTCG111A.Text) <> 0 Or Val(txtSTCG30.Text) <> 0 Or Val(txtSTCGNormal.Text) <> 0 Or Val(txtLTCG.Text) <> 0) Or blnAdvTaxCalc Then
                        CalculateInterest234CForCGGain()
                    ElseIf dbl115BBDAIncome > 0 Or dblDiv2021 > 0 Then
                        CalculateInterest234CForCGGain()
                    ElseIf Val(dtTaxDetails.Rows(0)("CasualIncome").ToString) > 0 And strAY >= "2022-23" Then
                        CalculateInterest234CForCGGain()
                    End If

                End If
            End If
            ' Columns 5 and 6 were written after the schedule method's own total pass, so the
            ' totals are rebuilt here to pick up this run's interest.
            CalculateAdvTaxSheetTotal()
        End If
    End Sub

    ''' <summary>
    ''' Four-row schedule in grid rows 1 to 4: cumulative payments from column 3 are checked against
    ''' 0.3, 0.6 and 1 times the base. Each shortfall is rounded, cut down to whole hundreds, and
    ''' charged 0.01 times 3 for the first two checks and 0.01 for the third. The fourth row records
    ''' a shortfall only, with interest 0.
    ''' </summary>
    Private Sub CalculateInterest234COtherThanComp(ByVal dblTaxAfterTDS As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double, ByRef dblShort3 As Double, ByRef dblShort4 As Double, _
                                                   ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double, ByRef dbl234C4 As Double)

        Dim dblDueDateAmt As Double = 0

        ' Columns 7 and 8 are blanked on all non-empty rows first, so rows this method does not
        ' write, such as row 0 or an unused row 4, show nothing stale.
        For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            sprAdvanceTax_Sheet1.Cells(i, 7).Text = ""
            sprAdvanceTax_Sheet1.Cells(i, 8).Text = ""
        Next

        dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value)

        ' Example: base 100000 with 20000 paid in row 1 gives a required 30000, a shortfall of
        ' 10000 and interest of 10000 × 0.01 × 3 = 300.
        If dblDueDateAmt < Math.Round(dblTaxAfterTDS * 0.3) Then
            dblShort1 = Math.Round(dblTaxAfterTDS * 0.3 - dblDueDateAmt)
            ' Subtracting the Mod 100 remainder truncates the rounded shortfall to whole hundreds
            ' before the rate applies, so a shortfall of 10550 is charged on 10500, giving 315.
            dbl234C1 = (Math.Round(dblTaxAfterTDS * 0.3 - dblDueDateAmt) - Math.Round(dblTaxAfterTDS * 0.3 - dblDueDateAmt) Mod 100) * 0.01 * 3
        Else
            dblShort1 = 0
            dbl234C1 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.3
        sprAdvanceTax_Sheet1.Cells(1, 7).Text = Math.Round(dblTaxAfterTDS)
        sprAdvanceTax_Sheet1.Cells(1, 8).Text = Math.Round(dblTaxAfterTDS * 0.3)
        ' Column 4 holds cumulative paid over the base to 4 decimals, so 20000 of 100000 gives
        ' 0.2. A base of 0 or less writes 0 instead of dividing by it.
        If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = 0
        End If

        ' Payments accumulate: each check adds the next row's column 3 to all earlier ones rather
        ' than testing each installment alone.
        dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value)

        If dblDueDateAmt < Math.Round(dblTaxAfterTDS * 0.6) Then
            dblShort2 = Math.Round(dblTaxAfterTDS * 0.6 - dblDueDateAmt)
            dbl234C2 = (Math.Round(dblTaxAfterTDS * 0.6 - dblDueDateAmt) - Math.Round(dblTaxAfterTDS * 0.6 - dblDueDateAmt) Mod 100) * 0.01 * 3
        Else
            dblShort2 = 0
            dbl234C2 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.6
        sprAdvanceTax_Sheet1.Cells(2, 7).Text = Math.Round(dblTaxAfterTDS)
        sprAdvanceTax_Sheet1.Cells(2, 8).Text = Math.Round(dblTaxAfterTDS * 0.6)
        If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = 0
        End If

        dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value) + _
                        Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value)

        If dblDueDateAmt < Math.Round(dblTaxAfterTDS) Then
            dblShort3 = Math.Round(dblTaxAfterTDS - dblDueDateAmt)
            ' This final check has no factor of 3, so a shortfall of 10000 here costs 100.
            dbl234C3 = (Math.Round(dblTaxAfterTDS - dblDueDateAmt) - Math.Round(dblTaxAfterTDS - dblDueDateAmt) Mod 100) * 0.01
        Else
            dblShort3 = 0
            dbl234C3 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1
        sprAdvanceTax_Sheet1.Cells(3, 7).Text = Math.Round(dblTaxAfterTDS)
        sprAdvanceTax_Sheet1.Cells(3, 8).Text = Math.Round(dblTaxAfterTDS)
        If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = 0
        End If

        ' Row 4 is filled only when it holds a positive payment. Otherwise its shortfall and
        ' interest are 0, columns 1 and 4 are left as they were, and columns 7 and 8 stay blank
        ' from the clearing loop.
        If Val(sprAdvanceTax_Sheet1.Cells(4, 3).Value) > 0 Then
            sprAdvanceTax_Sheet1.Cells(4, 1).Value = 1
            dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value) + _
                            Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(4, 3).Value)

            If dblDueDateAmt < Math.Round(dblTaxAfterTDS) Then
                dblShort4 = Math.Round(dblTaxAfterTDS - dblDueDateAmt)
                ' A shortfall remaining after all four payments is reported but never charged
                ' interest.
                dbl234C4 = 0
            Else
                dblShort4 = 0
                dbl234C4 = 0
            End If

            If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
            Else
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = 0
            End If

            sprAdvanceTax_Sheet1.Cells(4, 7).Text = Math.Round(dblTaxAfterTDS)
            sprAdvanceTax_Sheet1.Cells(4, 8).Text = Math.Round(dblTaxAfterTDS)
        Else
            dblShort4 = 0
            dbl234C4 = 0
        End If
        ' The totals computed here still hold the previous run's column 6 values, because the
        ' caller writes the new interest afterwards.
        CalculateAdvTaxSheetTotal()
    End Sub


    ''' <summary>
    ''' Five-row schedule in grid rows 0 to 4, with cumulative fractions 0.15, 0.45, 0.75 and 1
    ''' written to column 1. The first three shortfalls are charged 0.01 times 3 and the fourth
    ''' 0.01, each after truncating to whole hundreds. The fifth row reports a shortfall only.
    ''' </summary>
    Private Sub CalculateInterest234CCompnany(ByVal dblTaxAfterTDS As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double, ByRef dblShort3 As Double, ByRef dblShort4 As Double, ByRef dblShort5 As Double, _
                                          ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double, ByRef dbl234C4 As Double, ByRef dbl234C5 As Double)
        Dim dblDueDateAmt As Double = 0

        For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            sprAdvanceTax_Sheet1.Cells(i, 7).Text = ""
            sprAdvanceTax_Sheet1.Cells(i, 8).Text = ""
        Next

        ' Unlike the four-row method, the first installment here is read from row 0.
        dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value)

        ' Interest is triggered when the amount paid is below 0.12 of the base, but the shortfall
        ' is measured against 0.15. Example: with base 100000, a payment of 13000 triggers
        ' nothing, while 11000 gives a shortfall of 4000 and interest of 120.
        If dblDueDateAmt < Math.Round(dblTaxAfterTDS * 0.12) Then
            dblShort1 = Math.Round(dblTaxAfterTDS * 0.15 - dblDueDateAmt)
            dbl234C1 = (Math.Round(dblTaxAfterTDS * 0.15 - dblDueDateAmt) - Math.Round(dblTaxAfterTDS * 0.15 - dblDueDateAmt) Mod 100) * 0.01 * 3
        Else
            dblShort1 = 0
            dbl234C1 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(0, 1).Value = 0.15
        sprAdvanceTax_Sheet1.Cells(0, 7).Text = Math.Round(dblTaxAfterTDS)
        sprAdvanceTax_Sheet1.Cells(0, 8).Text = Math.Round(dblTaxAfterTDS * 0.15)
        If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
            sprAdvanceTax_Sheet1.Cells(0, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(0, 4).Value = 0
        End If

        dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value)

        ' Same pattern: falling below 0.36 of the base triggers the check, and 0.45 sets the
        ' shortfall.
        If dblDueDateAmt < Math.Round(dblTaxAfterTDS * 0.36) Then
            dblShort2 = Math.Round(dblTaxAfterTDS * 0.45 - dblDueDateAmt)
            dbl234C2 = (Math.Round(dblTaxAfterTDS * 0.45 - dblDueDateAmt) - Math.Round(dblTaxAfterTDS * 0.45 - dblDueDateAmt) Mod 100) * 0.01 * 3
        Else
            dblShort2 = 0
            dbl234C2 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.45
        sprAdvanceTax_Sheet1.Cells(1, 7).Text = Math.Round(dblTaxAfterTDS)
        sprAdvanceTax_Sheet1.Cells(1, 8).Text = Math.Round(dblTaxAfterTDS * 0.45)
        If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = 0
        End If

        dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + _
                        Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value)

        ' The third check uses 0.75 for both the trigger and the shortfall.
        If dblDueDateAmt < Math.Round(dblTaxAfterTDS * 0.75) Then
            dblShort3 = Math.Round(dblTaxAfterTDS * 0.75 - dblDueDateAmt)
            dbl234C3 = (Math.Round(dblTaxAfterTDS * 0.75 - dblDueDateAmt) - Math.Round(dblTaxAfterTDS * 0.75 - dblDueDateAmt) Mod 100) * 0.01 * 3
        Else
            dblShort3 = 0
            dbl234C3 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.75
        sprAdvanceTax_Sheet1.Cells(2, 7).Text = Math.Round(dblTaxAfterTDS)
        sprAdvanceTax_Sheet1.Cells(2, 8).Text = Math.Round(dblTaxAfterTDS * 0.75)
        If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = 0
        End If

        dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + _
                        Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value)

        ' From 2017-18, when txtTaxAftTDS is positive, this check measures the shortfall against
        ' that textbox instead of the passed base, while columns 7 and 8 still show the passed
        ' base. Example: textbox 80000, base 30000 and 50000 paid give a shortfall of 30000 and
        ' interest of 300.
        If strAY >= "2017-18" And Val(txtTaxAftTDS.Text) > 0 And dblDueDateAmt < Math.Round(Val(txtTaxAftTDS.Text)) Then
            dblShort4 = Math.Round(Val(txtTaxAftTDS.Text) - dblDueDateAmt)
            dbl234C4 = (Math.Round(Val(txtTaxAftTDS.Text) - dblDueDateAmt) - Math.Round(Val(txtTaxAftTDS.Text) - dblDueDateAmt) Mod 100) * 0.01
        ElseIf dblDueDateAmt < Math.Round(dblTaxAfterTDS) Then
            dblShort4 = Math.Round(dblTaxAfterTDS - dblDueDateAmt)
            dbl234C4 = (Math.Round(dblTaxAfterTDS - dblDueDateAmt) - Math.Round(dblTaxAfterTDS - dblDueDateAmt) Mod 100) * 0.01
        Else
            dblShort4 = 0
            dbl234C4 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1
        sprAdvanceTax_Sheet1.Cells(3, 7).Text = Math.Round(dblTaxAfterTDS)
        sprAdvanceTax_Sheet1.Cells(3, 8).Text = Math.Round(dblTaxAfterTDS)
        If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = 0
        End If

        ' As in the four-row method, this row is filled only for a positive fifth payment, and its
        ' shortfall carries no interest.
        If Val(sprAdvanceTax_Sheet1.Cells(4, 3).Value) > 0 Then
            sprAdvanceTax_Sheet1.Cells(4, 1).Value = 1
            dblDueDateAmt = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + _
                            Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(4, 3).Value)

            If dblDueDateAmt < Math.Round(dblTaxAfterTDS) Then
                dblShort5 = Math.Round(dblTaxAfterTDS - dblDueDateAmt)
                dbl234C5 = 0
            Else
                dblShort5 = 0
                dbl234C5 = 0
            End If

            If dblTaxAfterTDS > 0 And dblDueDateAmt >= 0 Then
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = Math.Round(dblDueDateAmt / dblTaxAfterTDS, 4)
            Else
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = 0
            End If

            sprAdvanceTax_Sheet1.Cells(4, 7).Text = Math.Round(dblTaxAfterTDS)
            sprAdvanceTax_Sheet1.Cells(4, 8).Text = Math.Round(dblTaxAfterTDS)
        Else
            dblShort5 = 0
            dbl234C5 = 0
        End If
        ' These totals are provisional until the caller writes the new columns 5 and 6.
        CalculateAdvTaxSheetTotal()
    End Sub


    ''' <summary>
    ''' Resets the four total textboxes and re-sums the grid. Column 3 goes into txtAdvTotalInstall
    ''' and txtAdvTax, and column 6 into txtAdvTotalInte and txt234C, so each pair ends equal.
    ''' </summary>
    Public Sub CalculateAdvTaxSheetTotal()
        txtAdvTotalInstall.Text = 0
        txtAdvTotalInte.Text = 0
        txt234C.Text = 0
        txtAdvTax.Text = 0
        ' Only the first NonEmptyRowCount rows are read, and Val turns blank cells into 0, so an
        ' empty grid leaves all four totals at 0. Example: payments of 10000 and 20000 with
        ' interest of 300 and 0 give totals of 30000 and 300.
        For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtAdvTotalInstall.Text = Val(txtAdvTotalInstall.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 3).Value)
            txtAdvTax.Text = Val(txtAdvTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 3).Value)
            txtAdvTotalInte.Text = Val(txtAdvTotalInte.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 6).Value)
            txt234C.Text = Val(txt234C.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 6).Value)
        Next
    End Sub


End Class
