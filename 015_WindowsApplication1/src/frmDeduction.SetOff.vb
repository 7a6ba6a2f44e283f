' Fills the current-year loss grids from the year's tax figures and sets off losses, once for the
' old regime and once for the new. Each method first zeroes the grid's working columns 2 to 4. It
' then reads every income head from row 0 of dtTaxDetails; the new-regime method also reads
' NewTaxRegimeInc. Zero or positive figures go into column 1 of the current-loss grid. Negative
' figures go either to a loss text box or, as positive amounts, into column 12 of sprBfLosses.
' Both methods read and change the shared fields dblPTSTCG15, dblPTSTCGApp, dblPTLTCG10,
' dblPTLTCG112A and dblPTLTCG20. Set-off is handed to SetOffCurrLosses or
' SetOffCurrLosses_NewRegime by row number: 2 for house property, 3 for business, 4 for other
' sources. dtTaxDetails must hold a row before either method is called.
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ' Set-off of the current year's losses (old and new regime) that frmDeduction calls on load and save:
    ' taken from 016's copy of frmDeduction, which holds them (015's copy does not).

    ' Columns of the Schedule 80-IAC and 80-LA grids (their headers in frmDeduction.4.Designer.vb).
    Const IascolDateIncorp As Integer = 0
    Const IascolNatureofBuss As Integer = 1
    Const IascolCertificateNo As Integer = 2
    Const IascolFirstAY As Integer = 3
    Const IascolDeductionOffered As Integer = 4
    ''' <summary>
    ''' The 80-LA indices start again at 0 because they address a separate grid. Neither method in
    ''' this file uses these constants.
    ''' </summary>
    Const Scol80LA_SubsecDeduc As Integer = 0
    Const Scol80LA_TypeofEntity As Integer = 1
    Const Scol80LA_TypeofIncome As Integer = 2
    Const Scol80LA_AuthoReig As Integer = 3
    Const Scol80LA_DateofRegist As Integer = 4
    Const Scol80LA_RegNo As Integer = 5
    Const Scol80LA_FirstAY As Integer = 6
    Const Scol80LA_DeductOffered As Integer = 7

    Private Sub DisplayAndSetOffCurrLoss()
        ' Any runtime error jumps to ErrHand, which logs and reports it and then leaves through
        ' ExitSub without rethrowing. The grids keep whatever was written before the failure.
        On Error GoTo ErrHand
        Dim i As Int16
        Dim dblOthRacing As Double

        ' Columns 2 to 4 of every non-empty row are reset first, so figures from an earlier call
        ' do not carry into this one. Column 1 is not reset here.
        For i = 0 To sprCurrLosses_Sheet1.NonEmptyRowCount - 1
            sprCurrLosses_Sheet1.Cells(i, 2).Value = 0
            sprCurrLosses_Sheet1.Cells(i, 3).Value = 0
            sprCurrLosses_Sheet1.Cells(i, 4).Value = 0
        Next

        ' Val of ToString turns a null or non-numeric field into 0, so an empty salary shows as 0.
        sprCurrLosses_Sheet1.Cells(0, 1).Text = Val(dtTaxDetails.Rows(0)("SalIncome").ToString)

        ' A negative house property figure goes to txtHPLoss for set-off further down, not into
        ' the grid. Zero or positive goes to row 1.
        If Val(dtTaxDetails.Rows(0)("HPIncome").ToString) < 0 Then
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

            ' A speculation loss is recorded in row 4 of sprBfLosses as a positive amount, and
            ' only when the flag cell at row 1, column 12 is True. For example, -15000 is written
            ' as 15000.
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
            ' When the specified profit is not a loss, its loss cell in row 14 is cleared to 0.
            sprBfLosses_Sheet1.Cells(14, 12).Text = 0
        End If

        If Val(dtTaxDetails.Rows(0)("STCG111A").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                ' Only for AY 2020-21, a negative dblPTSTCG15 is netted against this loss.
                ' Example: STCG111A -50000 and dblPTSTCG15 -80000 give 50000 < 80000, so row 8
                ' becomes 0 and dblPTSTCG15 becomes -50000 - (-80000) = 30000. Equal amounts
                ' simply write 0.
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
            ' A non-negative STCG111A resets dblPTSTCG15 to 0, so nothing from it is added into
            ' row 15 below.
            dblPTSTCG15 = 0
            sprCurrLosses_Sheet1.Cells(4, 1).Text = Val(dtTaxDetails.Rows(0)("STCG111A").ToString)
        End If
        If Val(dtTaxDetails.Rows(0)("STCG30").ToString) < 0 Then
            ' This head goes to sprBfLosses row 9 without checking the row 1 flag cell.
            sprBfLosses_Sheet1.Cells(9, 12).Text = -Val(dtTaxDetails.Rows(0)("STCG30").ToString)
        Else
            sprCurrLosses_Sheet1.Cells(5, 1).Text = Val(dtTaxDetails.Rows(0)("STCG30").ToString)
        End If

        If Val(dtTaxDetails.Rows(0)("STCGOther").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                ' This follows the same AY 2020-21 netting as STCG111A, using dblPTSTCGApp and row
                ' 10.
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
                ' This follows the same AY 2020-21 netting, using dblPTLTCG10 and row 11.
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
            ' A non-negative LTCG10 resets both dblPTLTCG10 and dblPTLTCG112A, so both drop out of
            ' the row 16 total.
            dblPTLTCG10 = 0
            dblPTLTCG112A = 0
            sprCurrLosses_Sheet1.Cells(7, 1).Text = Val(dtTaxDetails.Rows(0)("LTCG10").ToString)
        End If

        'LTCG20
        If Val(dtTaxDetails.Rows(0)("LTCG20").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                If strAY = "2020-21" Then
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
        ' Clubbed income is added to other-source income before the sign test. Example: OthIncome
        ' -30000 plus ClubbingIncome 10000 gives -20000, which goes to txtOtherLoss.
        dblOthRacing = Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)

        If Val(dtTaxDetails.Rows(0)("OthIncome").ToString) + dblOthRacing < 0 Then
            txtOtherLoss.Text = dtTaxDetails.Rows(0)("OthIncome") + dblOthRacing
        Else
            sprCurrLosses_Sheet1.Cells(9, 1).Text = Val(dtTaxDetails.Rows(0)("OthIncome").ToString) + dblOthRacing
        End If

        'RaceHorsesProfit

        If Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString) < 0 Then
            ' A race horse loss goes to row 13 of sprBfLosses as a positive amount, and its
            ' current-loss row 10 is set to 0.
            sprBfLosses_Sheet1.Cells(13, 12).Value = -Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
            sprCurrLosses_Sheet1.Cells(10, 1).Text = 0
        Else
            sprCurrLosses_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
        End If

        ' Row 15 takes the sum of the two short-term fields and row 16 the sum of the three
        ' long-term fields, as left by the branches above. For example, 30000 and 0 give 30000 in
        ' row 15.
        sprBfLosses_Sheet1.Cells(15, 12).Text = dblPTSTCG15 + dblPTSTCGApp
        sprBfLosses_Sheet1.Cells(16, 12).Text = dblPTLTCG10 + dblPTLTCG112A + dblPTLTCG20

        ' House property set-off runs here only under the old regime.
        If blnNewTaxRegime = False Then
            If Val(txtHPLoss.Text) < 0 Then
                ' From AY 2018-19 the house property loss passed on is capped at 200000. The
                ' string comparison orders these "yyyy-yy" years correctly. Example: -350000 in AY
                ' 2019-20 passes -200000, while -150000 passes unchanged.
                If strAY >= "2018-19" And Val(txtHPLoss.Text) < -200000 Then
                    SetOffCurrLosses(2, -200000)
                Else
                    SetOffCurrLosses(2, Val(txtHPLoss.Text))
                End If
            End If
        End If
        ' The handler is run directly with no sender or arguments, so its work falls after the
        ' house property set-off and before the business and other-source ones.
        txtDep_TextChanged(Nothing, Nothing)

        ' Business and other-source losses are set off in that order, each only when its text box
        ' holds a negative value.
        If Val(txtBussLoss.Text) < 0 Then
            SetOffCurrLosses(3, Val(txtBussLoss.Text))
        End If
        If Val(txtOtherLoss.Text) < 0 Then
            SetOffCurrLosses(4, Val(txtOtherLoss.Text))
        End If

        ' This copies column 5 of current-loss rows 1 to 11 into column 1 of sprPrevLossSetOff,
        ' shifted up one row. For example, current row 1 goes to previous-loss row 0, and row 11
        ' goes to row 10.
        For i = 1 To 11
            sprPrevLossSetOff_Sheet1.Cells(i - 1, 1).Value = sprCurrLosses_Sheet1.Cells(i, 5).Value
        Next
ExitSub:
        Exit Sub
ErrHand:
        Dim StrFuncName As String = "frmDeduction - DisplayAndSetOffCurrLoss()"
        ClsError.LogError(StrFuncName)
        ClsError.ReportErrors()
        Resume ExitSub
    End Sub

    Private Sub DisplayAndSetOffCurrLoss_NewRegime()
        ' On failure it logs, reports and exits through ExitHandler, leaving the new-regime grid
        ' partly filled.
        On Error GoTo ErrHandler
        Dim strSql As String
        Dim dt As DataTable
        Dim dblClubbingIncome As Double
        Dim lngCtr As Short
        Dim strFuncName As String

        ' The new-regime grid's columns 2 to 4 are zeroed first, as in the old-regime method.
        For lngCtr = 0 To sprCurrLossesNewRegime_Sheet1.NonEmptyRowCount - 1
            sprCurrLossesNewRegime_Sheet1.Cells.Item(lngCtr, 2).Value = 0
            sprCurrLossesNewRegime_Sheet1.Cells.Item(lngCtr, 3).Value = 0
            sprCurrLossesNewRegime_Sheet1.Cells.Item(lngCtr, 4).Value = 0
        Next

        ' The assessment year has its quotes doubled before it is placed in the SQL, and the
        ' assessee number is an integer turned to text.
        strSql = "select * from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dt = Connect.GetTable(strSql)
        ' Salary, house property and business figures for the new regime come from
        ' NewTaxRegimeInc, not dtTaxDetails. If no row is found, those grid cells are left as they
        ' were.
        If dt.Rows.Count > 0 Then
            sprCurrLossesNewRegime_Sheet1.Cells(0, 1).Text = Val(dt.Rows(0).Item("SalaryInc").ToString)
            If Val(dt.Rows(0).Item("HPInc").ToString) < 0 Then
                txtHPLoss1.Text = 0
            Else

                sprCurrLossesNewRegime_Sheet1.Cells(1, 1).Text = Val(dt.Rows(0).Item("HPInc").ToString)
            End If

            If Val(dt.Rows(0).Item("BPInc").ToString) < 0 Then
                txtBussLoss1.Text = Val(dt.Rows(0).Item("BPInc").ToString)
            Else
                sprCurrLossesNewRegime_Sheet1.Cells(2, 1).Text = Val(dt.Rows(0).Item("BPInc").ToString)
            End If
        End If

        ' From here on, the capital and speculative heads are read from dtTaxDetails and handled
        ' as in the old-regime method, but written into the new-regime grid.
        If Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                sprBfLosses_Sheet1.Cells(4, 12).Text = -Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString)
            End If
        Else
            sprCurrLossesNewRegime_Sheet1.Cells(3, 1).Text = Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString)
        End If


        If Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                sprBfLosses_Sheet1.Cells(14, 12).Text = -Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString)
            End If
        Else
            sprCurrLossesNewRegime_Sheet1.Cells(11, 1).Text = Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString)
        End If

        If Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                ' This uses the same AY 2020-21 netting against dblPTSTCG15 as the old-regime
                ' method. Because the field is shared, a value already changed by the old-regime
                ' method is what this netting sees.
                If strAY = "2020-21" Then
                    If (dblPTSTCG15 < 0) Then
                        If (-Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString) = -dblPTSTCG15) Then
                            sprBfLosses_Sheet1.Cells(8, 12).Text = 0
                        Else
                            If (-Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString) < -dblPTSTCG15) Then
                                sprBfLosses_Sheet1.Cells(8, 12).Text = 0
                                dblPTSTCG15 = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString) - dblPTSTCG15
                            Else
                                sprBfLosses_Sheet1.Cells(8, 12).Text = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString) - dblPTSTCG15
                            End If
                        End If
                    Else
                        sprBfLosses_Sheet1.Cells(8, 12).Text = -Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
                    End If
                Else
                    sprBfLosses_Sheet1.Cells(8, 12).Text = -Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
                End If

            End If
        Else
            dblPTSTCG15 = 0
            sprCurrLossesNewRegime_Sheet1.Cells(4, 1).Text = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)

        End If

        If Val(dtTaxDetails.Rows(0).Item("STCG30").ToString) < 0 Then
            sprCurrLossesNewRegime_Sheet1.Cells(5, 1).Text = Val(dtTaxDetails.Rows(0).Item("STCG30").ToString)
        End If


        If Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                If strAY = "2020-21" Then
                    If (dblPTSTCGApp < 0) Then
                        If (-Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString) = -dblPTSTCGApp) Then
                            sprBfLosses_Sheet1.Cells(10, 12).Text = 0
                        Else
                            If (-Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString) < -dblPTSTCGApp) Then
                                sprBfLosses_Sheet1.Cells(10, 12).Text = 0
                                dblPTSTCGApp = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString) - dblPTSTCGApp
                            Else
                                sprBfLosses_Sheet1.Cells(10, 12).Text = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString) - dblPTSTCGApp
                            End If
                        End If
                    Else
                        sprBfLosses_Sheet1.Cells(10, 12).Text = -Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString)
                    End If
                Else
                    sprBfLosses_Sheet1.Cells(10, 12).Text = -Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString)
                End If

            End If
        Else
            dblPTSTCGApp = 0
            sprCurrLossesNewRegime_Sheet1.Cells(6, 1).Text = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString)
        End If

        If Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                If strAY = "2020-21" Then
                    If (dblPTLTCG10 < 0) Then
                        If (-Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString) = -dblPTLTCG10) Then
                            sprBfLosses_Sheet1.Cells(11, 12).Text = 0
                        Else
                            If (-Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString) < -dblPTLTCG10) Then
                                sprBfLosses_Sheet1.Cells(11, 12).Text = 0
                                dblPTLTCG10 = Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString) - dblPTLTCG10
                            Else
                                sprBfLosses_Sheet1.Cells(11, 12).Text = Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString) - dblPTLTCG10
                            End If
                        End If
                    Else
                        sprBfLosses_Sheet1.Cells(11, 12).Text = -Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString)
                    End If
                Else
                    sprBfLosses_Sheet1.Cells(11, 12).Text = -Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString)
                End If
            End If
        Else
            dblPTLTCG10 = 0
            dblPTLTCG112A = 0
            sprCurrLossesNewRegime_Sheet1.Cells(7, 1).Text = Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString)
        End If

        If Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
                If strAY = "2020-21" Then
                    If (dblPTLTCG20 < 0) Then
                        If (-Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString) = -dblPTLTCG20) Then
                            sprBfLosses_Sheet1.Cells(12, 12).Text = 0
                        Else
                            If (-Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString) < -dblPTLTCG20) Then
                                sprBfLosses_Sheet1.Cells(12, 12).Text = 0
                                dblPTLTCG20 = Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString) - dblPTLTCG20
                            Else
                                sprBfLosses_Sheet1.Cells(12, 12).Text = Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString) - dblPTLTCG20
                            End If
                        End If
                    Else
                        sprBfLosses_Sheet1.Cells(12, 12).Text = -Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString)
                    End If
                Else
                    sprBfLosses_Sheet1.Cells(12, 12).Text = -Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString)
                End If

            End If
        Else
            dblPTLTCG20 = 0
            sprCurrLossesNewRegime_Sheet1.Cells(8, 1).Text = Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString)
        End If

        'Clubbed Income
        dblClubbingIncome = 0
        ' Clubbed income is again added to other-source income, this time taken from the
        ' NewTaxRegimeInc row.
        dblClubbingIncome = Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
        If Val(dt.Rows(0).Item("OSInc").ToString) + dblClubbingIncome < 0 Then
            txtOtherLoss1.Text = dt.Rows(0).Item("OSInc") + dblClubbingIncome
        Else
            sprCurrLossesNewRegime_Sheet1.Cells(9, 1).Text = Val(dt.Rows(0).Item("OSInc").ToString) + dblClubbingIncome
        End If

        ' Race horse handling is the same as under the old regime: a loss goes to sprBfLosses row
        ' 13 and current row 10 becomes 0.
        If Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString) < 0 Then
            sprBfLosses_Sheet1.Cells(13, 12).Value = -Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
            sprCurrLossesNewRegime_Sheet1.Cells(10, 1).Text = 0
        Else
            sprCurrLossesNewRegime_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
        End If

        ' Under the new regime the 200000 cap applies with no year check. Row 2 set-off is called
        ' on every run, even when the amount is zero or positive. Example: -250000 is passed as
        ' -200000.
        If Val(txtHPLoss1.Text) < 0 And Val(txtHPLoss1.Text) < -200000 Then
            SetOffCurrLosses_NewRegime(2, -200000)
        Else
            SetOffCurrLosses_NewRegime(2, Val(txtHPLoss1.Text))
        End If

        If Val(txtBussLoss.Text) < 0 Then
            SetOffCurrLosses_NewRegime(3, Val(txtBussLoss1.Text))
        End If
        If Val(txtOtherLoss.Text) < 0 Then
            SetOffCurrLosses_NewRegime(4, Val(txtOtherLoss1.Text))
        End If

        ' Totals are worked out only after all three set-off calls have run, so they include those
        ' results.
        CalculateTotalLoss_NewRegime()

ExitHandler:
        Exit Sub
ErrHandler:
        strFuncName = "frmDeduction - DisplayAndSetOffCurrLoss()"
        ClsError.LogError(strFuncName)
        ClsError.ReportErrors()
        Resume ExitHandler

    End Sub
End Class
