' Builds the new-regime current-loss grid from two sources: the NewTaxRegimeInc row fetched for
' the assessee and AY, and the first row of the form-level dtTaxDetails table. A non-negative head
' value goes into column 1 of that head's grid row. A negative value goes to a loss text box
' instead, or, when flag cell (1,12) of sprBfLosses is True, into column 12 of sprBfLosses as a
' positive amount. For AY "2020-21", several capital-gain losses are first netted against the
' form-level dblPT* fields, which are zeroed whenever their head is non-negative. Head losses are
' then passed to SetOffCurrLosses_NewRegime, and CalculateTotalLoss_NewRegime runs last so it sees
' every write made here.
Option Explicit On
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    Private Sub DisplayAndSetOffCurrLoss_NewRegime()
        ' Any runtime error jumps to ErrHandler, which logs and reports it and then leaves through
        ' ExitHandler, so cells already written stay as they are.
        On Error GoTo ErrHandler
        Dim strSql As String
        Dim dt As DataTable
        Dim dblClubbingIncome As Double
        Dim lngCtr As Short
        Dim strFuncName As String

        ' Columns 2 to 4 of each non-empty row are zeroed so amounts from an earlier run do not
        ' carry over; column 1 is not cleared here and is only overwritten for heads that are
        ' written below.
        For lngCtr = 0 To sprCurrLossesNewRegime_Sheet1.NonEmptyRowCount - 1
            sprCurrLossesNewRegime_Sheet1.Cells.Item(lngCtr, 2).Value = 0
            sprCurrLossesNewRegime_Sheet1.Cells.Item(lngCtr, 3).Value = 0
            sprCurrLossesNewRegime_Sheet1.Cells.Item(lngCtr, 4).Value = 0
        Next

        ' Single quotes in the AY are doubled so the SQL literal stays intact; the assessee number
        ' is appended as-is.
        strSql = "select * from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dt = Connect.GetTable(strSql)
        ' Salary, HP and BP figures are copied only when a matching row exists; Val turns a blank
        ' or non-numeric field into 0.
        If dt.Rows.Count > 0 Then
            sprCurrLossesNewRegime_Sheet1.Cells(0, 1).Text = Val(dt.Rows(0).Item("SalaryInc").ToString)
            ' A negative HP figure puts 0 in txtHPLoss1 and leaves grid row 1 untouched, so the HP
            ' set-off call further down then receives 0.
            If Val(dt.Rows(0).Item("HPInc").ToString) < 0 Then
                txtHPLoss1.Text = 0
            Else

                sprCurrLossesNewRegime_Sheet1.Cells(1, 1).Text = Val(dt.Rows(0).Item("HPInc").ToString)
            End If

            ' A negative BP figure is kept negative in txtBussLoss1 for the business set-off call,
            ' and grid row 2 is not written.
            If Val(dt.Rows(0).Item("BPInc").ToString) < 0 Then
                txtBussLoss1.Text = Val(dt.Rows(0).Item("BPInc").ToString)
            Else
                sprCurrLossesNewRegime_Sheet1.Cells(2, 1).Text = Val(dt.Rows(0).Item("BPInc").ToString)
            End If
        End If

        ' Negative heads are stored as positive amounts in the brought-forward grid only when flag
        ' cell (1,12) is True; for example, SpeculationProfit -5000 writes 5000 to row 4.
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

        ' For AY "2020-21" with dblPTSTCG15 negative, the loss is netted against it. With STCG111A
        ' -3000 and dblPTSTCG15 -5000, 3000 < 5000, so the cell gets 0 and dblPTSTCG15 becomes
        ' 2000. With STCG111A -8000, the cell gets -8000 - (-5000) = -3000.
        If Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString) < 0 Then
            If sprBfLosses_Sheet1.Cells(1, 12).Value = True Then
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
            ' A non-negative STCG111A clears dblPTSTCG15 so that no netting against it remains for
            ' later code.
            dblPTSTCG15 = 0
            sprCurrLossesNewRegime_Sheet1.Cells(4, 1).Text = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)

        End If

        ' STCG30 is written to row 5 only when negative, and as a negative value; a zero or
        ' positive STCG30 leaves row 5 as it was.
        If Val(dtTaxDetails.Rows(0).Item("STCG30").ToString) < 0 Then
            sprCurrLossesNewRegime_Sheet1.Cells(5, 1).Text = Val(dtTaxDetails.Rows(0).Item("STCG30").ToString)
        End If


        ' Uses the same netting as STCG111A, but with dblPTSTCGApp and brought-forward row 10.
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

        ' Uses the same netting with dblPTLTCG10 and brought-forward row 11; the non-negative
        ' branch also zeroes dblPTLTCG112A.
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

        ' Uses the same netting with dblPTLTCG20 and brought-forward row 12.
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
        ' Clubbing income is added to OSInc before the sign test; for example, OSInc -4000 plus
        ' clubbing 1500 puts -2500 in txtOtherLoss1, while OSInc 4000 puts 5500 in row 9.
        dblClubbingIncome = Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
        If Val(dt.Rows(0).Item("OSInc").ToString) + dblClubbingIncome < 0 Then
            txtOtherLoss1.Text = dt.Rows(0).Item("OSInc") + dblClubbingIncome
        Else
            sprCurrLossesNewRegime_Sheet1.Cells(9, 1).Text = Val(dt.Rows(0).Item("OSInc").ToString) + dblClubbingIncome
        End If

        ' Unlike the other heads, a race-horse loss is written to brought-forward row 13 without
        ' checking flag cell (1,12), and grid row 10 is set to 0.
        If Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString) < 0 Then
            sprBfLosses_Sheet1.Cells(13, 12).Value = -Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
            sprCurrLossesNewRegime_Sheet1.Cells(10, 1).Text = 0
        Else
            sprCurrLossesNewRegime_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
        End If

        ' The HP loss passed to head 2 is limited to -200000; for example, -350000 passes -200000,
        ' while -150000 or any non-negative value passes unchanged.
        If Val(txtHPLoss1.Text) < 0 And Val(txtHPLoss1.Text) < -200000 Then
            SetOffCurrLosses_NewRegime(2, -200000)
        Else
            SetOffCurrLosses_NewRegime(2, Val(txtHPLoss1.Text))
        End If

        ' Business and other-source set-offs run only when txtBussLoss or txtOtherLoss holds a
        ' negative value, but the amounts passed come from txtBussLoss1 and txtOtherLoss1, which
        ' were filled above.
        If Val(txtBussLoss.Text) < 0 Then
            SetOffCurrLosses_NewRegime(3, Val(txtBussLoss1.Text))
        End If
        If Val(txtOtherLoss.Text) < 0 Then
            SetOffCurrLosses_NewRegime(4, Val(txtOtherLoss1.Text))
        End If

        ' Totals are computed after every head and set-off has been written so that they reflect
        ' the final grid.
        CalculateTotalLoss_NewRegime()

ExitHandler:
        Exit Sub
ErrHandler:
        ' The logged name identifies where the error came from in the error log.
        strFuncName = "frmDeduction - DisplayAndSetOffCurrLoss()"
        ClsError.LogError(strFuncName)
        ClsError.ReportErrors()
        Resume ExitHandler

    End Sub

End Class
