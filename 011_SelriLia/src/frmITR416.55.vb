' This partial form class keeps several spreadsheet grids in order as the user edits them. Combo
' entries of the form "code - text" are split into two cells. Pressing past the last cell adds a
' row. Sums of detail grids are written into summary cells or a text box. Most handlers touch only
' their own sheet. The LTCG8 and LTCG9 buttons also write into sprLTCG_Sheet1, and the OS2 grid
' writes into txtDTAA. For each grid, KeyDown fires before KeyUp, and the first split clears the
' hyphen, so the second handler then finds nothing to do.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.Common
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After a key press, a "code - text" value in column 0 of the active row is split. The first
    ''' piece goes to column 1 and the second stays in column 0. For example, "A1 - Salary" leaves
    ''' "A1" in column 1 and "Salary" in column 0.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim str As String = ""
        ' Only cells containing a hyphen are touched. Both pieces are hyphen-free after the split,
        ' so running this again on the same row does nothing.
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            ' Split cuts at every hyphen and only indexes 0 and 1 are read. With "X - Y - Z",
            ' column 0 receives "Y" and the trailing "Z" is dropped.
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This is the same split and layout as the KeyDown handler above. If KeyDown already split the
    ''' row, column 0 holds no hyphen and this handler leaves the row alone.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim str As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Moving forward past the last cell adds a row so entry can continue. This grid inserts the
    ''' row at position NonEmptyRowCount, directly after the last filled row, rather than growing
    ''' RowCount at the bottom.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If eventArgs.AdvanceNext Then
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' When a combo closes, the row comes from the event rather than ActiveRowIndex. Unlike the key
    ''' handlers of several other grids, this split keeps the first piece in column 0 and writes the
    ''' second piece to column 1.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim str As String = ""

        If sprITR2SchdFSI_Sheet1.Cells(eventArgs.Row, 0).Text.Contains("-") Then
            str = sprITR2SchdFSI_Sheet1.Cells(eventArgs.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(eventArgs.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(eventArgs.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' The split runs only while column 0 is the active column. It uses the same order as this
    ''' grid's combo handler: first piece in column 0, second in column 1.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        Dim str As String = ""
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                str = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The column pieces here are in the reverse order of this grid's KeyDown. KeyDown fires first
    ''' and removes the hyphen, so its layout is the one that remains whenever a hyphenated value is
    ''' present at KeyDown.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        Dim str As String = ""
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                str = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The split works as in the TR grid: the piece before the hyphen goes to column 1 and the
    ''' piece after it stays in column 0.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim str As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This KeyUp is identical to the KeyDown above it, so after a split it finds no hyphen and
    ''' changes nothing.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim str As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This FAB grid uses the same swapped split, with the code in column 1 and the text in column
    ''' 0, on the active row.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim str As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This FAB KeyUp is a repeat of the KeyDown split and is a no-op once the hyphen is gone.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim str As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This FAC grid uses the same swapped split on the active row, triggered by any key.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim str As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Like the FAC KeyUp, this runs again with the same layout and is idempotent after the first
    ''' split.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim str As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This FAD grid uses the same swapped split, with the first piece to column 1 and the second
    ''' to column 0.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim str As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This FAD KeyUp repeats the split and does nothing once column 0 is hyphen-free.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim str As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' This FAF grid uses the same swapped split on the active row.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim str As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This FAF KeyUp repeats the split above and is harmless after the first run.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim str As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Advancing past the end appends one row at the very bottom by growing RowCount. Any blank
    ''' rows already present remain in place.
    ''' </summary>
    Private Sub sprITR2SchFAG_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If eventArgs.AdvanceNext = True Then
            sprITR2SchFAG_Sheet1.RowCount = sprITR2SchFAG_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' On combo close for the FAG grid, the first piece stays in column 0 and the second goes to
    ''' column 1, for the row that raised the event.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAG_Sheet1.Cells(eventArgs.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAG_Sheet1.Cells(eventArgs.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(eventArgs.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(eventArgs.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' This handler uses the same layout as this grid's combo handler. There is no column check, so
    ''' a key in any column of a hyphenated row triggers it.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim str As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This KeyUp reverses the columns, putting the first piece in column 1. It only takes effect
    ''' when KeyDown did not already remove the hyphen.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim str As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' Advancing past the end appends one row to the STCG4 grid so the next entry has somewhere to
    ''' go.
    ''' </summary>
    Private Sub sprSTCG4_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG4.Advance
        If eventArgs.AdvanceNext = True Then
            sprSTCG4_Sheet1.RowCount = sprSTCG4_Sheet1.RowCount + 1

        End If
    End Sub

    ''' <summary>
    ''' The code-and-text split keeps the code in column 0 and the text in column 1.
    ''' </summary>
    Private Sub sprSTCG4_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG4.ComboCloseUp
        Dim str As String = ""
        If sprSTCG4_Sheet1.Cells(eventArgs.Row, 0).Text.Contains("-") Then
            str = sprSTCG4_Sheet1.Cells(eventArgs.Row, 0).Text
            sprSTCG4_Sheet1.Cells(eventArgs.Row, 0).Text = Trim(Split(str, "-")(0))
            sprSTCG4_Sheet1.Cells(eventArgs.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        ' Focus moves to column 2 of the same row after the combo closes, whether or not a split
        ' happened.
        sprSTCG4_Sheet1.SetActiveCell(eventArgs.Row, 2)
    End Sub


    ''' <summary>
    ''' Advancing past the end appends one row to the Deduct9 grid.
    ''' </summary>
    Private Sub sprDeduct9_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If eventArgs.AdvanceNext = True Then
            sprDeduct9_Sheet1.RowCount = sprDeduct9_Sheet1.RowCount + 1

        End If
    End Sub

    ''' <summary>
    ''' This grid uses the swapped layout: the code goes to column 1 and the text stays in column 0.
    ''' </summary>
    Private Sub sprDeduct9_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct9.ComboCloseUp
        Dim str As String = ""
        If sprDeduct9_Sheet1.Cells(eventArgs.Row, 0).Text.Contains("-") Then
            str = sprDeduct9_Sheet1.Cells(eventArgs.Row, 0).Text
            sprDeduct9_Sheet1.Cells(eventArgs.Row, 1).Text = Trim(Split(str, "-")(0))
            sprDeduct9_Sheet1.Cells(eventArgs.Row, 0).Text = Trim(Split(str, "-")(1))
        End If
        ' The cursor then jumps to column 2 of the edited row so the user can continue typing
        ' there.
        sprDeduct9_Sheet1.SetActiveCell(eventArgs.Row, 2)
    End Sub

    ''' <summary>
    ''' Hiding the panel is followed by running the STCG3 change logic directly. Both arguments are
    ''' Nothing, so that handler must not read its sender or event data.
    ''' </summary>
    Private Sub btnSTCG3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSTCG3.Click
        pnlSTCG3.Visible = False
        sprSTCG3_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Hiding the panel is followed by running the STCG4 change logic with Nothing arguments, just
    ''' as for STCG3.
    ''' </summary>
    Private Sub btnSTCG4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSTCG4.Click
        pnlSTCG4.Visible = False
        sprSTCG4_Change(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Column 4 of every Deduct8 row up to the last non-empty one is totalled. The total becomes a
    ''' button cell at row 73, column 4 of sprLTCG, and then the overall capital-gains total is
    ''' recomputed.
    ''' </summary>
    Private Sub btnLTCG8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim oButton As New FarPoint.Win.Spread.CellType.ButtonCellType

        Dim sum As Double = 0
        ' NonEmptyRowCount counts through the last filled row, so blank rows in between are
        ' included and add 0.
        For Amt As Short = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            ' Val reads leading digits and gives 0 for empty or non-numeric cells. For example,
            ' values 1200, blank and 300.5 sum to 1500.5.
            sum = sum + Val(sprDeduct8_Sheet1.Cells(Amt, 4).Value)
        Next
        oButton.Text = CStr(sum)

        ' A button cell type is set first so the value shows as a clickable button. The numeric
        ' sum is also stored as the cell's Value.
        sprLTCG_Sheet1.Cells(73, 4).CellType = oButton
        sprLTCG_Sheet1.Cells(73, 4).Value = sum

        ' The recalculation runs last so it reads the new value in row 73.
        CalculateTotalCG()
    End Sub


    ''' <summary>
    ''' Column 5 of the Deduct9 rows is totalled into row 76, column 4 of sprLTCG as a button cell.
    ''' Unlike the LTCG8 button, no call to CalculateTotalCG follows here.
    ''' </summary>
    Private Sub btnLTCG9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnLTCG9.Click
        pnlLTCG9.Visible = False
        Dim oButton As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim sum As Double = 0
        ' The same Val rules apply: blank or non-numeric cells count as 0.
        For Amt As Short = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            sum = sum + Val(sprDeduct9_Sheet1.Cells(Amt, 5).Value)
        Next

        ' Assigning a Double to Text relies on Option Strict Off for the implicit conversion to a
        ' string.
        oButton.Text = sum
        sprLTCG_Sheet1.Cells(76, 4).CellType = oButton
        sprLTCG_Sheet1.Cells(76, 4).Value = sum
    End Sub

    ''' <summary>
    ''' Advancing past the end appends one row to the OS2 grid.
    ''' </summary>
    Private Sub sprOS2_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If eventArgs.AdvanceNext = True Then
            sprOS2_Sheet1.RowCount = sprOS2_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Every change recomputes txtDTAA as the sum of column 6 over all rows up to the last
    ''' non-empty one. It recounts from scratch rather than adjusting by the edited cell.
    ''' </summary>
    Private Sub sprOS2_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim i As Short = 0
        ' Resetting to 0 first keeps earlier totals from being added in again.
        txtDTAA.Text = 0
        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            ' The running total is stored back as text and read with Val on each pass. For rows
            ' 100 and 250 the box shows 350.
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(i, 6).Value)
        Next
    End Sub


    ''' <summary>
    ''' On combo close for the OS2 grid, the code stays in column 0 and the text goes to column 1 of
    ''' the row that raised the event.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim str As String = ""
        If sprOS2_Sheet1.Cells(eventArgs.Row, 0).Text.Contains("-") Then
            str = sprOS2_Sheet1.Cells(eventArgs.Row, 0).Text
            sprOS2_Sheet1.Cells(eventArgs.Row, 0).Text = Trim(Split(str, "-")(0))
            sprOS2_Sheet1.Cells(eventArgs.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Advancing past the end appends one row to the STCG3 grid.
    ''' </summary>
    Private Sub sprSTCG3_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG3.Advance
        If eventArgs.AdvanceNext = True Then
            sprSTCG3_Sheet1.RowCount = sprSTCG3_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Advancing past the end appends one row to the Deduct8 grid, whose rows the LTCG8 button
    ''' later totals.
    ''' </summary>
    Private Sub sprDeduct8_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct8.Advance
        If eventArgs.AdvanceNext = True Then
            sprDeduct8_Sheet1.RowCount = sprDeduct8_Sheet1.RowCount + 1

        End If
    End Sub
    ''' <summary>
    ''' The menu command inserts rows into the sheet held in activeSpread by passing it to
    ''' InsertRows.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub

End Class
