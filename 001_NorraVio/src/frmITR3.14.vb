' Event handlers for several Spread grids on the form keep dependent totals in step with what the
' user edits. Combo close-up handlers split a picked "code - text" entry into two cells. Panel OK
' buttons hide their pop-up panel and write the entered or summed amount into a fixed button cell
' on a summary sheet, then rerun that sheet's recalculation. Advance handlers add rows as the user
' tabs on. The context menu inserts or deletes rows on the shared activeSpread and then reruns
' that grid's Change handler so its totals drop the removed row.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub sprDeduct9_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct9.ComboCloseUp
        Dim str As String = ""
        ' Only entries containing a hyphen are split. For example, "12 - Interest" puts "12" in
        ' column 1 and "Interest" back in column 0. With "A - B - C", only "A" and "B" are kept.
        If sprDeduct9_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprDeduct9_Sheet1.Cells(e.Row, 0).Text
            sprDeduct9_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(0))
            sprDeduct9_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(1))
        End If
        ' Moves focus past the two filled cells so the user can go straight on to the amount
        ' column.
        sprDeduct9_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub btnSTCG3_Click(sender As Object, e As EventArgs) Handles btnSTCG3.Click
        pnlSTCG3.Visible = False
        ' Passes Nothing for both arguments, so sprSTCG3_Change must not read sender or e.
        sprSTCG3_Change(Nothing, Nothing)
    End Sub
    
    Private Sub btnSTCG4_Click(sender As Object, e As EventArgs) Handles btnSTCG4.Click
        Dim btn As New ButtonCellType
        btn.Text = txtSTCGNotChargeableToTaxDTAA.Text
        sprSTCG_Sheet1.Cells(66, 4).CellType = btn
        ' The button cell shows the text as typed, but the value holds only Val's leading numeric
        ' part. For example, "2500abc" displays as typed but stores 2500.
        sprSTCG_Sheet1.Cells(66, 4).Value = Val(txtSTCGNotChargeableToTaxDTAA.Text)
        pnlSTCG4.Visible = False
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    Private Sub btnLTCG8_Click(sender As Object, e As EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim btn As New ButtonCellType
        Dim total As Double = 0
        ' Sums column 4 over non-empty rows. Rows holding 100 and 250 give 350 on the button and
        ' in the value.
        For jj As Int16 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            total += Val(sprDeduct8_Sheet1.Cells(jj, 4).Value)
        Next
        btn.Text = Total
        sprLTCG_Sheet1.Cells(83, 4).CellType = btn
        sprLTCG_Sheet1.Cells(83, 4).Value = total
        ' Rebuilds the capital gains totals after the new amount has been stored in the cell.
        CalculateTotalCG()
    End Sub

    Private Sub btnLTCG9_Click(sender As Object, e As EventArgs) Handles btnLTCG9.Click
        pnlLTCG9.Visible = False
        Dim btn As New ButtonCellType
        btn.Text = txtLTCGNotChargeableTaxDTAA.Text
        sprLTCG_Sheet1.Cells(86, 4).CellType = btn
        sprLTCG_Sheet1.Cells(86, 4).Value = Val(txtLTCGNotChargeableTaxDTAA.Text)
    End Sub

    Private Sub sprOS2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext = True Then
            ' Tabbing forward from the last cell grows the sheet by one row, so entry can continue
            ' without the context menu.
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOS2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim i As Int16 = 0
        ' Reset to zero first, so calling this handler again recomputes the total instead of
        ' adding to the old one. Val turns blank or non-numeric cells into 0.
        txtDTAA.Text = 0
        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

   
    Private Sub sprOS2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim str As String = ""
        If sprOS2_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            str = sprOS2_Sheet1.Cells(e.Row, 2).Text
            ' Code goes to column 2 and its description to column 3, the reverse cell order of the
            ' sprDeduct9 handler.
            sprOS2_Sheet1.Cells(e.Row, 2).Text = Trim(Split(str, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 3).Text = Trim(Split(str, "-")(1))

        End If
    End Sub

    Private Sub sprSTCG3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG3.Advance
        If e.AdvanceNext = True Then
            sprSTCG3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduct8_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct8.Advance
        If e.AdvanceNext = True Then
            sprDeduct8_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub mnuInsertRow_Click(sender As Object, e As EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        ' House property entries are laid out as columns, so a delete removes a column and the
        ' last header is relabelled.
        If activeSpread.Name = "sprHouseProperty" Then
            DeleteColums(activeSpread)
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        Else
            DeleteRows(activeSpread)
            ' Grid names not listed here only lose the row, with no total refreshed.
            Select Case activeSpread.Name
                Case "sprSalary" : sprSalary_Change(Nothing, Nothing)
                Case "sprOtherAllowanceDetails" : sprOtherAllowanceDetails_Change(Nothing, Nothing)
                Case "sprOSOther" : sprOSOther_Change(Nothing, Nothing)
                Case "sprDTAA" : sprOS2_Change(Nothing, Nothing)
                Case "sprDeduction" : sprDeduction_Change(Nothing, Nothing)
                Case "spr80GA" : spr80GA_Change(Nothing, Nothing)
                Case "spr80GB" : spr80GB_Change(Nothing, Nothing)
                Case "spr80GC" : spr80GC_Change(Nothing, Nothing)
                Case "spr80GD" : spr80GD_Change(Nothing, Nothing)
                Case "sprIncChargebleIT3" : sprIncChargebleIT3_Change(Nothing, Nothing)
                Case "sprAdvanceTax" : sprAdvanceTax_Change(Nothing, Nothing)
                Case "sprTDS16" : sprTDS16_Change(Nothing, Nothing)
                Case "sprTDS16A" : sprTDS16A_Change(Nothing, Nothing)
                Case "sprTDS26QB" : sprTDS26QB_Change(Nothing, Nothing)
                Case "sprTCS" : sprTCS_Change(Nothing, Nothing)
                Case "sprITR2SchdTR" : sprITR2SchdTR_Change(Nothing, Nothing)
                Case "sprOS2" : sprOS2_Change(Nothing, Nothing)
                Case "sprSchUD" : sprSchUD_Change(Nothing, Nothing)
                Case "sprOtherExemptDetails" : sprOtherExemptDetails_Change(Nothing, Nothing)
                Case "sprSch10AA" : sprSch10AA_Change(Nothing, Nothing)
                Case "sprSchIFPartenerDetail" : sprSchIFPartenerDetail_Change(Nothing, Nothing)
            End Select
        End If
    End Sub
End Class
