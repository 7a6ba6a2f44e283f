' Compares the return figures typed on this form with the stored tax computation and shows the
' differences, resets the form's grids and text for a fresh entry, and maps function keys to the
' toolbar actions. The comparison reads two sources kept by the form: the text boxes, and the
' first row of dtTaxDetails, with strAY and intAssesseeNo used for a TCS lookup. Both are written
' into the grid of the frmComputationDetails default instance: form figures in column 2 and
' computed figures in column 1. Rows that still differ are then painted red. Closing the form
' reloads the file named by the first row of dtAssesseeInfo.
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    '*******************************************************************************
    'Procedure      :   ComputationDetails
    'Arguments      :   None
    'Return         :   None
    'Purpose        :   This Sub procedure is used display Tax details in computations
    '*******************************************************************************
    Private Sub ComputationDetails()

        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        ' The report form is shown and brought forward before its grid is filled, so the cells are
        ' populated on an already visible window.
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()

        ' Column 2 holds the figures from this form, one grid row per head of income or tax item;
        ' heads this form has no field for are fixed at 0. Any computed amount under those heads
        ' therefore shows as a mismatch.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHouseIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = 0

        ' Row 14 is not written in either column, so it keeps whatever the report grid already
        ' held.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtTotalDeduction.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(19, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtTaxPlusSCEduCess.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)

        ' Column 1 is filled only when a computation row exists; otherwise it keeps its earlier
        ' contents. Each database null is turned into 0 by the IIf before Val, so null columns
        ' compare as zero.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim lSATaxPaid As Long = 0
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SalIncome")), 0, dtTaxDetails.Rows(0)("SalIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("HPIncome")), 0, dtTaxDetails.Rows(0)("HPIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("BussIncome")), 0, dtTaxDetails.Rows(0)("BussIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpeculationProfit")), 0, dtTaxDetails.Rows(0)("SpeculationProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpecifiedProfit")), 0, dtTaxDetails.Rows(0)("SpecifiedProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG111A")), 0, dtTaxDetails.Rows(0)("STCG111A")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG30")), 0, dtTaxDetails.Rows(0)("STCG30")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCGOther")), 0, dtTaxDetails.Rows(0)("STCGOther")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG10")), 0, dtTaxDetails.Rows(0)("LTCG10")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG20")), 0, dtTaxDetails.Rows(0)("LTCG20")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("OthIncome")), 0, dtTaxDetails.Rows(0)("OthIncome")))
            ' The computed other-sources row adds clubbed income to OthIncome, so it can match the
            ' single other-income figure on the form. Example: OthIncome 5000 and ClubbingIncome
            ' 1000 give 6000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("ClubbingIncome")), 0, dtTaxDetails.Rows(0)("ClubbingIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0)("RaceHorsesProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0)("DeductibleAmtTotal")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPlusCess")), 0, dtTaxDetails.Rows(0)("TaxPlusCess")))
            ' Total income on the computation side is income after set-off plus long-term gains
            ' after set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
            Dim lTCSPaid As Long = 0
            ' This is a string comparison of assessment-year labels such as "2016-17". For earlier
            ' years lTCSPaid stays 0, and the whole TDSTCS amount lands in the TDS row.
            If strAY >= "2016-17" Then
                ' Single quotes in strAY are doubled so the year can sit inside the SQL literal.
                ' The sum covers only TDSDetails rows marked TCS for this assessee and year.
                strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + strAY.Replace("'", "''") + "' and TDSTCS='TCS'"
                lTCSPaid = Val(Getsqlvalue(strsql, Nothing).ToString)
            End If
            ' The stored TDSTCS figure combines both kinds, so the TCS part is taken out for the
            ' TDS row and shown alone on the next row. Example: TDSTCS 12000 with TCS 2000 gives
            ' TDS 10000 and TCS 2000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(dtTaxDetails.Rows(0)("TDSTCS").ToString) - lTCSPaid
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lTCSPaid

            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
            lSATaxPaid = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)
            ' The self-assessment row is the SAPaid amount plus TaxPaidBeforeSA.
            lSATaxPaid = lSATaxPaid + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lSATaxPaid

            Dim dTaxPayRefund As Double = 0.0
            ' TaxOrRefund carries its meaning in its sign: positive is tax payable and negative is
            ' refund. Example: -500 puts 0 in the payable row and -500 in the refund row. A value
            ' of 0 puts 0 in both.
            dTaxPayRefund = Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dTaxPayRefund >= 0, dTaxPayRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dTaxPayRefund <= 0, dTaxPayRefund, 0)
        End If

        ' Payable and refund are matched with a tolerance. When the computed value is less than
        ' the form value plus 20, the form column is overwritten with the computed value, so the
        ' loop below finds no mismatch on that row. Example: computed 1000 and form 985 give a
        ' difference of 15, so the form cell becomes 1000. Because the difference is signed, a
        ' form value above the computed one is also overwritten.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 20 Then frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 20 Then frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)

        Dim bIncomeDtlsMismatch As Boolean = False

        ' The loop runs only over rows up to the last non-empty one. Each row is compared after
        ' Val, so text and numbers that parse alike count as equal.
        For i As Short = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            ' Total income is flagged only when the two columns differ by more than 20 in either
            ' direction. Example: 500000 against 500015 passes, and 500000 against 500021 turns
            ' red.
            If i = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    bIncomeDtlsMismatch = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    bIncomeDtlsMismatch = True
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    bIncomeDtlsMismatch = True
                End If
            End If
        Next
        ' The exempt-income total and a CR LF are always written to the message label. The Form
        ' 10E reminder is appended only when relief u/s 89(1) is above zero.
        frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " & Val(txtExemptOth.Text).ToString & Chr(13) & Chr(10)
        If Val(txtRelief89.Text) > 0 Then frmComputationDetails.lblOthMsg.Text = frmComputationDetails.lblOthMsg.Text & "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online."
    End Sub
    ''' <summary>
    ''' Returns the grids and the text controls on every tab page to an empty state for a new
    ''' return.
    ''' </summary>
    Private Sub ClearForm()
        ' ClearRange empties cell contents and keeps the number of rows. The range spans only the
        ' non-empty rows and columns.
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)
        sprTDS16AB_Sheet1.ClearRange(0, 0, sprTDS16AB_Sheet1.NonEmptyRowCount, sprTDS16AB_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)

        ' Setting RowCount to 0 and then back to 2 drops every added row and leaves two blank
        ' rows. Clearing alone would keep the extra rows.
        sprTCS_Sheet1.RowCount = 0
        sprTCS_Sheet1.RowCount = 2
        sprTDS26QC_Sheet1.RowCount = 0
        sprTDS26QC_Sheet1.RowCount = 2

        sprExemptIncome_Sheet1.ClearRange(0, 0, sprExemptIncome_Sheet1.NonEmptyRowCount, sprExemptIncome_Sheet1.NonEmptyColumnCount, True)

        sprTxPayment_Sheet1.ClearRange(0, 0, sprTxPayment_Sheet1.NonEmptyRowCount, sprTxPayment_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)

        sprSalAllowance_Sheet1.RowCount = 0
        sprSalAllowance_Sheet1.RowCount = 1

        sprOS_Sheet1.RowCount = 0
        sprOS_Sheet1.RowCount = 1

        ' The exempt-income grid is cleared above and then also cut back here to a single blank
        ' row.
        sprExemptIncome_Sheet1.RowCount = 0
        sprExemptIncome_Sheet1.RowCount = 1

        spr80GGA_Sheet1.RowCount = 0
        spr80GGA_Sheet1.RowCount = 1

        ' The text controls on each tab page are cleared by ClearControlText.
        For Each tpage As TabPage In ITRTab.TabPages
            ClearControlText(tpage)
        Next
    End Sub

    Private Sub frmITR1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim cRtnFile As New clsReturnFile()
        ' Reads the file whose number is in the first row of dtAssesseeInfo, so that table must
        ' hold at least one row when the form closes.
        cRtnFile.ReadFile(dtAssesseeInfo.Rows(0)("File_No").ToString)
    End Sub

    ''' <summary>
    ''' Maps F2 to F12 onto the same click handlers as the toolbar images, passing the KeyEventArgs
    ''' through as their event argument. F9 has no action. The form sees keys pressed inside its
    ''' child controls only when its KeyPreview setting is on.
    ''' </summary>
    Private Sub frmITR1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            Call PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            Call PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            Call PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            Call PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            Call picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            Call PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
        ElseIf e.KeyCode = Keys.F10 Then
            Call PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            Call PicUploadReturn_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            Call PicDSC_Click(sender, e)
        End If
    End Sub

End Class
