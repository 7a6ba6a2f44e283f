' Works out the income figures of a tax-return form from FarPoint Spread grids and text boxes.
' BPSetOff offsets a business loss against speculative and specified profits and fills the
' current-year set-off grid. Schedule button clicks open small detail panels, and each panel's
' button sums column 1 of its own grid into one cell of the main schedule before hiding the panel.
' TextChanged handlers then carry the head totals (business, capital gains, other sources) into
' the grand total. All state sits in the grids and text boxes, so updates cascade as their values
' are assigned.
Imports FarPoint.Win.Spread
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

#Region "Business Income"

    ''' <summary>
    ''' NetProfitLoss is the net business result; a negative value triggers the set-off path. Row 68
    ''' and row 75 of column 5 on the BP schedule hold the speculative and specified figures that
    ''' absorb the loss.
    ''' </summary>
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)
        Dim PGBus As Double = CDbl(sprSchBP_Sheet1.Cells(68, 5).Value)    'Speculative Loss
        Dim PFBus As Double = CDbl(sprSchBP_Sheet1.Cells(75, 5).Value)    'Specified Loss
        If NetProfitLoss < 0 Then
            ' The loss is stored as a positive amount, so -250 is written as 250. Row 3 holds the
            ' same amount as the running loss before any set-off.
            sprBPSetOff_Sheet1.Cells(0, 3).Value = -Val(NetProfitLoss)
            Dim LossFromBus As Double = Val(-Val(NetProfitLoss))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = LossFromBus
            ' Speculative profit absorbs the loss first, and only what is left reaches specified
            ' profit. For example, a loss of 100 with speculative 60 and specified 70 writes 60
            ' here and leaves 40, which the specified step then fully absorbs.
            If PGBus > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(PGBus)
                If LossFromBus >= PGBus Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = PGBus
                    LossFromBus = LossFromBus - PGBus
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = LossFromBus
                    LossFromBus = 0
                End If
            Else
                ' With no speculative profit, both set-off cells are blanked so amounts from an
                ' earlier run do not remain.
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If

            If PFBus > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(PFBus)
                ' This is skipped when speculative profit has already absorbed the whole loss,
                ' leaving the specified set-off cell unwritten.
                If LossFromBus > 0 Then
                    If LossFromBus >= PFBus Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = PFBus
                        LossFromBus = LossFromBus - PFBus
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = LossFromBus
                        LossFromBus = 0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If
            ' A negative business figure is shown as 0. IIf evaluates both branches, and when it
            ' is non-negative the raw cell value is assigned as text.
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(63, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(63, 5).Value)
            ' Column 4 of the set-off grid is only read here, never written by this method, so it
            ' takes whatever value the sheet holds. When it is not positive, the text box keeps
            ' its earlier text.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then
                txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then
                txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            End If
            ' Row 7 column 3 is read as the loss remaining after set-off and copied into the
            ' current-year grid only when positive.
            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then       'Cuurent year Set off
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If
        Else
            ' For a profit or zero result, the loss row is blanked, and each head's figure is
            ' shown with negatives clamped to 0 and echoed into column 2 of the set-off grid.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(63, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(63, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(68, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(68, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(75, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(75, 5).Value)
            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
        End If

        ' The net total adds the three raw schedule figures, negatives included, so it can fall
        ' below zero even when the head text boxes show 0.
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(63, 5).Value) + Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(sprSchBP_Sheet1.Cells(75, 5).Value)

        'CARRY FORWARD LOSS SET OFF
        If Val(sprSchBP_Sheet1.Cells(63, 5).Value) > 0 Then
            ' Positive business income fills row 3 and zeroes the loss cell. Otherwise the
            ' remaining loss from row 7 of the set-off grid is carried into row 0, column 3.
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprSchBP_Sheet1.Cells(63, 5).Value)     'Business Income
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)     'Loss
        End If
        ' Rows 4 and 5 take the speculative and specified figures from their text boxes, with any
        ' non-positive or blank value written as 0.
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
        ' The current-year grid's change handler is called directly with Nothing for both
        ' arguments, so its recomputation runs without a real edit.
        Call sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub
#End Region

    Private Sub sprSchUD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        ' All six totals are reset first; Val("") is 0, so the first addition starts from zero.
        ' The loop then sums columns 1 to 6 across the rows counted by NonEmptyRowCount, and blank
        ' cells add 0.
        txtUD1.Text = "" : txtUD2.Text = "" : txtUD3.Text = "" : txtUD4.Text = "" : txtUD5.Text = "" : txtUD6.Text = ""
        For i As Integer = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(i, 1).Text)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(i, 2).Text)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(i, 3).Text)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(i, 4).Text)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(i, 5).Text)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(i, 6).Text)
        Next
    End Sub

    ''' <summary>
    ''' The total is recomputed from scratch on every edit by summing column 1 over the non-empty
    ''' rows.
    ''' </summary>
    Private Sub sprSch10A_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10A.Change
        txtTotalSch10A.Text = ""
        For i As Integer = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10A.Text = Val(txtTotalSch10A.Text) + Val(sprSch10A_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the 10A schedule: blank, then re-sum column 1 on each
    ''' change.
    ''' </summary>
    Private Sub sprSch10AA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        txtTotalSch10AA.Text = ""
        For i As Integer = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

#Region "STCG"
    ''' <summary>
    ''' Only the column 4 buttons respond. Rows 11 and 50 open their panel offset from the mouse
    ''' pointer, while rows 53 and 57 open at a fixed spot with a wider size.
    ''' </summary>
    Private Sub sprSTCG_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New Drawing.Point(400, 92)
                    pnlSTCG1.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()

                Case 50
                    pnlSTCG2.Size = New Drawing.Point(400, 92)
                    pnlSTCG2.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG2.Visible = True
                    pnlSTCG2.BringToFront()

                Case 53
                    pnlSTCG3.BringToFront()
                    pnlSTCG3.Visible = True
                    pnlSTCG3.Location = New Drawing.Point(158, 507)
                    pnlSTCG3.Size = New Drawing.Point(735, 93)

                Case 57
                    pnlSTCG4.BringToFront()
                    pnlSTCG4.Visible = True
                    pnlSTCG4.Location = New Drawing.Point(158, 507)
                    pnlSTCG4.Size = New Drawing.Point(735, 93)

            End Select
        End If
    End Sub


#End Region

#Region "Schedule P&L"
    ''' <summary>
    ''' When the user advances forward past the grid's end, one row is added so entry can continue
    ''' on a new line.
    ''' </summary>
    Private Sub sprBusinessActivity_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusinessActivity.Advance
        If e.AdvanceNext = True Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Runs after the code picker closes on column 0. It copies the picked row's column 3 into
    ''' column 0 and column 2 into column 1; the opening handler labels these columns Code and
    ''' SubSector.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorClosed(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed
        Dim Spread As FpSpread = DirectCast(e.SubEditor, FpSpread)
        ' The opening handler clears the active row and column, so this check passes only when the
        ' user actually selected something.
        If Spread.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column
                Case 0
                    If Spread.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub
                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = Spread.ActiveSheet.Cells(Spread.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = Spread.ActiveSheet.Cells(Spread.ActiveSheet.ActiveRowIndex, 2).Text
            End Select
        End If
    End Sub

    Private Sub sprBusinessActivity_SubEditorOpening(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
        ' Any error during formatting jumps to L1, which resumes at L0 and exits, so a failure
        ' leaves the picker partly formatted instead of raising.
        On Error GoTo L1
        ' Only the column 0 sub-editor, the business-code picker, gets this formatting.
        If e.Column <> 0 Then Exit Sub

        Dim Spread As FpSpread = DirectCast(e.SubEditor, FpSpread)
        ' check SubEditor for controls (sprBusinessActivity sprBusCode) and set formats
        Spread.BorderStyle = BorderStyle.FixedSingle
        Spread.Width = 545
        Spread.Height = 0

        ' Column 0 of the picker is hidden; columns 1 to 3 are shown as sector, subsector and
        ' code.
        Spread.ActiveSheet.Columns(0).Visible = False
        Spread.ActiveSheet.ColumnHeader.Columns(1).ForeColor = System.Drawing.Color.Navy
        Spread.ActiveSheet.ColumnHeader.Columns(2).ForeColor = System.Drawing.Color.Navy
        Spread.ActiveSheet.ColumnHeader.Columns(3).ForeColor = System.Drawing.Color.Navy

        Spread.ActiveSheet.Columns(1).Label = "Sector"
        Spread.ActiveSheet.Columns(2).Label = "SubSector"
        Spread.ActiveSheet.Columns(3).Label = "Code"
        Spread.ActiveSheet.Columns(1).Width = 150
        Spread.ActiveSheet.Columns(2).Width = 250
        Spread.ActiveSheet.Columns(3).Width = 50
        Spread.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Restricted
        ' Clearing the active cell means no row starts out selected, so closing without a choice
        ' copies nothing back.
        Spread.ActiveSheet.ActiveRowIndex = -1
        Spread.ActiveSheet.ActiveColumnIndex = -1
L0:
        Exit Sub
L1:
        Resume L0
    End Sub
#End Region

#Region "Schedule BP"
    ''' <summary>
    ''' Only the button at row 12, column 3 opens a panel here.
    ''' </summary>
    Private Sub sprSchBP_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        If e.Column = 3 Then
            Select Case e.Row
                Case 12
                    pnlBP1.Visible = True
                    pnlBP1.BringToFront()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 of the panel grid into row 12, column 5, the amount column beside the row-12
    ''' button.
    ''' </summary>
    Private Sub btnBP1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBP1.Click
        Dim Total As Double = 0
        For cnt As Integer = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            Total = Total + Val(sprBP1_Sheet1.Cells(cnt, 1).Value)
        Next
        sprSchBP_Sheet1.Cells(12, 5).Value = Total
        ' The schedule's change handler is called directly so figures that depend on the new total
        ' are recomputed before the panel is hidden.
        Call sprSchBP_Change(Nothing, Nothing)
        pnlBP1.Visible = False
    End Sub

