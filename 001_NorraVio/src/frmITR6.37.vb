' Handles the form's grid events and keeps dependent cells in step. When the user advances past
' the end of a grid, its handler adds a row. Detail panels open from button cells, and their
' column 1 totals are written back into column 5 of the row that opened them. Edits to the
' business schedule flow through sprSchBP_Change into BPSetOff, which sets off a loss against two
' other amounts, fills text boxes and the current-year sheet, then calls sprCurrYearSetoff_Change
' directly. sprDOA_Change derives fixed rows in each column from other rows, and the change
' handlers for sprDPM and sprDOA both end by calling Cal_DEP_DCG.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one column to the house property sheet and copies the width, header font and, for each
    ''' row up to NonEmptyRowCount, the font, cell type and formula from the column before it. Under
    ''' On Error Resume Next, a failing step is skipped and the rest still run, so if the sheet had
    ''' no columns the ColumnCount - 2 lookups fail silently.
    ''' </summary>
    Private Sub HPAdvanceNext()
        '--- This is FarPoint Advance Next Cell
        On Error Resume Next
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        ' Rows below the last non-empty row keep their defaults, because only rows up to
        ' NonEmptyRowCount are copied.
        For i = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub
    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the sheet's edge. Adding a row lets
    ''' entry go on without a fixed row limit, and each Advance handler below works the same way.
    ''' </summary>
    Private Sub sprAuditSec_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext = True Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprHoldingStatus_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHoldingStatus.Advance
        If e.AdvanceNext = True Then
            sprHoldingStatus_Sheet1.RowCount += 1
        End If
    End Sub


    Private Sub sprBusiness_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusiness.Advance
        If e.AdvanceNext = True Then
            sprBusiness_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprKeyPersons_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprKeyPersons.Advance
        If e.AdvanceNext = True Then
            sprKeyPersons_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprShareHolder_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprShareHolder.Advance
        If e.AdvanceNext = True Then
            sprShareHolder_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Only the button in row 14, column 3 opens the panel. The panel is placed 150 left of and 120
    ''' above the mouse position, and btnBSDetails_Click later writes the total back into row 14.
    ''' </summary>
    Private Sub sprBalanceSheet_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBalanceSheet.ButtonClicked
        If e.Column = 3 And e.Row = 14 Then
            pnlBSDetails.Size = New Point(304, 150)
            pnlBSDetails.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
            pnlBSDetails.Visible = True
            pnlBSDetails.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Adds column 1 of the detail rows with Val, so blank or non-numeric cells count as 0 and
    ''' "12abc" counts as 12. The sum goes into column 5 of row 14, the row whose button opened the
    ''' panel.
    ''' </summary>
    Private Sub btnBSDetails_Click(sender As Object, e As EventArgs) Handles btnBSDetails.Click
        Dim Total As Double = 0
        For I = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            Total = Total + Val(sprBSDetails_Sheet1.Cells(I, 1).Value)
        Next I
        sprBalanceSheet_Sheet1.Cells(14, 5).Value = Total
        pnlBSDetails.Visible = False
    End Sub

    ''' <summary>
    ''' Each of rows 4, 29, 123 and 124 has its own panel. The matching btnPLDetails handler writes
    ''' the total back into that same row, so a row number here must change together with the one in
    ''' its button handler.
    ''' </summary>
    Private Sub sprPLAccount_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        Dim pnl As Panel
        Select Case e.Row
            Case 4
                pnl = pnlPLDetails1
            Case 29
                pnl = pnlPLDetails2
            Case 123
                pnl = pnlPLDetails3
            Case 124
                pnl = pnlPLDetails4
        End Select
        pnl.Size = New Point(304, 150)
        pnl.Location = New Point(MousePosition.X - 150, MousePosition.Y - 100)
        pnl.Visible = True
        pnl.BringToFront()
    End Sub
    ''' <summary>
    ''' Shared by the four detail buttons: it sums column 1 of the given detail sheet with Val and
    ''' writes the result into column 5 of DetailRow. For example, 100, "250" and a blank cell give
    ''' 350.
    ''' </summary>
    Private Sub TotalPLDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer)
        Dim Total As Double = 0
        For I = 0 To Spread.NonEmptyRowCount - 1
            Total = Total + Val(Spread.Cells(I, 1).Value)
        Next I
        sprPLAccount_Sheet1.Cells(DetailRow, 5).Value = Total
    End Sub
    Private Sub btnPLDetails1_Click(sender As Object, e As EventArgs) Handles btnPLDetails1.Click
        TotalPLDetails(sprPLDetails1_Sheet1, 4)
        pnlPLDetails1.Visible = False
    End Sub
    Private Sub btnPLDetails2_Click(sender As Object, e As EventArgs) Handles btnPLDetails2.Click
        TotalPLDetails(sprPLDetails2_Sheet1, 29)
        pnlPLDetails2.Visible = False
    End Sub
    Private Sub btnPLDetails3_Click(sender As Object, e As EventArgs) Handles btnPLDetails3.Click
        TotalPLDetails(sprPLDetails3_Sheet1, 123)
        pnlPLDetails3.Visible = False
    End Sub
    Private Sub btnPLDetails4_Click(sender As Object, e As EventArgs) Handles btnPLDetails4.Click
        TotalPLDetails(sprPLDetails4_Sheet1, 124)
        pnlPLDetails4.Visible = False
    End Sub

    ''' <summary>
    ''' For "Holding Company" or "Subsidiary Company", hides column 0 and widens column 2 to 245.
    ''' For "Both" or "If any Other", shows column 0, narrows column 2 to 158 and uses combined
    ''' labels. Any other text leaves the grid as it was.
    ''' </summary>
    Private Sub cboHoldingStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHoldingStatus.SelectedIndexChanged
        Select Case cboHoldingStatus.Text
            Case "Holding Company"
                sprHoldingStatus.Enabled = True
                sprHoldingStatus_Sheet1.Columns(0).Visible = False
                sprHoldingStatus_Sheet1.Columns(2).Width = 245
                sprHoldingStatus_Sheet1.Columns(2).Label = "Name of Subsidiary Company"
                sprHoldingStatus_Sheet1.Columns(3).Label = "Address of Subsidiary Company"
            Case "Subsidiary Company"
                sprHoldingStatus.Enabled = True
                sprHoldingStatus_Sheet1.Columns(0).Visible = False
                sprHoldingStatus_Sheet1.Columns(2).Width = 245
                sprHoldingStatus_Sheet1.Columns(2).Label = "Name of Holding Company"
                sprHoldingStatus_Sheet1.Columns(3).Label = "Address of Holding Company"
            Case "Both"
                sprHoldingStatus.Enabled = True
                sprHoldingStatus_Sheet1.Columns(0).Visible = True
                sprHoldingStatus_Sheet1.Columns(2).Width = 158
                sprHoldingStatus_Sheet1.Columns(2).Label = "Name of Holding/Subsidiary Company"
                sprHoldingStatus_Sheet1.Columns(3).Label = "Address of Holding/Subsidiary Company"
            Case "If any Other"
                sprHoldingStatus.Enabled = True
                sprHoldingStatus_Sheet1.Columns(0).Visible = True
                sprHoldingStatus_Sheet1.Columns(2).Width = 158
                sprHoldingStatus_Sheet1.Columns(2).Label = "Name of Holding/Subsidiary Company"
                sprHoldingStatus_Sheet1.Columns(3).Label = "Address of Holding/Subsidiary Company"
        End Select
        ' Runs whichever branch matched, including when none did.
        FillHoldingStatus_NatureOfCompany()
    End Sub
    Private Sub sprBSDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBSDetails.Advance
        If e.AdvanceNext = True Then
            sprBSDetails_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails1.Advance
        If e.AdvanceNext = True Then
            sprPLDetails1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails2.Advance
        If e.AdvanceNext = True Then
            sprPLDetails2_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails3.Advance
        If e.AdvanceNext = True Then
            sprPLDetails3_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails4_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails4.Advance
        If e.AdvanceNext = True Then
            sprPLDetails4_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprGoodsTraded_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext = True Then
            sprGoodsTraded_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprRawmaterial_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext = True Then
            sprRawmaterial_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprFinishedProduct_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext = True Then
            sprFinishedProduct_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Reads the speculative amount from row 71 and the specified amount from row 78 of the
    ''' schedule. A negative NetProfitLoss is set off against the speculative amount first and then
    ''' against the specified amount, each step taking the smaller of the remaining loss and that
    ''' amount. For example, -500 with 300 and 400 writes 300 to row 4, leaves 200 and then writes
    ''' 200 to row 5.
    ''' </summary>
    Private Sub BPSetOff(NetProfitLoss As Double)
        Dim PFSpeculativeSet As Double = sprSchBP_Sheet1.Cells(71, 5).Value
        Dim PFSpecifiedSet As Double = sprSchBP_Sheet1.Cells(78, 5).Value
        If NetProfitLoss < 0 Then
            ' Turns the negative result into a positive loss to set off.
            Dim ProfitLoss As Double = Val(-(Val(NetProfitLoss)))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = ProfitLoss
            If PFSpeculativeSet > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(PFSpeculativeSet)
                If ProfitLoss >= PFSpeculativeSet Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = PFSpeculativeSet
                    ProfitLoss = ProfitLoss - PFSpeculativeSet
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = ProfitLoss
                    ProfitLoss = 0
                End If
            Else
                ' With no positive speculative amount, its row is cleared and the whole loss is
                ' left for the specified step.
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If
            If PFSpecifiedSet > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(PFSpecifiedSet)
                ' The specified step writes nothing to column 3 once the speculative step has used
                ' up the loss.
                If ProfitLoss > 0 Then
                    If ProfitLoss >= PFSpecifiedSet Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = PFSpecifiedSet
                        ProfitLoss = ProfitLoss - PFSpecifiedSet
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = ProfitLoss
                        ProfitLoss = 0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If

            ' Column 4 of rows 4 and 5 is read but not written here. The text boxes are updated
            ' only when the value is positive; otherwise they keep their earlier text.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then
                txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then
                txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            End If
            ' A positive row 7 figure zeroes business income on the current-year sheet and records
            ' that figure as the loss in row 0, column 3.
            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If
            ' Negative schedule income in row 66 is shown as 0.
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(66, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(66, 5).Value)
        Else
            ' With no loss, row 3 is cleared, the three schedule amounts are shown floored at 0,
            ' and the two that matter are copied into column 2 of rows 4 and 5.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(66, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(66, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(71, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(71, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(78, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(78, 5).Value)
            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
            ' Positive income goes to row 2, column 1. Otherwise its negation goes to row 0,
            ' column 3 as a loss, so zero income gives 0 in both cells.
            If Val(sprSchBP_Sheet1.Cells(66, 5).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = Val(sprSchBP_Sheet1.Cells(66, 5).Value)
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = 0
            Else
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = -Val(sprSchBP_Sheet1.Cells(66, 5).Value)
            End If
        End If
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(79, 5).Value)
        ' Rows 3 and 4 of the current-year sheet take the text box figures, with any value that is
        ' not positive stored as 0.
        If Val(txtPFFromSpeculativeBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(txtPFFromSpeculativeBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(txtPFFromSpecifiedBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = 0
        End If
        ' Calls the change handler directly with Nothing for both arguments so its recalculation
        ' runs, which means that handler cannot rely on sender or e here.
        sprCurrYearSetoff_Change(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Both text boxes share this handler, so changing either one recomputes the sum, and an empty
    ''' box counts as 0.
    ''' </summary>
    Private Sub txtTotalHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtRentEarlierYear.TextChanged, txtTotalHousePropIncome.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEarlierYear.Text)
    End Sub

    Private Sub cmdDetailsOfCoOwner_Click(sender As Object, e As EventArgs) Handles cmdDetailsOfCoOwner.Click
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Sums column 1 of the detail sheet and puts a new button cell in row 14, column 5 of the
    ''' schedule. A zero total shows "Details"; any other total becomes the caption and the value,
    ''' so 1200 and 300 show "1500". The change handler then reruns the set-off with the new figure.
    ''' </summary>
    Private Sub btnBP1_Click(sender As Object, e As EventArgs) Handles btnBP1.Click
        Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim Total As Double = 0
        For I = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            Total = Total + Val(sprBP1_Sheet1.Cells(I, 1).Value)
        Next I
        If Total = 0 Then
            btn.Text = "Details"
            sprSchBP_Sheet1.Cells(14, 5).CellType = btn
            sprSchBP_Sheet1.Cells(14, 5).Value = 0
        Else
            btn.Text = Total
            sprSchBP_Sheet1.Cells(14, 5).CellType = btn
            sprSchBP_Sheet1.Cells(14, 5).Value = Total
        End If
        sprSchBP_Change(Nothing, Nothing)

        pnlBP1.Visible = False
    End Sub

    ''' <summary>
    ''' Rows 14, 38 and 41 each open their own panel or group, and buttons in other rows do nothing.
    ''' </summary>
    Private Sub sprSchBP_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        If e.Row = 14 Then
            pnlBP1.Visible = True
            pnlBP1.BringToFront()
        ElseIf e.Row = 38 Then
            pnlBPSec.Visible = True
            pnlBPSec.BringToFront()
        ElseIf e.Row = 41 Then
            grbOtherInc.Visible = True
            pnlBPSec.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Row 65 is copied into row 66 before BPSetOff runs, because BPSetOff reads row 66 for the
    ''' income it shows and writes to the current-year sheet.
    ''' </summary>
    Private Sub sprSchBP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        sprSchBP_Sheet1.Cells(66, 5).Value = sprSchBP_Sheet1.Cells(65, 5).Value
        txt115BBF.Text = sprSchBP_Sheet1.Cells(7, 5).Value
        txt115BBG.Text = sprSchBP_Sheet1.Cells(8, 5).Value
        BPSetOff(sprSchBP_Sheet1.Cells(65, 5).Value)
    End Sub

    ''' <summary>
    ''' Any edit on the set-off sheet reruns the whole set-off from schedule row 65 rather than
    ''' adjusting the edited cell alone.
    ''' </summary>
    Private Sub sprBPSetOff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSetOff.Change
        BPSetOff(sprSchBP_Sheet1.Cells(65, 5).Value)
    End Sub

    ''' <summary>
    ''' DPMCalculation runs only when auto-calculation is checked and the active column is past 0,
    ''' but Cal_DEP_DCG runs on every change.
    ''' </summary>
    Private Sub sprDPM_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change
        If chkAutoCalculatrDEM.Checked = True And sprDPM_Sheet1.ActiveColumnIndex > 0 Then
            DPMCalculation(e.Column)
        End If
        Call Cal_DEP_DCG()
    End Sub

    ''' <summary>
    ''' For each column from 2 onward, derives row 3 as rows 0 + 1 - 2 and row 6 as rows 4 - 5, both
    ''' floored at 0. For example, 1000, 200 and 50 give 1150 in row 3, and 300 and 100 give 200 in
    ''' row 6. Columns 0 and 1 are never recomputed.
    ''' </summary>
    Private Sub sprDOA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        Dim j As Short
        For j = 2 To sprDOA_Sheet1.ColumnCount - 1
            sprDOA_Sheet1.Cells(3, j).Value = Val(sprDOA_Sheet1.Cells(0, j).Value) + Val(sprDOA_Sheet1.Cells(1, j).Value) - Val(sprDOA_Sheet1.Cells(2, j).Value)
            If Val(sprDOA_Sheet1.Cells(3, j).Value) < 0 Then sprDOA_Sheet1.Cells(3, j).Value = 0
            '6 Less: Depreciation  = 4 - 5
            sprDOA_Sheet1.Cells(6, j).Value = Val(sprDOA_Sheet1.Cells(4, j).Value) - Val(sprDOA_Sheet1.Cells(5, j).Value)
            If Val(sprDOA_Sheet1.Cells(6, j).Value) < 0 Then sprDOA_Sheet1.Cells(6, j).Value = 0
            ' Because it sits inside the loop, DOACalculation for the edited column runs once per
            ' column pass, before rows 9, 11 and 15 of that pass are computed.
            If chkAutoCalculatrDEM.Checked = True And sprDOA_Sheet1.ActiveColumnIndex > 0 Then
                DOACalculation(e.Column)
            End If
            '9  Increase due to additions  = 7 + 8
            sprDOA_Sheet1.Cells(9, j).Value = Val(sprDOA_Sheet1.Cells(7, j).Value) + Val(sprDOA_Sheet1.Cells(8, j).Value)
            '11 UnAbsorbed Depreciation = 9 - 10
            sprDOA_Sheet1.Cells(11, j).Value = Val(sprDOA_Sheet1.Cells(9, j).Value) - Val(sprDOA_Sheet1.Cells(10, j).Value)
            'Adjustment of Extra Ordinary Depreciation
            If Val(sprDOA_Sheet1.Cells(14, j).Value) = 0 Then
                '15 WDV at the end of the year
                sprDOA_Sheet1.Cells(15, j).Value = Val(sprDOA_Sheet1.Cells(3, j).Value) + Val(sprDOA_Sheet1.Cells(6, j).Value) - Val(sprDOA_Sheet1.Cells(9, j).Value)
                ' Row 15 is derived only when row 14 is zero, so a non-zero row 14 leaves row 15
                ' as entered. With the figures above plus 50 in row 9, row 15 becomes 1150 + 200 -
                ' 50 = 1300.
                If Val(sprDOA_Sheet1.Cells(15, j).Value) < 0 Then sprDOA_Sheet1.Cells(15, j).Value = 0
            End If
        Next
        ' Runs once after every column has been recalculated.
        Call Cal_DEP_DCG()
    End Sub
End Class
