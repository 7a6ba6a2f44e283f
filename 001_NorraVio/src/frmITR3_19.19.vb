' Event handlers for the form's spreadsheet grids. They add a row when the user moves forward past
' the last cell, split a "code - description" combo pick into two cells, and copy a panel's text
' box into a button cell. They also sum one grid into a text box and delete rows or columns from
' whichever grid is active. After a deletion, the handler for that grid's Change event is called
' directly with Nothing arguments, so those handlers must not rely on sender or e.
Imports FarPoint.Win.Spread

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AdvanceNext is true only when navigation moves forward past the edge. Each such move appends
    ''' one blank row so entry can continue. Moving backward adds nothing.
    ''' </summary>
    Private Sub sprDeduct9_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If e.AdvanceNext = True Then
            sprDeduct9_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduct9_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct9.ComboCloseUp
        Dim str As String = ""
        ' Text without a dash is left untouched. Only the first two dash-separated parts are used,
        ' so any text after a second dash is dropped. For example, "A - B" puts "A" into column 1
        ' and replaces column 0 with "B".
        If sprDeduct9_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprDeduct9_Sheet1.Cells(e.Row, 0).Text
            sprDeduct9_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(0))
            sprDeduct9_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(1))
        End If
        ' Focus moves to column 2 whether or not a split happened.
        sprDeduct9_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' The typed text becomes the button caption, while Val turns it into the stored number. For
    ''' example, "12abc" becomes 12 and an empty box becomes 0.
    ''' </summary>
    Private Sub btnSTCG4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSTCG4.Click
        Dim cellType As New FarPoint.Win.Spread.CellType.ButtonCellType()
        cellType.Text = txtSTCGNotChargeableToTaxDTAA.Text
        sprSTCG_Sheet1.Cells(57, 4).CellType = cellType
        sprSTCG_Sheet1.Cells(57, 4).Value = Val(txtSTCGNotChargeableToTaxDTAA.Text)
        pnlSTCG4.Visible = False
        ' The grid's Change handler is rerun so its totals include the new value at row 57.
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Mirrors the STCG button but targets row 104 of the long-term grid.
    ''' </summary>
    Private Sub btnLTCG9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLTCG9.Click
        pnlLTCG9.Visible = False
        Dim cellType As New FarPoint.Win.Spread.CellType.ButtonCellType()
        cellType.Text = txtLTCGNotChargeableTaxDTAA.Text
        sprLTCG_Sheet1.Cells(104, 4).CellType = cellType
        sprLTCG_Sheet1.Cells(104, 4).Value = Val(txtLTCGNotChargeableTaxDTAA.Text)
    End Sub

    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext = True Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOSSI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSSI.Advance
        If e.AdvanceNext = True Then
            sprOSSI_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOS2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext = True Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOS2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim i As Int16 = 0
        ' txtDTAA is reset to 0 and then used as the running total, so each call recomputes the
        ' sum from scratch.
        txtDTAA.Text = 0
        ' Sums column 0 over the non-empty rows. Val treats empty or non-numeric cells as 0, so
        ' values 100, blank and 50 give 150.
        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1 Step 1
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(i, 0).Value)
        Next
    End Sub

    Private Sub sprOS2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim str As String = ""
        ' The split here is the reverse of sprDeduct9: the code stays in column 2 and the
        ' description goes to column 3.
        If sprOS2_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            str = sprOS2_Sheet1.Cells(e.Row, 2).Text
            sprOS2_Sheet1.Cells(e.Row, 2).Text = Trim(Split(str, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 3).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        TPITRMod1.InsertRows(TPITRMod1.activeSpread)
    End Sub
    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' The house property grid loses columns rather than rows.
        If TPITRMod1.activeSpread.Name = "sprHouseProperty" Then
            TPITRMod1.DeleteColums(TPITRMod1.activeSpread)
            ' 1.ToString yields "1", and implicit conversion makes the subtraction numeric. With
            ' four columns left, the last header becomes 3.
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        Else
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread)
            ' Dispatch is by control name. A grid name with no case here gets no recalculation
            ' after its rows are deleted.
            Select Case TPITRMod1.activeSpread.Name
                Case "sprSalary"
                    sprSalary_Change(Nothing, Nothing)
                Case "sprOtherAllowanceDetails"
                    sprOtherAllowanceDetails_Change(Nothing, Nothing)
                ' sprDTAA reuses the sprOS2 summing handler.
                Case "sprDTAA"
                    sprOS2_Change(Nothing, Nothing)
                Case "sprDeduction"
                    sprDeduction_Change(Nothing, Nothing)
                Case "spr80GA"
                    spr80GA_Change(Nothing, Nothing)
                Case "spr80GB"
                    spr80GB_Change(Nothing, Nothing)
                Case "spr80GC"
                    spr80GC_Change(Nothing, Nothing)
                Case "spr80GD"
                    spr80GD_Change(Nothing, Nothing)
                Case "sprIncChargebleIT3"
                    sprIncChargebleIT3_Change(Nothing, Nothing)
                Case "sprAdvanceTax"
                    sprAdvanceTax_Change(Nothing, Nothing)
                Case "sprTDS16"
                    sprTDS16_Change(Nothing, Nothing)
                Case "sprTDS16A"
                    sprTDS16A_Change(Nothing, Nothing)
                Case "sprTDS26QB"
                    sprTDS26QB_Change(Nothing, Nothing)
                Case "sprTCS"
                    sprTCS_Change(Nothing, Nothing)
                Case "sprITR2SchdTR"
                    sprITR2SchdTR_Change(Nothing, Nothing)
                Case "sprOSOther"
                    sprOSOther_Change(Nothing, Nothing)
                Case "sprOS2"
                    sprOS2_Change(Nothing, Nothing)
                Case "sprSchUD"
                    sprSchUD_Change(Nothing, Nothing)
                Case "sprOtherExemptDetails"
                    sprOtherExemptDetails_Change(Nothing, Nothing)
                Case "sprSch10AA"
                    sprSch10AA_Change(Nothing, Nothing)
                Case "sprSchIFPartenerDetail"
                    sprSchIFPartenerDetail_Change(Nothing, Nothing)
                Case "sprCG112A"
                    sprCG112A_Change(Nothing, Nothing)
                Case "sprCG115AD"
                    sprCG115AD_Change(Nothing, Nothing)
                Case "spr80RA"
                    spr80RA_Change(Nothing, Nothing)
                Case "sprPTI"
                    sprPTI_Change(Nothing, Nothing)
            End Select
        End If
    End Sub

End Class
