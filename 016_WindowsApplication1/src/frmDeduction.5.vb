' Fills and totals the deduction and loss grids of the deduction form from the tax details row and
' from user entries. TotDedCal sums the amounts claimed in the deduction grid and, from assessment
' year 2021-22, the part still allowed under the new regime. ReSetOffLosses recomputes losses: it
' clears the brought-forward set-off column, runs DisplayAndSetOffCurrLoss, then for individuals
' and HUFs from 2021-22 runs the new-regime variant. DisplayAndSetOffCurrLoss splits each income
' head of dtTaxDetails row 0 into profits and losses, sets off current losses and copies the
' results into the previous-loss set-off grid. OtherInfoCombo sets up column 4 of a deduction row
' by section code.
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both totals are rebuilt from zero on each call, so the method can run again after any grid
    ''' edit without counting an amount twice.
    ''' </summary>
    Private Sub TotDedCal()
        Dim x As Int16
        txtDeductibleAmtTotal.Text = 0
        txtNewTaxRegime.Text = 0

        ' NonEmptyRowCount bounds the loop, so rows after the last filled one are skipped; for an
        ' empty grid the range is 0 To -1 and both totals stay 0.
        For x = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(x, 3).Value)
            ' The assessment year is compared as a string; because every value has the "YYYY-YY"
            ' form, text order matches year order, e.g. "2022-23" >= "2021-22" is true and
            ' "2020-21" is not. Only the three sections named in column 0 add to the new-regime
            ' total, while every row adds to the overall total.
            If strAY >= "2021-22" And (sprDeduction_Sheet1.Cells(x, 0).Text = "80CCD(2) - Employer Contribution to New Pension Scheme" Or sprDeduction_Sheet1.Cells(x, 0).Text = "80LA(1A) - Certain Income Of International Financial Services Centre" Or sprDeduction_Sheet1.Cells(x, 0).Text = "80JJAA - Deduction for additional wages") Then
                txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprDeduction_Sheet1.Cells(x, 3).Value)
            End If
        Next
    End Sub

    Public Sub ReSetOffLosses()
        Dim x As Int16

        ' Rows 2 through 13 of the set-off column are cleared so figures from an earlier run don't
        ' linger; rows 15 and 16 are rewritten on every run of DisplayAndSetOffCurrLoss.
        For x = 2 To 13
            sprBfLosses_Sheet1.Cells(x, 12).Value = ""
        Next x

        ' The old-regime set-off always runs first, and the new-regime pass follows only for
        ' individuals and HUFs from 2021-22.
        DisplayAndSetOffCurrLoss()

        If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
            DisplayAndSetOffCurrLoss_NewRegime()
        End If

    End Sub
    ''' <summary>
    ''' strCode is the section code and intR the deduction grid row; column 4 gets a dropdown whose
    ''' list depends on the section and, for 80D, on the row's column 1 description.
    ''' </summary>
    Private Sub OtherInfoCombo(ByVal strCode As String, ByVal intR As Int16)
        Dim cb As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ct As New FarPoint.Win.Spread.CellType.TextCellType()

        cb.ListWidth = 0
        cb.MaxDrop = 20

        ' With Editable off, users can only pick a list entry in column 4, not type free text.
        cb.Editable = False
        Select Case strCode
            Case "80D"
                Select Case sprDeduction_Sheet1.Cells(intR, 1).Text
                    Case "Medical Expenditure"
                        cb.Editable = False
                        ' Medical expenditure rows get a three-entry list; the default comes from
                        ' blnSeniorCitizen, with the combined self, family and parents entry for
                        ' senior citizens.
                        cb.Items = {"Self(Senior citizen) and family", "Parents(Senior citizen)", "Self(Senior citizen) and family (Senior citizen) including senior citizen parents"}
                        sprDeduction_Sheet1.Cells(intR, 4).CellType = cb
                        If blnSeniorCitizen = True Then
                            sprDeduction_Sheet1.Cells(intR, 4).Text = "Self(Senior citizen) and family (Senior citizen) including senior citizen parents"
                        Else
                            sprDeduction_Sheet1.Cells(intR, 4).Text = "Self(Senior citizen) and family"
                        End If
                    ' This branch sets no default choice, unlike the other 80D cases.
                    Case "Preventive Health CheckUp"
                        cb.Items = {"Self and family", "Parent", "Self and family and Parents"}
                        sprDeduction_Sheet1.Cells(intR, 4).CellType = cb
                    Case Else
                        ' Any other 80D description gets the seven-entry list, defaulting to the
                        ' senior or non-senior self-and-family entry.
                        cb.Items = {"Self and Family", "Self (Senior citizen) and Family", "Parents", "Parents (Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents"}
                        sprDeduction_Sheet1.Cells(intR, 4).CellType = cb
                        If blnSeniorCitizen = True Then
                            sprDeduction_Sheet1.Cells(intR, 4).Text = "Self (Senior citizen) and Family"
                        Else
                            sprDeduction_Sheet1.Cells(intR, 4).Text = "Self and Family"
                        End If
                End Select
            Case "80DDB"
                ' From AY 2019-20 the list has two entries, without the super senior one; earlier
                ' years offer three. Both defaults follow blnSeniorCitizen.
                If strAY >= "2019-20" Then
                    cb.Items = {"Self or dependent", "Senior Citizen - Self or dependent"}
                    sprDeduction_Sheet1.Cells(intR, 4).CellType = cb
                    If blnSeniorCitizen = True Then
                        sprDeduction_Sheet1.Cells(intR, 4).Text = "Senior Citizen - Self or dependent"
                    Else
                        sprDeduction_Sheet1.Cells(intR, 4).Text = "Self or dependen"
                    End If
                Else
                    cb.Items = {"Self or dependent", "Senior Citizen - Self or dependent", "Super Senior Citizen - Self or dependent"}
                    sprDeduction_Sheet1.Cells(intR, 4).CellType = cb
                    If blnSeniorCitizen = True Then
                        sprDeduction_Sheet1.Cells(intR, 4).Text = "Senior Citizen - Self or dependent"
                    Else
                        sprDeduction_Sheet1.Cells(intR, 4).Text = "Self or dependen"
                    End If
                End If
            Case "80P"
                ' 80P rows list the sub-clauses of 80P(2) with no default selection.
                cb.Items = {"Sec.80P(2)(a)(i) Banking/Credit Facilities to its members", "Sec.80P(2)(a)(ii) Cottage Industry", "Sec.80P(2)(a)(iii) Marketing of Agricultural produce grown by its members", "Sec.80P(2)(a)(iv) Purchase of Agricultural Implements, seeds, livestocks or other articles intended for agriculture for the purpose of supplying to its members.", "Sec.80P(2)(a)(v) Processing , without the aid of power, of the agricultural Produce of its members.", "Sec.80P(2)(a)(vi) Collective disposal of Labour of its members", "Sec.80P(2)(a)(vii) Fishing or allied activities for the purpose of supplying to its members.", "Sec.80P(2)(b)Primary cooperative society enagaged in supplying Milk, oilseeds, fruits or vegetables raised or grown by its members to Federal cooperative society enagaged in supplying Milk, oilseeds, fruits or vegetables/Government or local authority/Government Company / corporation established by or under a Central, State or Provincial Act", "Sec.80P(2)(c)(i)Consumer Cooperative Society Other than specified in 80P(2a) or 80P(2b)", "Sec.80P(2)(c)(ii)Other Cooperative Society engaged in activities Other than specified in 80P(2a) or 80P(2b)", "Sec.80P(2)(d)Interest/Dividend from Investment in other co-operative society", "Sec.80P(2)(e)Income from Letting of godowns / warehouses for storage, processing / facilitating the marketing of commodities", "Sec.80P(2)(f)Others"}
                sprDeduction_Sheet1.Cells(intR, 4).CellType = cb
            Case Else
                ' Sections without a dropdown make column 1 a plain text cell instead; the
                ' description is read before the cell type is replaced and written back
                ' afterwards, so the row keeps its text.
                Dim strDesc As String = CStr(sprDeduction_Sheet1.Cells(intR, 1).Value)
                sprDeduction_Sheet1.Cells(intR, 1).CellType = ct
                sprDeduction_Sheet1.Cells(intR, 1).Text = strDesc
        End Select
    End Sub

    ''' <summary>
    ''' Each head of dtTaxDetails row 0 is tested by sign: a non-negative amount goes into column 1
    ''' of its current-loss row, while a loss goes into a loss textbox or, as a positive figure,
    ''' into column 12 of the brought-forward grid. The dblPT module fields are read and updated
    ''' here and keep their values between calls.
    ''' </summary>
    Private Sub DisplayAndSetOffCurrLoss()
        ' Any runtime error jumps to ErrHand, so a bad value aborts the remaining set-off steps
        ' instead of reaching the caller.
        On Error GoTo ErrHand
        Dim i As Int16
        Dim dblOthRacing As Double

        ' Columns 2 to 4 of every filled current-loss row are zeroed so set-off figures from an
        ' earlier run don't add to the new ones.
        For i = 0 To sprCurrLosses_Sheet1.NonEmptyRowCount - 1
            sprCurrLosses_Sheet1.Cells(i, 2).Value = 0
            sprCurrLosses_Sheet1.Cells(i, 3).Value = 0
            sprCurrLosses_Sheet1.Cells(i, 4).Value = 0
        Next

        ' Salary is copied without a sign check, so a negative salary lands in row 0 unchanged.
        sprCurrLosses_Sheet1.Cells(0, 1).Text = Val(dtTaxDetails.Rows(0)("SalIncome").ToString)

        If Val(dtTaxDetails.Rows(0)("HPIncome").ToString) < 0 Then
            ' House property and business losses are held in txtHPLoss and txtBussLoss for the
            ' set-off step further down rather than in the grid.
            txtHPLoss.Text = Val(dtTaxDetails.Rows(0)("HPIncome").ToString)
        Else
            sprCurrLosses_Sheet1.Cells(1, 1).Text = Val(dtTaxDetails.Rows(0)("HPIncome").ToString)
        End If
        If Val(dtTaxDetails.Rows(0)("BussIncome").ToString) < 0 Then
            txtBussLoss.Text = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
        Else
            sprCurrLosses_Sheet1.Cells(2, 1).Text = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
        End If
        If Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString) < 0 Then

            ' Cell (1,12) acts as a flag: only when its value is True are speculation,
            ' specified-business and the gated capital losses recorded, negated to positive, e.g.
            ' SpeculationProfit -40000 writes 40000 to row 4.
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                sprBfLosses_Sheet1.Cells(4, 12).Text = -Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString)
            End If
        Else
            sprCurrLosses_Sheet1.Cells(3, 1).Text = Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString)
        End If
        If Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                sprBfLosses_Sheet1.Cells(14, 12).Text = -Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString)
            End If
        Else
            sprCurrLosses_Sheet1.Cells(11, 1).Text = Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString)
            ' A non-negative specified profit also zeroes row 14, so an earlier loss figure
            ' doesn't stay there.
            sprBfLosses_Sheet1.Cells(14, 12).Text = 0
        End If

        If Val(dtTaxDetails.Rows(0)("STCG111A").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                ' For AY 2020-21 only, a negative dblPTSTCG15 is compared with the loss by size:
                ' equal amounts leave row 8 at 0; a smaller loss leaves row 8 at 0 and replaces
                ' dblPTSTCG15 with the income minus its old value; otherwise row 8 gets income
                ' minus dblPTSTCG15, e.g. -500 and -300 give -200. Other years write the loss as a
                ' positive figure.
                If strAY = "2020-21" Then
                    If dblPTSTCG15 < 0 Then
                        If -Val(dtTaxDetails.Rows(0)("STCG111A").ToString) = -dblPTSTCG15 Then
                            sprBfLosses_Sheet1.Cells(8, 12).Text = 0
                        Else
                            If -Val(dtTaxDetails.Rows(0)("STCG111A").ToString) < -dblPTSTCG15 Then
                                sprBfLosses_Sheet1.Cells(8, 12).Text = 0
                                dblPTSTCG15 = Val(dtTaxDetails.Rows(0)("STCG111A").ToString) - dblPTSTCG15
                            Else
                                sprBfLosses_Sheet1.Cells(8, 12).Text = Val(dtTaxDetails.Rows(0)("STCG111A").ToString) - dblPTSTCG15
                            End If
                        End If
                    Else
                        sprBfLosses_Sheet1.Cells(8, 12).Text = -Val(dtTaxDetails.Rows(0)("STCG111A").ToString)
                    End If
                Else
                    sprBfLosses_Sheet1.Cells(8, 12).Text = -Val(dtTaxDetails.Rows(0)("STCG111A").ToString)
                End If
            End If
        Else
            ' A non-negative STCG111A clears dblPTSTCG15, so the short-term total written to row
            ' 15 later leaves it out.
            dblPTSTCG15 = 0
            sprCurrLosses_Sheet1.Cells(4, 1).Text = Val(dtTaxDetails.Rows(0)("STCG111A").ToString)
        End If
        If Val(dtTaxDetails.Rows(0)("STCG30").ToString) < 0 Then
            ' STCG30 losses skip the flag check in cell (1,12) and are always written to row 9.
            sprBfLosses_Sheet1.Cells(9, 12).Text = -Val(dtTaxDetails.Rows(0)("STCG30").ToString)
        Else
            sprCurrLosses_Sheet1.Cells(5, 1).Text = Val(dtTaxDetails.Rows(0)("STCG30").ToString)
        End If

        If Val(dtTaxDetails.Rows(0)("STCGOther").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                ' Same pattern as STCG111A, using dblPTSTCGApp and row 10.
                If strAY = "2020-21" Then
                    If dblPTSTCGApp < 0 Then
                        If -Val(dtTaxDetails.Rows(0)("STCGOther").ToString) = -dblPTSTCGApp Then
                            sprBfLosses_Sheet1.Cells(10, 12).Text = 0
                        Else
                            If -Val(dtTaxDetails.Rows(0)("STCGOther").ToString) < -dblPTSTCGApp Then
                                sprBfLosses_Sheet1.Cells(10, 12).Text = 0
                                dblPTSTCGApp = Val(dtTaxDetails.Rows(0)("STCGOther").ToString) - dblPTSTCGApp
                            Else
                                sprBfLosses_Sheet1.Cells(10, 12).Text = Val(dtTaxDetails.Rows(0)("STCGOther").ToString) - dblPTSTCGApp
                            End If
                        End If
                    Else
                        sprBfLosses_Sheet1.Cells(10, 12).Text = -Val(dtTaxDetails.Rows(0)("STCGOther").ToString)
                    End If
                Else
                    sprBfLosses_Sheet1.Cells(10, 12).Text = -Val(dtTaxDetails.Rows(0)("STCGOther").ToString)
                End If

            End If
        Else
            dblPTSTCGApp = 0
            sprCurrLosses_Sheet1.Cells(6, 1).Text = Val(dtTaxDetails.Rows(0)("STCGOther").ToString)
        End If

        If Val(dtTaxDetails.Rows(0)("LTCG10").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                ' Same pattern for LTCG10, using dblPTLTCG10 and row 11.
                If strAY = "2020-21" Then
                    If dblPTLTCG10 < 0 Then
                        If -Val(dtTaxDetails.Rows(0)("LTCG10").ToString) = -dblPTLTCG10 Then
                            sprBfLosses_Sheet1.Cells(11, 12).Text = 0
                        Else
                            If -Val(dtTaxDetails.Rows(0)("LTCG10").ToString) < -dblPTLTCG10 Then
                                sprBfLosses_Sheet1.Cells(11, 12).Text = 0
                                dblPTLTCG10 = Val(dtTaxDetails.Rows(0)("LTCG10").ToString) - dblPTLTCG10
                            Else
                                sprBfLosses_Sheet1.Cells(11, 12).Text = Val(dtTaxDetails.Rows(0)("LTCG10").ToString) - dblPTLTCG10
                            End If
                        End If
                    Else
                        sprBfLosses_Sheet1.Cells(11, 12).Text = -Val(dtTaxDetails.Rows(0)("LTCG10").ToString)
                    End If
                Else
                    sprBfLosses_Sheet1.Cells(11, 12).Text = -Val(dtTaxDetails.Rows(0)("LTCG10").ToString)
                End If

            End If
        Else
            ' A non-negative LTCG10 clears dblPTLTCG112A as well as dblPTLTCG10, so both drop out
            ' of the long-term total in row 16.
            dblPTLTCG10 = 0
            dblPTLTCG112A = 0
            sprCurrLosses_Sheet1.Cells(7, 1).Text = Val(dtTaxDetails.Rows(0)("LTCG10").ToString)
        End If

        'LTCG20
        If Val(dtTaxDetails.Rows(0)("LTCG20").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                If strAY = "2020-21" Then
                    ' Same shape as the other heads, except that when the loss is smaller
                    ' dblPTLTCG20 is replaced by the LTCG20 income itself rather than by a
                    ' difference.
                    If dblPTLTCG20 < 0 Then
                        If -Val(dtTaxDetails.Rows(0)("LTCG20").ToString) = -dblPTLTCG20 Then
                            sprBfLosses_Sheet1.Cells(12, 12).Text = 0
                        Else
                            If -Val(dtTaxDetails.Rows(0)("LTCG20").ToString) < -dblPTLTCG20 Then
                                sprBfLosses_Sheet1.Cells(12, 12).Text = 0
                                dblPTLTCG20 = Val(dtTaxDetails.Rows(0)("LTCG20").ToString)
                            Else
                                sprBfLosses_Sheet1.Cells(12, 12).Text = Val(dtTaxDetails.Rows(0)("LTCG20").ToString) - dblPTLTCG20
                            End If
                        End If
                    Else
                        sprBfLosses_Sheet1.Cells(12, 12).Text = -Val(dtTaxDetails.Rows(0)("LTCG20").ToString)
                    End If
                Else
                    sprBfLosses_Sheet1.Cells(12, 12).Text = -Val(dtTaxDetails.Rows(0)("LTCG20").ToString)
                End If

            End If
        Else
            dblPTLTCG20 = 0
            sprCurrLosses_Sheet1.Cells(8, 1).Text = Val(dtTaxDetails.Rows(0)("LTCG20").ToString)
        End If

        dblOthRacing = 0
        ' Clubbing income joins other income before the sign test, e.g. OthIncome -30000 with
        ' ClubbingIncome 10000 puts -20000 in txtOtherLoss, while -5000 with 10000 puts 5000 in
        ' row 9.
        dblOthRacing = Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)

        If Val(dtTaxDetails.Rows(0)("OthIncome").ToString) + dblOthRacing < 0 Then
            txtOtherLoss.Text = dtTaxDetails.Rows(0)("OthIncome") + dblOthRacing
        Else
            sprCurrLosses_Sheet1.Cells(9, 1).Text = Val(dtTaxDetails.Rows(0)("OthIncome").ToString) + dblOthRacing
        End If

        'RaceHorsesProfit

        If Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString) < 0 Then
            ' A race-horse loss goes to brought-forward row 13 as a positive amount without the
            ' flag check, and current-loss row 10 is forced to 0.
            sprBfLosses_Sheet1.Cells(13, 12).Value = -Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
            sprCurrLosses_Sheet1.Cells(10, 1).Text = 0
        Else
            sprCurrLosses_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
        End If

        ' Rows 15 and 16 take the short-term and long-term dblPT sums as they stand after the
        ' branches above, so AY 2020-21 adjustments and zero resets are included.
        sprBfLosses_Sheet1.Cells(15, 12).Text = dblPTSTCG15 + dblPTSTCGApp
        sprBfLosses_Sheet1.Cells(16, 12).Text = dblPTLTCG10 + dblPTLTCG112A + dblPTLTCG20

        ' House property loss is set off only under the old regime; from AY 2018-19 at most 200000
        ' is passed, e.g. -350000 is sent as -200000 while -150000 goes unchanged. Earlier years
        ' pass the full loss.
        If blnNewTaxRegime = False Then
            If Val(txtHPLoss.Text) < 0 Then
                If strAY >= "2018-19" And Val(txtHPLoss.Text) < -200000 Then
                    SetOffCurrLosses(2, -200000)
                Else
                    SetOffCurrLosses(2, Val(txtHPLoss.Text))
                End If
            End If
        End If
        ' The txtDep_TextChanged handler is invoked directly, with no sender or arguments, between
        ' the house property and business set-offs.
        txtDep_TextChanged(Nothing, Nothing)

        ' Business and other-source losses follow house property in that order, passed as codes 3
        ' and 4 beside 2 for house property.
        If Val(txtBussLoss.Text) < 0 Then
            SetOffCurrLosses(3, Val(txtBussLoss.Text))
        End If
        If Val(txtOtherLoss.Text) < 0 Then
            SetOffCurrLosses(4, Val(txtOtherLoss.Text))
        End If

        ' Current-loss rows 1 to 11, column 5, are copied one row up into previous-loss set-off
        ' rows 0 to 10, column 1; salary row 0 is not copied.
        For i = 1 To 11
            sprPrevLossSetOff_Sheet1.Cells(i - 1, 1).Value = sprCurrLosses_Sheet1.Cells(i, 5).Value
        Next
ExitSub:
        Exit Sub
ErrHand:
        ' The method name labels the entry in the error log; Resume ExitSub clears the error and
        ' leaves the method normally.
        Dim StrFuncName As String = "frmDeduction - DisplayAndSetOffCurrLoss()"
        ClsError.LogError(StrFuncName)
        ClsError.ReportErrors()
        Resume ExitSub
    End Sub

End Class
