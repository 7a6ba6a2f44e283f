' Keeps the 80GGC and 80GGB donation grids in step with the Contribution80GGC and
' Contribution80GGB tables and with the row at int80CCERow of frmDeduction's deduction grid. Each
' Load routine fills its grid from the table for the current assessee and assessment year. Each
' Save handler replaces that table's rows with the grid's rows and pushes the totals to
' frmDeduction. Each Close handler pushes the on-form totals without saving, or zeros under the
' new tax regime. Both paths recompute frmDeduction's deductible total, and frmBussAddLessDetails
' is shown again when frmDeduction has no window handle.
Imports FarPoint.Win.Spread
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmDeduction80G
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates the deduction row without saving anything. The caller is shown again first if
    ''' frmDeduction has no handle, yet frmDeduction's grid is still written in both branches below.
    ''' </summary>
    Private Sub btnclose80GGC_Click(sender As Object, e As EventArgs) Handles btnclose80GGC.Click
        If frmDeduction.IsHandleCreated = False Then frmBussAddLessDetails.Visible = True
        ' Plain string comparison: "2022-23" >= "2021-22" is True and "2020-21" is False, so only
        ' later years under the new regime zero the deduction.
        If ((strAY >= "2021-22") And blnNewTaxRegime = True) Then
            ' btnCell is a shared button cell type, and its text becomes the amount shown in
            ' column 2 of the deduction row once it is assigned as that cell's type.
            btnCell.Text = 0
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            ' The running total lives in the text box itself, so each step reparses it with Val.
            ' For column 3 values 1500, 2000 and blank, the total goes 0, 1500, 3500, 3500,
            ' because Val of a blank value is 0.
            For j As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(j, 3).Value)
            Next j
        Else
            ' Uses the totals already on this form rather than summing the grid.
            btnCell.Text = Val(txtTotCont80GGC.Text)
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtEligAmtCont80GGC.Text)
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For j As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(j, 3).Value)
            Next j
        End If
        Me.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rewrites every 80GGC row for this assessee and year, then reports the summed totals back to
    ''' frmDeduction.
    ''' </summary>
    Private Sub btnSave80GGC_Click(sender As Object, e As EventArgs) Handles btnSave80GGC.Click
        StrSql = "delete from Contribution80GGC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        ' Removing the existing rows first means repeated saves replace the stored set instead of
        ' adding duplicates.
        RunSql(StrSql)
        ' This select runs right after the delete, so it brings back the table's columns and,
        ' normally, no rows, giving a shape that the new rows can fill.
        StrSql = "select * from Contribution80GGC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        Dim dSum As Double
        Dim dSumEligible As Double
        ' One record is added per grid row within NonEmptyRowCount. Amount columns go through Val,
        ' so a blank cell is saved as 0, while the date and text columns are stored as typed.
        For x As Int16 = 0 To spr80GGC_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("ContributionDate") = spr80GGC_Sheet1.Cells(x, 0).Text
            dr("CashContribution") = Val(spr80GGC_Sheet1.Cells(x, 1).Value)
            dr("OthContribution") = Val(spr80GGC_Sheet1.Cells(x, 2).Value)
            dr("Totalcontribution") = Val(spr80GGC_Sheet1.Cells(x, 3).Value)
            ' Column 3 (total) and column 4 (eligible) are summed as rows are copied. These sums,
            ' not the form's text boxes, are what frmDeduction receives.
            dSum = dSum + Val(spr80GGC_Sheet1.Cells(x, 3).Value)
            dr("Eligiblecontribution") = Val(spr80GGC_Sheet1.Cells(x, 4).Value)
            dSumEligible = dSumEligible + Val(spr80GGC_Sheet1.Cells(x, 4).Value)
            dr("TransactionRefr") = spr80GGC_Sheet1.Cells(x, 5).Text
            dr("IFSCCode") = spr80GGC_Sheet1.Cells(x, 6).Text
            dr("Name") = spr80GGC_Sheet1.Cells(x, 7).Text
            dr("PAN") = spr80GGC_Sheet1.Cells(x, 8).Text
            dt.Rows.Add(dr)
        Next
        ' Passes the same select text, so the added rows are written back against
        ' Contribution80GGC.
        UpdateDataSet(StrSql, dt)
        ' frmDeduction is updated only if its window exists; otherwise control returns to
        ' frmBussAddLessDetails.
        If frmDeduction.IsHandleCreated = True Then
            btnCell.Text = dSum
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = dSumEligible
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For j As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(j, 3).Value)
            Next j
            frmDeduction.sprDeduction.Focus()
            ' Moves the cursor to the row below the one just filled.
            frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.int80CCERow + 1, 0)
        Else
            frmBussAddLessDetails.Visible = True
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the 80GGC grid from the stored rows for the current assessee and year. On any error it
    ''' logs, reports and exits.
    ''' </summary>
    Private Sub Load80GGCDetails()
        On Error GoTo L1
        StrSql = "select * from Contribution80GGC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For x As Int16 = 0 To dt.Rows.Count - 1
                ' Grows the sheet whenever the row being filled reaches the last row, so a blank
                ' row stays below the data. With RowCount 3 and four records, the count goes to 4
                ' at x=2 and 5 at x=3, leaving row 4 empty.
                If x >= spr80GGC_Sheet1.RowCount - 1 Then
                    spr80GGC_Sheet1.RowCount += 1
                End If
                spr80GGC_Sheet1.Cells(x, 0).Text = dt.Rows(x).Item("ContributionDate").ToString
                spr80GGC_Sheet1.Cells(x, 1).Text = dt.Rows(x).Item("CashContribution").ToString
                spr80GGC_Sheet1.Cells(x, 2).Text = dt.Rows(x).Item("OthContribution").ToString
                spr80GGC_Sheet1.Cells(x, 3).Text = dt.Rows(x).Item("Totalcontribution").ToString
                spr80GGC_Sheet1.Cells(x, 4).Text = dt.Rows(x).Item("Eligiblecontribution").ToString
                spr80GGC_Sheet1.Cells(x, 5).Text = dt.Rows(x).Item("TransactionRefr").ToString
                spr80GGC_Sheet1.Cells(x, 6).Text = dt.Rows(x).Item("IFSCCode").ToString
                spr80GGC_Sheet1.Cells(x, 7).Text = dt.Rows(x).Item("Name").ToString
                spr80GGC_Sheet1.Cells(x, 8).Text = dt.Rows(x).Item("PAN").ToString
            Next
        End If
        ' Calls the grid's change handler directly, with no sender or event data, once the loaded
        ' values are in place.
        spr80GGC_Change(Nothing, Nothing)
        spr80GGC.Focus()
        spr80GGC_Sheet1.SetActiveCell(0, 0)

