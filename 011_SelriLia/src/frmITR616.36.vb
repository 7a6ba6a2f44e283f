' Drives linked spreadsheet grids for STCG and LTCG figures. Clicking a button cell in the main
' STCG or LTCG grid opens a panel holding a detail grid, and the panel's button writes that grid's
' total back into the clicked cell and then re-runs the main grid's change handler.
' CalculateTotalCG reads fixed rows of both main grids into the set-off grid, and CGSetOff
' allocates those amounts and copies the results into the current-year grid and text boxes.
' Advance handlers add rows to detail grids, and the UD grid's change handler totals its columns
' into text boxes.
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only buttons in column 4 respond, and other rows are ignored. Rows 11 and 51 open a small
    ''' panel 150 px left of and 120 px above the mouse pointer. Rows 54 and 57 open wider panels at
    ''' a fixed spot on the form.
    ''' </summary>
    Private Sub sprSTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New Point(400, 92)
                    pnlSTCG1.Location = New Point(Control.MousePosition.X - 150, Control.MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()

                Case 51
                    pnlSTCG2.Size = New Point(400, 92)
                    pnlSTCG2.Location = New Point(Control.MousePosition.X - 150, Control.MousePosition.Y - 120)
                    pnlSTCG2.Visible = True
                    pnlSTCG2.BringToFront()
                Case 54
                    pnlSTCG3.BringToFront()
                    pnlSTCG3.Visible = True
                    pnlSTCG3.Location = New Point(158, 507)
                    pnlSTCG3.Size = New Point(735, 93)
                Case 57
                    pnlSTCG4.BringToFront()
                    pnlSTCG4.Visible = True
                    pnlSTCG4.Location = New Point(158, 507)
                    pnlSTCG4.Size = New Point(735, 93)
            End Select
        End If

    End Sub
    ''' <summary>
    ''' The detail grid is totalled into main-grid cell (51,4) before its panel is hidden.
    ''' </summary>
    Private Sub btnSTCG2_Click(sender As Object, e As EventArgs) Handles btnSTCG2.Click
        TotalSTCGDetails(sprSTCG2_Sheet1, 51, 4)
        pnlSTCG2.Visible = False
    End Sub
    Private Sub btnSTCG1_Click(sender As Object, e As EventArgs) Handles btnSTCG1.Click
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False
    End Sub
    ''' <summary>
    ''' Panels 3 and 4 have no totalling method. Their change handlers are called directly, and they
    ''' ignore the Nothing arguments. The detail handler must run first so that the main grid's
    ''' handler runs after the new cell value is in place.
    ''' </summary>
    Private Sub btnSTCG3_Click(sender As Object, e As EventArgs) Handles btnSTCG3.Click
        pnlSTCG3.Visible = False
        sprSTCG3_Change(Nothing, Nothing)
        sprSTCG_Change(Nothing, Nothing)
    End Sub
    Private Sub btnSTCG4_Click(sender As Object, e As EventArgs) Handles btnSTCG4.Click
        pnlSTCG4.Visible = False
        sprSTCG4_Change(Nothing, Nothing)
        sprSTCG_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' When the user advances forward off the sheet, one empty row is appended so entry can
    ''' continue. Moving backward adds nothing.
    ''' </summary>
    Private Sub sprSTCG3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG3.Advance
        If e.AdvanceNext = True Then
            sprSTCG3_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Sums column 4 over rows 0 to NonEmptyRowCount-1, and Val turns blank or non-numeric cells
    ''' into 0. A new ButtonCellType captioned with the total replaces main-grid cell (54,4), so the
    ''' button shows the figure and its Value holds it for later reads. For example, rows of 120 and
    ''' 80.5 give 200.5.
    ''' </summary>
    Private Sub sprSTCG3_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG3.Change
        Dim Cell1 As New ButtonCellType
        Dim jP As Double = 0
        For j = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
            jP = jP + Val(sprSTCG3_Sheet1.Cells(j, 4).Value)
        Next
        Cell1.Text = jP
        sprSTCG_Sheet1.Cells(54, 4).CellType = Cell1
        sprSTCG_Sheet1.Cells(54, 4).Value = jP
    End Sub
    Private Sub sprSTCG4_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG4.Advance
        If e.AdvanceNext = True Then
            sprSTCG4_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Works like sprSTCG3_Change, but sums column 5 of the detail grid and writes the total to
    ''' main-grid cell (57,4).
    ''' </summary>
    Private Sub sprSTCG4_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
        Dim Cell1 As New ButtonCellType
        Dim jP As Double = 0
        For j = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            jP = jP + Val(sprSTCG4_Sheet1.Cells(j, 5).Value)
        Next
        Cell1.Text = jP
        sprSTCG_Sheet1.Cells(57, 4).CellType = Cell1
        sprSTCG_Sheet1.Cells(57, 4).Value = jP
    End Sub
    ''' <summary>
    ''' Sums column 1 of the given sheet and writes the total into sprSTCG_Sheet1 at (DetailRow,
    ''' DetailCol) as a button cell. A zero total restores the caption "Details" with value 0, so
    ''' the button looks unused again. An empty sheet gives zero, and so do entries of 500 and -500.
    ''' sprSTCG_Change is called last so its work sees the new value.
    ''' </summary>
    Public Sub TotalSTCGDetails(ByVal Spread As SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim Cell1 As New ButtonCellType
        Dim KP As Double = 0
        For i = 0 To Spread.NonEmptyRowCount - 1
            KP = KP + Val(Spread.Cells(i, 1).Value)
        Next
        If KP = 0 Then
            Cell1.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = Cell1
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            Cell1.Text = KP
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = Cell1
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = KP
        End If
        sprSTCG_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Maps the clicked row to its panel. Rows 65 and 68 open wide panels at a fixed position. Rows
    ''' 11 and 62 open narrower panels beside the mouse pointer, offset as in the STCG handler.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim pnlObj As Panel = Nothing
        Select Case e.Row
            Case 11
                pnlObj = pnlLTCG1
            Case 62
                pnlObj = pnlLTCG2
            Case 65
                pnlObj = pnlLTCG7
            Case 68
                pnlObj = pnlLTCG8
        End Select

        If pnlObj.Name = "pnlLTCG7" Or pnlObj.Name = "pnlLTCG8" Then
            pnlObj.Size = New Point(749, 90)
            pnlObj.Location = New Point(175, 389)
            pnlObj.Visible = True
            pnlObj.BringToFront()
        Else
            pnlObj.Size = New Point(300, 92)
            pnlObj.Location = New Point(Control.MousePosition.X - 150, Control.MousePosition.Y - 120)
            pnlObj.Visible = True
            pnlObj.BringToFront()
        End If

    End Sub
    ''' <summary>
    ''' Totals column 1 of sprDeduct1_Sheet1 into LTCG cell (11,4), then hides the panel.
    ''' </summary>
    Private Sub btnLTCG1_Click(sender As Object, e As EventArgs) Handles btnLTCG1.Click
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False
    End Sub
    ''' <summary>
    ''' Mirrors TotalSTCGDetails but writes to sprLTCG_Sheet1 and finishes with sprLTCG_Change.
    ''' Under On Error Resume Next, any statement that raises a runtime error is skipped and
    ''' execution continues with the next one.
    ''' </summary>
    Private Sub TotalLTCGDetails(ByVal Spread As SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        On Error Resume Next
        Dim Cell1 As New ButtonCellType
        Dim KP As Double = 0
        For i = 0 To Spread.NonEmptyRowCount - 1
            KP = KP + Val(Spread.Cells(i, 1).Value)
        Next
        If KP = 0 Then
            Cell1.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = Cell1
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            Cell1.Text = KP
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = Cell1
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = KP
        End If
        sprLTCG_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Five figures are built from fixed column-4 rows of the two main grids and placed in the
    ''' set-off grid. A negative figure goes as its magnitude into row 0, in columns 3 to 7. A zero
    ''' or positive figure goes into column 2 of rows 1 to 5. The unused cell of each pair is
    ''' blanked. For example, an STCG of -2000 puts 2000 in (0,3) and blanks (1,2), while +2000 puts
    ''' 2000 in (1,2) and blanks (0,3). CGSetOff relies on this layout and runs last.
    ''' </summary>
    Private Sub CalculateTotalCG()
        Dim LTCG, STCG, LTCGOQ As Double
        Dim LTCGCG As Double = 0, STCGCG As Double = 0

        STCGCG = 0
        LTCGOQ = 0
        LTCG = 0
        STCG = 0
        ' Assigning this text fires txtTotalCGSTCG_TextChanged, which refreshes txtTotalCG.
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(58, 4).Value)
        STCG = Val(sprSTCG_Sheet1.Cells(27, 4).Value) + Val(sprSTCG_Sheet1.Cells(29, 4).Value)
        LTCG = Val(sprSTCG_Sheet1.Cells(40, 4).Value)

        ' Each row is passed through Val, so blank cells count as 0 in the sum.
        STCGCG = Val(Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(30, 4).Value) + Val(sprSTCG_Sheet1.Cells(52, 4).Value) + Val(sprSTCG_Sheet1.Cells(56, 4).Value) + Val(sprSTCG_Sheet1.Cells(57, 4).Value) + Val(sprSTCG_Sheet1.Cells(57, 4).Value))

        If STCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -STCG
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = STCG
        End If
        If LTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -LTCG
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = LTCG
        End If

        If STCGCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -STCGCG
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = STCGCG
        End If

        ' Assigning this text fires txtTotalLTCG_TextChanged, which refreshes txtTotalCG.
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(69, 4).Value)
        LTCGCG = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + Val(sprLTCG_Sheet1.Cells(42, 4).Value) + Val(sprLTCG_Sheet1.Cells(63, 4).Value) + Val(sprLTCG_Sheet1.Cells(67, 4).Value) + Val(sprLTCG_Sheet1.Cells(68, 4).Value))

        ' Rows 38 and 53 feed the fourth pair: (0,6) when the sum is negative, or (4,2) otherwise.
        LTCGOQ = Val(sprLTCG_Sheet1.Cells(38, 4).Value) + Val(sprLTCG_Sheet1.Cells(53, 4).Value)

        If LTCGOQ < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -LTCGOQ
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = LTCGOQ
        End If

        If LTCGCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -LTCGCG
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = LTCGCG
        End If
        CGSetOff()
    End Sub
    ''' <summary>
    ''' Row 0, columns 3 to 7, holds amounts stored as positive magnitudes, and column 2 holds the
    ''' positive figures. Each row-0 amount is matched against positive figures in a fixed priority.
    ''' Each match writes min(remaining, positive) into the cell at (positive row, row-0 column) and
    ''' reduces the remaining amount. Afterwards, column 8 of rows 1 to 5 is copied out.
    ''' </summary>
    Private Sub CGSetOff()
        Dim STCG, StDebit15, LTDeb15, LTDeb20, TotCGPos, LtOQPos, StPos15, StPos30, LTPos20 As Double
        STCG = 0
        StDebit15 = 0
        LTDeb15 = 0
        LTDeb20 = 0
        TotCGPos = 0
        LtOQPos = 0
        StPos15 = 0
        StPos30 = 0
        LTPos20 = 0
        TotCGPos = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        LtOQPos = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        StPos15 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        StPos30 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        LTPos20 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)
        ' Column 2 of rows 1, 3, 4 and 5 was filled by CalculateTotalCG. Row 2 is not read here.
        STCG = CDbl(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value)
        StDebit15 = CDbl(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value)
        LTDeb15 = CDbl(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value)
        LTDeb20 = CDbl(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value)

        Dim n As Integer

        ' Blanks a fixed set of allocation cells in rows 1 to 5 before the new allocation is
        ' written.
        For n = 1 To 5
            If n = 1 Then
                sprCGSetOffLOsses_Sheet1.Cells(n, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(n, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(n, 7).Text = ""
            ElseIf n = 2 Then
                sprCGSetOffLOsses_Sheet1.Cells(n, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(n, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(n, 7).Text = ""
            ElseIf n = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(n, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(n, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(n, 7).Text = ""
            ElseIf n = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(n, 6).Text = ""
            ElseIf n = 5 Then
                sprCGSetOffLOsses_Sheet1.Cells(n, 7).Text = ""
            End If
        Next

        ' The (0,3) amount is matched first against row 3, then row 5, then row 4. For example,
        ' 1000 against 600, 300 and 500 gives (3,3)=600, (5,3)=300 and (4,3)=100, leaving 0.
        If TotCGPos > 0 Then
            If StDebit15 > 0 Then
                If StDebit15 >= TotCGPos Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = TotCGPos
                    TotCGPos = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = StDebit15
                    TotCGPos = TotCGPos - StDebit15
                End If
            End If

            If TotCGPos > 0 Then
                If LTDeb20 > 0 Then
                    If LTDeb20 >= TotCGPos Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = TotCGPos
                        TotCGPos = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = LTDeb20
                        TotCGPos = TotCGPos - LTDeb20
                    End If
                End If
            End If

            If TotCGPos > 0 Then
                If LTDeb15 > 0 Then
                    If LTDeb15 >= TotCGPos Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = TotCGPos
                        TotCGPos = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = LTDeb15
                        TotCGPos = TotCGPos - LTDeb15
                    End If
                End If
            End If
        End If

        ' The (0,5) amount is matched against row 1, then row 5, then row 4. LTDeb20 and LTDeb15
        ' still hold the values read at the top, because earlier blocks do not reduce them.
        If StPos15 > 0 Then
            If STCG > 0 Then
                If STCG >= StPos15 Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = StPos15
                    StPos15 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = STCG
                    StPos15 = StPos15 - STCG
                End If
            End If
            If StPos15 > 0 Then
                If LTDeb20 > 0 Then
                    If LTDeb20 >= StPos15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = StPos15
                        StPos15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = LTDeb20
                        StPos15 = StPos15 - LTDeb20
                    End If
                End If
            End If
            If StPos15 > 0 Then
                If LTDeb15 > 0 Then
                    If LTDeb15 >= StPos15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = StPos15
                        StPos15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = LTDeb15
                        StPos15 = StPos15 - LTDeb15
                    End If
                End If
            End If
        End If

        ' The (0,6) amount is matched only against row 5. If row 5 has no positive figure, (5,6)
        ' is set to 0 explicitly.
        If StPos30 > 0 Then
            If LTDeb20 > 0 Then
                If LTDeb20 >= StPos30 Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = StPos30
                    StPos30 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = LTDeb20
                    StPos30 = StPos30 - LTDeb20
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If

        ' The (0,7) amount is matched only against row 4, and (4,7) is set to 0 when row 4 has no
        ' positive figure.
        If LTPos20 > 0 Then
            If LTDeb15 > 0 Then
                If LTDeb15 >= LTPos20 Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = LTPos20
                    LTPos20 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = LTDeb15
                    LTPos20 = LTPos20 - LTDeb15
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If

        ' Column 8 of rows 1 to 5 goes to column 1 of rows 5 to 9 in the current-year grid, and
        ' each value also goes to a text box.
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtSTGCAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
    End Sub
    ''' <summary>
    ''' Adds the LTCG total only when it is positive. For example, an STCG total of -500 with an
    ''' LTCG total of 2000 gives 1500, while an LTCG total of -300 leaves -500.
    ''' </summary>
    Private Sub txtTotalLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalLTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + IIf(Val(txtTotalLTCG.Text) > 0, Val(txtTotalLTCG.Text), 0)
    End Sub
    ''' <summary>
    ''' Mirrors the handler above: the STCG total is added only when positive. With totals of -500
    ''' and 2000, this handler gives 2000.
    ''' </summary>
    Private Sub txtTotalCGSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalCGSTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalLTCG.Text) + IIf(Val(txtTotalCGSTCG.Text) > 0, Val(txtTotalCGSTCG.Text), 0)
    End Sub
    ''' <summary>
    ''' Same row-appending behaviour as sprSTCG3_Advance. The three handlers below apply it to their
    ''' own grids.
    ''' </summary>
    Private Sub sprCGDeduct_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduct.Advance
        If e.AdvanceNext = True Then
            sprCGDeduct_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchUD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext = True Then
            sprSchUD_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSch10A_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10A.Advance
        If e.AdvanceNext = True Then
            sprSch10A_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSch10AA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext = True Then
            sprSch10AA_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' The six boxes are reset to 0 first so totals don't accumulate across edits. Columns 1 to 6
    ''' of every row up to NonEmptyRowCount are then added into txtUD1 to txtUD6, with each box read
    ''' back through Val on every pass. Column 0 is not summed, and an empty grid leaves all six at
    ''' 0.
    ''' </summary>
    Private Sub sprSchUD_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        txtUD1.Text = 0
        txtUD2.Text = 0
        txtUD3.Text = 0
        txtUD4.Text = 0
        txtUD5.Text = 0
        txtUD6.Text = 0
        For i = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(i, 1).Value)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(i, 2).Value)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(i, 3).Value)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(i, 4).Value)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(i, 5).Value)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

End Class
