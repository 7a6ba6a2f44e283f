Imports System.Xml
Imports System.Data.OleDb
Imports Word = Microsoft.Office.Interop.Word
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.IO
' Members this form calls or its events need but holds nowhere, taken from the form of the same return in another
' year or part (the source is named above each one).
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ' Taken from 001_NorraVio/src/frmITR6.37.vb: this form calls it and has no copy of its own.
    Private Sub HPAdvanceNext()
        '--- This is FarPoint Advance Next Cell
        On Error Resume Next
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        ' Only rows up to the last non-empty row are copied. Rows beyond keep the sheet defaults.
        For i = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.63.vb: this form calls it and has no copy of its own.
    Private Sub sprIncChargebleIT3_Change(sender As Object, e As ChangeEventArgs) Handles sprIncChargebleIT3.Change
        Me.txtSchdSITotal.Text = ""
        Me.txtSITAXTotal.Text = ""
        For intRow As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Column 3 is column 2 times column 1, rounded to no decimals. For example, 100000
            ' times 0.3 gives 30000. Math.Round rounds halves to even, so 2.5 becomes 2.
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Value * (sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Value), 0)
            ' Running totals are kept in the text boxes and re-read through Val on each row.
            Me.txtSchdSITotal.Text = Val(Me.txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Value
            Me.txtSITAXTotal.Text = Val(Me.txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Value
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.42.vb: this form calls it and has no copy of its own.
    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        ' The total is rebuilt from scratch on every cell change. Val reads the blank box as 0 on
        ' the first pass, so the box itself serves as the running sum.
        For i As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.42.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""
        ' Only column 10 is summed. Val turns blank or text cells into 0.
        For i As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(i, 10).Value)
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.42.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change
        ' Same rebuild as the other totals, but column 10 here is added without Val.
        txtSellerTDS.Text = 0
        For i As Integer = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(i, 10).Value
        Next
    End Sub
End Class
