' Builds a side-by-side check of a return for frmComputationDetails. Column 2 of its report sheet
' takes the amounts typed on this form, and column 1 takes the amounts in the first row of
' dtTaxDetails plus a TCS total queried from TDSDetails. Rows whose two columns disagree are
' painted red. The file also resets every grid and tab page for a fresh entry, reloads the return
' file by its file number when the form closes, and routes function keys F2 to F12 to the toolbar
' click handlers.
Option Strict Off
Option Explicit On

Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The report form is shown and brought to the front before its cells are filled, so its sheet
    ''' must already hold at least 29 rows. Rows 27 and 28 may be rewritten from column 1 before the
    ''' rows are compared, so their final column-2 values can differ from what was typed.
    ''' </summary>
    Private Sub ComputationDetails()
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        ' Val reads the leading number and ignores the rest, so "12abc" gives 12 and blank or
        ' non-numeric text gives 0. Rows that have no field on this form get 0 in column 2. Any
        ' nonzero column-1 value on those rows is therefore flagged later. Row 14 is not written
        ' in either column.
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

        ' Column 1 is written only when a tax-details row exists. Otherwise it keeps whatever the
        ' sheet already held, and the later comparison uses those values.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim SATaxPaid As Long = 0
            Dim TaxOrRefund As Double
            Dim TDSTCSCreditAmt As Long

            ' IsDBNull maps a missing database value to 0 before Val converts it.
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
            ' Row 10 holds other income plus clubbed income, because the form has a single
            ' other-income box to compare it with. For example, 5000 and 1200 give 6200.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("ClubbingIncome")), 0, dtTaxDetails.Rows(0)("ClubbingIncome")))
            ' DBNull.ToString gives an empty string, and Val("") is 0, so this has the same effect
            ' as the IsDBNull checks above.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0)("RaceHorsesProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0)("DeductibleAmtTotal")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPlusCess")), 0, dtTaxDetails.Rows(0)("TaxPlusCess")))
            ' Total income is the income after set-off plus the long-term gains after set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)

            TDSTCSCreditAmt = 0
            ' This is a string comparison. It orders years correctly only while strAY keeps the
            ' same "yyyy-yy" shape. Before 2016-17 the TCS credit stays 0.
            If strAY >= "2016-17" Then
                ' Single quotes in strAY are doubled before the value is placed inside the SQL
                ' literal.
                strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "' and TDSTCS='TCS'"
                TDSTCSCreditAmt = Val(Getsqlvalue(strsql, Nothing).ToString)
            End If
            ' The stored TDSTCS figure combines both credits, so the TCS part is moved to its own
            ' row. For example, TDSTCS 10000 with TCS 1500 gives row 22 = 8500 and row 23 = 1500.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(dtTaxDetails.Rows(0)("TDSTCS").ToString) - TDSTCSCreditAmt
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = TDSTCSCreditAmt
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
            ' SATaxPaid is a Long, so the Double from Val is rounded when assigned under Option
            ' Strict Off. Self-assessment tax paid and tax paid before self-assessment are shown
            ' as one row.
            SATaxPaid = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)
            SATaxPaid = SATaxPaid + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = SATaxPaid
            TaxOrRefund = 0.0
            TaxOrRefund = Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
            ' A positive TaxOrRefund goes to the payable row 27 and a negative one to the refund
            ' row 28, where it keeps its sign. For example, -2500 gives row 27 = 0 and row 28 =
            ' -2500, and zero puts 0 in both rows.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(TaxOrRefund >= 0, TaxOrRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(TaxOrRefund <= 0, TaxOrRefund, 0)
        End If

        ' When column 1 minus column 2 is below 20, the typed value is replaced with the computed
        ' one. For example, 1000 against 990 is replaced, but 1000 against 950 is kept. Because
        ' the test is one-sided, any typed value larger than column 1 gives a negative difference
        ' and is also replaced.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 20 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' The refund row uses the same rule. With a computed -2500 and a typed 2500, the
        ' difference is -5000, so column 2 becomes -2500.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 20 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If

        Dim IsFlag As Boolean = False
        Dim i As Short
        ' Only non-empty rows are checked. Row 17 tolerates a gap of up to 20 in either direction,
        ' and every other row must match exactly after Val.
        For i = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount() - 1
            If (i = 17) Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    IsFlag = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    IsFlag = True
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    IsFlag = True
                End If
            End If
        Next
        ' The line ends with vbCrLf, so the relief message below starts on a new line of the
        ' label.
        frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " + (Val(txtExempt34.Text) + Val(txtExempt38.Text) + Val(txtExmtAgri.Text) + Val(txtExemptOth.Text)).ToString + vbCrLf
        ' The message is appended only when some relief amount is entered.
        If Val(txtRelief89.Text) > 0 Then frmComputationDetails.lblOthMsg.Text += "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online."
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry. Grids are cleared over their filled extent, the TCS and
    ''' 26QC grids are rebuilt, and each tab page's controls are blanked.
    ''' </summary>
    Private Sub ClearForm()
        ' The range starts at the top-left cell and spans the non-empty row and column counts, so
        ' cells beyond that extent are not touched.
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)
        sprTDS16AB_Sheet1.ClearRange(0, 0, sprTDS16AB_Sheet1.NonEmptyRowCount, sprTDS16AB_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        ' Setting RowCount to 0 drops every row, including its formatting. Setting it back to 2
        ' leaves two blank rows.
        sprTCS_Sheet1.RowCount = 0 : sprTCS_Sheet1.RowCount = 2
        sprTDS26QC_Sheet1.RowCount = 0 : sprTDS26QC_Sheet1.RowCount = 2
        sprExemptIncome_Sheet1.ClearRange(0, 0, sprExemptIncome_Sheet1.NonEmptyRowCount, sprExemptIncome_Sheet1.NonEmptyColumnCount, True)
        sprTxPayment_Sheet1.ClearRange(0, 0, sprTxPayment_Sheet1.NonEmptyRowCount, sprTxPayment_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)

        Dim tbpagctl As TabPage
        ' ClearControlText is applied to each tab page in turn.
        For Each tbpagctl In Me.ITRTab.TabPages
            ClearControlText(tbpagctl)
        Next
        ' This runs after the text is cleared so the combo ends on its second item. It needs at
        ' least two items, or assigning index 1 throws.
        cboPCivilCode.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Closing is never cancelled here. The return file named by the first assessee row's File_No
    ''' is read back as the form goes. If dtAssesseeInfo has no rows, this throws.
    ''' </summary>
    Private Sub frmITR1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim objFile As New clsReturnFile
        objFile.ReadFile(dtAssesseeInfo.Rows(0)("File_No").ToString)
    End Sub
    ''' <summary>
    ''' A form-level KeyDown sees keys pressed in child controls only when KeyPreview is on. The
    ''' KeyEventArgs is passed on as the EventArgs of each click handler.
    ''' </summary>
    Private Sub frmITR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then

        ElseIf e.KeyCode = Keys.F10 Then
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            PicUploadReturn_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            PicDSC_Click(sender, e)
        End If
    End Sub
End Class
