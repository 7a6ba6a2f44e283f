' Keeps the form's totals in step with its FarPoint grids: each Change handler walks the rows of
' one sheet, adds chosen columns and writes the sums into text boxes. Those writes raise
' TextChanged, and a second layer of handlers combines several boxes into grand totals, so one
' cell edit can ripple through two or three levels of boxes. Paint handlers re-run the Change
' logic, and Advance handlers grow a sheet by one row when navigation runs past its end. Some
' steps run only while the shared flag blnAutoCalculate is set, and some handlers pass the work to
' CalculateTotalCG or PopulateWordAcknowledgement16.
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Partial Public Class frmITR416

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The text box itself holds the running total: each pass reads it back with Val, adds the cell
    ''' and writes it again. Every write raises TextChanged, so txtTotalDonations and
    ''' txtTotalElgDonation are recomputed on each row. They are right once the loop ends. Cell
    ''' values are added without Val, unlike the loops that wrap them.
    ''' </summary>
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        ' Column 6 feeds the plain total and column 7 the eligible total, for rows 0 to
        ' NonEmptyRowCount - 1.
        For i As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(i, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' Same scheme as spr80GD_Change, over the same column numbers of spr80GC.
    ''' </summary>
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For i As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(i, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' Builds a ChangeEventArgs from a new SpreadView over the control and the sheet's active cell,
    ''' then calls the Change handler. Totals are therefore recomputed on every repaint, not only
    ''' after an edit, and each repaint also re-runs the TextChanged cascade below.
    ''' </summary>
    Private Sub spr80GA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GA.Paint
        spr80GA_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA), spr80GA_Sheet1.ActiveRowIndex, spr80GA_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GB.Paint
        spr80GB_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB), spr80GB_Sheet1.ActiveRowIndex, spr80GB_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GC.Paint
        spr80GC_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GD_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GD.Paint
        spr80GD_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))
    End Sub
    ''' <summary>
    ''' One handler for all four sub-totals, so a change in any one recomputes the grand total. Val
    ''' turns an empty or non-numeric box into 0, e.g. "1500", "", "250" and "abc" give 1750.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GA.TextChanged, txtTotal80GB.TextChanged, txtTotal80GC.TextChanged, txtTotal80GD.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub
    ''' <summary>
    ''' Mirrors the handler above for the eligible-amount sub-totals.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged, txtElgAmtTotal80GB.TextChanged, txtElgAmtTotal80GC.TextChanged, txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub
    ''' <summary>
    ''' Both capital-gain grids hand off to CalculateTotalCG, so an edit in either one refreshes the
    ''' combined figures.
    ''' </summary>
    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        Call CalculateTotalCG()
    End Sub
    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        Call CalculateTotalCG()
    End Sub
    Private Sub txtTotalLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        ' A negative long-term figure counts as 0, but the short-term figure is added as it
        ' stands. For example STCG 5000 and LTCG -2000 give 5000, while STCG 5000 and LTCG 3000
        ' give 8000.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub
    Private Sub PicNonEReturnAckno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.Click
        ' The wait cursor covers the document build and is put back once
        ' PopulateWordAcknowledgement16 returns.
        Me.Cursor = Cursors.WaitCursor
        Call PopulateWordAcknowledgement16()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Adds column 1 of the given sheet with Val, so blank or non-numeric cells count as 0. The
    ''' result always lands in sprLTCG_Sheet1 at (RowToSet, ColToSet), whichever sheet was summed.
    ''' </summary>
    Private Sub SetTotalDeduction(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal RowToSet As Integer, ByVal ColToSet As Integer)
        Dim btn As New ButtonCellType
        Dim totamt As Double = 0
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            totamt = totamt + Val(Spread.Cells(i, 1).Value)
        Next
        ' A zero total, from an empty sheet or from amounts that cancel such as 500 and -500,
        ' shows a "Details" button with value 0. Otherwise the button caption is the total itself,
        ' e.g. 1000 + 250 shows "1250" and stores 1250.
        If totamt = 0 Then
            btn.Text = "Details"
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = btn
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = 0
        Else
            btn.Text = CStr(totamt)
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = btn
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = totamt
        End If
    End Sub
    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' Reads only the fixed row 12 and adds its columns 2, 3 and 4. For example 1000, blank and
        ' 300 give 1300. Edits in other rows change this box only if they change that row.
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(12, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 4).Value)
    End Sub
    ''' <summary>
    ''' These four handlers share the same five-box sum. txtGrossAgri is part of the sum but none of
    ''' these four listens to it, so its value is picked up the next time one of the other four
    ''' boxes changes.
    ''' </summary>
    Private Sub txtOtherExemptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherExemptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub
    Private Sub txtInterestExmptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterestExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub
    Private Sub txtDividendExmptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDividendExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub
    Private Sub txtLTCGExmptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCGExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub
    Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        ' Starts from "" rather than 0. Val("") is 0, so the sums are unaffected, but an empty
        ' sheet leaves both boxes blank.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For i As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Column 3 is rewritten as the product of columns 2 and 1, rounded to whole units.
            ' Math.Round defaults to round-half-to-even, so 10001 × 0.15 = 1500.15 gives 1500 and
            ' 150 × 0.01 = 1.5 gives 2. The column 3 sum below uses these new values.
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value * sprIncChargebleIT3_Sheet1.Cells(i, 1).Value, 0)
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 3).Value
        Next
    End Sub
    ''' <summary>
    ''' The total is copied as text without Val, so a blank total stays blank in both target boxes.
    ''' </summary>
    Private Sub txtSchdSITotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchdSITotal.TextChanged
        txtSplIncome.Text = txtSchdSITotal.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
    End Sub
    Private Sub txtSITAXTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSITAXTotal.TextChanged
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub
    ''' <summary>
    ''' The grand total always covers column 4 of every row. The split below runs only when
    ''' blnAutoCalculate is set.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        txtTotalAdvanceTax.Text = ""
        For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
        Next
        If blnAutoCalculate Then
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0
            For LintCnt As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                ' The match is exact: only rows whose column 0 text is "Advance Tax" go to
                ' txtAdvTaxPaid. Every other row, including one with a blank column 0, is added to
                ' txtSATaxPaid.
                If sprAdvanceTax_Sheet1.Cells(LintCnt, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(LintCnt, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(LintCnt, 4).Value)
                End If
            Next
        End If
    End Sub
    Private Sub sprTDS16_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16.Change
        ' Column 2 builds the salary figure and column 3 the tax total. Both start blank, so an
        ' empty sheet leaves them blank, not "0".
        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""
        For i As Integer = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells(i, 2).Value)
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells(i, 3).Value)
        Next
    End Sub
    Private Sub sprTDS16A_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        ' Only column 6 is summed here.
        txtTDS16A.Text = ""
        For i As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(i, 6).Value)
        Next
    End Sub
    Private Sub sprTCS_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        For i As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            ' Column 5 holds the amount summed for this sheet.
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 5).Value)
        Next
    End Sub
    Private Sub txtTotalTCS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTCS.TextChanged
        ' Passes the total through Val, so a blank total becomes "0" in txtTCSPaid, unlike the
        ' plain text copies at txtSchdSITotal_TextChanged.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub
    ''' <summary>
    ''' Shared by three sources. txtSellerTDS is not filled by any grid in this file, so it is taken
    ''' as it stands each time one of the three changes.
    ''' </summary>
    Private Sub txtTotalTDS16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub
    Private Sub sprITR2SchdTR_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0
        ' Columns 3 and 4 are summed for every row. Column 5's code then decides which of the two
        ' split totals also gets the row's column 4 amount.
        For i As Integer = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value
            ' The codes "90" and "90A" go to one bucket and "91" to the other. A row with any
            ' other code, or none, counts in the first two totals only. For example rows (code 90,
            ' 400), (code 91, 100) and (blank, 50) give 400 and 100.
            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If
        Next
    End Sub
    Private Sub txtTotIncDTAAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTAAppl.TextChanged
        ' Negative sums are shown as 0, e.g. -500 becomes 0 and 700 stays 700. IIf evaluates both
        ' branches, and both are plain Val calls.
        txtRelief90.Text = IIf(Val(txtTotIncDTAAppl.Text) < 0, 0, Val(txtTotIncDTAAppl.Text))
    End Sub
    Private Sub txtTotIncDTANotAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = IIf(Val(txtTotIncDTANotAppl.Text) < 0, 0, Val(txtTotIncDTANotAppl.Text))
    End Sub
    ''' <summary>
    ''' Hooked to the sheet's CellChanged event, not the control's Change event. Each pass rewrites
    ''' txtTotalDeduction, which forwards through txtTotalDeduction_TextChanged.
    ''' </summary>
    Private Sub sprDeduction_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprDeduction_Sheet1.CellChanged
        txtTotalDeduction.Text = 0
        For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(i, 1).Value
        Next
    End Sub
    Private Sub txtTotalDeduction_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeduction.TextChanged
        txtDeductionChapVIA.Text = Val(txtTotalDeduction.Text)
    End Sub
    Private Sub sprPLAccount_Change(sender As Object, e As ChangeEventArgs) Handles sprPLAccount.Change
        If blnAutoCalculate Then
            ' Uses fixed cell positions. Business row 1, column 5 gets P&L column 6 rows 124 +
            ' 136, e.g. 80000 + 5000 = 85000, and row 22 gets row 123 alone. Moving rows in either
            ' sheet silently changes what is copied. Nothing is copied while blnAutoCalculate is
            ' off.
            sprSchBP_Sheet1.Cells(1, 5).Value = Val(sprPLAccount_Sheet1.Cells(124, 6).Value) + Val(sprPLAccount_Sheet1.Cells(136, 6).Value)
            sprSchBP_Sheet1.Cells(22, 5).Value = Val(sprPLAccount_Sheet1.Cells(123, 6).Value)
        End If
    End Sub
    ''' <summary>
    ''' Advance fires when keyboard navigation tries to leave the sheet's edge. AdvanceNext is true
    ''' only when moving forward, so going past the last cell appends one empty row, and moving back
    ''' past the first cell adds nothing. The handlers below apply the same rule to their own
    ''' sheets.
    ''' </summary>
    Private Sub sprPLDetails1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPLDetails1.Advance
        If e.AdvanceNext = True Then
            sprPLDetails1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPLDetails2.Advance
        If e.AdvanceNext = True Then
            sprPLDetails2_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPLDetails3.Advance
        If e.AdvanceNext = True Then
            sprPLDetails3_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPLDetails4.Advance
        If e.AdvanceNext = True Then
            sprPLDetails4_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprGoodsTraded_Advance(sender As Object, e As AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext = True Then
            sprGoodsTraded_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprRawmaterial_Advance(sender As Object, e As AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext = True Then
            sprRawmaterial_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprFinishedProduct_Advance(sender As Object, e As AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext = True Then
            sprFinishedProduct_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' The salary sheet grows on forward advance as well. Nothing here limits the row count, so
    ''' each such advance adds another row.
    ''' </summary>
    Private Sub sprSalary_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSalary.Advance
        If e.AdvanceNext = True Then
            sprSalary_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprBP1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBP1.Advance
        If e.AdvanceNext = True Then
            sprBP1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSTCG1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCG1.Advance
        If e.AdvanceNext = True Then
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSTCG2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext = True Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' The deduction detail sheets each grow on their own; adding a row here does not touch the
    ''' other sheets or any total.
    ''' </summary>
    Private Sub sprDeduct1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct1.Advance
        If e.AdvanceNext = True Then
            sprDeduct1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct2.Advance
        If e.AdvanceNext = True Then
            sprDeduct2_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct31_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct31.Advance
        If e.AdvanceNext = True Then
            sprDeduct31_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct32_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct32.Advance
        If e.AdvanceNext = True Then
            sprDeduct32_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct4.Advance
        If e.AdvanceNext = True Then
            sprDeduct4_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct51_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct51.Advance
        If e.AdvanceNext = True Then
            sprDeduct51_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct52_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct52.Advance
        If e.AdvanceNext = True Then
            sprDeduct52_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct6_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct6.Advance
        If e.AdvanceNext = True Then
            sprDeduct6_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct7_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct7.Advance
        If e.AdvanceNext = True Then
            sprDeduct7_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Appended rows start empty. The summing loops stop at NonEmptyRowCount - 1, so blank rows at
    ''' the end add nothing.
    ''' </summary>
    Private Sub spr80GA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext = True Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Last of the grow-on-advance handlers, same rule as sprPLDetails1_Advance.
    ''' </summary>
    Private Sub spr80GB_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext = True Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub
End Class
