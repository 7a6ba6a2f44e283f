' Handles the capital-gains grids of the form: button cells on the short-term (sprSTCG) and
' long-term (sprLTCG) sheets open detail panels, and closing a panel writes the detail total back
' into that button cell and reruns the sheet's Change handler. CalculateTotalCG reads fixed rows
' of those sheets and sorts each of five categories into a gain or a loss on sprCGSetOffLOsses. It
' then calls CGSetOff, which applies each loss against gains in a fixed order and copies column 8
' of that grid to the current-year set-off grid and text boxes. All methods share state only
' through sheet cells at hard-coded row and column indexes, so the indexes must match the sheet
' layouts. Several grids add a row whenever the user moves past their last cell.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Math
Partial Public Class frmITR6
    Inherits Form

    ''' <summary>
    ''' Only button cells in column 4 react, and only on rows 11, 50, 53 and 57; any other row or
    ''' column does nothing. Rows 11 and 50 open a small panel placed up and to the left of the
    ''' mouse cursor (offset -150, -120). Rows 53 and 57 open a wide panel at a fixed position.
    ''' </summary>
    Private Sub sprSTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New Point(400, 92)
                    pnlSTCG1.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()
                Case 50
                    pnlSTCG2.Size = New Point(400, 92)
                    pnlSTCG2.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG2.Visible = True
                    pnlSTCG2.BringToFront()
                Case 53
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
    ''' Panel 2's grid feeds row 50 and panel 1's grid feeds row 11 (next handler), both in column
    ''' 4, so the sheet-to-row pairing matters. The total is written before the panel is hidden.
    ''' </summary>
    Private Sub btnSTCG2_Click(sender As Object, e As EventArgs) Handles btnSTCG2.Click
        TotalSTCGDetails(sprSTCG2_Sheet1, 50, 4)
        pnlSTCG2.Visible = False
    End Sub

    Private Sub btnSTCG1_Click(sender As Object, e As EventArgs) Handles btnSTCG1.Click
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False
    End Sub

    ''' <summary>
    ''' Calls the detail grid's Change handler directly, passing Nothing, so the row 53 total is
    ''' rewritten even if no edit fired the event. The main sheet is then recalculated from the
    ''' updated cell.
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
    ''' Advance fires when the user moves past the last cell; on a forward move a new row is
    ''' appended, so the grid grows as entries are typed.
    ''' </summary>
    Private Sub sprSTCG3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG3.Advance
        If e.AdvanceNext Then sprSTCG3_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Sums column 4 from row 0 to the last non-empty row; Val turns blank or non-numeric cells
    ''' into 0. Unlike TotalSTCGDetails, a zero total shows "0" on the button rather than "Details".
    ''' The Double is converted to text for the button label, so the label and the cell value show
    ''' the same number.
    ''' </summary>
    Private Sub sprSTCG3_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG3.Change
        Dim ButtonCellType As New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim Amount As Double = 0
        For i = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
            Amount += Val(sprSTCG3_Sheet1.Cells(i, 4).Value)
        Next
        ButtonCellType.Text = Amount
        sprSTCG_Sheet1.Cells(53, 4).CellType = ButtonCellType
        sprSTCG_Sheet1.Cells(53, 4).Value = Amount
    End Sub

    Private Sub sprSTCG4_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG4.Advance
        If e.AdvanceNext Then sprSTCG4_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSTCG4_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
        Dim ButtonCellType As New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim Amount As Double = 0
        For i = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            ' Same pattern as sprSTCG3_Change, but this grid's amounts are in column 5, and the
            ' total goes to row 57 of the main sheet.
            Amount += Val(sprSTCG4_Sheet1.Cells(i, 5).Value)
        Next
        ButtonCellType.Text = Amount
        sprSTCG_Sheet1.Cells(57, 4).CellType = ButtonCellType
        sprSTCG_Sheet1.Cells(57, 4).Value = Amount
    End Sub

    ''' <summary>
    ''' Shared by panels 1 and 2: the caller passes the detail sheet and the target cell on sprSTCG.
    ''' Amounts are always taken from column 1. For example, detail rows 1200, blank, 800 give a
    ''' NonEmptyRowCount of 3 and a total of 2000, so the button reads "2000" and holds 2000. An
    ''' empty grid skips the loop, leaving the total at 0.
    ''' </summary>
    Sub TotalSTCGDetails(Spread As FarPoint.Win.Spread.SheetView, DetailRow As Integer, DetailCol As Integer)
        Dim ButtonCellType As New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim Amount As Double = 0
        For i = 0 To Spread.NonEmptyRowCount - 1
            Amount += Val(Spread.Cells(i, 1).Value)
        Next
        ' A zero total puts back the "Details" label with a value of 0, so the cell looks as it
        ' did before any detail was entered.
        If Amount = 0 Then
            ButtonCellType.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ButtonCellType
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            ButtonCellType.Text = Amount
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ButtonCellType
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = Amount
        End If
        ' Recalculates the main short-term sheet, which depends on the cell just written.
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The panel is chosen by row alone, regardless of which column's button was clicked. Rows 65
    ''' and 68 use a wide panel at a fixed spot; rows 11 and 62 use a 300-wide panel near the
    ''' cursor.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim pnl As Panel = Nothing
        Select Case e.Row
            Case 11
                pnl = pnlLTCG1
            Case 62
                pnl = pnlLTCG2
            Case 65
                pnl = pnlLTCG7
            Case 68
                pnl = pnlLTCG8
        End Select
        ' The layout is picked by comparing control names, so renaming pnlLTCG7 or pnlLTCG8 in the
        ' designer would move them to the cursor-relative layout.
        If pnl.Name = "pnlLTCG7" Or pnl.Name = "pnlLTCG8" Then
            pnl.Size = New Point(749, 90)
            pnl.Location = New Point(175, 389)
            pnl.Visible = True
            pnl.BringToFront()
        Else
            pnl.Size = New Point(300, 92)
            pnl.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
            pnl.Visible = True
            pnl.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The detail grid for row 11 of the long-term sheet is sprDeduct1_Sheet1, not an sprLTCG-named
    ''' sheet.
    ''' </summary>
    Private Sub btnLTCG1_Click(sender As Object, e As EventArgs) Handles btnLTCG1.Click
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False
    End Sub

    Private Sub TotalLTCGDetails(Spread As FarPoint.Win.Spread.SheetView, DetailRow As Integer, DetailCol As Integer)
        ' Any runtime error in this routine skips to the next statement, so sprLTCG_Change still
        ' runs even if a cell read or write fails. Otherwise the logic matches TotalSTCGDetails,
        ' but it writes to sprLTCG.
        On Error Resume Next
        Dim ButtonCellType As New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim Amount As Double = 0
        For i = 0 To Spread.NonEmptyRowCount - 1
            Amount += Val(Spread.Cells(i, 1).Value)
        Next
        If Amount = 0 Then
            ButtonCellType.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ButtonCellType
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            ButtonCellType.Text = Amount
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ButtonCellType
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = Amount
        End If
        sprLTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Turns the main sheets' column 4 results into five categories on the set-off grid. Row 0,
    ''' columns 3 to 7, holds each category's loss as a positive number; column 2, rows 1 to 5,
    ''' holds its gain. Only one side is filled per category. CGSetOff reads exactly these cells, so
    ''' this must run first.
    ''' </summary>
    Private Sub CalculateTotalCG()
        Dim STCG As Double
        Dim STCGSection111A As Double
        Dim LTCGSection112 As Double
        Dim STCGRemaining As Double
        Dim LTCGRemaining As Double

        STCG = 0
        STCGSection111A = 0
        LTCGSection112 = 0
        LTCGRemaining = 0
        STCGRemaining = 0

        ' Setting this text fires txtTotalCGSTCG_TextChanged (when the text actually changes),
        ' which refreshes txtTotalCG.
        txtTotalCGSTCG.Text = Val((sprSTCG_Sheet1.Cells(58, 4).Value))
        ' Rows 27 and 29 are combined into one short-term category; row 40 alone forms the next
        ' one.
        STCG = Val((sprSTCG_Sheet1.Cells(27, 4).Value)) + Val((sprSTCG_Sheet1.Cells(29, 4).Value))
        STCGSection111A = Val((sprSTCG_Sheet1.Cells(40, 4).Value))
        ' Row 57 here is the total pushed by sprSTCG4_Change, so that grid feeds this category
        ' directly.
        STCGRemaining = Val(Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(30, 4).Value) + Val(sprSTCG_Sheet1.Cells(51, 4).Value) + Val(sprSTCG_Sheet1.Cells(55, 4).Value) + Val(sprSTCG_Sheet1.Cells(56, 4).Value) + Val(sprSTCG_Sheet1.Cells(57, 4).Value))

        ' Splits by sign, for example -5000 puts "5000" in (0,3) and blanks (1,2), while 3000
        ' blanks (0,3) and puts "3000" in (1,2). Zero counts as a gain and shows "0".
        If STCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -STCG
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = STCG
        End If

        If STCGSection111A < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -STCGSection111A
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = STCGSection111A
        End If

        If STCGRemaining < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -STCGRemaining
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = STCGRemaining
        End If

        ' Like the short-term total above, this fires txtTotalLTCG_TextChanged and updates the
        ' combined total.
        txtTotalLTCG.Text = Val((sprLTCG_Sheet1.Cells(69, 4).Value))
        LTCGRemaining = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + Val(sprLTCG_Sheet1.Cells(42, 4).Value) + Val(sprLTCG_Sheet1.Cells(63, 4).Value) + Val(sprLTCG_Sheet1.Cells(67, 4).Value) + Val(sprLTCG_Sheet1.Cells(68, 4).Value))
        ' Rows 38 and 53 form the category stored in row 4 and column 6; the remaining long-term
        ' rows go to row 5 and column 7.
        LTCGSection112 = Val(sprLTCG_Sheet1.Cells(38, 4).Value) + Val((sprLTCG_Sheet1.Cells(53, 4).Value))

        If LTCGSection112 < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -LTCGSection112
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = LTCGSection112
        End If

        If LTCGRemaining < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -LTCGRemaining
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = LTCGRemaining
        End If

        CGSetOff()
    End Sub

    ''' <summary>
    ''' Grid layout: columns 3 to 7 are the losses of the categories whose gains sit in rows 1 to 5,
    ''' in the same order. A set-off is written at (gain row, loss column). Each loss is applied
    ''' greedily, taking the smaller of the loss still left and that row's gain, in a fixed row
    ''' order per loss.
    ''' </summary>
    Private Sub CGSetOff()
        Dim STCG As Double = 0
        Dim STCGSection111A As Double
        Dim STCGRemaining As Double = 0
        Dim LTCGSection112 As Double = 0
        Dim LTCGRemaining As Double = 0
        Dim STCGloss As Double = 0
        Dim STCGSection111Aloss As Double
        Dim STCGRemalingLoss As Double = 0
        Dim LTCGSection112Loss As Double
        Dim LTCGRemainingLoss As Double = 0
        Dim Remaining As Double = 0

        ' Val makes blank loss cells 0, so a category with a gain skips its set-off block.
        STCGloss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        STCGSection111Aloss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        STCGRemalingLoss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        LTCGSection112Loss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        LTCGRemainingLoss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)

        STCG = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
        STCGRemaining = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
        LTCGSection112 = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
        LTCGRemaining = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value

        ' Blanks each category's own diagonal cell and, for rows 1 to 3, the long-term loss
        ' columns 6 and 7, so those intersections show empty.
        For i = 1 To 5
            If i = 1 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 2 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
            ElseIf i = 5 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            End If
        Next

        ' Short-term loss (column 3) goes to row 3, then row 5, then row 4. For example, a loss of
        ' 10000 against gains of 4000, 3000 and 5000 writes 4000 at (3,3), 3000 at (5,3) and 3000
        ' at (4,3), leaving 0.
        If STCGloss > 0 Then
            If STCGRemaining > 0 Then
                Remaining = STCGRemaining
                If Remaining >= STCGloss Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCGloss
                    STCGloss = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = Remaining
                    STCGloss = STCGloss - Remaining
                End If
            End If

            ' Moves on only if some loss is still left after the previous row.
            If STCGloss > 0 Then
                If LTCGRemaining > 0 Then
                    Remaining = LTCGRemaining
                    If Remaining >= STCGloss Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCGloss
                        STCGloss = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = Remaining
                        STCGloss = STCGloss - Remaining
                    End If
                End If
            End If

            ' Any loss still left after row 4 is not written anywhere in this routine.
            If STCGloss > 0 Then
                If LTCGSection112 > 0 Then
                    Remaining = LTCGSection112
                    If Remaining >= STCGloss Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = STCGloss
                        STCGloss = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = Remaining
                        STCGloss = STCGloss - Remaining
                    End If
                End If
            End If

        End If

        ' The column 5 loss is applied first to row 1, then to row 5, then to row 4, using the
        ' same partial-or-full pattern.
        If STCGRemalingLoss > 0 Then
            If STCG > 0 Then
                Remaining = STCG
                If Remaining >= STCGRemalingLoss Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = STCGRemalingLoss
                    STCGRemalingLoss = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = Remaining
                    STCGRemalingLoss = STCGRemalingLoss - Remaining
                End If
            End If

            If STCGRemalingLoss > 0 Then
                If LTCGRemaining > 0 Then
                    Remaining = LTCGRemaining
                    If Remaining >= STCGRemalingLoss Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = STCGRemalingLoss
                        STCGRemalingLoss = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = Remaining
                        STCGRemalingLoss = STCGRemalingLoss - Remaining
                    End If
                End If
            End If

            If STCGRemalingLoss > 0 Then
                If LTCGSection112 > 0 Then
                    Remaining = LTCGSection112
                    If Remaining >= STCGRemalingLoss Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = STCGRemalingLoss
                        STCGRemalingLoss = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = Remaining
                        STCGRemalingLoss = STCGRemalingLoss - Remaining
                    End If
                End If
            End If

        End If

        ' The column 6 loss is set off only against row 5. With no positive row 5 gain, the cell
        ' is set to 0 rather than left blank.
        If LTCGSection112Loss > 0 Then
            If LTCGRemaining > 0 Then
                Remaining = LTCGRemaining
                If Remaining >= LTCGSection112Loss Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = LTCGSection112Loss
                    LTCGSection112Loss = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = Remaining
                    LTCGSection112Loss = LTCGSection112Loss - Remaining
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If

        ' Mirrors the block above: the column 7 loss is set off only against row 4, and 0 is
        ' written when there is no gain there.
        If LTCGRemainingLoss > 0 Then
            If LTCGSection112 > 0 Then
                Remaining = LTCGSection112
                If Remaining >= LTCGRemainingLoss Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = LTCGRemainingLoss
                    LTCGRemainingLoss = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = Remaining
                    LTCGRemainingLoss = LTCGRemainingLoss - Remaining
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If
        ' Column 8 is not written here; whatever it holds for rows 1 to 5 after the writes above
        ' is copied to rows 5 to 9 of the current-year grid and to five text boxes, in the same
        ' order.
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
    ''' Only the long-term figure is clamped at zero here: STCG 300 and LTCG -200 give 300, and STCG
    ''' -100 and LTCG 500 give 400.
    ''' </summary>
    Private Sub txtTotalLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalLTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + IIf(Val(txtTotalLTCG.Text) > 0, Val(txtTotalLTCG.Text), 0)
    End Sub

    ''' <summary>
    ''' Here only the short-term figure is clamped: LTCG 500 and STCG -100 give 500, and LTCG -200
    ''' and STCG 300 give 100.
    ''' </summary>
    Private Sub txtTotalCGSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalCGSTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalLTCG.Text) + IIf(Val(txtTotalCGSTCG.Text) > 0, Val(txtTotalCGSTCG.Text), 0)
    End Sub

    ''' <summary>
    ''' Same grow-on-advance pattern as the detail grids, used here for the deduction grid and the
    ''' schedule grids that follow.
    ''' </summary>
    Private Sub sprCGDeduct_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduct.Advance
        If e.AdvanceNext Then sprCGDeduct_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSchUD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext Then sprSchUD_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSch10A_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10A.Advance
        If e.AdvanceNext Then sprSch10A_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSch10AA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext Then sprSch10AA_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Recomputes six column totals from scratch on every edit; resetting first keeps old totals
    ''' from being added again.
    ''' </summary>
    Private Sub sprSchUD_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        txtUD1.Text = 0
        txtUD2.Text = 0
        txtUD3.Text = 0
        txtUD4.Text = 0
        txtUD5.Text = 0
        txtUD6.Text = 0
        ' Each text box serves as a running total, parsed with Val at every step. For example,
        ' column 1 values of 100 and 250 take txtUD1 from "0" to "100" to "350".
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
