' Keeps the tax-payment and foreign-income grids on the form in step with their total boxes, and
' tidies code-and-description picks in the schedule grids. A Change event on a grid re-adds one
' column over its filled rows into a total text box. That box's TextChanged handler then feeds a
' further box, so one cell edit ripples through two or three controls in order. Advance handlers
' add a blank row when the user tabs past the end. ComboCloseUp and key handlers split a "code -
' description" entry in column 0 across the first two columns. MouseDown handlers record the
' clicked grid in the shared activeSpread field.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Math
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the TDS total from nothing on every edit instead of adjusting it by the changed
    ''' cell, so deletes and overwrites are handled too. Column 6 of each of the first
    ''' NonEmptyRowCount rows is added with Val, so non-numeric text adds only its leading number or
    ''' zero. Each assignment inside the loop raises txtTotalTDS2.TextChanged, which recomputes
    ''' txtTDSPaid at every step. Example: column 6 values 1000 and 250 take the box through 0, 1000
    ''' and 1250.
    ''' </summary>
    Private Sub sprTDS16A_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        Dim lRow As Integer
        ' Option Strict Off lets the number be assigned straight to Text, where it becomes the
        ' string "0".
        txtTotalTDS2.Text = 0
        For lRow = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTotalTDS2.Text = Val(txtTotalTDS2.Text) + Val(sprTDS16A_Sheet1.Cells(lRow, 6).Value)
        Next lRow
    End Sub

    ''' <summary>
    ''' Stores this grid in the form-level activeSpread field, so that field always names the grid
    ''' the user clicked last.
    ''' </summary>
    Private Sub sprTDS16A_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward off the last cell. Adding one row then gives
    ''' a blank line for the next entry, so the sheet grows one row at a time as data is keyed in.
    ''' </summary>
    Private Sub sprTDS26QB_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QB.Advance
        If eventArgs.AdvanceNext = True Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Works like the section 16A total but feeds txtTotalTDS3, again summing column 6. Because
    ''' both boxes feed txtTDSPaid, an edit in either grid changes the combined figure.
    ''' </summary>
    Private Sub sprTDS26QB_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QB.Change
        Dim lRow As Integer
        txtTotalTDS3.Text = 0
        For lRow = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtTotalTDS3.Text = Val(txtTotalTDS3.Text) + Val(sprTDS26QB_Sheet1.Cells(lRow, 6).Value)
        Next lRow
    End Sub

    Private Sub sprTDS26QB_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

    ''' <summary>
    ''' One handler serves both TDS total boxes, so txtTDSPaid is their sum whichever one changes.
    ''' Example: txtTotalTDS2 at 1250 and txtTotalTDS3 at 500 give 1750. Val treats an empty or
    ''' non-numeric box as zero, so a box that is still blank does not stop the sum.
    ''' </summary>
    Private Sub txtTotalTDS3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalTDS2.TextChanged, txtTotalTDS3.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS2.Text) + Val(txtTotalTDS3.Text)
    End Sub

    ''' <summary>
    ''' Same row-growing rule as the other grids: one extra row each time the user advances off the
    ''' end.
    ''' </summary>
    Private Sub sprTCS_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If eventArgs.AdvanceNext = True Then
            sprTCS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 5 of the TCS grid, one column further left than the TDS grids. The box is
    ''' cleared before the loop and rebuilt row by row, so the total always reflects the grid as it
    ''' is now.
    ''' </summary>
    Private Sub sprTCS_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        Dim lRow As Integer
        txtTotalTCS.Text = ""
        For lRow = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(lRow, 5).Value)
        Next lRow
    End Sub

    Private Sub sprTCS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub

    ''' <summary>
    ''' Copies the TCS total into txtTCSPaid through Val, so the paid box receives a number, and it
    ''' follows every intermediate value the TCS loop writes.
    ''' </summary>
    Private Sub txtTotalTCS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ''' <summary>
    ''' Unlike the other grids, this one inserts the new row straight after the last non-empty row
    ''' rather than raising RowCount. The blank row therefore lands below the filled data even when
    ''' empty rows already sit further down the sheet.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If eventArgs.AdvanceNext = True Then
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' After a pick from the drop-down, an entry of the form "code - description" in column 0 is
    ''' split at the hyphens. Example: "A1 - Alpha" leaves "A1" in column 0 and "Alpha" in column 1.
    ''' Only the first two pieces are used, so text after a second hyphen is dropped. Text without a
    ''' hyphen is left as it is.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchdFSI_Sheet1
            If .Cells(eventArgs.Row, 0).Text.Contains("-") Then
                lTxtCode = .Cells(eventArgs.Row, 0).Text
                .Cells(eventArgs.Row, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(eventArgs.Row, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Acts only while the cursor is in column 0. If that cell holds a hyphen, the first piece goes
    ''' to column 1 and the second piece stays in column 0. Example: "A1 - Alpha" becomes "Alpha" in
    ''' column 0 and "A1" in column 1.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        Dim lTxtCode, lTxt As String
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            lTxt = ""
            With sprITR2SchdFSI_Sheet1
                If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                    lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                    .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(0))
                    .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(1))
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Repeats the KeyDown split on key release. Once KeyDown has split a cell, column 0 holds a
    ''' single piece. Unless that piece itself contains a hyphen, this pass finds nothing to do for
    ''' the same keystroke.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        Dim lTxtCode, lTxt As String
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            lTxt = ""
            With sprITR2SchdFSI_Sheet1
                If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                    lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                    .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(0))
                    .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(1))
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Records this grid as the active one on a click.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' Also records the grid on mouse movement, so merely passing the pointer over it changes
    ''' activeSpread, even with no click.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' Grows the tax-relief grid by one row when the user advances past its end.
    ''' </summary>
    Private Sub sprITR2SchdTR_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If eventArgs.AdvanceNext = True Then
            sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes four totals from the tax-relief grid on every edit. All four boxes are zeroed
    ''' first, then each filled row adds to them in one pass. Each assignment raises the boxes' own
    ''' TextChanged handlers, so the relief boxes below are refreshed as the loop runs.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        Dim lRow As Integer
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0
        For lRow = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            ' Column 3 goes into the total tax box and column 4 into the relief box for every row,
            ' whatever its column-5 code.
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(lRow, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(lRow, 4).Value
            ' Column 5 decides which bucket receives the row's column-4 amount: "90" or "90A" go
            ' to one box, "91" to the other, and any other text to neither. Example: rows (400,
            ' "90"), (150, "90A") and (300, "91") give 550 and 300.
            If sprITR2SchdTR_Sheet1.Cells(lRow, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(lRow, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(lRow, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(lRow, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(lRow, 4).Value)
            End If
        Next lRow
    End Sub

    ''' <summary>
    ''' Splits a "code - description" pick in column 0 across columns 0 and 1, code first, in the
    ''' same way as the foreign-income grid.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchdTR_Sheet1
            If .Cells(eventArgs.Row, 0).Text.Contains("-") Then
                lTxtCode = .Cells(eventArgs.Row, 0).Text
                .Cells(eventArgs.Row, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(eventArgs.Row, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs on any key in any column, using the active row. It leaves the first piece in column 0
    ''' and puts the second in column 1, which is the order the close-up handler uses.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchdTR_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the pieces in the opposite order to KeyDown: the first piece to column 1 and the
    ''' second to column 0. It only acts if column 0 still holds a hyphen when the key is released.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchdTR_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    Private Sub sprITR2SchdTR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    ''' <summary>
    ''' Copies the section 90/90A sum into txtRelief90 but floors it at zero. Example: -200 shows as
    ''' 0 and 350 shows as 350. IIf evaluates both branches, which is harmless here because both are
    ''' plain Val calls.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = IIf(Val(txtTotIncDTAAppl.Text) < 0, 0, Val(txtTotIncDTAAppl.Text))
    End Sub

    ''' <summary>
    ''' Same zero floor for the section 91 sum, written to txtRelief91.
    ''' </summary>
    Private Sub txtTotIncDTANotAppl_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = IIf(Val(txtTotIncDTANotAppl.Text) < 0, 0, Val(txtTotIncDTANotAppl.Text))
    End Sub

    ''' <summary>
    ''' Adds a row to this schedule grid when the user advances past its last cell.
    ''' </summary>
    Private Sub sprSchITR2FAA_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If eventArgs.AdvanceNext = True Then
            sprSchITR2FAA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Splits the pick into code and description like the other grids. Afterwards it always moves
    ''' the cursor to column 2 of the same row, even when there was no hyphen, so entry continues
    ''' after the two filled columns.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprSchITR2FAA_Sheet1
            If .Cells(eventArgs.Row, 0).Text.Contains("-") Then
                lTxtCode = .Cells(eventArgs.Row, 0).Text
                .Cells(eventArgs.Row, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(eventArgs.Row, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
            .SetActiveCell(eventArgs.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Swaps the order relative to the close-up handler: the first piece of a hyphenated column-0
    ''' entry goes to column 1 and the second stays in column 0.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprSchITR2FAA_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same split and order as KeyDown, run again on key release for the active row.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprSchITR2FAA_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    Private Sub sprSchITR2FAA_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    ''' <summary>
    ''' Row-growing handler for this schedule grid. It uses the same one-row rule as its neighbours.
    ''' </summary>
    Private Sub sprITR2SchFAB_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If eventArgs.AdvanceNext = True Then
            sprITR2SchFAB_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Splits the picked entry with the code in column 0, then moves the cursor to column 2 of the
    ''' row.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAB_Sheet1
            If .Cells(eventArgs.Row, 0).Text.Contains("-") Then
                lTxtCode = .Cells(eventArgs.Row, 0).Text
                .Cells(eventArgs.Row, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(eventArgs.Row, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
            ' Moves the cursor to the third column whether or not a split took place.
            .SetActiveCell(eventArgs.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Keeps the close-up order on key press: first piece in column 0, second in column 1.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAB_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Uses the reversed order on key release. It only changes anything if column 0 still contains
    ''' a hyphen after KeyDown.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAB_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub

    ''' <summary>
    ''' Adds a blank row when the user advances past the end of this schedule grid.
    ''' </summary>
    Private Sub sprITR2SchFAC_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If eventArgs.AdvanceNext = True Then
            sprITR2SchFAC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Code-and-description split followed by a jump to column 2 of the same row, as in the other
    ''' schedule grids.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAC_Sheet1
            If .Cells(eventArgs.Row, 0).Text.Contains("-") Then
                lTxtCode = .Cells(eventArgs.Row, 0).Text
                .Cells(eventArgs.Row, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(eventArgs.Row, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
            .SetActiveCell(eventArgs.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Key-press split with the code kept in column 0 and the description in column 1.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAC_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Key-release split in the reversed order: first piece to column 1, second to column 0.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAC_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    Private Sub sprITR2SchFAC_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    ''' <summary>
    ''' One more row for this schedule grid whenever the user advances past its last cell.
    ''' </summary>
    Private Sub sprITR2SchFAD_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If eventArgs.AdvanceNext = True Then
            sprITR2SchFAD_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same close-up split and move to column 2 as the other schedule grids.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAD_Sheet1
            If .Cells(eventArgs.Row, 0).Text.Contains("-") Then
                lTxtCode = .Cells(eventArgs.Row, 0).Text
                .Cells(eventArgs.Row, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(eventArgs.Row, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
            .SetActiveCell(eventArgs.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Key-press split, code first in column 0.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAD_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Key-release split with the pieces reversed across columns 0 and 1.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAD_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                lTxtCode = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(lTxtCode, "-")(1))
            End If
        End With
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    ''' <summary>
    ''' This schedule grid gets only row growth here. No split, total or active-grid handler is
    ''' attached to it.
    ''' </summary>
    Private Sub sprITR2SchFAE_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If eventArgs.AdvanceNext = True Then
            sprITR2SchFAE_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Grows this last schedule grid by one row on forward advance past its end.
    ''' </summary>
    Private Sub sprITR2SchFAF_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If eventArgs.AdvanceNext = True Then
            sprITR2SchFAF_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Splits a hyphenated pick into code and description for this grid, then moves the cursor on.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim lTxtCode, lTxt As String
        lTxt = ""
        With sprITR2SchFAF_Sheet1
            If .Cells(eventArgs.Row, 0).Text.Contains("-") Then
                lTxtCode = .Cells(eventArgs.Row, 0).Text
                .Cells(eventArgs.Row, 0).Text = Trim(Split(lTxtCode, "-")(0))
                .Cells(eventArgs.Row, 1).Text = Trim(Split(lTxtCode, "-")(1))
            End If
            ' Leaves the cursor in column 2 of the picked row so the next keystroke goes to the
            ' first field after the code and description.
            .SetActiveCell(eventArgs.Row, 2)
        End With
    End Sub

End Class
