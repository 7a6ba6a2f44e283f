' Keeps the income-tax return form's totals in step as the user types: TextChanged handlers on
' text boxes and Change handlers on spread sheets recompute sums and write them into further boxes
' and sheet cells. Many handlers write to boxes that other handlers watch, so one edit ripples
' down a chain: race-horse income feeds other-source income, then total income, the set-off
' balances, gross total income and finally the rounded total income copied into the tax sheet.
' BPSetOff and the capital gain helpers are given data from other sheets and then rerun the
' set-off or capital gain totals. Most amounts are read with Val, so blank or non-numeric text
' counts as zero.
Partial Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Owner-draws each tab header; the selected tab is drawn in bold navy and the others in plain
    ''' black.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim oTabControl As TabControl = DirectCast(sender, TabControl)
        Dim oGraphic As Drawing.Graphics = e.Graphics

        ' Get the item from the collection.
        Dim oTabPage As TabPage = oTabControl.TabPages(e.Index)

        ' Get the real bounds for the tab rectangle.
        Dim sTabText As String = oTabPage.Text
        ' The measured height centres the text vertically for tabs that are not selected.
        Dim oSizeF As SizeF = oGraphic.MeasureString(sTabText, oTabControl.Font)
        Dim iTextLeft As Integer = e.Bounds.Left + 6
        ' The division yields a Double that is rounded back into an Integer, e.g. top 2, height
        ' 20, text height 13 gives 2 + 3.5 = 5.5, stored as 6.
        Dim iTextTop As Integer = e.Bounds.Top + (e.Bounds.Height - oSizeF.Height) / 2

        ' Draw the text on the tab header using the tab's font and forecolor.
        If oTabControl.SelectedIndex = e.Index Then
            ' The selected tab uses a StringFormat with centred line alignment inside e.Bounds, so
            ' it needs no measured offsets.
            Dim format As StringFormat = New StringFormat()
            format.Alignment = StringAlignment.Near
            format.LineAlignment = StringAlignment.Center
            Dim fBold As Font = New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, fBold, Brushes.Navy, e.Bounds, New StringFormat(format))
        Else
            oGraphic.DrawString(sTabText, Me.Font, Brushes.Black, iTextLeft, iTextTop)
        End If
    End Sub

    Private Sub txtExpensesSec57_TextChanged(sender As Object, e As EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged, txtDeductionUs57iia.TextChanged
        ' The three section 57 deductions are summed, and any of the three boxes changing reruns
        ' this.
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text) + Val(txtDeductionUs57iia.Text)
    End Sub

    Private Sub txtOtherIncomeOthSource_TextChansged(sender As Object, e As EventArgs) Handles txtOtherIncomeOthSource.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)

        ' A negative other-source income becomes a positive loss amount in row 0, column 4 of the
        ' current-year set-off sheet; otherwise that cell is zeroed.
        If Val(txtIncomeFrmOthSrc.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        End If
        ' Only a positive race-horse balance goes into both set-off sheets; zero or a loss writes
        ' 0 to both cells.
        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(14, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(14, 1).Text = 0
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = 0
        End If
    End Sub

    Private Sub txtReceiptRaceHorse_TextChanged(sender As Object, e As EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtDeductionSec57RaceHorse.TextChanged, txtOSDed58RaceHor.TextChanged, txtOSDed59RaceHor.TextChanged
        ' Assigning this box raises its TextChanged, which reruns the other-source handler above.
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text) + Val(txtOSDed58RaceHor.Text) + Val(txtOSDed59RaceHor.Text)
    End Sub

    Private Sub sprCurrYearSetoff_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        Dim i As Integer
        ' Copies the last column of rows 1 onward into rows 0 onward of the brought-forward sheet,
        ' one row shifted; e.g. NonEmptyRowCount 5 copies rows 1 to 4 into rows 0 to 3.
        For i = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
            sprSetoffBfLosses_Sheet1.Cells(i, 1).Text = sprCurrYearSetoff_Sheet1.Cells(i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
        ' Row 16, columns 2 to 4, are summed, and the loss box is updated only when that sum is
        ' positive; otherwise it keeps its previous value.
        If Val(sprCurrYearSetoff_Sheet1.Cells(16, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(16, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(16, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(16, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(16, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(16, 4).Value)
        End If
    End Sub


    '-------------------- BUSINESS & PROFESSION -----------------------------------
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)
        ' CDbl is used here instead of Val, so these two cells must hold a value CDbl can convert.
        Dim PF As Double = CDbl(sprSchBP_Sheet1.Cells(104, 5).Value)
        Dim sPF As Double = CDbl(sprSchBP_Sheet1.Cells(111, 5).Value)

        Dim TotalSetOff As Double
        ' Rows 3 to 6 of every column from 2 onward are reset first, so amounts from an earlier
        ' run do not linger.
        For j As Int16 = 2 To sprBPSetOff_Sheet1.ColumnCount - 1
            sprBPSetOff_Sheet1.Cells(3, j).Value = 0
            sprBPSetOff_Sheet1.Cells(4, j).Value = 0
            sprBPSetOff_Sheet1.Cells(5, j).Value = 0
            sprBPSetOff_Sheet1.Cells(6, j).Value = 0
        Next

        ' A business loss is absorbed first against the first profit, then against the second,
        ' with TotalSetOff tracking what is left. Example: loss 10000, profits 6000 and 8000 put
        ' 6000 in row 4 and the remaining 4000 in row 5, leaving 0.
        If NetProfitLoss < 0 Then
            sprBPSetOff_Sheet1.Cells(0, 3).Value = -Val(NetProfitLoss)
            'Set-off with PGBP Income
            TotalSetOff = Val(-Val(NetProfitLoss))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = TotalSetOff
            'Set-off with Speculative Income
            If PF > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(PF)
                If TotalSetOff >= PF Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = PF
                    TotalSetOff = TotalSetOff - PF
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = TotalSetOff
                    TotalSetOff = 0
                End If
            Else
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If
            If sPF > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(sPF)
                ' The second set-off runs only if some loss is still left after the first.
                If TotalSetOff > 0 Then
                    If TotalSetOff >= sPF Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = sPF
                        TotalSetOff = TotalSetOff - sPF
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = TotalSetOff
                        TotalSetOff = 0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If

            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(98, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(98, 5).Value)
            ' Column 4 of rows 4 and 5 is not written in this method; a text box is updated only
            ' when that cell is positive.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value

            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)

        Else
            ' With no loss there is nothing to absorb, so the three business amounts are copied
            ' straight from the schedule, clamped at zero.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(98, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(98, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(104, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(104, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(111, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(111, 5).Value)
            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
        End If

        ' The net total is taken from row 112 of the schedule whether or not there was a loss.
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(112, 5).Value)

        ' Cell (0,3) is set again here in both branches: zero when row 98 shows a profit,
        ' otherwise the row 7 loss figure from the set-off sheet.
        If Val(sprSchBP_Sheet1.Cells(98, 5).Value) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprSchBP_Sheet1.Cells(98, 5).Value)
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
        End If

        If Val(txtPFFromSpeculativeBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(txtPFFromSpeculativeBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = 0
        End If

        If Val(txtPFFromSpecifiedBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(txtPFFromSpecifiedBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = 0
        End If
        ' The handler reads neither argument, so it is called with Nothing to redo the copy into
        ' the brought-forward sheet after the cells above changed.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub

    '---------------------------- SCHEDULE UD - DEDUCTION UNDER SECTION 35AD -------------------------
    Private Sub sprSchUD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        ' The six totals start blank, and Val of a blank box is 0, so each loop pass adds onto a
        ' fresh total.
        txtUD1.Text = ""
        txtUD2.Text = ""
        txtUD3.Text = ""
        txtUD4.Text = ""
        txtUD5.Text = ""
        txtUD6.Text = ""
        Dim i As Integer
        ' Columns 1 to 6 of each non-empty row go into the matching text box, one column per box.
        For i = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(i, 1).Text)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(i, 2).Text)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(i, 3).Text)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(i, 4).Text)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(i, 5).Text)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(i, 6).Text)
        Next
    End Sub

    '------- SCHEDULE 10AA - DEDUCTION UNDER SECTION 10AA
    Private Sub sprSch10AA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        txtTotalSch10AA.Text = ""
        ' Only column 1 is totalled, row by row up to NonEmptyRowCount.
        For i As Integer = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    Private Sub sprBusinessActivity_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusinessActivity.Advance
        'Add new Row on Advance Next
        If e.AdvanceNext = True Then
            sprBusinessActivity_Sheet1.RowCount += 1 'Add row in the Spread
        End If

    End Sub
    Private Sub sprBusinessActivity_SubEditorClosed(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed
        Dim SubEditor As FarPoint.Win.Spread.FpSpread = e.SubEditor


        ' Nothing is copied if the user closed the picker without selecting a row or if the picker
        ' has no rows.
        If SubEditor.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column

                Case 0

                    If SubEditor.ActiveSheet.NonEmptyRowCount = 0 Then Exit Select
                    ' Column 3 of the picked row (headed Code in the picker) goes to column 0, and
                    ' column 2 (SubSector) goes to column 1.
                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = SubEditor.ActiveSheet.Cells(SubEditor.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = SubEditor.ActiveSheet.Cells(SubEditor.ActiveSheet.ActiveRowIndex, 2).Text

            End Select
        End If
    End Sub


    Private Sub sprBusinessActivity_SubEditorOpening(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
        If e.Column = 0 Then

            Dim SubEditor As FarPoint.Win.Spread.FpSpread = e.SubEditor
            SubEditor.BorderStyle = BorderStyle.FixedSingle
            SubEditor.Width = 545
            SubEditor.Height = 0

            ' The picker's first column is hidden, and the three visible columns get navy headers
            ' and fixed widths.
            SubEditor.ActiveSheet.Columns(0).Visible = False

            SubEditor.ActiveSheet.ColumnHeader.Columns(1).ForeColor = Color.Navy : SubEditor.ActiveSheet.ColumnHeader.Columns(2).ForeColor = Color.Navy : SubEditor.ActiveSheet.ColumnHeader.Columns(3).ForeColor = Color.Navy

            SubEditor.ActiveSheet.ColumnHeader.Columns(1).Label = "Sector" : SubEditor.ActiveSheet.ColumnHeader.Columns(2).Label = "SubSector" : SubEditor.ActiveSheet.ColumnHeader.Columns(3).Label = "Code"
            SubEditor.ActiveSheet.Columns(1).Width = 150 : SubEditor.ActiveSheet.Columns(2).Width = 250 : SubEditor.ActiveSheet.Columns(3).Width = 50
            ' Merging the Sector column joins repeated sector values in neighbouring rows into one
            ' cell.
            SubEditor.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always

            ' Clearing the active cell means no row is preselected when the picker opens.
            SubEditor.ActiveSheet.ActiveRowIndex = -1
            SubEditor.ActiveSheet.ActiveColumnIndex = -1
        End If
    End Sub


    '---- Schedule CGFEC - Short Term Capital Gain--
    Private Sub TotalSTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim ButtonCell1 As New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim t As Double = 0
        ' Sums column 1 of the given detail sheet; e.g. rows 1200 and -200 give 1000, which
        ' becomes the button caption.
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            t = t + Val(Spread.Cells(i, 1).Value)
        Next
        ' A total of zero, including one where entries cancel out, shows the caption Details and
        ' stores 0.
        If t = 0 Then
            ButtonCell1.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ButtonCell1
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            ButtonCell1.Text = t
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ButtonCell1
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = t
        End If
        ' The capital gain totals are recomputed after the detail cell changes.
        CalculateTotalCG()
    End Sub
    '-------- Schedule CGLTCG - LONG TERM CAPITAL GAIN --------------------
    Private Sub TotalLTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim ButtonCell1 As New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim t As Double = 0
        ' Same sum as the short-term helper, written to the long-term sheet instead.
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            t = t + Val(Spread.Cells(i, 1).Value)
        Next
        If t = 0 Then
            ButtonCell1.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ButtonCell1
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            ButtonCell1.Text = t
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ButtonCell1
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = t
        End If
        CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' Sums column 1 of the detail sheet and stores the plain value in the profit and loss sheet,
    ''' with no button caption.
    ''' </summary>
    Private Sub TotalPLDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim t As Double = 0
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            t = t + Val(Spread.Cells(i, 1).Value)
        Next
        sprPLAccount_Sheet1.Cells(DetailRow, DetailCol).Value = t
    End Sub

    Private Sub txtSurcharge25per_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged, txtSurcharge25per.TextChanged
        ' Either surcharge box changing recomputes their sum.
        txtTotSurcharge.Text = Val(txtSurcharge25per.Text) + Val(txtSurcharge.Text)
    End Sub

    Private Sub txtTotalSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        ' Capital gain income is short-term plus long-term, and this assignment triggers the
        ' total-income handler below.
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    Private Sub txtOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncome.TextChanged, txtIncSplRate.TextChanged, txtRaceHorseIncome.TextChanged
        ' Setting this box raises the total-income handler, which clamps it at zero.
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalIncome.TextChanged, txtHPIncome.TextChanged, txtBusinessIncome.TextChanged, txtCGIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged
        ' The handler writes back to boxes it also watches; a negative value is replaced by 0,
        ' which raises the event again. WinForms raises no TextChanged when the text is unchanged,
        ' so the chain stops once the values settle.
        txtTotalOtherSourceIncome.Text = IIf(Val(txtTotalOtherSourceIncome.Text) < 0, 0, Val(txtTotalOtherSourceIncome.Text))
        txtHPIncome.Text = IIf(Val(txtHPIncome.Text) < 0, 0, Val(txtHPIncome.Text))
        txtBusinessIncome.Text = IIf(Val(txtBusinessIncome.Text) < 0, 0, Val(txtBusinessIncome.Text))
        txtCGIncome.Text = IIf(Val(txtCGIncome.Text) < 0, 0, Val(txtCGIncome.Text))
        ' Salary is added as entered and is not clamped like the other four heads.
        txtTotal.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        ' Current-year losses are taken off total income, floored at zero; e.g. total 300000 with
        ' losses 350000 gives 0.
        If (Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    Private Sub txtBalanceAftSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceAftSetOff.TextChanged, txtBfLossesSetOff.TextChanged
        ' Brought-forward losses are then taken off the same way, floored at zero.
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    Private Sub txtDeductVIAI_TextChanged(sender As Object, e As EventArgs) Handles txtDeductVIAI.TextChanged, txtDeductVIAII.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged, txtDeductionChapVIA.TextChanged, txtDeduction10A.TextChanged
        ' Both the section 10A and Chapter VI-A deductions are taken off, floored at zero.
        If (Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If
    End Sub

    Private Sub txtDeductionChapVIA_TextChanged(sender As Object, e As EventArgs) Handles txtDeductionChapVIA.TextChanged, txtBalanceTotalIncome.TextChanged, txtSchSITotalIncome.TextChanged
        ' The total income is rounded in place; because this handler also watches that box, the
        ' assignment runs it again until the text stops changing.
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))
        ' Aggregate income counts agricultural income only when income net of special-rate income
        ' exceeds 250000. E.g. 400000 less 100000 is 300000, so agricultural 50000 gives 350000;
        ' 300000 less 100000 is 200000, which gives 0.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text) < 0 Then
            txtAggregateIncome.Text = 0
        Else
            If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 250000 Then
                txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
            Else
                txtAggregateIncome.Text = 0
            End If
        End If
        ' The rounded total income goes into the tax sheet, and its change handler is rerun
        ' directly, since it is called here with Nothing for both arguments.
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)
        sprSCHAMT_Change(Nothing, Nothing)
    End Sub


    Private Sub txtSTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCGAppRate.TextChanged
        ' Three rate buckets are summed into the short-term total, which in turn raises the
        ' capital gain handler above.
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text)
    End Sub

End Class
