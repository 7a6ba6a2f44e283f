' Ties together the FarPoint Spread grids and panels of this form. Button cells in the main sheets
' open floating detail panels, and each panel's button totals its grid back into the cell that
' opened it. Edits to sprSchBP or sprBPSetOff both end in BPSetOff. BPSetOff applies a net loss
' first against the row 70 amount and then against the row 77 amount, fills the profit textboxes
' and sprCurrYearSetoff, and then calls sprCurrYearSetoff_Change. Several detail grids gain a row
' whenever the user advances past their end. The depreciation grids copy their total rows into
' sprDEP and sprDCG.
Partial Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown only by sprSchBP_ButtonClicked when the row 35 button is clicked; nothing in this code
    ''' hides it again.
    ''' </summary>
    Friend WithEvents pnlBPSec As System.Windows.Forms.Panel
    ''' <summary>
    ''' Its value is the middle term of the house property sum in
    ''' txtTotalHousePropIncome_TextChanged.
    ''' </summary>
    Friend WithEvents txtArrearsOfRent As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Maps the clicked cell to its panel: column 3 row 4, column 2 row 25, and column 1 rows 111
    ''' and 112. These are the same rows the panel buttons pass to TotalPLDetails, so each total
    ''' lands in the row that opened its panel.
    ''' </summary>
    Private Sub sprPLAccount_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        Dim pnlChild As Panel
        Select Case e.Column
            Case 3
                If e.Row = 4 Then pnlChild = pnlPLDetails1
            Case 2
                If e.Row = 25 Then pnlChild = pnlPLDetails2
            Case 1
                Select Case e.Row
                    Case 111 : pnlChild = pnlPLDetails3
                    Case 112 : pnlChild = pnlPLDetails4
                End Select
        End Select

        ' Fixed size of 304 by 150. The location is the screen cursor offset by (-150, -100), so a
        ' click at (600, 400) places the panel at (450, 300).
        pnlChild.Size = New System.Drawing.Point(304, 150)
        pnlChild.Location = New System.Drawing.Point(Control.MousePosition.X - 150, Control.MousePosition.Y - 100)
        pnlChild.Visible = True
        ' BringToFront keeps the panel above the grids it overlaps.
        pnlChild.BringToFront()
    End Sub

    ''' <summary>
    ''' Adds column 1 over rows 0 to NonEmptyRowCount - 1, and Val reads non-numeric text as 0. For
    ''' example, rows holding 100, "abc" and 250 give 350, which goes into column 5 of DetailRow on
    ''' the main P&amp;L sheet.
    ''' </summary>
    Private Sub TotalPLDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer)
        Dim Total As Double = 0
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            Total += Val(Spread.Cells(i, 1).Value)
        Next
        sprPLAccount_Sheet1.Cells(DetailRow, 5).Value = Total
    End Sub

    ''' <summary>
    ''' Each panel button totals its own grid into row 4, 25, 111 or 112, matching
    ''' sprPLAccount_ButtonClicked, and then hides its panel.
    ''' </summary>
    Private Sub btnPLDetails1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails1.Click
        TotalPLDetails(sprPLDetails1_Sheet1, 4)
        pnlPLDetails1.Visible = False
    End Sub

    Private Sub btnPLDetails2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails2.Click
        TotalPLDetails(sprPLDetails2_Sheet1, 25)
        pnlPLDetails2.Visible = False
    End Sub

    Private Sub btnPLDetails3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails3.Click
        TotalPLDetails(sprPLDetails3_Sheet1, 111)
        pnlPLDetails3.Visible = False
    End Sub

    Private Sub btnPLDetails4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails4.Click
        TotalPLDetails(sprPLDetails4_Sheet1, 112)
        pnlPLDetails4.Visible = False
    End Sub

    ''' <summary>
    ''' The single-relation choices hide column 0 and widen column 2 to 245. "Both" and "If any
    ''' Other" show column 0 and narrow column 2 to 158. Any other text leaves the layout as it is,
    ''' but the fill call below still runs.
    ''' </summary>
    Private Sub cboHoldingStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHoldingStatus.SelectedIndexChanged
        Select Case cboHoldingStatus.Text
            Case "Holding Company"
                sprHoldingStatus.Enabled = True
                sprHoldingStatus_Sheet1.Columns.Get(0).Visible = False
                sprHoldingStatus_Sheet1.Columns.Get(2).Width = 245
                sprHoldingStatus_Sheet1.Columns.Get(2).Label = "Name of Subsidiary Company"
                sprHoldingStatus_Sheet1.Columns.Get(3).Label = "Address of Subsidiary Company"
            Case "Subsidiary Company"
                sprHoldingStatus.Enabled = True
                sprHoldingStatus_Sheet1.Columns.Get(0).Visible = False
                sprHoldingStatus_Sheet1.Columns.Get(2).Width = 245
                sprHoldingStatus_Sheet1.Columns.Get(2).Label = "Name of Holding Company"
                sprHoldingStatus_Sheet1.Columns.Get(3).Label = "Address of Holding Company"
            Case "Both"
                sprHoldingStatus.Enabled = True
                sprHoldingStatus_Sheet1.Columns.Get(0).Visible = True
                sprHoldingStatus_Sheet1.Columns.Get(2).Width = 158
                sprHoldingStatus_Sheet1.Columns.Get(2).Label = "Name of Holding/Subsidiary Company"
                sprHoldingStatus_Sheet1.Columns.Get(3).Label = "Address of Holding/Subsidiary Company"
            Case "If any Other"
                sprHoldingStatus.Enabled = True
                sprHoldingStatus_Sheet1.Columns.Get(0).Visible = True
                sprHoldingStatus_Sheet1.Columns.Get(2).Width = 158
                sprHoldingStatus_Sheet1.Columns.Get(2).Label = "Name of Holding/Subsidiary Company"
                sprHoldingStatus_Sheet1.Columns.Get(3).Label = "Address of Holding/Subsidiary Company"
        End Select
        FillHoldingStatus_NatureOfCompany()
    End Sub

    ''' <summary>
    ''' Advance fires when the user moves past the edge of the sheet. When moving forward, one row
    ''' is appended so entry can go on.
    ''' </summary>
    Private Sub sprBSDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBSDetails.Advance
        If e.AdvanceNext Then
            sprBSDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The same row-growing rule applies to each PL detail grid, so the rows TotalPLDetails counts
    ''' through NonEmptyRowCount keep up with entry.
    ''' </summary>
    Private Sub sprPLDetails1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails1.Advance
        If e.AdvanceNext Then
            sprPLDetails1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails2.Advance
        If e.AdvanceNext Then
            sprPLDetails2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails3.Advance
        If e.AdvanceNext Then
            sprPLDetails3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails4_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails4.Advance
        If e.AdvanceNext Then
            sprPLDetails4_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The goods, raw material and finished product grids grow the same way.
    ''' </summary>
    Private Sub sprGoodsTraded_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext Then
            sprGoodsTraded_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprRawmaterial_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext Then
            sprRawmaterial_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprFinishedProduct_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext Then
            sprFinishedProduct_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' For a loss, the magnitude goes to (3,3) and is then absorbed first by the row 70 amount and
    ''' then by the row 77 amount, each capped by what remains. For example, -1000 with 300 and 900
    ''' writes 300 to (4,3) and 700 to (5,3), leaving 0.
    ''' </summary>
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)
        ' Both amounts come from column 5 of sprSchBP. A blank cell converts to 0, so that part is
        ' skipped.
        Dim RatePartMovedToSpeculative As Double = sprSchBP_Sheet1.Cells(70, 5).Value
        Dim RatePartMovedToSpecial As Double = sprSchBP_Sheet1.Cells(77, 5).Value

        If NetProfitLoss < 0 Then
            ' Turns the negative input into a positive Double magnitude.
            Dim Loss As Double = Val(-Val(NetProfitLoss))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = Loss
            If RatePartMovedToSpeculative > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(RatePartMovedToSpeculative)
                If Loss >= RatePartMovedToSpeculative Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = RatePartMovedToSpeculative
                    Loss -= RatePartMovedToSpeculative
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = Loss
                    Loss = 0
                End If
            Else
                ' Clears the row when there is nothing to absorb, so figures from an earlier run
                ' do not remain.
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If

            If RatePartMovedToSpecial > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(RatePartMovedToSpecial)
                ' Only the loss left after the speculative step is applied here.
                If Loss > 0 Then
                    If Loss >= RatePartMovedToSpecial Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = RatePartMovedToSpecial
                        Loss -= RatePartMovedToSpecial
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = Loss
                        Loss = 0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If

            ' Column 4 of rows 4 and 5 and column 3 of row 7 are not written by this method. Only
            ' positive values in them are carried out.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If
            ' A negative row 65 is shown as 0.
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(65, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(65, 5).Value)
        Else
            ' Profit or zero: the loss cell is cleared.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(65, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(65, 5).Value)

            ' Negative amounts are clamped to 0, then mirrored into column 2 of rows 4 and 5.
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(70, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(70, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(77, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(77, 5).Value)
            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
            ' A positive row 65 goes to (2,1) with (0,3) zeroed. Otherwise its negation goes to
            ' (0,3), so -500 gives 500.
            If Val(sprSchBP_Sheet1.Cells(65, 5).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = Val(sprSchBP_Sheet1.Cells(65, 5).Value)
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = 0
            Else
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = -Val(sprSchBP_Sheet1.Cells(65, 5).Value)
            End If
        End If
        ' Adds rows 65, 70 and 77 without clamping, so -1000 + 300 + 900 gives 200.
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(65, 5).Value) + Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(sprSchBP_Sheet1.Cells(77, 5).Value)
        ' Rows 3 and 4 of column 1 receive only positive textbox amounts and are otherwise set to
        ' 0.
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
        ' Calls the set-off grid's handler directly, passing Nothing for both arguments, so it
        ' runs after all the writes above.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Adds the three rent fields with Val, so a blank or non-numeric field counts as 0.
    ''' </summary>
    Private Sub txtTotalHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalHousePropIncome.TextChanged, txtRentEarlierYear.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtArrearsOfRent.Text) + Val(txtRentEarlierYear.Text)
    End Sub

    Private Sub cmdDetailsOfCoOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        ' Each click alternates the group between shown (brought to the front) and hidden.
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 like TotalPLDetails. A zero total restores a "Details" button with value 0.
    ''' Any other total becomes both the caption and the value, so cell (12,5) stays a button that
    ''' can reopen pnlBP1.
    ''' </summary>
    Private Sub btnBP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBP1.Click
        Dim btntype As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim Total As Double = 0
        For i As Integer = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            Total += Val(sprBP1_Sheet1.Cells(i, 1).Value)
        Next
        If Total = 0 Then
            btntype.Text = "Details"
            sprSchBP_Sheet1.Cells(12, 5).CellType = btntype
            sprSchBP_Sheet1.Cells(12, 5).Value = 0
        Else
            btntype.Text = Total
            sprSchBP_Sheet1.Cells(12, 5).CellType = btntype
            sprSchBP_Sheet1.Cells(12, 5).Value = Total
        End If
        ' Recalculates the schedule and set-off with the new row 12 value before the panel closes.
        sprSchBP_Change(Nothing, Nothing)
        pnlBP1.Visible = False
    End Sub

    ''' <summary>
    ''' The row 12 button opens pnlBP1, whose button writes its total back to row 12. The row 35
    ''' button opens pnlBPSec.
    ''' </summary>
    Private Sub sprSchBP_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        Select Case e.Row
            Case 12 : pnlBP1.Visible = True : pnlBP1.BringToFront()
            Case 35 : pnlBPSec.Visible = True : pnlBPSec.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' Row 65 must be copied from row 64 before BPSetOff runs, because BPSetOff reads row 65 for
    ''' the textboxes and the set-off grid.
    ''' </summary>
    Private Sub sprSchBP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        sprSchBP_Sheet1.Cells(65, 5).Value = sprSchBP_Sheet1.Cells(64, 5).Value
        txt115BBF.Text = sprSchBP_Sheet1.Cells(7, 5).Value
        BPSetOff(sprSchBP_Sheet1.Cells(64, 5).Value)
    End Sub

    Private Sub sprBPSetOff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSetOff.Change
        ' Re-runs the set-off with the same row 64 input whenever the set-off grid is edited.
        BPSetOff(sprSchBP_Sheet1.Cells(64, 5).Value)
    End Sub

    Private Sub sprDPM_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change
        ' The unshown calculation runs only when the checkbox is ticked and the active column is
        ' past 0. Both conditions are evaluated because And does not short-circuit.
        If chkAutoCalculatrDEM.Checked = True And sprDPM_Sheet1.ActiveColumnIndex > 0 Then DPMCalculation(e.Column)
        ' Runs regardless of the checkbox: columns 1 to 7 of row 12 go to rows 1 to 7 of sprDEP.
        sprDEP_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(12, 1).Value)
        sprDEP_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(12, 2).Value)
        sprDEP_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(12, 3).Value)
        sprDEP_Sheet1.Cells(4, 2).Value = Val(sprDPM_Sheet1.Cells(12, 4).Value)
        sprDEP_Sheet1.Cells(5, 2).Value = Val(sprDPM_Sheet1.Cells(12, 5).Value)
        sprDEP_Sheet1.Cells(6, 2).Value = Val(sprDPM_Sheet1.Cells(12, 6).Value)
        sprDEP_Sheet1.Cells(7, 2).Value = Val(sprDPM_Sheet1.Cells(12, 7).Value)

        ' Columns 1 to 7 of row 14 go to rows 1 to 7 of sprDCG.
        sprDCG_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(14, 1).Value)
        sprDCG_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(14, 2).Value)
        sprDCG_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(14, 3).Value)
        sprDCG_Sheet1.Cells(4, 2).Value = Val(sprDPM_Sheet1.Cells(14, 4).Value)
        sprDCG_Sheet1.Cells(5, 2).Value = Val(sprDPM_Sheet1.Cells(14, 5).Value)
        sprDCG_Sheet1.Cells(6, 2).Value = Val(sprDPM_Sheet1.Cells(14, 6).Value)
        sprDCG_Sheet1.Cells(7, 2).Value = Val(sprDPM_Sheet1.Cells(14, 7).Value)

    End Sub

    Private Sub sprDOA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        If chkAutoCalculatrDEM.Checked = True And sprDOA_Sheet1.ActiveColumnIndex > 0 Then DOACalculation(e.Column)
        ' Columns 1 to 6 of row 11 go to sprDEP rows 10, 11, 12, 14, 15 and 16.
        sprDEP_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(11, 1).Value)
        sprDEP_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(11, 2).Value)
        sprDEP_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(11, 3).Value)
        ' Row 13 is skipped in both target grids, so the fourth column lands in row 14.
        sprDEP_Sheet1.Cells(14, 2).Value = Val(sprDOA_Sheet1.Cells(11, 4).Value)
        sprDEP_Sheet1.Cells(15, 2).Value = Val(sprDOA_Sheet1.Cells(11, 5).Value)
        sprDEP_Sheet1.Cells(16, 2).Value = Val(sprDOA_Sheet1.Cells(11, 6).Value)

        ' Row 13 of sprDOA feeds sprDCG in the same row pattern.
        sprDCG_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(13, 1).Value)
        sprDCG_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(13, 2).Value)
        sprDCG_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(13, 3).Value)
        sprDCG_Sheet1.Cells(14, 2).Value = Val(sprDOA_Sheet1.Cells(13, 4).Value)
        sprDCG_Sheet1.Cells(15, 2).Value = Val(sprDOA_Sheet1.Cells(13, 5).Value)
        sprDCG_Sheet1.Cells(16, 2).Value = Val(sprDOA_Sheet1.Cells(13, 6).Value)
    End Sub
End Class
