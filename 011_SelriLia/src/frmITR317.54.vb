' Adds and removes rows or columns in the form's spreadsheet grids. Moving forward past the end of
' the sprDeduct8 sheet adds one row. The context menu inserts or deletes in whichever grid
' activeSpread holds. After a delete, most grids have their own Change handler called directly so
' that values derived from the rows are recomputed. The house-property grid deletes columns
' instead and relabels its last header.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    Private Sub sprDeduct8_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct8.Advance
        ' AdvanceNext is true only when moving forward, so this adds a row and lets entry continue
        ' past the last row. Moving backward leaves the row count unchanged.
        If e.AdvanceNext Then
            sprDeduct8_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub mnuInsertRow_Click(sender As Object, e As EventArgs) Handles mnuInsertRow.Click
        ' activeSpread must already hold a grid, because InsertRows works on whatever it holds.
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        If activeSpread.Name = "sprHouseProperty" Then
            DeleteColums(activeSpread)
            ' The label becomes the last column's index. With 4 columns left, ColumnCount - 1
            ' gives 3, so the label reads 3.
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        Else
            DeleteRows(activeSpread)
            ' Each handler gets Nothing for sender and event arguments, so it recomputes from the
            ' sheet contents alone. Grids not named here get no recalculation after a delete.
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
