' Keeps a chain of dependent text boxes on the form in step with the values entered, recomputing
' them from TextChanged and SelectedIndexChanged events. Each field is read with Val, so blank or
' non-numeric text counts as zero, and results are written back as numbers turned into text.
' Writing a Text raises that box's TextChanged, so one edit cascades: the amount fields feed
' ClalationSN9, its two aggregate boxes feed the additional-liability step, and that step feeds
' txtITRUNetAmtPayable and txtITRUTaxDue. The column at index 3 of two spread sheets is totalled
' into txtITRU140B and txtITRU140B2.
Imports FarPoint.Win.Spread

Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' txtAmtPayable_TextChanged handles the same event, so both run on one edit; ClalationSN9
    ''' there writes the same two boxes but also subtracts txtITRUAmtRefundable.
    ''' </summary>
    Private Sub txtITRUAmtPayable_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAmtPayable.TextChanged
        txtITRUAggTaxLiaRefundIssue.Text = Val(txtITRUAmtPayable.Text) + Val(txtITRURefundIssue.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text))
        txtITRUAggTaxLiaRefundNotIssue.Text = Val(txtITRUAmtPayable.Text) + Val(txtITRURefundClaimed.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text))
    End Sub

    ''' <summary>
    ''' When the user advances past the last row, one row is added so entry can continue.
    ''' </summary>
    Private Sub sprITRUTxPayment_Advance(sender As Object, e As AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprITRUTxPayment2_Advance(sender As Object, e As AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprITRUTxPayment_Change(sender As Object, e As ChangeEventArgs)
        Dim i As Int16
        txtITRU140B.Text = 0
        ' Adds column index 3 of the first NonEmptyRowCount rows, reading the running total back
        ' through Val at each step; the Int16 counter caps the loop at 32767 rows.
        For i = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
            txtITRU140B.Text = Val(txtITRU140B.Text) + Val(sprITRUTxPayment_Sheet1.Cells(i, 3).Value)
        Next
    End Sub
    Private Sub sprITRUTxPayment2_Change(sender As Object, e As ChangeEventArgs)
        Dim i As Int16
        txtITRU140B2.Text = 0
        For i = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
            txtITRU140B2.Text = Val(txtITRU140B2.Text) + Val(sprITRUTxPayment2_Sheet1.Cells(i, 3).Value)
        Next
    End Sub
    Private Sub txtITRUSal_TextChanged(sender As Object, e As EventArgs) Handles txtITRUSal.TextChanged _
        , txtITRUHP.TextChanged, txtITRUOS.TextChanged, txtITRUCG.TextChanged, txtITRUBP.TextChanged

        txtITRUTotHead.Text = Val(txtITRUSal.Text) + Val(txtITRUHP.Text) + Val(txtITRUBP.Text) + Val(txtITRUCG.Text) + Val(txtITRUOS.Text)
    End Sub

    Private Sub txtITRURefundIssue_TextChanged(sender As Object, e As EventArgs) Handles txtITRURefundIssue.TextChanged, txtITRURefundClaimed.TextChanged
        ' Zeroing both aggregates raises their TextChanged, so the additional-liability step
        ' reruns before ClalationSN9 fills in the new values.
        txtITRUAggTaxLiaRefundIssue.Text = 0
        txtITRUAggTaxLiaRefundNotIssue.Text = 0
        ' Any nonzero refund clears the last-valid-return amount; txtAmtPayable_TextChanged does
        ' the reverse, so the two are not both kept nonzero.
        If Val(txtITRURefundClaimed.Text) <> 0 Or Val(txtITRURefundIssue.Text) <> 0 Then
            txtITRUAmtPayableonLastValidRet.Text = 0
        End If
        ClalationSN9()
    End Sub
    Private Sub ClalationSN9()
        ' Only one aggregate is nonzero. Example: AmtPayable 5000, RefundIssue 300, last valid
        ' 1000, RegularSA 500, Refundable 0 gives 5000 + 300 - 1500 = 3800 in the Issue box and 0
        ' in NotIssue.
        If Val(txtITRURefundIssue.Text) > 0 Then
            txtITRUAggTaxLiaRefundIssue.Text = Val(txtITRUAmtPayable.Text) + Val(txtITRURefundIssue.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text) + Val(txtITRUAmtRefundable.Text))
            txtITRUAggTaxLiaRefundNotIssue.Text = 0
        Else
            txtITRUAggTaxLiaRefundNotIssue.Text = Val(txtITRUAmtPayable.Text) + Val(txtITRURefundClaimed.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text) + Val(txtITRUAmtRefundable.Text))
            txtITRUAggTaxLiaRefundIssue.Text = 0
        End If
    End Sub

    Private Sub txtITRUTotHead_TextChanged(sender As Object, e As EventArgs) Handles txtITRUTotHead.TextChanged
        ' Difference of txtITRUTotIncPartBTI minus txtITRUTotHead, so it goes negative when the
        ' head total is larger.
        txtITRUtotInconLastValidRet.Text = Val(txtITRUTotIncPartBTI.Text) - Val(txtITRUTotHead.Text)
    End Sub

    Private Sub txtAmtPayable_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAmtPayable.TextChanged
        If Val(txtITRUAmtPayableonLastValidRet.Text) <> 0 Then
            txtITRURefundClaimed.Text = 0
            txtITRURefundIssue.Text = 0
        End If
        ClalationSN9()
    End Sub


    Private Sub txtAggTaxLiaRefundNotIssue_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAggTaxLiaRefundNotIssue.TextChanged _
        , txtITRUAggTaxLiaRefundIssue.TextChanged, txtITRU234F.TextChanged
        Dim dtemp As Double
        txtITRUAddiTaxLia.Text = 0
        txtITRUNetAmtPayable.Text = 0
        ' Example: aggregates 1000 and 0 with txtITRU234F 200 give 800; index 0 gives 25% (200),
        ' any other index 50% (400). Math.Round rounds halves to even, so 2.5 becomes 2.
        dtemp = Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Val(txtITRUAggTaxLiaRefundIssue.Text) - Val(txtITRU234F.Text)

        If dtemp > 0 Then
            If cboITRUTaxReturn.SelectedIndex = 0 Then
                txtITRUAddiTaxLia.Text = Math.Round(dtemp * 0.25)
            Else
                txtITRUAddiTaxLia.Text = Math.Round(dtemp * 0.5)
            End If
        Else
            txtITRUAddiTaxLia.Text = 0
        End If
        ' Called directly because TextChanged does not fire when the text is unchanged, and the
        ' net amount and tax due must still be refreshed.
        txtITRUAddiTaxLia_TextChanged(Nothing, Nothing)
        txtITRUTax140B_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub txtTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalIncome.TextChanged
        txtITRUTotIncPartBTI.Text = Val(txtTotalIncome.Text)
    End Sub

    Private Sub txtTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable.TextChanged
        txtITRUAmtPayable.Text = Val(txtTaxPayable.Text)
    End Sub

    Private Sub txtRefund_TextChanged(sender As Object, e As EventArgs) Handles txtRefund.TextChanged
        txtITRUAmtRefundable.Text = Val(txtRefund.Text)
    End Sub

    Private Sub txtITRUTax140B_TextChanged(sender As Object, e As EventArgs) Handles txtITRUTax140B.TextChanged
        txtITRUTaxDue.Text = Val(txtITRUNetAmtPayable.Text) - Val(txtITRUTax140B.Text)
    End Sub

    Private Sub cboITRUTaxReturn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboITRUTaxReturn.SelectedIndexChanged
        ' The rate depends on the selected index, so the liability is recomputed.
        txtAggTaxLiaRefundNotIssue_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub txtITRUAmtPayableonLastValidRet_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAmtPayableonLastValidRet.TextChanged, txtITRURegularSA.TextChanged
        Call ClalationSN9()
    End Sub

    Private Sub txtITRU140B_TextChanged(sender As Object, e As EventArgs)
        txtITRUTax140B.Text = Val(txtITRU140B.Text)
    End Sub

    Private Sub cboITRUAssyr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboITRUAssyr.SelectedIndexChanged
        ' Only the exact text "Yes" recomputes the difference; any other selection zeroes it.
        If cboITRUAssyr.Text = "Yes" Then
            txtITRUTotHead_TextChanged(Nothing, Nothing)
        Else
            txtITRUtotInconLastValidRet.Text = 0
        End If
        txtITRUTotIncPartBTI.Text = Val(txtTotalIncome.Text)

        ' Copies the raw text, not its Val, so non-numeric text passes through unchanged.
        txtITRUAmtPayable.Text = txtTaxPayable.Text
        txtITRUAmtRefundable.Text = txtRefund.Text
    End Sub

    Private Sub txtITRUAddiTaxLia_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAddiTaxLia.TextChanged
        ' Net amount sums both aggregates and the additional liability; txtITRUTaxDue reads it
        ' when txtITRUTax140B_TextChanged runs.
        txtITRUNetAmtPayable.Text = Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Val(txtITRUAggTaxLiaRefundIssue.Text) + Val(txtITRUAddiTaxLia.Text)
    End Sub
End Class
