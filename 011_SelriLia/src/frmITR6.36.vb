' Keeps the return form's derived tax totals in step with user input, and fills a printable
' acknowledgement report from the form's values. Each TextChanged handler recomputes a total with
' Val, so a blank or non-numeric box counts as zero. Writing a result into another text box fires
' that box's own handler, which forms chains such as net tax liability to aggregate liability, or
' TCS total to TCS paid to total taxes paid. Two grids grow by one row when the user advances
' forward, and one of them feeds income category totals. PopulateNonERetAck reads the finished
' totals, so it relies on these handlers having already run.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes total relief and net tax liability. Net is tax payable minus this relief, floored
    ''' at zero: payable 5000 with relief 6000 gives 0, and with relief 2000 gives 3000. Setting net
    ''' liability fires its handler, which refreshes aggregate liability.
    ''' </summary>
    Private Sub txtRelief91_TextChanged(sender As Object, e As EventArgs) Handles txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)

        If (Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)
        End If

    End Sub

    ''' <summary>
    ''' The three interest handlers share one formula, so editing any component refreshes the total.
    ''' The new total then flows on to aggregate liability through txtTotalInterest_TextChanged.
    ''' </summary>
    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234A.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    Private Sub txtInt234B_TextChanged(sender As Object, e As EventArgs) Handles txtInt234B.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    Private Sub txtInt234C_TextChanged(sender As Object, e As EventArgs) Handles txtInt234C.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    ''' <summary>
    ''' Applies the same floor-at-zero rule as the relief handler, so the net figure stays current
    ''' whichever of the two inputs changes.
    ''' </summary>
    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable115JD.TextChanged

        If (Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)
        End If

    End Sub

    ''' <summary>
    ''' Aggregate liability is net tax plus total interest, and the two handlers here keep it
    ''' current whichever side changed.
    ''' </summary>
    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtNetTaxLiability.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtTotalInterest_TextChanged(sender As Object, e As EventArgs) Handles txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    ''' <summary>
    ''' When the Advance event signals forward movement, one row is appended so entry can continue
    ''' without a fixed row count.
    ''' </summary>
    Private Sub sprBP1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBP1.Advance
        If e.AdvanceNext = True Then
            sprBP1_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Copies the TCS total into TCS paid as a number. That assignment fires txtTCSPaid_TextChanged
    ''' and so also updates total taxes paid.
    ''' </summary>
    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ''' <summary>
    ''' Writes form values into the report held in ReportToPreview. Because of On Error Resume Next,
    ''' a failing call such as a missing report object skips to the next statement instead of
    ''' stopping the fill.
    ''' </summary>
    Private Sub PopulateNonERetAck()
        On Error Resume Next
        putValues(ReportToPreview, txtAssesseeName.Text, 31, "txtL", 1)
        putValues(ReportToPreview, txtPAN.Text, 10, "txtP", 1)

        ' Date of birth is written only when it parses, with slashes stripped so the digits fill
        ' the 8-slot field.
        If IsDate(mskDOB.Text) = True Then
            putValues(ReportToPreview, mskDOB.Text.Replace("/", ""), 8, "txtD", 1)
        End If
        SetCrText(ReportToPreview, "txtIncTaxWardCirlce", txtAssDesignation.Text)
        putValues(ReportToPreview, txtAddress1.Text, 24, "txtA", 1)
        putValues(ReportToPreview, txtAddress2.Text, 22, "txtB", 1)
        putValues(ReportToPreview, txtAddress3.Text, 24, "txtC", 1)
        putValues(ReportToPreview, txtCity.Text, 22, "txtE", 1)
        putValues(ReportToPreview, cboState.Text, 24, "txtG", 1)
        putValues(ReportToPreview, cboCountry.Text, 9, "txtz", 1)

        putValues(ReportToPreview, txtPIN.Text, 6, "txtH", 1)

        ' Matches on the combo's full text and unsuppresses exactly one return-type marker. Any
        ' other text leaves all markers in their current state.
        Select Case cboReturnCode.Text
            Case "11-On or Before due date-139(1)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic8").ObjectFormat.EnableSuppress = False
            Case "12-After due date-139(4)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic9").ObjectFormat.EnableSuppress = False
            Case "13-In Response to Notice-u/s 142(1)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic16").ObjectFormat.EnableSuppress = False
            Case "14-In Response to Notice-u/s 148"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic11").ObjectFormat.EnableSuppress = False
            Case "16-Response to Notice-u/s 153C r/w153A"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic13").ObjectFormat.EnableSuppress = False
            Case "17-Revised Return-139(5)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic10").ObjectFormat.EnableSuppress = False
            Case "18-Response to Notice-u/s 139(9)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic12").ObjectFormat.EnableSuppress = False
            Case "19-Modified Return-92CD"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic81").ObjectFormat.EnableSuppress = False
        End Select
        ' For signed amounts, a separate sign object is shown only when the value is negative. The
        ' start argument is 12 minus the text length plus 1: "4500" gives 9, so four characters
        ' end at slot 12, and a negative text's length includes its minus sign. Blank input prints
        ' "0" at slot 12.
        If txtGrossTotalIncome.Text <> "" Then
            If Val(txtGrossTotalIncome.Text) >= 0 Then
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign1").ObjectFormat.EnableSuppress = True
            ElseIf Val(txtGrossTotalIncome.Text) < 0 Then
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign1").ObjectFormat.EnableSuppress = False
            End If
            putValues(ReportToPreview, txtGrossTotalIncome.Text, 12, "txtI", 12 - txtGrossTotalIncome.Text.Length + 1)
        Else
            putValues(ReportToPreview, "0", 12, "txtI", 12)
        End If

        ' Amounts that cannot be negative print their text only when Val is above zero. Blank,
        ' zero or negative input prints "0" at slot 12, and the same pattern repeats for the
        ' fields below.
        If txtDeductionChapVIA.Text <> "" Then
            If Val(txtDeductionChapVIA.Text) > 0 Then
                putValues(ReportToPreview, txtDeductionChapVIA.Text, 12, "txtJ", 12 - txtDeductionChapVIA.Text.Length + 1)
            Else
                putValues(ReportToPreview, "0", 12, "txtJ", 12)
            End If
        Else
            putValues(ReportToPreview, "0", 12, "txtJ", 12)
        End If
        If txtBalanceTotalIncome.Text <> "" Then
            If Val(txtBalanceTotalIncome.Text) >= 0 Then
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign2").ObjectFormat.EnableSuppress = True
            ElseIf Val(txtBalanceTotalIncome.Text) < 0 Then
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign2").ObjectFormat.EnableSuppress = False
            End If
            putValues(ReportToPreview, txtBalanceTotalIncome.Text, 12, "txtK", 12 - txtBalanceTotalIncome.Text.Length + 1)
        Else
            putValues(ReportToPreview, "0", 12, "txtK", 12)
        End If
        If txtLossesOfCrYear.Text <> "" Then
            If Val(txtLossesOfCrYear.Text) >= 0 Then
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign3").ObjectFormat.EnableSuppress = True
            ElseIf Val(txtLossesOfCrYear.Text) < 0 Then
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign3").ObjectFormat.EnableSuppress = False
            End If
            putValues(ReportToPreview, txtLossesOfCrYear.Text, 12, "txtN", 12 - txtLossesOfCrYear.Text.Length + 1)
        Else
            putValues(ReportToPreview, "0", 12, "txtN", 12)
        End If
        If txtNetTaxLiability.Text <> "" Then
            If Val(txtNetTaxLiability.Text) > 0 Then
                putValues(ReportToPreview, txtNetTaxLiability.Text, 12, "txtO", 12 - txtNetTaxLiability.Text.Length + 1)
            Else
                putValues(ReportToPreview, "0", 12, "txtO", 12)
            End If
        Else
            putValues(ReportToPreview, "0", 12, "txtO", 12)
        End If


        If txtTotalInterest.Text <> "" Then
            If Val(txtTotalInterest.Text) > 0 Then
                putValues(ReportToPreview, txtTotalInterest.Text, 12, "txtQ", 12 - txtTotalInterest.Text.Length + 1)
            Else
                putValues(ReportToPreview, "0", 12, "txtQ", 12)
            End If
        Else
            putValues(ReportToPreview, "0", 12, "txtQ", 12)
        End If


        If txtAggregateLiability.Text <> "" Then
            If Val(txtAggregateLiability.Text) > 0 Then
                putValues(ReportToPreview, txtAggregateLiability.Text, 12, "txtR", 12 - txtAggregateLiability.Text.Length + 1)
            Else
                putValues(ReportToPreview, "0", 12, "txtR", 12)
            End If
        Else
            putValues(ReportToPreview, "0", 12, "txtR", 12)
        End If

        If txtAdvTaxPaid.Text <> "" Then
            If Val(txtAdvTaxPaid.Text) > 0 Then
                putValues(ReportToPreview, txtAdvTaxPaid.Text, 12, "txtS", 12 - txtAdvTaxPaid.Text.Length + 1)
            Else
                putValues(ReportToPreview, "0", 12, "txtS", 12)
            End If
        Else
            putValues(ReportToPreview, "0", 12, "txtS", 12)
        End If

        If txtSATaxPaid.Text <> "" Then
            If Val(txtSATaxPaid.Text) > 0 Then
                putValues(ReportToPreview, txtSATaxPaid.Text, 12, "txtT", 12 - txtSATaxPaid.Text.Length + 1)
            Else
                putValues(ReportToPreview, "0", 12, "txtT", 12)
            End If
        Else
            putValues(ReportToPreview, "0", 12, "txtT", 12)
        End If

        If txtTDSPaid.Text <> "" Then
            If Val(txtTDSPaid.Text) > 0 Then
                putValues(ReportToPreview, txtTDSPaid.Text, 12, "txtU", 12 - txtTDSPaid.Text.Length + 1)
            Else
                putValues(ReportToPreview, "0", 12, "txtU", 12)
            End If
        Else
            putValues(ReportToPreview, "0", 12, "txtU", 12)
        End If
        ' TCS paid is always printed from its numeric value, with no blank or sign check.
        putValues(ReportToPreview, Val(txtTCSPaid.Text), 12, "txtV", 12 - txtTCSPaid.Text.Length + 1)

        If txtTotalTaxesPaid.Text <> "" Then
            If Val(txtTotalTaxesPaid.Text) > 0 Then
                putValues(ReportToPreview, txtTotalTaxesPaid.Text, 12, "txtW", 12 - txtTotalTaxesPaid.Text.Length + 1)
            Else
                putValues(ReportToPreview, "0", 12, "txtW", 12)
            End If
        Else
            putValues(ReportToPreview, "0", 12, "txtW", 12)
        End If


        ' Only one of payable and refund carries the form's figure, and the other gets "0". When
        ' liability equals taxes paid, the refund branch is taken.
        If Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text) Then
            putValues(ReportToPreview, txtTaxPayable.Text, 12, "txtX", 12 - txtTaxPayable.Text.ToString().Length + 1)
            putValues(ReportToPreview, "0", 12, "txtY", 12)
        Else
            putValues(ReportToPreview, txtRefund.Text, 12, "txtY", 12 - txtRefund.Text.ToString().Length + 1)
            putValues(ReportToPreview, "0", 12, "txtX", 12)
        End If
        SetCrText(ReportToPreview, "txtRecWiThanks", txtAssesseeName.Text)
        ' Reads the file number from the first row of dtAssesseeInfo, so that table must hold at
        ' least one row. If it does not, the error is skipped and the field is left as it was.
        SetCrText(ReportToPreview, "txtFileNo", dtAssesseeInfo.Rows(0).Item("File_No").ToString())
        putValues(ReportToPreview, Val(txtNetAgriIncome.Text), 12, "txAA", 12 - txtGrossAgri.Text.Length + 1)
        ' Non-agricultural exempt income is derived as the exempt total minus net agricultural
        ' income. For example, 50000 minus 20000 gives 30000, whose five characters give a start
        ' of 8.
        putValues(ReportToPreview, Val(txtISchEITotal.Text) - Val(txtNetAgriIncome.Text), 12, "txAB", 12 - (Val(txtISchEITotal.Text) - Val(txtNetAgriIncome.Text)).ToString().Length + 1)
        putValues(ReportToPreview, Val(txtISchEITotal.Text), 12, "txAC", 12 - txtISchEITotal.Text.Length + 1)

    End Sub

    ''' <summary>
    ''' Rebuilds three category totals from the grid rows on each cell change. Clearing them first
    ''' makes Val read zero, so the sums start fresh rather than adding onto earlier results.
    ''' </summary>
    Private Sub sprOSOther_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim sr As Integer
        txtWinningFromLotteries.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOtherGrossIncome.Text = ""
        For sr = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            ' Rows labelled with the 115BB text go to winnings, rows labelled "Others" go to no
            ' category, and any other label goes to txtOthIncomeUndXIIA. For example, 1000
            ' lottery, 500 Others and 200 under another label give 1000 and 200, with gross 1700.
            Select Case sprOSOther_Sheet1.Cells(sr, 0).Text
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(sr, 1).Value)
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(sr, 1).Value)
            End Select

            ' Every row, whatever its label, adds to gross other income.
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(sr, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Education cess is 3% of tax plus surcharge, rounded to a whole number with Math.Round's
    ''' default to-even rule at .5. For example, 10000 plus 500 gives cess 315 and gross liability
    ''' 10815. Setting the cess also fires txtEduCess_TextChanged, which computes the same gross
    ''' figure again.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged
        txtEduCess.Text = Math.Round((Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' Total taxes paid sums four components. Each component's handler uses the same formula, so
    ''' any edit refreshes the total.
    ''' </summary>
    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtAdvTaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub txtTDSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTDSPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub txtTCSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTCSPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub txtSATaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtSATaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ''' <summary>
    ''' Appends rows by the same rule as the first grid, so new income rows can be entered.
    ''' </summary>
    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext = True Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub txtEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub
End Class