L0:
        Exit Sub
L1:
        LogError("frmDeduction80G - Load80GDetails()")
        ReportErrors()
        ' Resumes at L0 so the sub ends normally after the error is reported.
        Resume L0
    End Sub
    Private Sub lbl80GLink_Click(sender As Object, e As EventArgs) Handles lbl80GLink.Click
        ' Opens the reference PDF with the system's default handler for the address.
        Process.Start("https://products.taxdocs.example/Temp/Donation80G.pdf")
    End Sub
    Private Sub spr80GGC_CellClick(sender As Object, e As CellClickEventArgs) Handles spr80GGC.CellClick
    End Sub
    ''' <summary>
    ''' Same save sequence as the 80GGC handler, but it uses the 80GGB grid and table and still
    ''' writes to the int80CCERow row of frmDeduction.
    ''' </summary>
    Private Sub btnSave80GGB_Click(sender As Object, e As EventArgs) Handles btnSave80GGB.Click
        StrSql = "delete from Contribution80GGB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' Runs after the delete, so it supplies the table's columns for the new rows.
        StrSql = "select * from Contribution80GGB where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        Dim dSum As Double
        Dim dSumEligible As Double

        ' Copies each grid row as a new record and sums column 3 and column 4 for the deduction
        ' row.
        For x As Int16 = 0 To spr80GGB_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("ContributionDate") = spr80GGB_Sheet1.Cells(x, 0).Text
            dr("CashContribution") = Val(spr80GGB_Sheet1.Cells(x, 1).Value)
            dr("OthContribution") = Val(spr80GGB_Sheet1.Cells(x, 2).Value)
            dr("Totalcontribution") = Val(spr80GGB_Sheet1.Cells(x, 3).Value)
            dSum = dSum + Val(spr80GGB_Sheet1.Cells(x, 3).Value)
            dr("Eligiblecontribution") = Val(spr80GGB_Sheet1.Cells(x, 4).Value)
            dSumEligible = dSumEligible + Val(spr80GGB_Sheet1.Cells(x, 4).Value)
            dr("TransactionRefr") = spr80GGB_Sheet1.Cells(x, 5).Text
            dr("IFSCCode") = spr80GGB_Sheet1.Cells(x, 6).Text
            dr("Name") = spr80GGB_Sheet1.Cells(x, 7).Text
            dr("PAN") = spr80GGB_Sheet1.Cells(x, 8).Text
            dt.Rows.Add(dr)
        Next

        UpdateDataSet(StrSql, dt)
        ' Without a frmDeduction window, only frmBussAddLessDetails is shown again.
        If frmDeduction.IsHandleCreated = True Then
            btnCell.Text = dSum
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = dSumEligible
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For j As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(j, 3).Value)
            Next j

            frmDeduction.sprDeduction.Focus()
            frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.int80CCERow + 1, 0)
        Else
            frmBussAddLessDetails.Visible = True
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' 80GGB counterpart of the close handler. It writes zeros under the new regime from 2021-22,
    ''' otherwise the form's 80GGB totals, and then recomputes frmDeduction's total.
    ''' </summary>
    Private Sub btnclose80GGB_Click(sender As Object, e As EventArgs) Handles btnclose80GGB.Click
        If frmDeduction.IsHandleCreated = False Then frmBussAddLessDetails.Visible = True
        If ((strAY >= "2021-22") And blnNewTaxRegime = True) Then
            btnCell.Text = 0
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For j As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(j, 3).Value)
            Next j
        Else
            ' Takes the total and eligible amounts from the 80GGB text boxes, not from the grid.
            btnCell.Text = Val(txtTotCont80GGB.Text)
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtEligAmtCont80GGB.Text)
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For j As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(j, 3).Value)
            Next j
        End If

        Me.Close()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads stored 80GGB rows into the grid, keeping one spare blank row below the data.
    ''' </summary>
    Private Sub Load80GGBDetails()
        On Error GoTo L1

        StrSql = "select * from Contribution80GGB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For x As Int16 = 0 To dt.Rows.Count - 1
                ' Adds a row whenever the next record would fill the last one.
                If x >= spr80GGB_Sheet1.RowCount - 1 Then
                    spr80GGB_Sheet1.RowCount += 1
                End If
                spr80GGB_Sheet1.Cells(x, 0).Text = dt.Rows(x).Item("ContributionDate").ToString
                spr80GGB_Sheet1.Cells(x, 1).Text = dt.Rows(x).Item("CashContribution").ToString
                spr80GGB_Sheet1.Cells(x, 2).Text = dt.Rows(x).Item("OthContribution").ToString
                spr80GGB_Sheet1.Cells(x, 3).Text = dt.Rows(x).Item("Totalcontribution").ToString
                spr80GGB_Sheet1.Cells(x, 4).Text = dt.Rows(x).Item("Eligiblecontribution").ToString
                spr80GGB_Sheet1.Cells(x, 5).Text = dt.Rows(x).Item("TransactionRefr").ToString
                spr80GGB_Sheet1.Cells(x, 6).Text = dt.Rows(x).Item("IFSCCode").ToString
                spr80GGB_Sheet1.Cells(x, 7).Text = dt.Rows(x).Item("Name").ToString
                spr80GGB_Sheet1.Cells(x, 8).Text = dt.Rows(x).Item("PAN").ToString
            Next
        End If
        ' Runs the change handler once over the loaded data.
        spr80GGB_Change(Nothing, Nothing)
        spr80GGB.Focus()
        spr80GGB_Sheet1.SetActiveCell(0, 0)

L0:
        Exit Sub
L1:
        LogError("frmDeduction80G - Load80GGBDetails()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub spr80GGA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GGA.MouseDown
        ' Records this grid in the shared activeSpread field when it is clicked, so code elsewhere
        ' can tell which spread was last used.
        activeSpread = spr80GGA
    End Sub

    Private Sub spr80GGA_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GGA.ComboCloseUp
        ' After a combo list closes, moves the active cell one column to the right so entry
        ' carries on in the next field.
        spr80GGA_Sheet1.ActiveColumnIndex = spr80GGA_Sheet1.ActiveColumnIndex + 1

    End Sub
End Class
