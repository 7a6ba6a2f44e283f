' Commits the contents of a shared pop-up details grid back into the return's schedule sheets and
' into one DataTable per topic. The grid and its total box are reused for many topics, and the
' module-level ITRDetailsTag decides which target cell and which table receive the data when the
' confirm button is clicked. For most topics the box total is written to one cell of a schedule
' sheet. The matching table is then cleared and refilled from the grid rows, and for some topics
' that sheet's change handler is called so the figures that depend on it run against the new
' value. Every stored row is stamped with the assessee number and assessment year from TPITRMod1,
' the topic tag and the form type "ITR-3".
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "ITR Details Scroll"

    ''' <summary>
    ''' Confirm handler for the details pop-up. It relies on ITRDetailsTag naming the topic the grid
    ''' was opened for. An unmatched tag, or "LTCG_DTAA", only hides the panel and writes nothing.
    ''' </summary>
    Private Sub btnITRDetails_Click(sender As Object, e As EventArgs) Handles btnITRDetails.Click
        ' The panel is hidden first. Each branch below still reads the grid and txtITRDetails,
        ' which keep their contents while hidden.
        grbITRDetails.Visible = False
        ' The grid's own change handler runs before txtITRDetails is read below. It is called
        ' directly with Nothing for sender and e, so that handler must not rely on either
        ' argument.
        sprITRDetails_Change(Nothing, Nothing)

        ' The tag strings must match the ones used where the panel is opened exactly. A misspelt
        ' tag silently falls through with no case taken.
        Select Case ITRDetailsTag
            Case "LTCG_Land"
                ' Each table is cleared before refilling, so confirming the same topic twice
                ' replaces its rows rather than appending duplicates.
                dtLTCG_Land.Clear()
                ' When the grid has no non-empty rows, this loop does not run and the table stays
                ' empty after Clear.
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_Land.NewRow

                    ' TPITRMod1 must already hold the current assessee and assessment year; every
                    ' row copies them as they stand at click time.
                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    ' Land rows keep all seven grid columns as display text, with no Val
                    ' conversion, and no schedule cell or change handler is updated for this
                    ' topic.
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    dr("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    dr("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    dr("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    dr("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    dr("ITRType") = "ITR-3"

                    dtLTCG_Land.Rows.Add(dr)
                Next
            Case "LTCG_2dDed"
                ' The entered total is capped by the cell one row above in the same column. IIf
                ' evaluates both branches, and Val turns blank or non-numeric text into 0.
                ' Example: a box total of 50000 against 30000 in row 3 writes 30000 to row 4,
                ' while 20000 would be written unchanged.
                sprLTCG_Sheet1.Cells(4, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(3, 4).Value), Val(sprLTCG_Sheet1.Cells(3, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_2dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_2dDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    ' Column 1 is stored as a number via Val of the cell value, while column 0 is
                    ' kept as text.
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_2dDed.Rows.Add(dr)
                Next
            Case "LTCG_3dDed"
                ' Same capping rule: row 14 is limited to the value in row 13.
                sprLTCG_Sheet1.Cells(14, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(13, 4).Value), Val(sprLTCG_Sheet1.Cells(13, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_3dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_3dDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_3dDed.Rows.Add(dr)
                Next
            Case "LTCG_4dDed"
                ' Row 24 is limited to the value in row 23.
                sprLTCG_Sheet1.Cells(24, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(23, 4).Value), Val(sprLTCG_Sheet1.Cells(23, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_4dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_4dDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_4dDed.Rows.Add(dr)
                Next
            Case "LTCG_5eDed"
                ' Here the cap comes from row 37 while the result goes to row 39, two rows down
                ' rather than one.
                sprLTCG_Sheet1.Cells(39, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(37, 4).Value), Val(sprLTCG_Sheet1.Cells(37, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_5eDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_5eDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_5eDed.Rows.Add(dr)
                Next
            Case "LTCG_6bDed"
                ' Row 43 is limited to the value in row 42.
                sprLTCG_Sheet1.Cells(43, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(42, 4).Value), Val(sprLTCG_Sheet1.Cells(42, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_6bDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_6bDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_6bDed.Rows.Add(dr)
                Next
            Case "LTCG_7dDed"
                ' Row 58 is limited to the value in row 57.
                sprLTCG_Sheet1.Cells(58, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(57, 4).Value), Val(sprLTCG_Sheet1.Cells(57, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_7dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_7dDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_7dDed.Rows.Add(dr)
                Next
            Case "LTCG_8eDed"
                ' Row 73 is capped by row 71, again two rows apart.
                sprLTCG_Sheet1.Cells(73, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(71, 4).Value), Val(sprLTCG_Sheet1.Cells(71, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_8eDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_8eDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_8eDed.Rows.Add(dr)
                Next
            Case "LTCG_10dDed"
                ' Row 95 is limited to the value in row 94.
                sprLTCG_Sheet1.Cells(95, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(94, 4).Value), Val(sprLTCG_Sheet1.Cells(94, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_10dDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_10dDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    ' Unlike the other deduction cases, this one converts the cell's displayed
                    ' Text rather than its Value. Val reads only the leading numeric part of the
                    ' text.
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_10dDed.Rows.Add(dr)
                Next
                ' Only this LTCG deduction case reruns the LTCG sheet's change handler after
                ' writing. The other capped cases leave the sheet without that call.
                sprLTCG_Change(Nothing, Nothing)
            Case "LTCG_DeemedInc"
                ' Deemed income is written uncapped, straight from the box total.
                sprLTCG_Sheet1.Cells(98, 4).Value = Val(txtITRDetails.Text)
                dtLTCG_DeemedInc.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_DeemedInc.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    ' The last three grid columns are converted with Val, so blanks become 0 while
                    ' the first two columns stay text.
                    dr("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    dr("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Value)
                    dr("Col5") = Val(sprITRDetails_Sheet1.Cells(i, 4).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_DeemedInc.Rows.Add(dr)
                Next
            ' No action is taken for this tag: no cell is written and its table is left as it was.
            Case "LTCG_DTAA"

            Case "LTCG_LandDed"
                ' Each land column from index 4 onward receives its own total. Grid rows are
                ' matched to a column by their column-0 number, so column 4 takes rows numbered 1,
                ' column 5 rows numbered 2, and so on.
                For col As Short = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
                    ' A new button cell type is created per column because its caption is set per
                    ' cell below.
                    Dim btnButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
                    Dim Amount As Double = 0
                    For j As Short = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                        ' The raw cell value is compared to the number here with late-bound
                        ' conversion, whereas the short-term branch converts with Val first.
                        If sprITRDetails_Sheet1.Cells(j, 0).Value = col - 3 Then
                            ' Example: grid rows (1, …, 1000), (1, …, 500) and (2, …, 200) give
                            ' 1500 for column 4 and 200 for column 5.
                            Amount = Amount + Val(sprITRDetails_Sheet1.Cells(j, 2).Value)
                        End If
                    Next
                    ' A zero sum shows the caption "Details" with value 0. A zero sum can also
                    ' come from amounts that cancel each other out.
                    If Amount = 0 Then
                        btnButtonCellType.Text = "Details"
                        sprLTCGLand_Sheet1.Cells(11, col).CellType = btnButtonCellType
                        sprLTCGLand_Sheet1.Cells(11, col).Value = 0
                    Else
                        ' A non-zero sum becomes both the button caption and the cell value, so
                        ' the button itself displays the total.
                        btnButtonCellType.Text = Amount
                        sprLTCGLand_Sheet1.Cells(11, col).CellType = btnButtonCellType
                        sprLTCGLand_Sheet1.Cells(11, col).Value = Amount
                    End If
                Next

                dtLTCG_LandDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtLTCG_LandDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    ' Column 0 holds the land-column number used for matching above and is stored
                    ' as text here. The short-term branch stores the same column as a number.
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    dr("ITRType") = "ITR-3"

                    dtLTCG_LandDed.Rows.Add(dr)
                Next
                ' The land sheet's change handler is rerun after row 11 has been refreshed.
                sprLTCGLand_Change(Nothing, Nothing)
            Case "STCG_DeemedCG"
                ' Short-term deemed gains show their total on a button cell at row 50, column 4,
                ' using the same Details-or-amount caption rule as the land columns.
                Dim btnButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
                ' Val of the box text decides the caption. Blank or zero text resets the cell to
                ' "Details" with value 0.
                If Val(txtITRDetails.Text) = 0 Then
                    btnButtonCellType.Text = "Details"
                    sprSTCG_Sheet1.Cells(50, 4).CellType = btnButtonCellType
                    sprSTCG_Sheet1.Cells(50, 4).Value = 0
                Else
                    btnButtonCellType.Text = Val(txtITRDetails.Text)
                    sprSTCG_Sheet1.Cells(50, 4).CellType = btnButtonCellType
                    sprSTCG_Sheet1.Cells(50, 4).Value = Val(txtITRDetails.Text)
                End If

                dtSTCG_DeemedCG.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtSTCG_DeemedCG.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    ' Only the last two columns are converted to numbers. The first three stay
                    ' text.
                    dr("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Text)
                    dr("Col5") = Val(sprITRDetails_Sheet1.Cells(i, 4).Text)
                    dr("ITRType") = "ITR-3"

                    dtSTCG_DeemedCG.Rows.Add(dr)
                Next
            Case "STCG_6FDed"
                Dim btnButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
                ' Same caption rule, applied to row 47, column 4 of the short-term sheet.
                If Val(txtITRDetails.Text) = 0 Then
                    btnButtonCellType.Text = "Details"
                    sprSTCG_Sheet1.Cells(47, 4).CellType = btnButtonCellType
                    sprSTCG_Sheet1.Cells(47, 4).Value = 0
                Else
                    btnButtonCellType.Text = Val(txtITRDetails.Text)
                    sprSTCG_Sheet1.Cells(47, 4).CellType = btnButtonCellType
                    sprSTCG_Sheet1.Cells(47, 4).Value = Val(txtITRDetails.Text)
                End If

                dtSTCG_6FDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtSTCG_6FDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr("ITRType") = "ITR-3"

                    dtSTCG_6FDed.Rows.Add(dr)
                Next
            Case "STCG_Land"
                ' Short-term land rows mirror the long-term land case: seven text columns, with no
                ' sheet cell or handler touched.
                dtSTCG_Land.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtSTCG_Land.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    dr("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    dr("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    dr("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    dr("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    dr("ITRType") = "ITR-3"

                    dtSTCG_Land.Rows.Add(dr)
                Next
            Case "STCG_LandDed"
                ' Same per-column matching as the long-term land deductions, but applied to the
                ' short-term land sheet.
                For col As Short = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
                    Dim btnButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
                    Dim Amount As Double = 0
                    For j As Short = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                        ' Val is applied before comparing, so a blank column-0 cell becomes 0 and
                        ' can never match, since col - 3 is at least 1.
                        If Val(sprITRDetails_Sheet1.Cells(j, 0).Value) = col - 3 Then
                            Amount = Amount + Val(sprITRDetails_Sheet1.Cells(j, 2).Value)
                        End If
                    Next
                    If Amount = 0 Then
                        btnButtonCellType.Text = "Details"
                        sprSTCGLand_Sheet1.Cells(11, col).CellType = btnButtonCellType
                        sprSTCGLand_Sheet1.Cells(11, col).Value = 0
                    Else
                        btnButtonCellType.Text = Amount
                        sprSTCGLand_Sheet1.Cells(11, col).CellType = btnButtonCellType
                        sprSTCGLand_Sheet1.Cells(11, col).Value = Amount
                    End If
                Next

                dtSTCG_LandDed.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtSTCG_LandDed.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    ' Column 0 is stored as a number here, matching the Val comparison used above.
                    dr("Col1") = Val(sprITRDetails_Sheet1.Cells(i, 0).Value)
                    dr("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    dr("ITRType") = "ITR-3"

                    dtSTCG_LandDed.Rows.Add(dr)
                Next
                ' The short-term land sheet's change handler is rerun after its row-11 buttons are
                ' refreshed.
                sprSTCGLand_Change(Nothing, Nothing)
            Case "PL_TR_OOR"
                ' Trading-account totals go to column 6: row 4 for this tag and row 25 for
                ' PL_TR_ODE. They are written uncapped.
                sprTrading_Sheet1.Cells(4, 6).Value = Val(txtITRDetails.Text)
                dtPL_TR_OOR.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtPL_TR_OOR.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr("ITRType") = "ITR-3"

                    dtPL_TR_OOR.Rows.Add(dr)
                Next
                ' The trading sheet's change handler is called directly so whatever it derives
                ' from column 6 runs against the new value.
                sprTrading_Change(Nothing, Nothing)
            Case "PL_TR_ODE"
                sprTrading_Sheet1.Cells(25, 6).Value = Val(txtITRDetails.Text)
                dtPL_TR_ODE.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtPL_TR_ODE.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr("ITRType") = "ITR-3"

                    dtPL_TR_ODE.Rows.Add(dr)
                Next
                sprTrading_Change(Nothing, Nothing)
            Case "PL_AOI"
                ' Profit-and-loss totals go to column 6 at rows 12, 82, 83, 84 and 114, one row
                ' per tag. Each case then reruns the P&L change handler.
                sprPLAccount_Sheet1.Cells(12, 6).Value = Val(txtITRDetails.Text)
                dtPL_AOI.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtPL_AOI.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr("ITRType") = "ITR-3"

                    dtPL_AOI.Rows.Add(dr)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PL_OthEx"
                sprPLAccount_Sheet1.Cells(82, 6).Value = Val(txtITRDetails.Text)
                dtPL_OthEx.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtPL_OthEx.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr("ITRType") = "ITR-3"

                    dtPL_OthEx.Rows.Add(dr)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PL_BadD"
                sprPLAccount_Sheet1.Cells(83, 6).Value = Val(txtITRDetails.Text)
                dtPL_BadD.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtPL_BadD.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr("ITRType") = "ITR-3"

                    dtPL_BadD.Rows.Add(dr)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PL_OthBadD"
                sprPLAccount_Sheet1.Cells(84, 6).Value = Val(txtITRDetails.Text)
                dtPL_OthBadD.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtPL_OthBadD.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    ' This detail grid has ten columns. Only the last one is converted to a
                    ' number.
                    dr("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    dr("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    dr("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    dr("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    dr("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    dr("Col8") = sprITRDetails_Sheet1.Cells(i, 7).Text
                    dr("Col9") = sprITRDetails_Sheet1.Cells(i, 8).Text
                    dr("Col10") = Val(sprITRDetails_Sheet1.Cells(i, 9).Text)
                    dr("ITRType") = "ITR-3"

                    dtPL_OthBadD.Rows.Add(dr)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "PL_44AE"

                ' The blank line above has no effect. This case writes row 114 and stores columns
                ' 0 to 4, with only column 3 numeric.
                sprPLAccount_Sheet1.Cells(114, 6).Value = Val(txtITRDetails.Text)
                dtPL_44AE.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtPL_44AE.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    dr("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Text)
                    dr("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    dr("ITRType") = "ITR-3"

                    dtPL_44AE.Rows.Add(dr)
                Next
                sprPLAccount_Change(Nothing, Nothing)
            Case "BP_Exempt"
                ' The business-profession schedule takes its total at row 27, column 5, which is a
                ' different column from the P&L sheets.
                sprSchBP_Sheet1.Cells(27, 5).Value = Val(txtITRDetails.Text)
                dtBP_Exempt.Clear()
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim dr As DataRow = dtBP_Exempt.NewRow

                    dr("AssesseeNo") = TPITRMod1.intAssesseeNo
                    dr("AY") = TPITRMod1.strAY
                    dr("Description") = ITRDetailsTag
                    dr("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr("ITRType") = "ITR-3"

                    dtBP_Exempt.Rows.Add(dr)
                Next
                ' The schedule's change handler is rerun so its dependent figures pick up the
                ' exempt amount.
                sprSchBP_Change(Nothing, Nothing)
        End Select
    End Sub

#End Region

End Class