#End Region

#Region "Schedule CG"
    ''' <summary>
    ''' Row 11, column 4 is the same cell whose button opened pnlSTCG1.
    ''' </summary>
    Private Sub btnSTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG1.Click
        Call TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False
    End Sub

    ''' <summary>
    ''' Sums column 1 of the detail sheet into the given cell of the STCG grid and recaptions that
    ''' cell's button. For example, entries 1200 and -200 total 0, so the button reverts to
    ''' "Details" and the value is 0.
    ''' </summary>
    Private Sub TotalSTCGDetails(ByVal Spread As SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        ' A new ButtonCellType is built on each call, so every target cell gets its own button
        ' caption.
        Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim STCG As Double = 0
        For cnt As Integer = 0 To Spread.NonEmptyRowCount - 1
            STCG = STCG + Val(Spread.Cells(cnt, 1).Value)
        Next
        If STCG = 0 Then
            btn.Text = "Details" : sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = btn
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            btn.Text = STCG : sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = btn
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = STCG
        End If
        ' The capital-gains totals are recalculated after every panel total is written.
        Call CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' Row 50, column 4 matches the button that opened pnlSTCG2.
    ''' </summary>
    Private Sub btnSTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG2.Click
        Call TotalSTCGDetails(sprSTCG2_Sheet1, 50, 4)
        pnlSTCG2.Visible = False
    End Sub

    ''' <summary>
    ''' Maps the clicked row to its detail panel. Rows 37 and 52 hold two buttons, in columns 4 and
    ''' 5, each with its own panel; the other rows open the same panel from any column.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim pnl As Panel = Nothing
        Select Case e.Row
            Case 11
                pnl = pnlLTCG1
            Case 17
                pnl = pnlLTCG2
            Case 27
                pnl = pnlLTCG6
            Case 37
                Select Case e.Column
                    Case 4
                        pnl = pnlLTCG31
                    Case 5
                        pnl = pnlLTCG32
                End Select
            Case 42
                pnl = pnlLTCG4
            Case 52
                Select Case e.Column
                    Case 4
                        pnl = pnlLTCG51
                    Case 5
                        pnl = pnlLTCG52
                End Select
            Case 70
                pnl = pnlLTCG7
            Case 73
                pnl = pnlLTCG8
            Case 76
                pnl = pnlLTCG9
        End Select
        ' Panels 8 and 9 open wide at a fixed position, and every other panel opens small, offset
        ' from the mouse pointer.
        If pnl.Name = "pnlLTCG8" Or pnl.Name = "pnlLTCG9" = True Then
            pnl.Size = New Drawing.Point(749, 90)
            pnl.Location = New Drawing.Point(175, 389)
            pnl.Visible = True
            pnl.BringToFront()
        Else
            pnl.Size = New Drawing.Point(300, 92)
            pnl.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
            pnl.Visible = True
            pnl.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' This mirrors TotalSTCGDetails, but writes into the LTCG grid. A zero sum restores the
    ''' "Details" caption; any other sum becomes the caption and the cell value.
    ''' </summary>
    Private Sub TotalLTCGDetails(ByVal Spread As SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim LTCG As Double = 0
        For cnt As Integer = 0 To Spread.NonEmptyRowCount - 1
            LTCG = LTCG + Val(Spread.Cells(cnt, 1).Value)
        Next
        If LTCG = 0 Then
            btn.Text = "Details" : sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = btn
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            btn.Text = LTCG : sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = btn
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = LTCG
        End If
        Call CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' Each LTCG panel button passes its own detail sheet with the row and column of the button
    ''' that opened its panel, then hides that panel.
    ''' </summary>
    Private Sub btnLTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG1.Click
        Call TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False
    End Sub

    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        Call TotalLTCGDetails(sprDeduct2_Sheet1, 17, 4)
        pnlLTCG2.Visible = False
    End Sub

    Private Sub btnLTCG31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG31.Click
        Call TotalLTCGDetails(sprDeduct31_Sheet1, 37, 4)
        pnlLTCG31.Visible = False
    End Sub

    ''' <summary>
    ''' Column 5 on row 37 is the second button on that row, distinct from the column 4 total from
    ''' sprDeduct31.
    ''' </summary>
    Private Sub btnLTCG32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG32.Click
        Call TotalLTCGDetails(sprDeduct32_Sheet1, 37, 5)
        pnlLTCG32.Visible = False
    End Sub

    Private Sub btnLTCG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG4.Click
        Call TotalLTCGDetails(sprDeduct4_Sheet1, 42, 4)
        pnlLTCG4.Visible = False
    End Sub

    Private Sub btnLTCG51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG51.Click
        Call TotalLTCGDetails(sprDeduct51_Sheet1, 52, 4)
        pnlLTCG51.Visible = False
    End Sub

    ''' <summary>
    ''' Column 5 on row 52 keeps this total separate from the column 4 total written by btnLTCG51.
    ''' </summary>
    Private Sub btnLTCG52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG52.Click
        Call TotalLTCGDetails(sprDeduct52_Sheet1, 52, 5)
        pnlLTCG52.Visible = False
    End Sub

    ''' <summary>
    ''' Row 27 is the pnlLTCG6 button, so the row order here differs from the panel numbering.
    ''' </summary>
    Private Sub btnLTCG6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG6.Click
        Call TotalLTCGDetails(sprDeduct6_Sheet1, 27, 4)
        pnlLTCG6.Visible = False
    End Sub


    Private Sub btnLTCG7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG7.Click
        Call TotalLTCGDetails(sprDeduct7_Sheet1, 70, 4)
        pnlLTCG7.Visible = False
    End Sub
#End Region

#Region "Schedule PL A/C"
    ''' <summary>
    ''' Rows 5, 24, 110 and 112 each open their own details panel near the mouse pointer.
    ''' </summary>
    Private Sub sprPLAccount_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        Dim Pnl As Panel = Nothing
        Select Case e.Row
            Case 5
                Pnl = pnlPLDetails1
            Case 24
                Pnl = pnlPLDetails2
            Case 110
                Pnl = pnlPLDetails3
            Case 112
                Pnl = pnlPLDetails4
        End Select
        Pnl.Size = New Drawing.Point(304, 150)
        Pnl.Location = New Point(MousePosition.X - 150, MousePosition.Y - 100)
        Pnl.Visible = True
        Pnl.BringToFront()
    End Sub

    ''' <summary>
    ''' Writes the column 1 sum into column 6 of the P&amp;L row as a plain value, with no button
    ''' recaption and no follow-up recalculation.
    ''' </summary>
    Private Sub TotalPLDetails(ByVal Spread As SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim Total As Double = 0
        For cnt As Integer = 0 To Spread.NonEmptyRowCount - 1
            Total = Total + Val(Spread.Cells(cnt, 1).Value)
        Next
        sprPLAccount_Sheet1.Cells(DetailRow, DetailCol).Value = Total
    End Sub

    ''' <summary>
    ''' Rows 5, 24, 110 and 112 pair with detail sheets 1 to 4 in the same order as the panels
    ''' opened by sprPLAccount_ButtonClicked.
    ''' </summary>
    Private Sub btnPLDetails1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails1.Click
        Call TotalPLDetails(sprPLDetails1_Sheet1, 5, 6)
        pnlPLDetails1.Visible = False
    End Sub

    Private Sub btnPLDetails2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails2.Click
        Call TotalPLDetails(sprPLDetails2_Sheet1, 24, 6)
        pnlPLDetails2.Visible = False
    End Sub

    Private Sub btnPLDetails3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails3.Click
        Call TotalPLDetails(sprPLDetails3_Sheet1, 110, 6)
        pnlPLDetails3.Visible = False
    End Sub

    Private Sub btnPLDetails4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails4.Click
        Call TotalPLDetails(sprPLDetails4_Sheet1, 112, 6)
        pnlPLDetails4.Visible = False
    End Sub

#End Region

#Region "SP & PL Combos"

    ''' <summary>
    ''' Column 0 gets the business-code cell type when the cell is entered, so rows added through
    ''' Advance also get the picker.
    ''' </summary>
    Private Sub sprBusinessActivity_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBusinessActivity.EnterCell
        If e.Column = 0 Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).CellType = mcbBusinessCode
        End If
    End Sub
#End Region

    ''' <summary>
    ''' For each row, column 15 becomes columns 6, 11, 12 and 13 minus column 14; for example,
    ''' 500000 + 20000 + 0 + 0 - 50000 gives 470000. The row results are summed into
    ''' txtSalaryIncome, which starts at 0.
    ''' </summary>
    Private Sub sprSalary_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalary.Change
        txtSalaryIncome.Text = 0
        For i As Integer = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(i, 15).Value = Val(sprSalary_Sheet1.Cells(i, 6).Value) + Val(sprSalary_Sheet1.Cells(i, 11).Value) _
                                                + Val(sprSalary_Sheet1.Cells(i, 12).Value) + Val(sprSalary_Sheet1.Cells(i, 13).Value) _
                                                - Val(sprSalary_Sheet1.Cells(i, 14).Value)
            txtSalaryIncome.Text = Val(txtSalaryIncome.Text) + sprSalary_Sheet1.Cells(i, 15).Value
        Next
    End Sub

    ''' <summary>
    ''' Fires when any of the three business text boxes changes, so assignments made in BPSetOff
    ''' flow straight into txtBusinessIncome.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPGFromBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, _
            txtPFFromSpecifiedBusiness.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text)
    End Sub

    ''' <summary>
    ''' Capital-gains income is short-term plus long-term, recomputed when either box changes.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        Me.txtCGIncome.Text = Val(Me.txtTotalSTCG.Text) + Val(Me.txtLTCG.Text)
    End Sub

    ''' <summary>
    ''' Other-source income is the sum of the three boxes, refreshed when any of them changes.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherIncome.TextChanged, txtIncSplRate.TextChanged, txtRaceHorseIncome.TextChanged
        Me.txtTotalOtherSourceIncome.Text = Val(Me.txtOtherIncome.Text) + Val(Me.txtIncSplRate.Text) + Val(Me.txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Each input head is clamped to 0 when negative and written back into a box this handler also
    ''' listens to, so a clamp can re-enter the handler, which then finds the value non-negative.
    ''' Salary is not clamped before the grand total is summed.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalIncome.TextChanged, _
        txtHPIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged, txtCGIncome.TextChanged, txtBusinessIncome.TextChanged
        Me.txtTotalOtherSourceIncome.Text = IIf(Val(Me.txtTotalOtherSourceIncome.Text) < 0, 0, Val(Me.txtTotalOtherSourceIncome.Text))
        Me.txtHPIncome.Text = IIf(Val(Me.txtHPIncome.Text) < 0, 0, Val(Me.txtHPIncome.Text))
        Me.txtBusinessIncome.Text = IIf(Val(Me.txtBusinessIncome.Text) < 0, 0, Val(Me.txtBusinessIncome.Text))
        Me.txtCGIncome.Text = IIf(Val(Me.txtCGIncome.Text) < 0, 0, Val(Me.txtCGIncome.Text))
        Me.txtTotal.Text = Val(Me.txtSalIncome.Text) + Val(Me.txtHPIncome.Text) + Val(Me.txtBusinessIncome.Text) + Val(Me.txtCGIncome.Text) + Val(Me.txtTotalOtherSourceIncome.Text)
    End Sub


End Class
