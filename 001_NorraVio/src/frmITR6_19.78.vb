' Copies the rows typed into the detail grid sprITRDetails back into the form's per-item
' DataTables and summary sheets when btnITRDetails is clicked. ITRDetailsTag chooses the
' destination. Most cases first write the value from txtITRDetails into one cell of sprLTCG,
' sprSTCG, sprBalanceSheet, sprTrading, spr_Trading_Ind, sprPLAccount, sprIndPL, sprSchBP or
' sprOL. They then clear the matching dt table and refill it with one row per grid row, stamped
' with TPITRMod1.intAssesseeNo, TPITRMod1.strAY, the tag and "ITR-6". Many cases finish by calling
' the target sheet's own Change handler with Nothing arguments, so its dependent cells are
' recomputed. The two land-deduction cases instead spread the entries over button cells in row 11
' of a land sheet, one column at a time.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the detail panel before any copying, so the panel closes even when the tag matches no
    ''' working case, such as Case Else or LTCG_DTAA. After that, every step is chosen by
    ''' ITRDetailsTag alone. The grid's contents are read as they stand at the moment of the click.
    ''' </summary>
    Private Sub btnITRDetails_Click(sender As Object, e As EventArgs) Handles btnITRDetails.Click
        grbITRDetails.Visible = False
        ' Runs the detail grid's change handler before any grid cell or txtITRDetails is read, so
        ' whatever it refreshes is current for the copy below. It is passed Nothing for both
        ' sender and arguments, so that handler must not depend on either.
        sprITRDetails_Change(Nothing, Nothing)
        ' A tag must match one of these Case labels exactly as written. A tag that matches none
        ' reaches the empty Case Else and leaves every table and sheet unchanged.
        Select Case ITRDetailsTag
            Case "LTCG_Land"
                ' Copies seven grid columns as raw text, with no summary cell written and no
                ' recalculation triggered. Clearing first means each commit replaces the table's
                ' rows instead of adding to them, so pressing the button twice does not duplicate
                ' entries.
                dtLTCG_Land.Clear()
                ' Row indices run from 0 to NonEmptyRowCount - 1. When the grid holds no data, the
                ' loop body never runs and the table stays empty after Clear.
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_Land.NewRow
                    ' Every saved row carries the current assessee number and assessment year from
                    ' TPITRMod1, with the tag in Description and a fixed ITRType. The generic
                    ' Col1..ColN columns are only meaningful together with the Description tag.
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    MyRow("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    MyRow("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    MyRow("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    MyRow("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_Land.Rows.Add(MyRow)
                Next
            Case "LTCG_2dDed"
                ' Stores the smaller of the txtITRDetails value and the cell one row above in row
                ' 4, column 4 of sprLTCG. With 5000 typed and 3000 in row 3, the result is 3000;
                ' with 2000 typed, it is 2000. IIf evaluates both branches, which costs nothing
                ' extra here because each branch is a plain Val.
                sprLTCG_Sheet1.Cells(4, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(3, 4).Value), Val(sprLTCG_Sheet1.Cells(3, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_2dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_2dDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    ' Col2 is numeric. Val reads the leading number and gives 0 for an entry with
                    ' no leading digits, so a blank or text amount is stored as 0 instead of
                    ' raising an error.
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_2dDed.Rows.Add(MyRow)
                Next
            Case "LTCG_3dDed"
                ' Same capped write as the previous case, here reading row 13 and writing row 14
                ' of column 4.
                sprLTCG_Sheet1.Cells(14, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(13, 4).Value), Val(sprLTCG_Sheet1.Cells(13, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_3dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_3dDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_3dDed.Rows.Add(MyRow)
                Next
            Case "LTCG_4dDed"
                ' Same capped write, reading row 23 and writing row 24.
                sprLTCG_Sheet1.Cells(24, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(23, 4).Value), Val(sprLTCG_Sheet1.Cells(23, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_4dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_4dDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_4dDed.Rows.Add(MyRow)
                Next
            Case "LTCG_5eDed"
                ' In this case the cap is read from row 37 while the result goes to row 39, two
                ' rows below instead of one.
                sprLTCG_Sheet1.Cells(39, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(37, 4).Value), Val(sprLTCG_Sheet1.Cells(37, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_5eDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_5eDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_5eDed.Rows.Add(MyRow)
                Next
            Case "LTCG_6bDed"
                ' Same capped write, reading row 42 and writing row 43.
                sprLTCG_Sheet1.Cells(43, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(42, 4).Value), Val(sprLTCG_Sheet1.Cells(42, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_6bDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_6bDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_6bDed.Rows.Add(MyRow)
                Next
            Case "LTCG_7dDed"
                ' Same capped write, reading row 57 and writing row 58.
                sprLTCG_Sheet1.Cells(58, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(57, 4).Value), Val(sprLTCG_Sheet1.Cells(57, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_7dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_7dDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_7dDed.Rows.Add(MyRow)
                Next
            Case "LTCG_8eDed"
                ' The cap is read from row 71 and the result written to row 73.
                sprLTCG_Sheet1.Cells(73, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(71, 4).Value), Val(sprLTCG_Sheet1.Cells(71, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_8eDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_8eDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_8eDed.Rows.Add(MyRow)
                Next
            Case "LTCG_9dDed"
                sprLTCG_Sheet1.Cells(88, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(88, 4).Value), Val(sprLTCG_Sheet1.Cells(88, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_9dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_9dDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    ' Unlike the earlier deduction cases, Col2 is parsed from the cell's Text
                    ' rather than its Value.
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_9dDed.Rows.Add(MyRow)
                Next
                ' Among all the cases, only this one re-runs sprLTCG's change handler. It runs
                ' after both the cell write and the table rebuild, so the sheet recomputes with
                ' the new value in place.
                sprLTCG_Change(Nothing, Nothing)
            Case "LTCG_DeemedInc"
                ' The deemed-income value is written as entered, with no cap, unlike the deduction
                ' cases above.
                sprLTCG_Sheet1.Cells(91, 4).Value = Val(txtITRDetails.Text)
                dtLTCG_DeemedInc.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_DeemedInc.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    ' Grid columns 2 to 4 are numeric and pass through Val; the first two columns
                    ' are kept as text.
                    MyRow("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    MyRow("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Value)
                    MyRow("Col5") = Val(sprITRDetails_Sheet1.Cells(i, 4).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_DeemedInc.Rows.Add(MyRow)
                Next
            ' This tag matches but does nothing: no table is cleared or filled, and no sheet cell
            ' changes.
            Case "LTCG_DTAA"

            Case "LTCG_LandDed"
                ' Spreads the grid's amounts over the land sheet's columns from index 4 onward.
                ' Grid column 0 holds a 1-based index that selects sheet column index + 3.
                Dim btn As ButtonCellType
                For icol As Short = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
                    ' A new ButtonCellType for each column lets every column carry its own
                    ' caption.
                    btn = New ButtonCellType
                    ' CG restarts at 0 for each column, so a column total counts only the grid
                    ' rows whose index points at that column.
                    Dim CG As Double = 0
                    For i As Short = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                        ' Example: grid rows (1, _, 1000), (2, _, 400) and (2, _, 600) give column
                        ' 4 a total of 1000 and column 5 a total of 1000. A row whose index
                        ' matches no column is never counted.
                        If sprITRDetails_Sheet1.Cells(i, 0).Value = icol - 3 Then
                            CG = CG + Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                        End If
                    Next
                    ' A zero total, including a column with no matching rows, resets the cell to a
                    ' "Details" button with value 0. This way a column that lost all its entries
                    ' does not keep its old amount.
                    If CG = 0 Then
                        btn.Text = "Details"
                        sprLTCGLand_Sheet1.Cells(11, icol).CellType = btn
                        sprLTCGLand_Sheet1.Cells(11, icol).Value = 0
                    Else
                        ' Otherwise the button caption shows the total, and the cell value holds
                        ' the same total as a number.
                        btn.Text = CStr(CG)
                        sprLTCGLand_Sheet1.Cells(11, icol).CellType = btn
                        sprLTCGLand_Sheet1.Cells(11, icol).Value = CG
                    End If
                Next

                ' After the per-column totals, the whole grid is saved as one table. Here Col1
                ' keeps the column index as text.
                dtLTCG_LandDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtLTCG_LandDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtLTCG_LandDed.Rows.Add(MyRow)
                Next
                ' Runs after both the row 11 buttons and the table are updated, so the land sheet
                ' recalculates from the new values.
                sprLTCGLand_Change(Nothing, Nothing)
            Case "STCG_DeemedCG"
                ' Writes the entered value uncapped to row 50, column 4 of sprSTCG. This case
                ' calls no change handler, so it does not itself refresh the sheet's dependent
                ' totals.
                sprSTCG_Sheet1.Cells(50, 4).Value = Val(txtITRDetails.Text)
                dtSTCG_DeemedCG.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtSTCG_DeemedCG.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    MyRow("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Text)
                    MyRow("Col5") = Val(sprITRDetails_Sheet1.Cells(i, 4).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtSTCG_DeemedCG.Rows.Add(MyRow)
                Next
            Case "STCG_6FDed"
                ' Writes the entered value uncapped to row 47, column 4 of sprSTCG, again without
                ' a recalculation call.
                sprSTCG_Sheet1.Cells(47, 4).Value = Val(txtITRDetails.Text)
                dtSTCG_6FDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtSTCG_6FDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtSTCG_6FDed.Rows.Add(MyRow)
                Next

            Case "STCG_Land"
                ' Uses the same seven-column text layout as LTCG_Land, with no sheet cell written.
                dtSTCG_Land.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtSTCG_Land.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    MyRow("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    MyRow("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    MyRow("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    MyRow("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    MyRow("ITRType") = "ITR-6"
                    dtSTCG_Land.Rows.Add(MyRow)
                Next
            Case "STCG_LandDed"
                ' Mirrors LTCG_LandDed, but fills sprSTCGLand's row 11 buttons and dtSTCG_LandDed.
                Dim btn As ButtonCellType
                For icol As Short = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
                    btn = New ButtonCellType
                    Dim CG As Double = 0
                    For i As Short = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                        ' The index is passed through Val before the comparison, so an entry of
                        ' "2" still adds to column 5.
                        If Val(sprITRDetails_Sheet1.Cells(i, 0).Value) = icol - 3 Then
                            CG = CG + Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                        End If
                    Next
                    If CG = 0 Then
                        btn.Text = "Details"
                        sprSTCGLand_Sheet1.Cells(11, icol).CellType = btn
                        sprSTCGLand_Sheet1.Cells(11, icol).Value = 0
                    Else
                        btn.Text = CStr(CG)
                        sprSTCGLand_Sheet1.Cells(11, icol).CellType = btn
                        sprSTCGLand_Sheet1.Cells(11, icol).Value = CG
                    End If
                Next

                dtSTCG_LandDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtSTCG_LandDed.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    ' Col1 is stored as a number here, whereas the long-term land case stores the
                    ' same column as text.
                    MyRow("Col1") = Val(sprITRDetails_Sheet1.Cells(i, 0).Value)
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    MyRow("ITRType") = "ITR-6"
                    dtSTCG_LandDed.Rows.Add(MyRow)
                Next
                ' Recalculates the short-term land sheet once its row 11 values and the table are
                ' both in place.
                sprSTCGLand_Change(Nothing, Nothing)
            Case "BS_OthReserve"
                ' Writes the value to row 14, column 5 of sprBalanceSheet; no change handler
                ' follows in this case.
                sprBalanceSheet_Sheet1.Cells(14, 5).Value = Val(txtITRDetails.Text)
                dtBS_OthReserve.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtBS_OthReserve.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtBS_OthReserve.Rows.Add(MyRow)
                Next
            Case "PL_TR_OOR"
                ' PL_ and PLIAS_ cases mostly come in pairs on the same row. PL_ writes column 6
                ' of sprTrading or sprPLAccount, and PLIAS_ writes column 5 of spr_Trading_Ind or
                ' sprIndPL. Each case ends with that sheet's change handler.
                sprTrading_Sheet1.Cells(4, 6).Value = Val(txtITRDetails.Text)
                dtPL_TR_OOR.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPL_TR_OOR.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPL_TR_OOR.Rows.Add(MyRow)
                Next
                ' Recomputes the trading sheet after row 4 is written and the table is rebuilt.
                sprTrading_Change(Nothing, Nothing)
            Case "PLIAS_TR_OOR"
                ' The counterpart of PL_TR_OOR, writing row 4 of column 5 in spr_Trading_Ind.
                spr_Trading_Ind_Sheet1.Cells(4, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_TR_OOR.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_TR_OOR.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_TR_OOR.Rows.Add(MyRow)
                Next
                spr_Trading_Ind_Change(Nothing, Nothing)
            Case "PL_TR_ODE"
                ' Writes row 25, column 6 of sprTrading, then rebuilds dtPL_TR_ODE before the
                ' sheet is recalculated.
                sprTrading_Sheet1.Cells(25, 6).Value = Val(txtITRDetails.Text)
                dtPL_TR_ODE.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPL_TR_ODE.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPL_TR_ODE.Rows.Add(MyRow)
                Next
                sprTrading_Change(Nothing, Nothing)
            Case "PLIAS_TR_ODE"
                ' Counterpart on spr_Trading_Ind, row 25, column 5.
                spr_Trading_Ind_Sheet1.Cells(25, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_TR_ODE.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_TR_ODE.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_TR_ODE.Rows.Add(MyRow)
                Next
                spr_Trading_Ind_Change(Nothing, Nothing)
            Case "PL_AOI"
                ' Writes row 12, column 6 of sprPLAccount; sprPLAccount_Change runs last, so the
                ' new value is in place before recalculation.
                sprPLAccount_Sheet1.Cells(12, 6).Value = Val(txtITRDetails.Text)
                dtPL_AOI.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPL_AOI.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPL_AOI.Rows.Add(MyRow)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PLIAS_AOI"
                ' Counterpart on sprIndPL, row 12, column 5.
                sprIndPL_Sheet1.Cells(12, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_AOI.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_AOI.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_AOI.Rows.Add(MyRow)
                Next
                sprIndPL_Change(Nothing, Nothing)
            Case "PL_OthEx"
                ' Writes row 82, column 6 of sprPLAccount.
                sprPLAccount_Sheet1.Cells(82, 6).Value = Val(txtITRDetails.Text)
                dtPL_OthEx.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPL_OthEx.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPL_OthEx.Rows.Add(MyRow)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PLIAS_OthEx"
                ' Counterpart on sprIndPL, row 82, column 5.
                sprIndPL_Sheet1.Cells(82, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_OthEx.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_OthEx.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_OthEx.Rows.Add(MyRow)
                Next
                sprIndPL_Change(Nothing, Nothing)
            Case "PL_BadD"
                ' Writes row 83, column 6 of sprPLAccount.
                sprPLAccount_Sheet1.Cells(83, 6).Value = Val(txtITRDetails.Text)
                dtPL_BadD.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPL_BadD.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPL_BadD.Rows.Add(MyRow)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PLIAS_BadD"
                ' Counterpart on sprIndPL, row 83, column 5.
                sprIndPL_Sheet1.Cells(83, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_BadD.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_BadD.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_BadD.Rows.Add(MyRow)
                Next
                sprIndPL_Change(Nothing, Nothing)
            Case "PL_OthBadD"
                ' Writes row 84, column 6 of sprPLAccount. The table keeps ten grid columns.
                sprPLAccount_Sheet1.Cells(84, 6).Value = Val(txtITRDetails.Text)
                dtPL_OthBadD.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPL_OthBadD.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    MyRow("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    MyRow("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    MyRow("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    MyRow("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    MyRow("Col8") = sprITRDetails_Sheet1.Cells(i, 7).Text
                    MyRow("Col9") = sprITRDetails_Sheet1.Cells(i, 8).Text
                    ' Only the tenth column is numeric; the first nine are stored as text exactly
                    ' as shown in the grid.
                    MyRow("Col10") = Val(sprITRDetails_Sheet1.Cells(i, 9).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPL_OthBadD.Rows.Add(MyRow)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PLIAS_OthBadD"
                ' Counterpart on sprIndPL, row 84, with the same ten-column layout.
                sprIndPL_Sheet1.Cells(84, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_OthBadD.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_OthBadD.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    MyRow("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    MyRow("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    MyRow("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    MyRow("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    MyRow("Col8") = sprITRDetails_Sheet1.Cells(i, 7).Text
                    MyRow("Col9") = sprITRDetails_Sheet1.Cells(i, 8).Text
                    MyRow("Col10") = Val(sprITRDetails_Sheet1.Cells(i, 9).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_OthBadD.Rows.Add(MyRow)
                Next
                sprIndPL_Change(Nothing, Nothing)
            Case "PL_44AE"
                ' Writes row 109, column 6 of sprPLAccount.
                sprPLAccount_Sheet1.Cells(109, 6).Value = Val(txtITRDetails.Text)
                dtPL_44AE.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPL_44AE.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    ' Col4 is the only numeric column here; Col5 after it stays text.
                    MyRow("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Text)
                    MyRow("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    MyRow("ITRType") = "ITR-6"
                    dtPL_44AE.Rows.Add(MyRow)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PLIAS_44AE"
                ' Unlike the other pairs, this counterpart writes sprIndPL row 127 instead of row
                ' 109.
                sprIndPL_Sheet1.Cells(127, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_44AE.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_44AE.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    MyRow("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    MyRow("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Text)
                    MyRow("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_44AE.Rows.Add(MyRow)
                Next
                sprIndPL_Change(Nothing, Nothing)
            Case "PLIAS_ItemsNotRecls"
                ' Has no PL_ counterpart. It writes row 115, column 5 of sprIndPL.
                sprIndPL_Sheet1.Cells(115, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_ItemsNotRecls.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_ItemsNotRecls.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_ItemsNotRecls.Rows.Add(MyRow)
                Next
                sprIndPL_Change(Nothing, Nothing)
            Case "PLIAS_ItemsRecls"
                ' Also has no PL_ counterpart. It writes row 123, column 5 of sprIndPL.
                sprIndPL_Sheet1.Cells(123, 5).Value = Val(txtITRDetails.Text)
                dtPLIAS_ItemsRecls.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtPLIAS_ItemsRecls.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtPLIAS_ItemsRecls.Rows.Add(MyRow)
                Next
                sprIndPL_Change(Nothing, Nothing)
            Case "BP_Exempt"
                ' Writes row 29, column 5 of sprSchBP, then rebuilds dtBP_Exempt and recalculates
                ' that sheet.
                sprSchBP_Sheet1.Cells(29, 5).Value = Val(txtITRDetails.Text)
                dtBP_Exempt.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtBP_Exempt.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtBP_Exempt.Rows.Add(MyRow)
                Next
                sprSchBP_Change(Nothing, Nothing)
            Case "OL_Sale"
                ' The three OL cases each write a different row of column 2 in sprOL: 7, 9 and 17.
                sprOL_Sheet1.Cells(7, 2).Value = Val(txtITRDetails.Text)
                dtOL_Sale.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtOL_Sale.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtOL_Sale.Rows.Add(MyRow)
                Next
                ' Recomputes sprOL after row 7 is written and the table is rebuilt.
                sprOL_Change(Nothing, Nothing)
            Case "OL_RecOth"
                ' Writes row 9, column 2 of sprOL.
                sprOL_Sheet1.Cells(9, 2).Value = Val(txtITRDetails.Text)
                dtOL_RecOth.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtOL_RecOth.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtOL_RecOth.Rows.Add(MyRow)
                Next
                sprOL_Change(Nothing, Nothing)
            Case "OL_Payment"
                ' Writes row 17, column 2 of sprOL.
                sprOL_Sheet1.Cells(17, 2).Value = Val(txtITRDetails.Text)
                dtOL_Payment.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim MyRow = dtOL_Payment.NewRow
                    MyRow("AssesseeNo") = TPITRMod1.intAssesseeNo
                    MyRow("AY") = TPITRMod1.strAY
                    MyRow("Description") = ITRDetailsTag
                    MyRow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    MyRow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    MyRow("ITRType") = "ITR-6"
                    dtOL_Payment.Rows.Add(MyRow)
                Next
                ' As in the other OL cases, sprOL_Change runs only after both the cell and the
                ' table are updated.
                sprOL_Change(Nothing, Nothing)
            ' Unmatched tags end here with no effect. The panel is already hidden, and only the
            ' detail grid's change handler has run.
            Case Else

        End Select
    End Sub
End Class
