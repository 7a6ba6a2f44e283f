' Event handlers for a tax-return form that keep its FarPoint Spread grids and text boxes in step.
' An edit to the business-profit schedule copies row 61 to row 62 and then runs BPSetOff. BPSetOff
' sets any loss against speculative and specified business income, fills the summary boxes, writes
' the current-year set-off grid and then runs that grid's change handler. A popup panel of line
' items sums into a button cell of the schedule. Several detail grids grow as the user moves
' forward, and the depreciation grids copy their total rows into two summary grids.
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "Holding Company" and "Subsidiary Company" hide column 0 and widen column 2 to 245, while
    ''' "Both" and "If any Other" show column 0 and narrow column 2 to 158. Any other text leaves
    ''' the grid as it is, and FillHoldingStatus_NatureOfCompany still runs afterwards. No case here
    ''' disables the grid again.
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
    ''' A forward move (AdvanceNext) past the edge of the sheet adds one empty row, so the user can
    ''' keep typing entries; a backward move adds nothing. The handlers that follow for the other
    ''' detail grids use the same rule.
    ''' </summary>
    Private Sub sprBSDetails_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBSDetails.Advance
        If e.AdvanceNext = True Then
            sprBSDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails1_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails1.Advance
        If e.AdvanceNext = True Then
            sprPLDetails1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails2_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails2.Advance
        If e.AdvanceNext = True Then
            sprPLDetails2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails3_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails3.Advance
        If e.AdvanceNext = True Then
            sprPLDetails3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails4_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails4.Advance
        If e.AdvanceNext = True Then
            sprPLDetails4_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprGoodsTraded_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext = True Then
            sprGoodsTraded_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprRawmaterial_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext = True Then
            sprRawmaterial_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprFinishedProduct_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext = True Then
            sprFinishedProduct_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' NetProfitLoss is the schedule's row 61 total. A negative value is a loss, which is set first
    ''' against speculative income (row 67, column 5) and then against specified income (row 74,
    ''' column 5). Example: with a loss of 100, speculative income of 30 and specified income of 50,
    ''' cell (4,3) gets 30, cell (5,3) gets 50 and x ends at 20.
    ''' </summary>
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)
        Dim SpeculativeBusinessIncome As Double = sprSchBP_Sheet1.Cells(67, 5).Value
        Dim SpecifiedBusinessIncome As Double = sprSchBP_Sheet1.Cells(74, 5).Value

        If NetProfitLoss < 0 Then
            Dim x As Double
            ' Turns the loss into a positive amount, so -2500 becomes 2500.
            x = Val(-Val(NetProfitLoss))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = x

            If SpeculativeBusinessIncome > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(SpeculativeBusinessIncome)
                ' When the loss covers the whole income, all of the income is set off and the rest
                ' carries on; otherwise only the loss is set off and nothing remains.
                If x >= SpeculativeBusinessIncome Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = SpeculativeBusinessIncome
                    x = x - SpeculativeBusinessIncome
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = x
                    x = 0
                End If
            Else
                ' With no positive speculative income, both cells are blanked and x is not
                ' reduced, so the whole loss moves on to specified income.
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If

            If SpecifiedBusinessIncome > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(SpecifiedBusinessIncome)
                ' Specified income is set off only if some loss is left; when x is already 0, cell
                ' (5,3) is not written here.
                If x > 0 Then
                    If x >= SpecifiedBusinessIncome Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = SpecifiedBusinessIncome
                        x = x - SpecifiedBusinessIncome
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = x
                        x = 0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If

            ' Column 4 of rows 4 and 5 is read but not written in this method. Each box is updated
            ' only when its cell is positive, so a zero or negative cell leaves the earlier text
            ' in place.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value

            ' A positive figure in (7,3) is moved to column 3 of the set-off grid's first row, and
            ' the business-profit cell (2,1) is zeroed.
            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If
            ' Negative row-62 values are shown as 0. In this branch row 62 holds the loss copied
            ' from row 61, so the box usually shows 0.
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(62, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(62, 5).Value)
        Else
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(62, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(62, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(67, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(67, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(74, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(74, 5).Value)
            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text

            ' A positive result goes to (2,1). Otherwise its absolute value goes to (0,3), so -400
            ' would give (2,1)=0 and (0,3)=400.
            If Val(sprSchBP_Sheet1.Cells(62, 5).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = Val(sprSchBP_Sheet1.Cells(62, 5).Value)
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = 0
            Else
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = -Val(sprSchBP_Sheet1.Cells(62, 5).Value)
            End If
        End If
        ' Unlike the boxes above, this total adds the unclamped values, so 500, -200 and 100 give
        ' 400.
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(62, 5).Value) + Val(sprSchBP_Sheet1.Cells(67, 5).Value) + Val(sprSchBP_Sheet1.Cells(74, 5).Value)

        ' Only positive amounts from the boxes reach the current-year set-off grid; anything else,
        ' including text Val reads as 0, is written as 0.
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

        ' Runs the set-off grid's change handler directly, so the same recalculation as a user
        ' edit follows these writes made in code.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The three boxes share this handler, so editing any of them recomputes the total. Val treats
    ''' blank or non-numeric text as 0, so "1200", "" and "300" give 1500.
    ''' </summary>
    Private Sub txtTotalHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRentEarlierYear.TextChanged, txtArrearsOfRent.TextChanged, txtTotalHousePropIncome.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEarlierYear.Text) + Val(txtArrearsOfRent.Text)
    End Sub

    ''' <summary>
    ''' Toggles the co-owner group; BringToFront keeps it above the controls it overlaps when shown.
    ''' </summary>
    Private Sub cmdDetailsOfCoOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 of the popup grid over its non-empty rows, with blank or text cells counting
    ''' as 0. A new button cell at schedule (11,5) shows the total as its caption and value, for
    ''' example 1000 and 250.5 giving "1250.5". A zero total shows "Details" with value 0, so the
    ''' button can still be clicked to reopen the panel.
    ''' </summary>
    Private Sub btnBP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBP1.Click
        Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim row As Integer
        Dim total As Double

        total = 0
        For row = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            total = total + Val(sprBP1_Sheet1.Cells(row, 1).Value)
        Next row

        If total = 0 Then
            btn.Text = "Details"
            sprSchBP_Sheet1.Cells(11, 5).CellType = btn
            sprSchBP_Sheet1.Cells(11, 5).Value = 0
        Else
            btn.Text = total
            sprSchBP_Sheet1.Cells(11, 5).CellType = btn
            sprSchBP_Sheet1.Cells(11, 5).Value = total
        End If

        ' Recalculates the schedule and the set-off chain with the new value, then hides the
        ' panel.
        sprSchBP_Change(Nothing, Nothing)

        pnlBP1.Visible = False

    End Sub

    ''' <summary>
    ''' Only the button at row 11, column 5 opens the line-item panel; btnBP1_Click closes it and
    ''' writes the total back.
    ''' </summary>
    Private Sub sprSchBP_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        Dim row As Integer = e.Row
        Dim col As Integer = e.Column

        If col <> 5 Then Exit Sub

        Select Case row
            Case 11
                pnlBP1.Visible = True
                pnlBP1.BringToFront()
            Case Else
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Row 62 must hold the current row-61 value before BPSetOff runs, because BPSetOff reads row
    ''' 62 for its boxes and set-off cells. Reversing these two steps would make it use the previous
    ''' figure.
    ''' </summary>
    Private Sub sprSchBP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        sprSchBP_Sheet1.Cells(62, 5).Value = sprSchBP_Sheet1.Cells(61, 5).Value
        BPSetOff(sprSchBP_Sheet1.Cells(61, 5).Value)
    End Sub

    ''' <summary>
    ''' Editing the set-off grid reruns the whole set-off using the schedule's current row-61 total.
    ''' </summary>
    Private Sub sprBPSetOff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSetOff.Change
        BPSetOff(sprSchBP_Sheet1.Cells(61, 5).Value)
    End Sub

    ''' <summary>
    ''' The auto-calculation runs only when the checkbox is ticked and the active column is past
    ''' column 0. The copy below runs either way: columns 1–7 of totals rows 11 and 13 go to rows
    ''' 1–7, column 2, of sprDEP and sprDCG, with blanks written as 0.
    ''' </summary>
    Private Sub sprDPM_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change
        If chkAutoCalculatrDEM.Checked = True And sprDPM_Sheet1.ActiveColumnIndex > 0 Then DPMCalculation(e.Column)

        sprDEP_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(11, 1).Value)
        sprDEP_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(11, 2).Value)
        sprDEP_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(11, 3).Value)
        sprDEP_Sheet1.Cells(4, 2).Value = Val(sprDPM_Sheet1.Cells(11, 4).Value)
        sprDEP_Sheet1.Cells(5, 2).Value = Val(sprDPM_Sheet1.Cells(11, 5).Value)
        sprDEP_Sheet1.Cells(6, 2).Value = Val(sprDPM_Sheet1.Cells(11, 6).Value)
        sprDEP_Sheet1.Cells(7, 2).Value = Val(sprDPM_Sheet1.Cells(11, 7).Value)

        sprDCG_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(13, 1).Value)
        sprDCG_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(13, 2).Value)
        sprDCG_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(13, 3).Value)
        sprDCG_Sheet1.Cells(4, 2).Value = Val(sprDPM_Sheet1.Cells(13, 4).Value)
        sprDCG_Sheet1.Cells(5, 2).Value = Val(sprDPM_Sheet1.Cells(13, 5).Value)
        sprDCG_Sheet1.Cells(6, 2).Value = Val(sprDPM_Sheet1.Cells(13, 6).Value)
        sprDCG_Sheet1.Cells(7, 2).Value = Val(sprDPM_Sheet1.Cells(13, 7).Value)
    End Sub

    ''' <summary>
    ''' This works like the sprDPM handler, but with six columns. They go to rows 10, 11, 12, 14, 15
    ''' and 16, so row 13 of each summary grid is never written from here.
    ''' </summary>
    Private Sub sprDOA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        If chkAutoCalculatrDEM.Checked = True And sprDOA_Sheet1.ActiveColumnIndex > 0 Then DOACalculation(e.Column)

        sprDEP_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(11, 1).Value)
        sprDEP_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(11, 2).Value)
        sprDEP_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(11, 3).Value)
        sprDEP_Sheet1.Cells(14, 2).Value = Val(sprDOA_Sheet1.Cells(11, 4).Value)
        sprDEP_Sheet1.Cells(15, 2).Value = Val(sprDOA_Sheet1.Cells(11, 5).Value)
        sprDEP_Sheet1.Cells(16, 2).Value = Val(sprDOA_Sheet1.Cells(11, 6).Value)

        sprDCG_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(13, 1).Value)
        sprDCG_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(13, 2).Value)
        sprDCG_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(13, 3).Value)
        sprDCG_Sheet1.Cells(14, 2).Value = Val(sprDOA_Sheet1.Cells(13, 4).Value)
        sprDCG_Sheet1.Cells(15, 2).Value = Val(sprDOA_Sheet1.Cells(13, 5).Value)
        sprDCG_Sheet1.Cells(16, 2).Value = Val(sprDOA_Sheet1.Cells(13, 6).Value)
    End Sub

End Class
