' Keeps the derived totals on this return form in step with user edits. Change handlers on three
' donation grids re-sum columns 6 to 9 into per-grid text boxes, and the TextChanged handlers on
' those boxes then roll them into grand totals. Other TextChanged handlers chain the tax figures
' from relief and interest through net and aggregate liability, cess, gross liability and taxes
' paid, so one write can cascade through several handlers. Advance handlers grow grids, and the
' sub-editor handlers set up and read a code lookup popup; all arithmetic uses Val, so text with
' no leading number counts as zero.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the four B-grid totals from scratch over rows 0 to NonEmptyRowCount - 1: cash from
    ''' column 6, other from 7, amount from 8 and eligible amount from 9. Each write to a box's Text
    ''' fires its TextChanged handler below, so the grand totals are refreshed at every step of the
    ''' loop. For example, cash values of 100 and 250 take txtCashDonationB through "0", "100" and
    ''' "350".
    ''' </summary>
    Private Sub spr80GB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        Dim row As Integer
        ' The loop adds onto each box's own current text, so the boxes must start at zero or the
        ' new sum would be added to the old total.
        txtAmtDonationB.Text = 0
        txtELgAmtDonationB.Text = 0
        txtCashDonationB.Text = 0
        txtOthDonationB.Text = 0


        For row = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtCashDonationB.Text = Val(txtCashDonationB.Text) + spr80GB_Sheet1.Cells(row, 6).Value
            txtOthDonationB.Text = Val(txtOthDonationB.Text) + spr80GB_Sheet1.Cells(row, 7).Value
            txtAmtDonationB.Text = Val(txtAmtDonationB.Text) + spr80GB_Sheet1.Cells(row, 8).Value
            txtELgAmtDonationB.Text = Val(txtELgAmtDonationB.Text) + spr80GB_Sheet1.Cells(row, 9).Value

        Next row
    End Sub

    ''' <summary>
    ''' Same summation as the B grid, for the D grid's sheet and its D text boxes.
    ''' </summary>
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        Dim row As Integer
        txtAmtDonationD.Text = 0
        txtELgAmtDonationD.Text = 0
        txtCashDonationd.Text = 0
        txtOthDonationD.Text = 0


        For row = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtCashDonationd.Text = Val(txtCashDonationd.Text) + spr80GD_Sheet1.Cells(row, 6).Value
            txtOthDonationD.Text = Val(txtOthDonationD.Text) + spr80GD_Sheet1.Cells(row, 7).Value
            txtAmtDonationD.Text = Val(txtAmtDonationD.Text) + spr80GD_Sheet1.Cells(row, 8).Value
            txtELgAmtDonationD.Text = Val(txtELgAmtDonationD.Text) + spr80GD_Sheet1.Cells(row, 9).Value

        Next row
    End Sub

    ''' <summary>
    ''' Same summation as the B grid, for the C grid's sheet and its C text boxes.
    ''' </summary>
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        Dim row As Integer
        txtAmtDonationC.Text = 0
        txtELgAmtDonationC.Text = 0
        txtCashDonationC.Text = 0
        txtOthDonationC.Text = 0


        For row = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtCashDonationC.Text = Val(txtCashDonationC.Text) + spr80GC_Sheet1.Cells(row, 6).Value
            txtOthDonationC.Text = Val(txtOthDonationC.Text) + spr80GC_Sheet1.Cells(row, 7).Value
            txtAmtDonationC.Text = Val(txtAmtDonationC.Text) + spr80GC_Sheet1.Cells(row, 8).Value
            txtELgAmtDonationC.Text = Val(txtELgAmtDonationC.Text) + spr80GC_Sheet1.Cells(row, 9).Value

        Next row
    End Sub
    ''' <summary>
    ''' One handler serves all four cash boxes and always re-adds all four rather than applying a
    ''' difference, so the total is correct whatever order the boxes change in. For example, A =
    ''' 100, B = 350 and empty C and D give 450.
    ''' </summary>
    Private Sub txtCashDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtCashDonationA.TextChanged, txtCashDonationd.TextChanged, txtCashDonationB.TextChanged, txtCashDonationC.TextChanged
        txtTotalCashDonat80G.Text = Val(txtCashDonationA.Text) + Val(txtCashDonationB.Text) + Val(txtCashDonationC.Text) + Val(txtCashDonationd.Text)
    End Sub

    Private Sub txtOthDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtOthDonationA.TextChanged, txtOthDonationB.TextChanged, txtOthDonationC.TextChanged, txtOthDonationD.TextChanged
        txtTotalOthDonat80G.Text = Val(txtOthDonationA.Text) + Val(txtOthDonationB.Text) + Val(txtOthDonationC.Text) + Val(txtOthDonationD.Text)

    End Sub

    Private Sub txtAmtDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtAmtDonationA.TextChanged, txtAmtDonationB.TextChanged, txtAmtDonationC.TextChanged, txtAmtDonationD.TextChanged
        txtTotalDonations.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)

    End Sub

    Private Sub txtELgAmtDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtELgAmtDonationA.TextChanged, txtELgAmtDonationB.TextChanged, txtELgAmtDonationC.TextChanged, txtELgAmtDonationD.TextChanged
        txtTotalElgDonation.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)

    End Sub

    ''' <summary>
    ''' Any of the six exempt-income boxes triggers a full recompute of the schedule total. Net
    ''' agricultural income is also mirrored into txtAgriIncome.
    ''' </summary>
    Private Sub txtInterestExmptIncome_TextChanged(sender As Object, e As EventArgs) Handles txtInterestExmptIncome.TextChanged, txtDividendExmptIncome.TextChanged, txtNetAgriIncome.TextChanged, txtOtherExemptIncome.TextChanged, txtExemptPass.TextChanged, txtExemptDTAA.TextChanged
        ' A negative agricultural figure is clamped to 0. That write re-enters this handler, which
        ' sees 0 and computes the total, and then the outer call finishes with the same values.
        ' For example, -500 leaves both agricultural boxes at 0.
        If Val(txtNetAgriIncome.Text) < 0 Then
            txtNetAgriIncome.Text = 0
        End If
        txtAgriIncome.Text = txtNetAgriIncome.Text

        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtNetAgriIncome.Text) + Val(txtOtherExemptIncome.Text) + Val(txtExemptDTAA.Text) + Val(txtExemptPass.Text)
    End Sub

    ''' <summary>
    ''' Only a forward advance (AdvanceNext) appends one row to the business activity grid; a
    ''' backward advance changes nothing.
    ''' </summary>
    Private Sub sprBusinessActivity_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBusinessActivity.Advance
        If e.AdvanceNext Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' When the lookup popup on column 0 closes, copies the popup's active row into the edited row:
    ''' popup column 3 goes to grid column 0 and popup column 2 goes to grid column 1. Those are the
    ''' columns labelled Code and SubSector when the popup opens.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorClosed(sender As Object, e As SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed

        Dim objData As FpSpread 'Declare
        objData = e.SubEditor
        ' The opening handler clears the active row and column, so a selection is present only if
        ' the user picked something. An empty popup is also skipped, leaving the cells unchanged.
        If objData.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column
                Case 0
                    If objData.ActiveSheet.NonEmptyRowCount = 0 Then
                        Exit Sub
                    End If
                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = objData.ActiveSheet.Cells(objData.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = objData.ActiveSheet.Cells(objData.ActiveSheet.ActiveRowIndex, 2).Text
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Lays out the column 0 lookup popup. Column 0 is hidden, columns 1 to 3 are labelled and
    ''' sized, and the Sector column uses MergePolicy.Always so adjacent equal sectors show as one
    ''' merged block.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorOpening(sender As Object, e As SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening

        If e.Column = 0 Then
            Dim preObjEditor As FpSpread 'Declare
            preObjEditor = e.SubEditor
            preObjEditor.BorderStyle = BorderStyle.FixedSingle
            preObjEditor.Width = 545
            preObjEditor.Height = 0
            preObjEditor.ActiveSheet.Columns(0).Visible = False
            preObjEditor.ActiveSheet.ColumnHeader.Columns(1).ForeColor = Color.Navy
            preObjEditor.ActiveSheet.ColumnHeader.Columns(2).ForeColor = Color.Navy
            preObjEditor.ActiveSheet.ColumnHeader.Columns(3).ForeColor = Color.Navy

            preObjEditor.ActiveSheet.Columns(1).Label = "Sector"
            preObjEditor.ActiveSheet.Columns(2).Label = "SubSector"
            preObjEditor.ActiveSheet.Columns(3).Label = "Code"
            preObjEditor.ActiveSheet.Columns(1).Width = 150
            preObjEditor.ActiveSheet.Columns(2).Width = 250
            preObjEditor.ActiveSheet.Columns(3).Width = 50

            preObjEditor.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always
            ' Clearing the active cell means no row is preselected, which is what lets the close
            ' handler tell a real pick by SelectionCount.
            preObjEditor.ActiveSheet.ActiveRowIndex = -1
            preObjEditor.ActiveSheet.ActiveColumnIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Only a forward advance grows the DDT grid, and it grows by a column, not a row.
    ''' </summary>
    Private Sub sprDDT_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDDT.Advance
        If e.AdvanceNext = True Then
            DDTAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Appends a column to the DDT sheet, copying width and font from the previous header. The
    ''' header label is the new ColumnCount minus 4: for example, going from 6 to 7 columns labels
    ''' the new one "3".
    ''' </summary>
    Private Sub DDTAdvanceNext()
        sprDDT_Sheet1.ColumnCount += 1
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Width = sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 2).Width
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Label = (sprDDT_Sheet1.ColumnCount - 4).ToString
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Font = sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 2).Font


        ' For each row below NonEmptyRowCount, the new column takes the previous column's font,
        ' cell type and formula. Rows beyond that count keep the defaults.
        For rowno = 0 To sprDDT_Sheet1.NonEmptyRowCount - 1
            sprDDT_Sheet1.Cells(rowno, sprDDT_Sheet1.ColumnCount - 1).Font = sprDDT_Sheet1.Cells(rowno, sprDDT_Sheet1.ColumnCount - 2).Font
            sprDDT_Sheet1.Cells(rowno, sprDDT_Sheet1.ColumnCount - 1).CellType = sprDDT_Sheet1.Cells(rowno, sprDDT_Sheet1.ColumnCount - 2).CellType
            sprDDT_Sheet1.Cells(rowno, sprDDT_Sheet1.ColumnCount - 1).Formula = sprDDT_Sheet1.Cells(rowno, sprDDT_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    Private Sub sprBBS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBBS.Advance
        If e.AdvanceNext = True Then
            BBSAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Same column growth as DDTAdvanceNext, applied to the BBS sheet, including the ColumnCount -
    ''' 4 header label.
    ''' </summary>
    Private Sub BBSAdvanceNext()
        sprBBS_Sheet1.ColumnCount += 1
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Width = sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 2).Width
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Label = (sprBBS_Sheet1.ColumnCount - 4).ToString
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Font = sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 2).Font
        For rowno = 0 To sprBBS_Sheet1.NonEmptyRowCount - 1
            sprBBS_Sheet1.Cells(rowno, sprBBS_Sheet1.ColumnCount - 1).Font = sprBBS_Sheet1.Cells(rowno, sprBBS_Sheet1.ColumnCount - 2).Font
            sprBBS_Sheet1.Cells(rowno, sprBBS_Sheet1.ColumnCount - 1).CellType = sprBBS_Sheet1.Cells(rowno, sprBBS_Sheet1.ColumnCount - 2).CellType
            sprBBS_Sheet1.Cells(rowno, sprBBS_Sheet1.ColumnCount - 1).Formula = sprBBS_Sheet1.Cells(rowno, sprBBS_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    ''' <summary>
    ''' Total relief is the sum of the 89, 90 and 91 boxes, recomputed whenever the 90 box changes.
    ''' </summary>
    Private Sub txtRelief90_TextChanged(sender As Object, e As EventArgs) Handles txtRelief90.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    ''' <summary>
    ''' Relief 91 also feeds net tax liability, which is the 115JD tax payable minus this relief,
    ''' floored at zero. For example, 1000 - 1200 gives 0 and 1000 - 300 gives 700.
    ''' </summary>
    Private Sub txtRelief91_TextChanged(sender As Object, e As EventArgs) Handles txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)

        If Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)
        End If
    End Sub

    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged, txtInt234F.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text) + Val(txtInt234F.Text)
    End Sub

    ''' <summary>
    ''' Applies the same zero-floored subtraction as the relief 91 handler, so editing either input
    ''' gives the same net liability.
    ''' </summary>
    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable115JD.TextChanged
        If Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)
        End If
    End Sub

    ''' <summary>
    ''' Aggregate liability is net liability plus total interest. Because both inputs have handlers,
    ''' a relief or interest change cascades through to this box.
    ''' </summary>
    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtNetTaxLiability.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtTotalInterest_TextChanged(sender As Object, e As EventArgs) Handles txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)

    End Sub

    ''' <summary>
    ''' Mirrors total TCS into the TCS-paid box, whose own handler then refreshes total taxes paid.
    ''' </summary>
    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)

    End Sub
    ''' <summary>
    ''' Cess is 4% of tax plus surcharge, rounded by Math.Round, whose default sends exact halves to
    ''' the even neighbour (12.5 becomes 12). For example, 10000 + 1000 gives a cess of 440 and a
    ''' gross of 11440. Writing the cess fires its handler, which computes the same gross before the
    ''' next line repeats it.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged
        txtEduCess.Text = Math.Round((Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text)) * 0.04)
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' Each of the four paid boxes has its own handler with this identical four-way sum, so any one
    ''' changing refreshes the total.
    ''' </summary>
    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtAdvTaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub txtTDSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTDSPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub txtTCSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTCSPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub txtSATaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtSATaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ''' <summary>
    ''' Recomputes gross liability when the cess is typed in directly as well as when the surcharge
    ''' handler sets it.
    ''' </summary>
    Private Sub txtEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

End Class
