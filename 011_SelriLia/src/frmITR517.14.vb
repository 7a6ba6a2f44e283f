' Event handlers for the FarPoint Spread grids on a tax-return form keep the form's total and paid
' textboxes in step with what is typed into the grids. Each grid's Change handler adds up one
' amount column into a total textbox. Writing that textbox fires its TextChanged handler, which
' copies or combines the total into the paid or relief fields. Advance handlers add rows so entry
' can continue, and the ComboCloseUp, KeyDown and KeyUp handlers split a "code - text" cell into
' two cells. MouseDown handlers record the grid last clicked in the shared activeSpread field for
' use elsewhere in the form.
Imports System.Security.AccessControl
Imports System.Type
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Xml.XPath
Imports System.Data.OleDb
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form
#Region "sprAdvanceTax"
    ''' <summary>
    ''' Rebuilds the advance tax totals from scratch on every cell change instead of adjusting by
    ''' the changed cell, so edits and deletions in any row are always reflected.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(sender As Object, e As ChangeEventArgs) Handles sprAdvanceTax.Change
        '''''''''Code to calculate total of the amount column
        txtTotalAdvanceTax.Text = "" 'set advance tax textbox to blank     
        ' Only rows up to the last non-empty one are visited; Val treats a blank amount in column
        ' 4 as 0.
        For i As Integer = 0 To (sprAdvanceTax_Sheet1.NonEmptyRowCount - 1) ' loop through the filled rows         
            ' The running sum is kept in the textbox itself and re-read with Val on each pass,
            ' e.g. rows 5000 and 2500 give "5000" then "7500".
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value) 'add the row amount to the total
        Next
        '''''''''''''''''''Assign Total to Advance Tax Total and Tax Paid Textbox 
        If blnAutoCalculate Then
            txtAdvTaxPaid.Text = 0 'set textbox to zero  
            txtSATaxPaid.Text = 0 'set textbox to zero  
            For i As Integer = 0 To (sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                ' The match is exact text in column 0, so any other description, including a blank
                ' one, is counted as self-assessment tax.
                If sprAdvanceTax_Sheet1.Cells(i, 0).Text = "Advance Tax" Then 'check values tax description is advacne tax or self advance tax.
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value) ' add the row amount to advance tax paid
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value) ' add the row amount to self assessment tax paid
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Records this grid as the active one so later form-level actions operate on it.
    ''' </summary>
    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub
#End Region

#Region "sprTDS16A"
    ''' <summary>
    ''' When the user moves forward past the end of the sheet, one row is appended at the bottom so
    ''' entry can go on without a manual insert.
    ''' </summary>
    Private Sub sprTDS16A_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS16A.Advance
        '''''''''''''''Code to increase row count
        If e.AdvanceNext Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Sums the amount in column 6 of the filled rows; the result flows into txtTDSPaid through
    ''' txtTotalTDS3_TextChanged.
    ''' </summary>
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        ' Unlike the advance tax total, this total shows "0" rather than blank when the grid is
        ' empty.
        txtTotalTDS2.Text = 0 'set textbox to zero
        For i As Integer = 0 To (sprTDS16A_Sheet1.NonEmptyRowCount - 1) ' loop through the filled rows.
            ' Each write here raises txtTotalTDS2.TextChanged, so txtTDSPaid is recomputed once
            ' per row and ends on the final sum.
            txtTotalTDS2.Text = Val(txtTotalTDS2.Text) + Val(sprTDS16A_Sheet1.Cells(i, 6).Value) 'add the row amount to the total
        Next
    End Sub
    Private Sub sprTDS16A_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub
#End Region

#Region "sprTDS26QB"
    ''' <summary>
    ''' Same row-append rule as the other grids: a row is added only when advancing forward off the
    ''' end.
    ''' </summary>
    Private Sub sprTDS26QB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS26QB.Advance
        '''''''''''''''Code to increase row count
        If e.AdvanceNext Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Same running-sum pattern as the TDS grid above, feeding txtTotalTDS3 and through it
    ''' txtTDSPaid.
    ''' </summary>
    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change
        txtTotalTDS3.Text = 0 'set textbox to zero
        For i As Integer = 0 To (sprTDS26QB_Sheet1.NonEmptyRowCount - 1) ' loop through the filled rows.
            txtTotalTDS3.Text = Val(txtTotalTDS3.Text) + Val(sprTDS26QB_Sheet1.Cells(i, 6).Value) 'add the row amount to the total
        Next
    End Sub
    Private Sub sprTDS26QB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

#End Region

#Region "txtTotalTDS3"
    ''' <summary>
    ''' One handler serves both TDS totals, so a change to either recomputes the combined figure,
    ''' e.g. 1200 and 800 give 2000.
    ''' </summary>
    Private Sub txtTotalTDS3_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTDS2.TextChanged, txtTotalTDS3.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS2.Text) + Val(txtTotalTDS3.Text)
    End Sub
#End Region

#Region "sprTCS"
    Private Sub sprTCS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTCS.Advance
        '''''''''''''''Code to increase row count
        If e.AdvanceNext Then
            sprTCS_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Totals column 5, one column to the left of the TDS grids' amount column.
    ''' </summary>
    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        ' With no filled rows the total is left blank, and txtTotalTCS_TextChanged then sets
        ' txtTCSPaid to Val("") = 0.
        txtTotalTCS.Text = "" 'set textbox to be blank
        For i As Integer = 0 To (sprTCS_Sheet1.NonEmptyRowCount - 1) ' loop through the filled rows.
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 5).Value) 'add the row amount to the total
        Next
    End Sub
    Private Sub sprTCS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub

#End Region

#Region "txtTotalTCS"
    ''' <summary>
    ''' Passes the TCS total through Val, so a blank total shows as 0 in the paid field.
    ''' </summary>
    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub
