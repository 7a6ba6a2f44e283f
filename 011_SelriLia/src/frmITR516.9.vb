' Works the business-profit set-off and capital-gains grids of the form. BPSetOff takes the net
' business result and splits a loss first against the estimated amount, then against the deemed
' amount, read from the schedule grid. It pushes the results into the set-off grid, the
' current-year grid and the text boxes. Change handlers copy total rows from detail grids into
' summary grids (sprDPM and sprDOA into sprDEP and sprDCG, then onward into sprSchBP and sprSTCG).
' ButtonClicked handlers open a detail panel for a given row, and each panel's button sums its
' detail grid back into that row as a button cell, so the same cell can reopen the panel.
Imports FarPoint.Win.Spread

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "BP And IncomeFromProperty Tab Related Fucntionalities"
    ' Perform BP SetOff
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)

        ' Rows 70 and 77 of column 5 hold the estimated and deemed amounts; the profit path below
        ' reads these same cells for the speculative and specified boxes.
        Dim EstLoss As Double = Val(sprSchBP_Sheet1.Cells(70, 5).Value)
        Dim DeemedLoss As Double = Val(sprSchBP_Sheet1.Cells(77, 5).Value)

        ' A negative result is set off against estimated, then deemed. For example, NetProfitLoss
        ' -1000, EstLoss 600 and DeemedLoss 700 give 600 in row 4, leaving 400, then 400 in row 5,
        ' leaving 0.
        If NetProfitLoss < 0 Then
            sprBPSetOff_Sheet1.Cells(0, 3).Value = -(Val(NetProfitLoss))

            Dim LossToAdjust As Double = Val(-(Val(NetProfitLoss)))

            sprBPSetOff_Sheet1.Cells(3, 3).Value = LossToAdjust

            'Estimated Loss
            If EstLoss > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(EstLoss)
                ' Each row takes the smaller of the remaining loss and its own amount, so
                ' LossToAdjust never drops below zero.
                If LossToAdjust >= EstLoss Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = EstLoss
                    LossToAdjust -= EstLoss
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = LossToAdjust
                    LossToAdjust = 0
                End If
            Else
                ' Blanking both cells stops figures from an earlier run staying on screen when
                ' this amount is now zero or negative.
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If

            'Deemed Loss
            If DeemedLoss > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(DeemedLoss)
                ' The deemed row gets only what the estimated row left over; if nothing is left,
                ' its column 3 is not written at all.
                If LossToAdjust > 0 Then
                    If LossToAdjust >= DeemedLoss Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = DeemedLoss
                        LossToAdjust -= DeemedLoss
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = LossToAdjust
                        LossToAdjust = 0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If
            ' Business gain is shown only when non-negative, otherwise as 0.
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(65, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(65, 5).Value)
            ' Column 4 of rows 4 and 5 is not written by this method. The boxes change only when
            ' those cells are positive; otherwise they keep their previous text.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then
                txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then
                txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            End If
            ' A positive row 7 figure zeroes current-year row 1 and is shown as the business loss.
            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = 0
                txtBPLoss.Text = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If
        Else
            ' With no loss, the set-off amount is blanked and the three column-5 figures, each
            ' clamped at 0, fill the boxes and column 2 of the set-off grid.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(65, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(65, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(70, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(70, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(77, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(77, 5).Value)
            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
            ' A positive business figure goes to current-year row 1 with a zero loss box.
            ' Otherwise row 1 is 0 and the loss box shows the zero or negative figure unclamped.
            If Val(sprSchBP_Sheet1.Cells(65, 5).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(sprSchBP_Sheet1.Cells(65, 5).Value)
                txtBPLoss.Text = 0
            Else
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = 0
                txtBPLoss.Text = Val(sprSchBP_Sheet1.Cells(65, 5).Value)
            End If

        End If
        ' The net total adds the three raw column-5 figures without clamping, so negative amounts
        ' reduce it.
        Me.txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(65, 5).Value) + Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(sprSchBP_Sheet1.Cells(77, 5).Value)
        ' Current-year rows 2 and 3 mirror the two boxes on both paths, with any non-positive or
        ' non-numeric box giving 0.
        If Val(txtPFFromSpeculativeBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = Val(txtPFFromSpeculativeBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Text = 0
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(txtPFFromSpecifiedBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Text = 0
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Row 11 of columns 1 to 7 maps to rows 1 to 7 of the sprDEP column 3, and row 13 maps to the
    ''' same rows of the sprDCG column 2. Val turns blank cells into 0.
    ''' </summary>
    Private Sub sprDPM_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change
        sprDEP_Sheet1.Cells(1, 3).Value = Val(sprDPM_Sheet1.Cells(11, 1).Value)
        sprDEP_Sheet1.Cells(2, 3).Value = Val(sprDPM_Sheet1.Cells(11, 2).Value)
        sprDEP_Sheet1.Cells(3, 3).Value = Val(sprDPM_Sheet1.Cells(11, 3).Value)
        sprDEP_Sheet1.Cells(4, 3).Value = Val(sprDPM_Sheet1.Cells(11, 4).Value)
        sprDEP_Sheet1.Cells(5, 3).Value = Val(sprDPM_Sheet1.Cells(11, 5).Value)
        sprDEP_Sheet1.Cells(6, 3).Value = Val(sprDPM_Sheet1.Cells(11, 6).Value)
        sprDEP_Sheet1.Cells(7, 3).Value = Val(sprDPM_Sheet1.Cells(11, 7).Value)

        sprDCG_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(13, 1).Value)
        sprDCG_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(13, 2).Value)
        sprDCG_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(13, 3).Value)
        sprDCG_Sheet1.Cells(4, 2).Value = Val(sprDPM_Sheet1.Cells(13, 4).Value)
        sprDCG_Sheet1.Cells(5, 2).Value = Val(sprDPM_Sheet1.Cells(13, 5).Value)
        sprDCG_Sheet1.Cells(6, 2).Value = Val(sprDPM_Sheet1.Cells(13, 6).Value)
        sprDCG_Sheet1.Cells(7, 2).Value = Val(sprDPM_Sheet1.Cells(13, 7).Value)
    End Sub

    ''' <summary>
    ''' Columns 1 to 6 map to rows 10, 11, 12, 14, 15 and 16, so row 13 of the targets is never
    ''' written from here.
    ''' </summary>
    Private Sub sprDOA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        sprDEP_Sheet1.Cells(10, 3).Value = Val(sprDOA_Sheet1.Cells(11, 1).Value)
        sprDEP_Sheet1.Cells(11, 3).Value = Val(sprDOA_Sheet1.Cells(11, 2).Value)
        sprDEP_Sheet1.Cells(12, 3).Value = Val(sprDOA_Sheet1.Cells(11, 3).Value)
        sprDEP_Sheet1.Cells(14, 3).Value = Val(sprDOA_Sheet1.Cells(11, 4).Value)
        sprDEP_Sheet1.Cells(15, 3).Value = Val(sprDOA_Sheet1.Cells(11, 5).Value)
        sprDEP_Sheet1.Cells(16, 3).Value = Val(sprDOA_Sheet1.Cells(11, 6).Value)

        sprDCG_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(13, 1).Value)
        sprDCG_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(13, 2).Value)
        sprDCG_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(13, 3).Value)
        sprDCG_Sheet1.Cells(14, 2).Value = Val(sprDOA_Sheet1.Cells(13, 4).Value)
        sprDCG_Sheet1.Cells(15, 2).Value = Val(sprDOA_Sheet1.Cells(13, 5).Value)
        sprDCG_Sheet1.Cells(16, 2).Value = Val(sprDOA_Sheet1.Cells(13, 6).Value)
    End Sub

    ''' <summary>
    ''' The sprDEP total in row 17 feeds row 24 of the business schedule.
    ''' </summary>
    Private Sub sprDEP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        sprSchBP_Sheet1.Cells(24, 5).Value = Val(sprDEP_Sheet1.Cells(17, 3).Value)
    End Sub

    ''' <summary>
    ''' The sprDCG total in row 17 feeds row 50 of the short-term grid.
    ''' </summary>
    Private Sub sprDCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDCG.Change
        sprSTCG_Sheet1.Cells(50, 4).Value = Val(sprDCG_Sheet1.Cells(17, 2).Value)
    End Sub

    ''' <summary>
    ''' Rows 66 and 69 open wide panels at a fixed place; rows 11 and 63 open small panels near the
    ''' cursor.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim LTCG As System.Windows.Forms.Panel = Nothing
        Select Case e.Row
            Case 11
                LTCG = pnlLTCG1
            Case 63
                LTCG = pnlLTCG2
            Case 66
                LTCG = pnlLTCG8
            Case 69
                LTCG = pnlLTCG9
        End Select
        If LTCG.Name = "pnlLTCG8" Or LTCG.Name = "pnlLTCG9" Then
            LTCG.Size = New System.Drawing.Point(749, 90)
            LTCG.Location = New Point(175, 389)
            LTCG.Visible = True
            LTCG.BringToFront()
        Else
            LTCG.Size = New System.Drawing.Point(300, 92)
            ' The panel is placed 150 left of and 120 above the cursor's screen position.
            LTCG.Location = New Point((System.Windows.Forms.Control.MousePosition.X - 150), System.Windows.Forms.Control.MousePosition.Y - 120)
            LTCG.Visible = True
            LTCG.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Any edit to the long-term grid recomputes the capital-gains totals.
    ''' </summary>
    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' Moving forward past the end adds one row, so entry can carry on without a preset row limit;
    ''' the other Advance handlers below work the same way.
    ''' </summary>
    Private Sub sprSTCG1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        If e.AdvanceNext Then
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduct1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct1.Advance
        If e.AdvanceNext Then
            sprDeduct1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduct2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct2.Advance
        If e.AdvanceNext Then
            sprDeduct2_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Records this grid as TPITRMod1.activeSpread when clicked, and likewise for sprDeduct9 below.
    ''' </summary>
    Private Sub sprDeduct8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct8.MouseDown
        TPITRMod1.activeSpread = sprDeduct8
    End Sub

    Private Sub sprDeduct9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct9.MouseDown
        TPITRMod1.activeSpread = sprDeduct9
    End Sub

    ''' <summary>
    ''' Sums column 4 of the detail grid into row 66 as a button cell. Clicking that cell routes
    ''' back through sprLTCG_ButtonClicked to reopen pnlLTCG8.
    ''' </summary>
    Private Sub btnLTCG8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim ButtonCell As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dblAmt As Double = 0
        ' Only rows up to NonEmptyRowCount are summed; Val makes blank or non-numeric cells count
        ' as 0.
        For i As Int16 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            dblAmt += Val(sprDeduct8_Sheet1.Cells(i, 4).Value)
        Next
        ButtonCell.Text = dblAmt
        sprLTCG_Sheet1.Cells(66, 4).CellType = ButtonCell
        sprLTCG_Sheet1.Cells(66, 4).Value = dblAmt
    End Sub

    ''' <summary>
    ''' Same as btnLTCG8 but sums column 5 into row 69, which reopens pnlLTCG9.
    ''' </summary>
    Private Sub btnLTCG9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG9.Click
        pnlLTCG9.Visible = False
        Dim ButtonCell As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dblAmt As Double = 0
        For i As Int16 = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            dblAmt += Val(sprDeduct9_Sheet1.Cells(i, 5).Value)
        Next
        ButtonCell.Text = dblAmt
        sprLTCG_Sheet1.Cells(69, 4).CellType = ButtonCell
        sprLTCG_Sheet1.Cells(69, 4).Value = dblAmt
    End Sub

    Private Sub btnLTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG1.Click
        ' Row 11, column 4 is the cell whose button opens pnlLTCG1, so the total lands where the
        ' panel was opened from.
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False
    End Sub

    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        ' Row 63 matches the row that opens pnlLTCG2.
        TotalLTCGDetails(sprDeduct2_Sheet1, 63, 4)
        pnlLTCG2.Visible = False
    End Sub

    Private Sub sprCGDeduct_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduct.Advance
        If e.AdvanceNext Then
            sprCGDeduct_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Re-sums on every edit, so row 54 stays current even before the panel's button is pressed.
    ''' </summary>
    Private Sub sprSTCG3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG3.Change
        Dim ButtonCell As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dblAmt As Double = 0
        For i As Int32 = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
            dblAmt += Val(sprSTCG3_Sheet1.Cells(i, 4).Value)
        Next
        ButtonCell.Text = dblAmt
        sprSTCG_Sheet1.Cells(54, 4).CellType = ButtonCell
        sprSTCG_Sheet1.Cells(54, 4).Value = dblAmt
    End Sub

    ''' <summary>
    ''' Same as sprSTCG3 but sums column 5 into row 57.
    ''' </summary>
    Private Sub sprSTCG4_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
        Dim ButtonCell As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dblAmt As Double = 0
        For i As Int32 = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            dblAmt += Val(sprSTCG4_Sheet1.Cells(i, 5).Value)
        Next
        ButtonCell.Text = dblAmt
        sprSTCG_Sheet1.Cells(57, 4).CellType = ButtonCell
        sprSTCG_Sheet1.Cells(57, 4).Value = dblAmt
    End Sub

    Private Sub btnSTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG1.Click
        ' Row 11 is the row whose button opens pnlSTCG1.
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False
    End Sub

    Private Sub btnSTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG2.Click
        ' Row 51 is the row whose button opens pnlSTCG2.
        TotalSTCGDetails(sprSTCG2_Sheet1, 51, 4)
        pnlSTCG2.Visible = False
    End Sub

    Private Sub btnSTCG3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG3.Click
        pnlSTCG3.Visible = False
        ' The handler ignores its arguments, so calling it with Nothing just forces a final re-sum
        ' when the panel closes.
        sprSTCG3_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSTCG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG4.Click
        pnlSTCG4.Visible = False
        sprSTCG4_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSTCG_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' Only column 4 buttons respond; rows 11 and 51 open small panels near the cursor, rows 54
        ' and 57 open wide panels at a fixed place, and any other row does nothing.
        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New System.Drawing.Point(250, 92)
                    pnlSTCG1.Location = New Point((System.Windows.Forms.Control.MousePosition.X - 150), System.Windows.Forms.Control.MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()
                Case 51
                    pnlSTCG2.Size = New System.Drawing.Point(250, 92)
                    pnlSTCG2.Location = New Point((System.Windows.Forms.Control.MousePosition.X - 150), System.Windows.Forms.Control.MousePosition.Y - 120)
                    pnlSTCG2.Visible = True
                    pnlSTCG2.BringToFront()
                Case 54
                    pnlSTCG3.BringToFront()
                    pnlSTCG3.Visible = True
                    pnlSTCG3.Location = New Point(158, 507)
                    pnlSTCG3.Size = New System.Drawing.Point(735, 93)
                Case 57
                    pnlSTCG4.BringToFront()
                    pnlSTCG4.Visible = True
                    pnlSTCG4.Location = New Point(158, 507)
                    pnlSTCG4.Size = New System.Drawing.Point(735, 93)
            End Select
        End If
    End Sub

    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        ' Edits to the short-term grid recompute the capital-gains totals, as the long-term grid
        ' does.
        CalculateTotalCG()
    End Sub


#End Region

    Private Sub txtTotalLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        ' Either box changing refreshes the total. A negative long-term figure counts as 0, but
        ' the short-term figure is taken as is: -200 and -500 give -200, while 300 and 400 give
        ' 700.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub
End Class
