' Moves entries from the shared detail grid back into the return's schedule sheets when the
' details panel is closed. The handler hides the panel and runs sprITRDetails_Change first. It
' then branches on ITRDetailsTag, which names the schedule field the grid was filled for. Most
' branches post a total from txtITRDetails, or per-column sums, into a fixed cell of a schedule
' sheet. Each branch other than the one that exits early rebuilds its matching class-level
' DataTable from the grid's rows, stamping each row with intAssesseeNo, strAY, the tag and a
' return-type label. Several branches then call the target sheet's Change handler so the sheet is
' recomputed after the new figure is in place.
#Region "Imports"


Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Imports System.Net.Mail

Imports VB = Microsoft.VisualBasic

Imports BaseApp
Imports CommonFunctions
Imports BaseFunctions
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient
Imports System.Data
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.IE


Imports System.Math
Imports ElvaTec


Imports SHDocVw
Imports mshtml

#End Region

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every copying branch replaces rather than appends: its DataTable is cleared first, so
    ''' closing the panel twice leaves one set of rows. With an empty grid, NonEmptyRowCount is 0,
    ''' the copy loop does not run and the table is left empty. A tag with no matching Case still
    ''' gets the hide and the grid change call, and nothing else.
    ''' </summary>
    Private Sub btnITRDetails_Click(sender As Object, e As EventArgs) Handles btnITRDetails.Click
        grbITRDetails.Visible = False
        ' Called with Nothing for sender and args, ahead of every read of txtITRDetails and the
        ' grid below, so whatever it updates is in place before any branch copies values.
        sprITRDetails_Change(Nothing, Nothing)
        Select Case ITRDetailsTag
            Case "LTCG_Land"
                ' Land rows are copied as display text in seven columns; this branch posts no
                ' total to a sheet and calls no Change handler.
                dtLTCG_Land.Clear()
                Dim dr As DataRow
                ' The loop covers row indexes 0 to NonEmptyRowCount minus 1, and every row in that
                ' range is copied, whatever it holds.
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtLTCG_Land.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr.Item("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    dr.Item("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    dr.Item("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    dr.Item("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    dr.Item("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    dr.Item("ITRType") = "ITR-5"
                    dtLTCG_Land.Rows.Add(dr)
                Next

            Case "LTCG_2dDed"

                Dim btnCell12 As ButtonCellType = New ButtonCellType

                ' Val reads only the leading number, so a blank box, a zero, or text starting with
                ' a non-digit all take the Details path; Val also stops at a comma, so "1,500"
                ' gives 1.
                If Val(txtITRDetails.Text) = 0 Then
                    ' The cell becomes a button whose caption doubles as the shown amount, and
                    ' Value is set separately so the cell holds a number even while the caption
                    ' reads Details.
                    btnCell12.Text = "Details"
                    sprLTCG_Sheet1.Cells(4, 4).CellType = btnCell12
                    sprLTCG_Sheet1.Cells(4, 4).Value = 0
                Else
                    ' The Double from Val becomes the caption through implicit conversion, so a
                    ' total of 2500 shows as 2500 on the button.
                    btnCell12.Text = Val(txtITRDetails.Text)
                    sprLTCG_Sheet1.Cells(4, 4).CellType = btnCell12
                    sprLTCG_Sheet1.Cells(4, 4).Value = Val(txtITRDetails.Text)

                End If

                dtLTCG_2dDed.Clear()
                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtLTCG_2dDed.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    ' The amount column goes through Val, so a blank or non-numeric cell is stored
                    ' as 0, while the description in Col1 keeps the grid's text.
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    dr.Item("ITRType") = "ITR-5"
                    dtLTCG_2dDed.Rows.Add(dr)
                Next

            Case "LTCG_9dDed"

                Dim btnCell13 As ButtonCellType = New ButtonCellType

                If Val(txtITRDetails.Text) = 0 Then
                    btnCell13.Text = "Details"
                    ' Same button pattern as the row 4 cell, aimed at row 88 of the LTCG sheet.
                    sprLTCG_Sheet1.Cells(88, 4).CellType = btnCell13
                    sprLTCG_Sheet1.Cells(88, 4).Value = 0
                Else
                    btnCell13.Text = Val(txtITRDetails.Text)
                    sprLTCG_Sheet1.Cells(88, 4).CellType = btnCell13
                    sprLTCG_Sheet1.Cells(88, 4).Value = Val(txtITRDetails.Text)

                End If

                dtLTCG_9dDed.Clear()
                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtLTCG_9dDed.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    ' This branch reads Text rather than Value before applying Val, so a formatted
                    ' display string is what gets parsed.
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtLTCG_9dDed.Rows.Add(dr)
                Next
                ' Runs after both row 88 and the table are updated, so the LTCG sheet's handler
                ' sees the new amount.
                sprLTCG_Change(Nothing, Nothing)
            Case "LTCG_DeemedInc"

                Dim btnCell14 As ButtonCellType = New ButtonCellType

                If Val(txtITRDetails.Text) = 0 Then
                    btnCell14.Text = "Details"
                    ' Same button pattern, aimed at row 91 of the LTCG sheet.
                    sprLTCG_Sheet1.Cells(91, 4).CellType = btnCell14
                    sprLTCG_Sheet1.Cells(91, 4).Value = 0
                Else
                    btnCell14.Text = Val(txtITRDetails.Text)
                    sprLTCG_Sheet1.Cells(91, 4).CellType = btnCell14
                    sprLTCG_Sheet1.Cells(91, 4).Value = Val(txtITRDetails.Text)

                End If

                dtLTCG_DeemedInc.Clear()
                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtLTCG_DeemedInc.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    ' Columns 3 to 5 are amounts read from Value through Val; columns 1 and 2 keep
                    ' the grid's display text.
                    dr.Item("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    dr.Item("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Value)
                    dr.Item("Col5") = Val(sprITRDetails_Sheet1.Cells(i, 4).Value)
                    dr.Item("ITRType") = "ITR-5"
                    dtLTCG_DeemedInc.Rows.Add(dr)
                Next

            Case "LTCG_DTAA"

                ' Leaves before any table is rebuilt or any sheet cell written, so the panel stays
                ' hidden and sprITRDetails_Change has already run, but nothing is saved for this
                ' tag.
                Exit Sub

            Case "LTCG_LandDed"

                Dim btnCell25 As ButtonCellType

                ' Each land column from index 4 gets its own total: column c sums column 2 of the
                ' grid rows whose first cell equals c - 3. Example: grid rows (1, a, 500), (2, b,
                ' 300), (1, c, 200) give 700 in column 4 and 300 in column 5, and any column with
                ' no matching rows shows Details.
                For cols As Int16 = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
                    ' A new ButtonCellType is made for each column because each cell carries its
                    ' own caption.
                    btnCell25 = New ButtonCellType

                    Dim d1Sum As Double = 0

                    ' The grid is scanned once per land column, so the work grows as columns times
                    ' rows; both loop indexes are Int16, which bounds the counts to 32767.
                    For j As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                        ' Compares the cell's raw Value with the integer through late-bound
                        ' comparison; the STCG branch below wraps the same cell in Val before
                        ' comparing.
                        If sprITRDetails_Sheet1.Cells(j, 0).Value = cols - 3 Then
                            d1Sum += Val(sprITRDetails_Sheet1.Cells(j, 2).Value)
                        End If
                    Next

                    ' A sum of zero, including entries that cancel each other out, is shown as
                    ' Details with Value 0, the same as a column with no rows.
                    If d1Sum = 0 Then
                        btnCell25.Text = "Details"
                        sprLTCGLand_Sheet1.Cells(11, cols).CellType = btnCell25
                        sprLTCGLand_Sheet1.Cells(11, cols).Value = 0
                    Else
                        btnCell25.Text = d1Sum
                        sprLTCGLand_Sheet1.Cells(11, cols).CellType = btnCell25
                        sprLTCGLand_Sheet1.Cells(11, cols).Value = d1Sum
                    End If
                Next

                dtLTCG_LandDed.Clear()
                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtLTCG_LandDed.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr.Item("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    dr.Item("ITRType") = "ITR-5"
                    dtLTCG_LandDed.Rows.Add(dr)
                Next
                ' Recomputes the land sheet only after every row 11 cell and the table have been
                ' refreshed.
                sprLTCGLand_Change(Nothing, Nothing)

            Case "STCG_DeemedCG"
                Dim btnCell15 As ButtonCellType = New ButtonCellType

                If Val(txtITRDetails.Text) = 0 Then
                    btnCell15.Text = "Details"
                    ' Same button pattern, aimed at row 50 of the STCG sheet.
                    sprSTCG_Sheet1.Cells(50, 4).CellType = btnCell15
                    sprSTCG_Sheet1.Cells(50, 4).Value = 0
                Else
                    btnCell15.Text = Val(txtITRDetails.Text)
                    sprSTCG_Sheet1.Cells(50, 4).CellType = btnCell15
                    sprSTCG_Sheet1.Cells(50, 4).Value = Val(txtITRDetails.Text)

                End If

                dtSTCG_DeemedCG.Clear()
                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtSTCG_DeemedCG.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr.Item("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    dr.Item("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Text)
                    dr.Item("Col5") = Val(sprITRDetails_Sheet1.Cells(i, 4).Text)
                    dr.Item("ITRType") = "ITR-3"
                    dtSTCG_DeemedCG.Rows.Add(dr)
                Next

            Case "STCG_6FDed"
                Dim btnCell16 As ButtonCellType = New ButtonCellType

                If Val(txtITRDetails.Text) = 0 Then
                    btnCell16.Text = "Details"
                    ' Same button pattern, aimed at row 47 of the STCG sheet.
                    sprSTCG_Sheet1.Cells(47, 4).CellType = btnCell16
                    sprSTCG_Sheet1.Cells(47, 4).Value = 0
                Else
                    btnCell16.Text = Val(txtITRDetails.Text)
                    sprSTCG_Sheet1.Cells(47, 4).CellType = btnCell16
                    sprSTCG_Sheet1.Cells(47, 4).Value = Val(txtITRDetails.Text)

                End If

                dtSTCG_6FDed.Clear()
                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtSTCG_6FDed.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtSTCG_6FDed.Rows.Add(dr)
                Next

            Case "STCG_Land"
                ' Mirrors the LTCG land branch: seven text columns, no posted total and no
                ' recalculation call.
                dtSTCG_Land.Clear()
                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtSTCG_Land.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr.Item("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    dr.Item("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    dr.Item("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    dr.Item("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    dr.Item("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    dr.Item("ITRType") = "ITR-5"
                    dtSTCG_Land.Rows.Add(dr)
                Next

            Case "STCG_LandDed"
                Dim btnCell26 As ButtonCellType

                ' Same per-column summing as the LTCG land branch, writing into row 11 of the STCG
                ' land sheet.
                For cols As Int16 = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
                    btnCell26 = New ButtonCellType

                    Dim d1Sum As Double = 0
                    For j As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                        ' Val turns a blank or textual first cell into 0, and since cols - 3
                        ' starts at 1, such rows never add to any column.
                        If Val(sprITRDetails_Sheet1.Cells(j, 0).Value) = cols - 3 Then
                            d1Sum += Val(sprITRDetails_Sheet1.Cells(j, 2).Value)
                        End If
                    Next

                    If d1Sum = 0 Then
                        btnCell26.Text = "Details"
                        sprSTCGLand_Sheet1.Cells(11, cols).CellType = btnCell26
                        sprSTCGLand_Sheet1.Cells(11, cols).Value = 0
                    Else
                        btnCell26.Text = d1Sum
                        sprSTCGLand_Sheet1.Cells(11, cols).CellType = btnCell26
                        sprSTCGLand_Sheet1.Cells(11, cols).Value = d1Sum
                    End If
                Next


                dtSTCG_LandDed.Clear()
                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtSTCG_LandDed.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    ' Col1 is stored as a number here, while the LTCG land branch stores the same
                    ' column as text.
                    dr.Item("Col1") = Val(sprITRDetails_Sheet1.Cells(i, 0).Value)
                    dr.Item("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr.Item("Col3") = Val(sprITRDetails_Sheet1.Cells(i, 2).Value)
                    dr.Item("ITRType") = "ITR-5"
                    dtSTCG_LandDed.Rows.Add(dr)
                Next
                ' Recomputes the STCG land sheet after its row 11 cells and the table are
                ' refreshed.
                sprSTCGLand_Change(Nothing, Nothing)
            Case "PL_TR_OOR"

                ' The PL and BP branches write the total straight into the cell as a plain value,
                ' with no button or Details caption, so a zero total appears as 0.
                sprTrading_Sheet1.Cells(4, 6).Value = Val(txtITRDetails.Text)
                dtPL_TR_OOR.Clear()

                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtPL_TR_OOR.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtPL_TR_OOR.Rows.Add(dr)
                Next

                ' Runs after both the cell and the table are written, so the trading sheet's
                ' handler sees the updated figure.
                sprTrading_Change(Nothing, Nothing)

            Case "PL_TR_ODE"

                ' Same direct write, aimed at row 25, column 6 of the trading sheet.
                sprTrading_Sheet1.Cells(25, 6).Value = Val(txtITRDetails.Text)
                dtPL_TR_ODE.Clear()

                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtPL_TR_ODE.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtPL_TR_ODE.Rows.Add(dr)
                Next
                sprTrading_Change(Nothing, Nothing)

            Case "PL_AOI"

                ' Same direct write, aimed at row 12, column 6 of the P&L sheet.
                sprPLAccount_Sheet1.Cells(12, 6).Value = Val(txtITRDetails.Text)
                dtPL_AOI.Clear()

                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtPL_AOI.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtPL_AOI.Rows.Add(dr)
                Next
                sprPLAccount_Change(Nothing, Nothing)

            Case "PL_OthEx"

                ' Same direct write, aimed at row 83, column 6 of the P&L sheet.
                sprPLAccount_Sheet1.Cells(83, 6).Value = Val(txtITRDetails.Text)
                dtPL_OthEx.Clear()

                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtPL_OthEx.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtPL_OthEx.Rows.Add(dr)
                Next
                sprPLAccount_Change(Nothing, Nothing)

            Case "PL_BadD"

                ' Same direct write, aimed at row 84, column 6 of the P&L sheet.
                sprPLAccount_Sheet1.Cells(84, 6).Value = Val(txtITRDetails.Text)
                dtPL_BadD.Clear()

                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtPL_BadD.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtPL_BadD.Rows.Add(dr)
                Next

                sprPLAccount_Change(Nothing, Nothing)

            Case "PL_OthBadD"

                ' Same direct write, aimed at row 85, column 6 of the P&L sheet.
                sprPLAccount_Sheet1.Cells(85, 6).Value = Val(txtITRDetails.Text)
                dtPL_OthBadD.Clear()

                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtPL_OthBadD.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr.Item("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    dr.Item("Col4") = sprITRDetails_Sheet1.Cells(i, 3).Text
                    dr.Item("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    dr.Item("Col6") = sprITRDetails_Sheet1.Cells(i, 5).Text
                    dr.Item("Col7") = sprITRDetails_Sheet1.Cells(i, 6).Text
                    dr.Item("Col8") = sprITRDetails_Sheet1.Cells(i, 7).Text
                    dr.Item("Col9") = sprITRDetails_Sheet1.Cells(i, 8).Text
                    ' Only the tenth column is treated as an amount through Val; the first nine
                    ' are kept as the grid's display text.
                    dr.Item("Col10") = Val(sprITRDetails_Sheet1.Cells(i, 9).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtPL_OthBadD.Rows.Add(dr)
                Next

                sprPLAccount_Change(Nothing, Nothing)
            Case "PL_44AE"
                ' The posted figure is the detail total less txtSalRemrtnToPartnerFirm, e.g. 50000
                ' - 12000 puts 38000 in row 119. Nothing clamps the result, so a larger second box
                ' gives a negative value.
                sprPLAccount_Sheet1.Cells(119, 6).Value = Val(txtITRDetails.Text) - Val(txtSalRemrtnToPartnerFirm.Text)
                dtPL_44AE.Clear()

                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtPL_44AE.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = sprITRDetails_Sheet1.Cells(i, 1).Text
                    dr.Item("Col3") = sprITRDetails_Sheet1.Cells(i, 2).Text
                    ' Column 4 is the only field parsed with Val; column 5 after it is kept as
                    ' text.
                    dr.Item("Col4") = Val(sprITRDetails_Sheet1.Cells(i, 3).Text)
                    dr.Item("Col5") = sprITRDetails_Sheet1.Cells(i, 4).Text
                    dr.Item("ITRType") = "ITR-5"
                    dtPL_44AE.Rows.Add(dr)
                Next

                sprPLAccount_Change(Nothing, Nothing)

            Case "BP_Exempt"

                ' Written to column 5 of the business schedule sheet, whereas the P&L and trading
                ' branches use column 6.
                sprSchBP_Sheet1.Cells(31, 5).Value = Val(txtITRDetails.Text)
                dtBP_Exempt.Clear()

                Dim dr As DataRow
                For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtBP_Exempt.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = ITRDetailsTag
                    dr.Item("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    dr.Item("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Text)
                    dr.Item("ITRType") = "ITR-5"
                    dtBP_Exempt.Rows.Add(dr)
                Next
                ' Recomputes the business schedule after the cell and the table are both updated.
                sprSchBP_Change(Nothing, Nothing)

        End Select

    End Sub

End Class
