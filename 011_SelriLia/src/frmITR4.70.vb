' Handles events for several grid controls on the form. Many grids take a combo or typed value in
' the form "code - description" and split it into two cells, at columns 0 and 1, with Trim applied
' to each part. Advance handlers add a row when the user moves forward past the end of a grid. The
' panel buttons hide their pop-up grid and either rerun its Change handler or sum one of its
' columns into a button cell of sprLTCG_Sheet1. The Delete Row menu works on the shared
' activeSpread and then calls the Change handler for that grid, so totals are worked out again
' from the rows that remain.
Imports SelriLia.TPITRMod1

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After a key is released, splits a dashed value in column 0 of the active row. The first part
    ''' goes to column 1 and the second part replaces column 0, so "A1 - Rent" becomes column 1 "A1"
    ''' and column 0 "Rent".
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim str As String = ""
        ' The Contains test ensures Split returns at least two elements, so index 1 exists. Text
        ' with no dash, including text already split, is left alone.
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            ' Column 1 is written before column 0 is overwritten, and both parts come from str,
            ' which was copied first. Any text after a second dash is dropped.
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' AdvanceNext is true only when the user moves forward off the end of the grid. Moving
    ''' backward adds nothing.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext Then
            ' The new row is inserted at NonEmptyRowCount, just below the last row that holds
            ' data, rather than appended after any blank rows at the end.
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    ''' <summary>
    ''' Once the combo list closes, e.Row identifies the row that was edited, so this works even
    ''' when that row is not the active one. The dashed choice keeps the order of the text: "A1 -
    ''' Rent" gives column 0 "A1" and column 1 "Rent".
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Acts only while the cursor is in column 0. A dashed value is split with the first part kept
    ''' in column 0 and the second part sent to column 1.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim str As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                str = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(1))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Also limited to column 0, but the parts are placed in the opposite order from the KeyDown
    ''' handler. The first part goes to column 1 and the second stays in column 0.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim str As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                str = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                ' When KeyDown has already split the text, column 0 no longer contains a dash, so
                ' this branch does nothing for that keystroke.
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on both key press and key release for this grid. The first part goes to column 1 and
    ''' the second part stays in column 0. Once the text is split, column 0 has no dash, so the
    ''' second event leaves it unchanged.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim str As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same split as the KeyDown handler above, applied again when the key is released.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim str As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Splits "code - description" in column 0 of the active row: the first part goes to column 1
    ''' and the second stays in column 0. There is no column check, so it fires from any column of
    ''' the row.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim str As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-release version of the same split, so a value entered in one keystroke is handled on
    ''' whichever event finds the dash.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim str As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-press split for this grid: the first part goes to column 1 and the second remains in
    ''' column 0, for the active row only.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim str As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-release split for this grid. A value with no dash is left as entered.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim str As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-press split for this grid. Only the first two dash-separated parts are used.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim str As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-release split for this grid, identical to its KeyDown handler.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim str As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-press split for this grid, with the first part going to column 1.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim str As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-release split for this grid, identical to its KeyDown handler.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim str As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Moving forward past the last cell grows the sheet by one row at the bottom, after any
    ''' existing rows, filled or blank.
    ''' </summary>
    Private Sub sprITR2SchFAG_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext Then
            sprITR2SchFAG_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' The combo choice on e.Row is split so that column 0 keeps the first part and column 1 gets
    ''' the second. This is the reverse of the key handlers for this grid below.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-press split that sends the first part to column 1 and keeps the second in column 0.
    ''' After a combo pick has already split the text, no dash remains, so this makes no change.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim str As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Key-release copy of the split above.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim str As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Adds one row at the end when the user advances past the last cell.
    ''' </summary>
    Private Sub sprSTCG4_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG4.Advance
        If e.AdvanceNext Then
            sprSTCG4_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Splits the chosen value into columns 0 and 1 of e.Row, keeping the order of the text.
    ''' </summary>
    Private Sub sprSTCG4_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG4.ComboCloseUp
        Dim str As String = ""
        If sprSTCG4_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprSTCG4_Sheet1.Cells(e.Row, 0).Text
            sprSTCG4_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprSTCG4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        ' Runs whether or not the value was split, moving the cursor to column 2 of the same row
        ' so entry can continue there.
        sprSTCG4_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' Adds one row at the end when the user advances past the last cell.
    ''' </summary>
    Private Sub sprDeduct9_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If e.AdvanceNext Then
            sprDeduct9_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Splits the chosen value into columns 0 and 1 of e.Row, then moves to column 2 whatever the
    ''' text was.
    ''' </summary>
    Private Sub sprDeduct9_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct9.ComboCloseUp
        Dim str As String = ""
        If sprDeduct9_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprDeduct9_Sheet1.Cells(e.Row, 0).Text
            sprDeduct9_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprDeduct9_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprDeduct9_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' Closes the pop-up panel, then reruns the grid's Change handler with Nothing arguments so its
    ''' totals match what is left in the grid. That handler must therefore not depend on its
    ''' arguments.
    ''' </summary>
    Private Sub btnSTCG3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG3.Click
        pnlSTCG3.Visible = False
        sprSTCG3_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same close-and-recalculate sequence for the STCG4 panel.
    ''' </summary>
    Private Sub btnSTCG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG4.Click
        pnlSTCG4.Visible = False
        sprSTCG4_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Hides the panel and sums column 4 of sprDeduct8 into cell (73, 4) of sprLTCG. That cell is
    ''' shown as a button whose caption is the total.
    ''' </summary>
    Private Sub btnLTCG8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim Buttontype As New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ValDeduct As Double = 0
        Dim iCnt As Int16
        ' Loops from row 0 up to NonEmptyRowCount - 1. Val turns each value into a number and
        ' gives 0 for text that does not start with digits, so blank or non-numeric cells add
        ' nothing.
        For iCnt = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            ValDeduct = ValDeduct + Val(sprDeduct8_Sheet1.Cells(iCnt, 4).Value)
        Next
        ' The caption and the cell Value both receive the same total. With column values 1000 and
        ' 250, the button reads 1250 and the cell Value is 1250.
        Buttontype.Text = ValDeduct
        sprLTCG_Sheet1.Cells(73, 4).CellType = Buttontype
        sprLTCG_Sheet1.Cells(73, 4).Value = ValDeduct
        ' Runs after the cell is updated so that the capital gains total includes the new
        ' deduction.
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Hides the panel and sums column 5 of sprDeduct9, not column 4, into cell (76, 4) of sprLTCG,
    ''' shown as a button captioned with the total. CalculateTotalCG is not called in this handler.
    ''' </summary>
    Private Sub btnLTCG9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG9.Click
        pnlLTCG9.Visible = False
        Dim Buttontype As New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ValDeduct As Double = 0
        Dim iCnt As Int16
        ' Blank or non-numeric cells count as 0 because of Val.
        For iCnt = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            ValDeduct = ValDeduct + Val(sprDeduct9_Sheet1.Cells(iCnt, 5).Value)
        Next
        Buttontype.Text = ValDeduct
        sprLTCG_Sheet1.Cells(76, 4).CellType = Buttontype
        sprLTCG_Sheet1.Cells(76, 4).Value = ValDeduct
    End Sub
    ''' <summary>
    ''' Adds one row at the end when the user advances past the last cell.
    ''' </summary>
    Private Sub sprOS2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Recomputes txtDTAA as the sum of column 6 over the grid's rows. It ignores its arguments, so
    ''' other code calls it with Nothing.
    ''' </summary>
    Private Sub sprOS2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim iCnt As Int16

        ' The total is reset first so that repeated calls do not keep adding to an old sum.
        txtDTAA.Text = 0
        For iCnt = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            ' The text box itself holds the running total and is read back with Val on each pass.
            ' For column 6 values 100 and 250, it goes 0, then 100, then 350.
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(iCnt, 6).Value)
        Next
    End Sub
    ''' <summary>
    ''' Splits a dashed combo choice on e.Row so that column 0 keeps the first part and column 1
    ''' gets the second.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim str As String = ""
        If sprOS2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprOS2_Sheet1.Cells(e.Row, 0).Text
            sprOS2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Adds one row at the end when the user advances past the last cell.
    ''' </summary>
    Private Sub sprSTCG3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG3.Advance
        If e.AdvanceNext Then
            sprSTCG3_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Adds one row at the end when the user advances past the last cell.
    ''' </summary>
    Private Sub sprDeduct8_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct8.Advance
        If e.AdvanceNext Then
            sprDeduct8_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Inserts into whichever grid activeSpread currently refers to.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub
    ''' <summary>
    ''' Deletes from the grid held in activeSpread, then reruns the matching Change handler so
    ''' dependent totals reflect the remaining rows. The grid is matched by its Name string.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' The house property grid is laid out by columns, so Delete removes a column instead of a
        ' row.
        If activeSpread.Name = "sprHouseProperty" Then
            DeleteColums(activeSpread)
            ' 1.ToString binds before the subtraction, giving ColumnCount - "1", which is
            ' converted back to a number. The last header is therefore relabelled with the column
            ' count minus one: with 4 columns left, the header of column index 3 reads 3.
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        Else
            ' The row is removed first, so each Change handler below recalculates from the reduced
            ' set of rows.
            DeleteRows(activeSpread)
            If activeSpread.Name = "sprSalary" Then
                sprSalary_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprCGDeduct" Then
                sprCGDeduct_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then
                sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDTAA" Then
                sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDeduction" Then
                sprDeduction_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GA" Then
                spr80GA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GB" Then
                spr80GB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GC" Then
                spr80GC_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GD" Then
                spr80GD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprIncChargebleIT3" Then
                sprIncChargebleIT3_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprAdvanceTax" Then
                sprAdvanceTax_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16" Then
                sprTDS16_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16A" Then
                sprTDS16A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS26QB" Then
                sprTDS26QB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTCS" Then
                sprTCS_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITR2SchdTR" Then
                sprITR2SchdTR_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then
                sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOS2" Then
                sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSchUD" Then
                sprSchUD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSch10A" Then
                sprSch10A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSch10AA" Then
                sprSch10AA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSchIFPartenerDetail" Then
                sprSchIFPartenerDetail_Change(Nothing, Nothing)
            End If
        End If
    End Sub
End Class