#End Region

#Region "sprITR2SchdFSI"
    ''' <summary>
    ''' Unlike the other grids, the new row is inserted right after the last filled row rather than
    ''' at the bottom, e.g. with 3 filled rows it goes in at index 3.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext Then
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    ''' <summary>
    ''' After a pick from the column 0 combo, the "code - text" entry is split at the hyphen: the
    ''' code stays in column 0 and the text goes to column 1. With "12 - Alpha-Beta" only "12" and
    ''' "Alpha" are kept, since parts after a second hyphen are dropped.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim strTemp As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            ' Split is computed twice on the same string; both calls give the same parts, so the
            ' order of these two writes does not matter.
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Acts only while column 0 is active, so typing in other columns leaves the row alone.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim strTemp As String = ""
            ' The Contains check stops the text from being split again once the hyphen is gone,
            ' and it also keeps index 1 of the Split result in range.
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                strTemp = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the same split on key release as well, so the row is caught whichever key event comes
    ''' after a value arrives in column 0.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim strTemp As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                strTemp = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
            End If
        End If
    End Sub
    Private Sub sprITR2SchdFSI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        activeSpread = sprITR2SchdFSI
    End Sub
    ''' <summary>
    ''' Hovering alone is enough to make this grid the active one, not only clicking it.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub
#End Region

#Region "sprITR2SchdTR"
    Private Sub sprITR2SchdTR_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext Then
            sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Recomputes four totals on every change, zeroing them first so removed rows drop out of the
    ''' sums.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(sender As Object, e As ChangeEventArgs) Handles sprITR2SchdTR.Change
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0
        For i As Integer = 0 To (sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1)
            ' Column 3 feeds the tax total and column 4 feeds the relief total for every filled
            ' row.
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value
            ' Column 5 sorts each row's column 4 amount by section: "90" or "90A" goes to the
            ' applicable total and "91" to the other. Any other value, including blank, is counted
            ' in neither.
            If (sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90") Or (sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A") Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If
        Next
    End Sub
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strTemp As String = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Has no active-column check, so any key in any column of the row can trigger the split of
    ''' column 0.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim strTemp As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim strTemp As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub
#End Region

#Region "txtTotIncDTAAppl"
    ''' <summary>
    ''' Clamps the applicable total at zero before showing it as the relief, e.g. -300 shows 0 and
    ''' 1200 shows 1200.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = IIf(Val(txtTotIncDTAAppl.Text) < 0, 0, Val(txtTotIncDTAAppl.Text))
    End Sub
#End Region

#Region "txtTotIncDTANotAppl"
    ''' <summary>
    ''' Same zero floor for the not-applicable total, e.g. -50 becomes 0.
    ''' </summary>
    Private Sub txtTotIncDTANotAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = IIf(Val(txtTotIncDTANotAppl.Text) < 0, 0, Val(txtTotIncDTANotAppl.Text))
    End Sub
#End Region

#Region "sprSchITR2FAA"
    Private Sub sprSchITR2FAA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext Then
            sprSchITR2FAA_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Besides splitting the combo text, this moves the cursor to column 2 on that row, past the
    ''' code and text cells, so the user can carry on typing.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strTemp As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strTemp, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
        ' Runs even when no hyphen was found, so the cursor moves after every close of the combo.
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' As in the other grids, the split runs on every key press while the active row's column 0
    ''' holds a hyphen.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim strTemp As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim strTemp As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub
#End Region

#Region "sprITR2SchFAB"
    ''' <summary>
    ''' Appends one row at the bottom when the user advances past the end of the sheet.
    ''' </summary>
    Private Sub sprITR2SchFAB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext Then
            sprITR2SchFAB_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Handles the FAB grid despite the method name; the split and the move to column 2 match the
    ''' FAA grid.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strTemp As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' The hyphen guard makes repeated calls harmless, because a cell without a hyphen is left
    ''' untouched.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim strTemp As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim strTemp As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub
#End Region

#Region "sprITR2SchFAC"
    ''' <summary>
    ''' Same bottom-append rule as the other schedule grids.
    ''' </summary>
    Private Sub sprITR2SchFAC_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext Then
            sprITR2SchFAC_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Handles the FAC grid: splits the picked value into columns 0 and 1, then moves the cursor to
    ''' column 2.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strTemp As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim strTemp As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim strTemp As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub
#End Region

#Region "sprITR2SchFAD"
    ''' <summary>
    ''' Same bottom-append rule for the FAD grid.
    ''' </summary>
    Private Sub sprITR2SchFAD_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext Then
            sprITR2SchFAD_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Handles the FAD grid: splits the picked value into columns 0 and 1, then moves the cursor to
    ''' column 2.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strTemp As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' Key handler for the FAD grid, where a press on a row whose column 0 holds a hyphen splits it
    ''' into columns 0 and 1.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim strTemp As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub
#End Region

End Class
