' Builds part of a Windows form for an income-tax return. Validation messages are written into a
' validation sheet, and clicking a message selects its tab and focuses the named control.
' ComputationDetails opens a separate report form that compares two sets of figures line by line
' and colours mismatching rows red. Column 2 holds the figures entered on this form, and column 1
' holds the first row of dtTaxDetails. The rest are spreadsheet event handlers: they add rows as
' the user advances, total the seller TDS column, fill revised-return fields and re-run 80G Change
' handlers on repaint.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Dim dtAssesseeInfo As New DataTable
    ''' <summary>
    ''' ComputationDetails reads only row 0 of this table, so it must be loaded before that method
    ''' for column 1 of the report to be filled.
    ''' </summary>
    Dim dtTaxDetails As New DataTable
    Dim dtOption As New DataTable
    Dim intM As Integer = 0
    ''' <summary>
    ''' Writes a message into column 0 of the given row. Once the sheet holds 50 or more rows, each
    ''' call first appends one row, so sequential writes from index 50 onward find room. Below 50 no
    ''' row is added, so the index must already exist.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If Me.sprValidation_Sheet1.RowCount >= 50 Then
            Me.sprValidation_Sheet1.RowCount += 1
        End If
        Me.sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
    ''' <summary>
    ''' Shows the computation report and then fills it. Column 2 gets this form's values and column
    ''' 1 gets the stored tax details. Each pair of rows is then compared, and differing rows turn
    ''' red.
    ''' </summary>
    Private Sub ComputationDetails()
        ' Trim strips only the outer spaces, so an empty middle name leaves a double space between
        ' the first and last names.
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()

        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        ' Val of an empty or non-numeric box is 0, so a zero in the primary box falls back to the
        ' second source.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If

        ' Rows 2 to 4 are left blank on the form side. Val of a blank is 0, so these rows match
        ' only when the stored values are also zero.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = ""
        frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = ""
        frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = ""
        ' With no 15% short-term gain entered, the row shows the loss set-off figure from row 7,
        ' column 3 of the capital-gains sheet, negated. For example, a cell of 5000 becomes -5000.
        If Val(txtSTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -1 * (Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If
        ' This row and the next three follow the same fallback, reading columns 4, 5, 6 and 7 of
        ' row 7 of the set-off sheet.
        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -1 * (Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If
        If Val(txtSTCGAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -1 * (Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTCGAppRate.Text)
        End If
        If Val(txtLTCG10Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -1 * (Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG10Per.Text)
        End If
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -1 * (Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If
        ' Falls back to the income-from-other-sources box when the other-income box is zero.
        If Val(txtOtherIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)
        If Val(txtRaceHorseIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtBalanceRaceHorseIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text)
        End If


        ' Rows 13 to 15 and row 23 are not written here, so they keep whatever the report form
        ' already holds.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(19, 2).Value = ""
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtNetTaxLiability.Text)

        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)
        ' Val returns a Double; assigning it to this Long rounds away any fraction.
        Dim lngSAPaid As Long = 0
        ' Column 1 is filled only when tax details are loaded. Otherwise it keeps its previous
        ' contents, and the comparison below runs against those.
        If (dtTaxDetails.Rows.Count > 0) Then
            lngSAPaid = 0
            '14 Oct 2015
            'Issue: The values are not populated for comparison with Tax Summary has on Computation Details
            'Description: Digit of array are different in computation details
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(dtTaxDetails.Rows(0)("SalIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(dtTaxDetails.Rows(0)("HPIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(dtTaxDetails.Rows(0)("STCG111A").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(dtTaxDetails.Rows(0)("STCG30").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(dtTaxDetails.Rows(0)("STCGOther").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(dtTaxDetails.Rows(0)("LTCG10").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(dtTaxDetails.Rows(0)("LTCG20").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0)("OthIncome").ToString)
            ' The stored other-income line adds clubbing income on top of other income, so the
            ' form's single other-income figure is compared with their sum.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)
            ' The DBNull check maps a missing casual-income value to 0 before Val.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("CasualIncome")) = True, 0, dtTaxDetails.Rows(0)("CasualIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString)
            ' The stored total income is the income after set-off plus the long-term gains after
            ' set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(dtTaxDetails.Rows(0)("AgriIncome").ToString)
            ' Row 20 reads the same textbox on both sides, so it cannot differ.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(dtTaxDetails.Rows(0)("TaxAftRelief").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(dtTaxDetails.Rows(0)("TDSTCS").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
            ' The self-assessment line adds tax paid before self-assessment to the self-assessment
            ' amount.
            lngSAPaid = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)
            lngSAPaid = lngSAPaid + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString())
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngSAPaid
            Dim dblRefund As Double = 0
            ' The sign of TaxOrRefund decides the row. For example, 4000 puts 4000 in payable and
            ' 0 in refund, while -1500 puts 0 in payable and 1500 in refund. A value of zero gives
            ' 0 in both rows.
            dblRefund = Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dblRefund >= 0, dblRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dblRefund <= 0, dblRefund * -1, 0)
        End If
        ' When stored payable minus form payable is below 20, the form value is replaced by the
        ' stored one. For example, stored 10020 against form 10005 differs by 15, so the form
        ' shows 10020. A form value above the stored one also gives a negative difference and is
        ' replaced.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 20 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' The refund uses the reverse subtraction. For example, form 1510 against stored 1500
        ' gives 10, below 20, so the form value becomes 1500. When the stored refund exceeds the
        ' form's by any amount, the difference is negative and the form value is replaced.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) < 20 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If
        Dim IsNotEqual As Boolean = False
        Dim i As Int16 = 0
        ' Only the first NonEmptyRowCount rows are checked. Row 17 (total income) passes within 20
        ' in either direction, and every other row needs the Val values to be exactly equal. For
        ' example, row 17 with 100030 against 100000 differs by 30, so it turns red.
        For i = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            If i = 17 Then
                If (Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value)) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    IsNotEqual = True
                ElseIf (Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value)) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    IsNotEqual = True
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    IsNotEqual = True
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' A message row carries its target in tags: column 0 names the tab page and column 1 names the
    ''' control. Controls.Find with True searches nested containers such as tab pages, and
    ''' FirstOrDefault takes the first match.
    ''' </summary>
    Private Sub sprValidation_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        If Me.sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            Me.TabControl1.SelectTab(Me.sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim ctl As New Control
            ctl = Me.Controls.Find(Me.sprValidation_Sheet1.Cells(e.Row, 1).Tag, True).FirstOrDefault
            ctl.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Advancing forward past the sheet's last cell raises this event. Adding a row lets entry
    ''' continue on a new line; the handlers below apply the same rule to their own sheets.
    ''' </summary>
    Private Sub sprSchITR2FAA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then Me.sprSchITR2FAA_Sheet1.RowCount += 1
    End Sub
    Private Sub sprITR2SchFAB_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then Me.sprITR2SchFAB_Sheet1.RowCount += 1
    End Sub
    Private Sub sprITR2SchFAC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then Me.sprITR2SchFAC_Sheet1.RowCount += 1
    End Sub
    Private Sub sprITR2SchFAD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then Me.sprITR2SchFAD_Sheet1.RowCount += 1
    End Sub
    Private Sub sprITR2SchFAE_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then Me.sprITR2SchFAE_Sheet1.RowCount += 1
    End Sub
    Private Sub sprITR2SchFAF_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then Me.sprITR2SchFAF_Sheet1.RowCount += 1
    End Sub
    Private Sub sprITR2SchdTR_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then Me.sprITR2SchdTR_Sheet1.RowCount += 1
    End Sub
    Private Sub sprOSOther_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext = True Then Me.sprOSOther_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' InitializeComponent creates the designer controls that every handler here touches, so it has
    ''' to run first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub sprTDS26QB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext = True Then Me.sprTDS26QB_Sheet1.RowCount += 1
    End Sub


    ''' <summary>
    ''' Recomputes the seller TDS total from column 6 of every non-empty row. The box is reset to 0
    ''' first so that repeated changes do not stack. For example, rows of 1000 and 2500 give 3500.
    ''' </summary>
    Private Sub sprTDS26QB_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QB.Change
        txtSellerTDS.Text = 0
        For i As Integer = 0 To Me.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + Me.sprTDS26QB_Sheet1.Cells(i, 6).Value
        Next
    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReturnType.SelectedIndexChanged
        '27 MArch 2015
        'enhancement: while filing revised query the program should automatically shift the defects to defective bar
        If cboReturnType.SelectedIndex = -1 Then Exit Sub
        Select Case cboReturnType.Text
            ' For a revised return, the return code is set and the receipt number and date are
            ' copied from strAckNo and strAckDate, which this file does not assign.
            Case "Revised"
                cboReturnCode.Text = "17-Revised Return-139(5)"
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
        End Select
    End Sub

    ''' <summary>
    ''' Each repaint calls the sheet's Change handler for the active cell, so whatever that handler
    ''' recalculates is redone on every paint, not only after edits. That handler therefore runs as
    ''' often as the control paints and must give the same result on repeated calls.
    ''' </summary>
    Private Sub spr80GA_Paint(sender As Object, e As PaintEventArgs) Handles spr80GA.Paint
        spr80GA_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.spr80GA), Me.spr80GA_Sheet1.ActiveRowIndex, Me.spr80GA_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' Same repaint-driven recalculation as above, for the 80GB sheet.
    ''' </summary>
    Private Sub spr80GB_Paint(sender As Object, e As PaintEventArgs) Handles spr80GB.Paint
        spr80GB_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.spr80GB), Me.spr80GB_Sheet1.ActiveRowIndex, Me.spr80GB_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' Same repaint-driven recalculation, for the 80GC sheet.
    ''' </summary>
    Private Sub spr80GC_Paint(sender As Object, e As PaintEventArgs) Handles spr80GC.Paint
        spr80GC_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.spr80GC), Me.spr80GC_Sheet1.ActiveRowIndex, Me.spr80GC_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' Same repaint-driven recalculation, for the 80GD sheet.
    ''' </summary>
    Private Sub spr80GD_Paint(sender As Object, e As PaintEventArgs) Handles spr80GD.Paint
        spr80GD_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.spr80GD), Me.spr80GD_Sheet1.ActiveRowIndex, Me.spr80GD_Sheet1.ActiveColumnIndex))
    End Sub
End Class
