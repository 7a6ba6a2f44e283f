' Saves the section 80IA, 80IB and 80IC deduction grids and works the 80C investment and 80D
' inputs on an other-deductions form. Each save handler deletes the rows stored for the current
' intAssesseeNo and strAY. It then re-selects the now-empty table so new rows get its columns,
' fills them from column 1 of the section grid and passes them to UpdateDataSet. Next it writes
' the grid total into frmDeduction's summary grid at row int80CCERow, recomputes that form's
' deductible total from column 3, and closes. The 80IA, 80IB and 80IC close buttons run the same
' save, and every query is built in the shared StrSql.
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps cell (5,1) as the total of rows 0 to 4 in column 1. Val turns blank or non-numeric
    ''' text into 0, so 100, blank, 50, "x" and 25 give 175.
    ''' </summary>
    Private Sub sprDeductionSec80IA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeductionSec80IA.Change
        sprDeductionSec80IA_Sheet1.Cells(5, 1).Value = Val(sprDeductionSec80IA_Sheet1.Cells(0, 1).Value) + Val(sprDeductionSec80IA_Sheet1.Cells(1, 1).Value) + Val(sprDeductionSec80IA_Sheet1.Cells(2, 1).Value) + Val(sprDeductionSec80IA_Sheet1.Cells(3, 1).Value) + Val(sprDeductionSec80IA_Sheet1.Cells(4, 1).Value)
    End Sub
    Private Sub btnSave80IA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave80IA.Click
        ' On any error, control jumps to ErrHandler, which logs and reports it. Me.Close is then
        ' skipped, so the form stays open.
        On Error GoTo ErrHandler
        'Saving Section80IA Data
        Dim cell As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim i As Int32
        Dim DtWork As DataTable = New DataTable
        Dim DrWork As DataRow

        ' Deleting first makes a save replace the stored figures, so repeated saves leave one row
        ' per assessee and year instead of adding more.
        StrSql = "delete from Deduction80IA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        ' After the delete this select returns no rows but carries the table's columns, so NewRow
        ' has every field. The same query text is later handed to UpdateDataSet with the filled
        ' table.
        StrSql = "select * from Deduction80IA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        DtWork = GetTable(StrSql)
        With sprDeductionSec80IA_Sheet1
            DrWork = DtWork.NewRow

            DrWork("AssesseeNo") = intAssesseeNo.ToString
            DrWork("AY") = strAY.ToString
            ' Rows 0 to 4 of column 1 map in this fixed order to the five amount columns.
            ' Reordering the grid's rows would store amounts under the wrong columns.
            DrWork("AmtInfraStructure") = Val(.Cells(0, 1).Value)
            DrWork("AmtTelecommunication") = Val(.Cells(1, 1).Value)
            DrWork("AmtSEZ") = Val(.Cells(2, 1).Value)
            DrWork("AmtPower") = Val(.Cells(3, 1).Value)
            DrWork("AmtRevivalOfPower") = Val(.Cells(4, 1).Value)

            DtWork.Rows.Add(DrWork)
            UpdateDataSet(StrSql, DtWork)

            'Summarizing Deduction under Different heading starts here

            cell.Text = Val(.Cells(5, 1).Value)
            ' The section total goes into row int80CCERow of the main deduction grid. Column 2
            ' gets a button cell captioned with the total, and column 3 gets the number that the
            ' loop below adds up.
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = cell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(.Cells(5, 1).Value)

            ' The total is reset to 0 and rebuilt over the non-empty rows of column 3. For
            ' example, 5000 and 1500 give 6500, and blank cells add 0.
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For i = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
            Next

            'Summarizing Deduction under Different heading ends here

        End With

        ' Reached only when every step succeeded; a failure goes to ErrHandler instead.
        Me.Close()
        Exit Sub
ErrHandler:
        LogError("frmDeduction - picSec80IASave_Click")
        ReportErrors()
    End Sub

    Private Sub btnClose80IA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose80IA.Click
        ' Closing runs the full save, which persists the grid, updates frmDeduction and then
        ' closes this form.
        btnSave80IA_Click((sender), e)
    End Sub

    Private Sub btnSave80IB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave80IB.Click
        On Error GoTo ErrHandler
        'Saving Section80IB Data
        Dim cell As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim i As Int32
        Dim DtWork As DataTable = New DataTable
        Dim DrWork As DataRow

        StrSql = "delete from Deduction80IB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        StrSql = "select * from Deduction80IB where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        DtWork = GetTable(StrSql)
        With sprDeductionSec80IB_Sheet1
            DrWork = DtWork.NewRow

            DrWork("AssesseeNo") = intAssesseeNo.ToString
            DrWork("AY") = strAY.ToString
            ' Rows 0 to 13 of column 1 fill fourteen amount columns in this order. Row 14 holds
            ' the total that is read for the summary below.
            DrWork("AmtSmallCaseIndst") = Val(.Cells(0, 1).Value)
            DrWork("AmtJammuKashmir") = Val(.Cells(1, 1).Value)
            DrWork("AmtBackwordState") = Val(.Cells(2, 1).Value)
            DrWork("AmtBackwordDistrict") = Val(.Cells(3, 1).Value)
            DrWork("AmtMultiplexTheater") = Val(.Cells(4, 1).Value)

            DrWork("AmtConvention") = Val(.Cells(5, 1).Value)
            DrWork("AmtScientificResearch") = Val(.Cells(6, 1).Value)
            DrWork("AmtMineralOil") = Val(.Cells(7, 1).Value)
            DrWork("AmtHouseProjects") = Val(.Cells(8, 1).Value)

            DrWork("AmtChainFacility") = Val(.Cells(9, 1).Value)
            DrWork("AmtPackaging") = Val(.Cells(10, 1).Value)
            DrWork("AmtTransportation") = Val(.Cells(11, 1).Value)

            DrWork("AmtRuralHospital") = Val(.Cells(12, 1).Value)
            DrWork("AmtMainTrainHospital") = Val(.Cells(13, 1).Value)

            DtWork.Rows.Add(DrWork)
            UpdateDataSet(StrSql, DtWork)

            'Summarizing Deduction under Different heading starts here

            cell.Text = Val(.Cells(14, 1).Value)
            ' For 80IB the summary value comes from row 14 but lands in the same int80CCERow row
            ' of frmDeduction.
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = cell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(.Cells(14, 1).Value)

            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For i = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
            Next

            'Summarizing Deduction under Different heading ends here

        End With

        Me.Close()
        Exit Sub
ErrHandler:
        LogError("frmDeduction - picSec80IBSave_Click")
        ReportErrors()
    End Sub

    Private Sub btnClose80IB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose80IB.Click
        btnSave80IB_Click((sender), e)
    End Sub

    Private Sub btnSave80IC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave80IC.Click
        On Error GoTo ErrHandler
        Dim cell As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType

        ' Unlike 80IA and 80IB, 80IC is stored as one row per grid line, keyed by SrNo, rather
        ' than as one wide row.
        StrSql = "Delete from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        StrSql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Dim j As Int32
        Dim Dt80IC As DataTable = New DataTable
        Dim Dr80IC As DataRow

        Dt80IC = GetTable(StrSql)
        With sprDeductionSec80IC_Sheet1
            ' The loop stops before the grid's last row and skips row 3, so neither is stored.
            ' SrNo keeps the grid index, which leaves gaps such as 0, 1, 2, 4.
            For j = 0 To .RowCount - 2
                If j = 3 Then Continue For
                Dr80IC = Dt80IC.NewRow

                Dr80IC("AssesseeNo") = intAssesseeNo.ToString
                Dr80IC("AY") = strAY.ToString
                Dr80IC("SrNo") = j
                Dr80IC("Particulars") = Trim(.Cells(j, 0).Text)
                Dr80IC("DeductionAmt") = Val(.Cells(j, 1).Value)
                Dt80IC.Rows.Add(Dr80IC)
            Next
            UpdateDataSet(StrSql, Dt80IC)

            'Summarizing Deduction under Different heading starts here

            cell.Text = Val(.Cells(12, 1).Value)
            ' The 80IC total is read from row 12 of the grid.
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = cell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(.Cells(12, 1).Value)

            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For j = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(j, 3).Value)
            Next

            'Summarizing Deduction under Different heading ends here

        End With
        ' The caution appears only after the data is saved and the summary updated, just before
        ' the form closes.
        ShowMessage("Caution : Proceed further once you have verified all the prescribed conditions for each deduction asked below.")

        Me.Close()
        Exit Sub
ErrHandler:
        LogError("frmDeduction - picSec80ICSave_Click")
        ReportErrors()
    End Sub

    Private Sub sprInvestment_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp
        ' For any status other than "Individual", choosing this scheme shows the message and
        ' leaves the handler. No note is set, no Tab is sent, and the chosen text stays in the
        ' cell.
        If strAssesseeStatus <> "Individual" And sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Investment in Sukanya Samridhi Account" Then
            ShowMessage("Available for Individual only.")
            Exit Sub
        End If

        If sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Investment in Sukanya Samridhi Account" Then
            lbl80CNote.Text = "Note:- Available for Individual only."
        ElseIf sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Contribution to Pension Funds u/s 80CCC" Then
            ShowMessage("Enter PRAN Number of the TaxPayer in Other Info Column")
            lbl80CNote.Text = "Note:- u/s 80CCC linit has been Increased from Rs.1,00,000 to Rs.1,50,000 lakhs."
        ElseIf sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Employees Contribution to New Pension Scheme u/s 80CCD(1)" Then
            ShowMessage("Enter PRAN Number of the TaxPayer in Other Info Column")
            ' The note text depends on strAY compared as a string, not as a number.
            If strAY >= "2018-19" Then
                lbl80CNote.Text = "Note:- 10% of salary [for a self-employed person :20% of GTI]. Maximum Deduction Limit Applicable."
            Else
                lbl80CNote.Text = "Note:- 10% of salary [for a self-employed person :10% of GTI]. Maximum Deduction Limit Applicable."
            End If


            ' If salary rows exist in SalMain, basic and dearness amounts are summed from
            ' SalBasicAllowances. Otherwise they are summed from Sal_17desc.
            StrSql = "select count(*) from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            If Val(GetSqlvalue(StrSql, Nothing).ToString) > 0 Then
                StrSql = "select sum(salTotal) from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (SalDetails='Basic*' or salDetails='Dearness Allowance')"
            Else
                StrSql = "select sum(AllowAmount) from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AllowDesc in ('Basic Salary','Dearness Allowance')"
            End If
            ' The amount is 10% of that salary sum, rounded to a whole number. For example, 345678
            ' gives 34567.8, which rounds to 34568. Text that is empty gives 0. Tot80CCE then
            ' refreshes the section total.
            sprInvestment_Sheet1.Cells(e.Row, 1).Value = Math.Round((Val(GetSqlvalue(StrSql, Nothing).ToString) * 0.1))
            Tot80CCE()
        ElseIf sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Employer Contribution to New Pension Scheme u/s 80CCD(2)" Then
            ShowMessage("Provide Details in Deduction Sheet.")
            ' These two items are not entered here. The cell is cleared after the message, so the
            ' row holds no choice.
            sprInvestment_Sheet1.Cells(e.Row, 0).Text = ""
        ElseIf sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Contribution to NPS by individual u/s 80CCD(1B)" Then
            ShowMessage("Provide Details in Deduction Sheet.")
            sprInvestment_Sheet1.Cells(e.Row, 0).Text = ""
        Else
            lbl80CNote.Text = ""
        End If

        ' For every choice except "Other (Specify)", focus moves on with Tab. That item keeps
        ' focus so its description can be typed, and cleared cells also get the Tab.
        If sprInvestment_Sheet1.Cells(e.Row, 0).Text <> "Other (Specify)" Then SendKeys.Send("{Tab}")

    End Sub
    Private Sub btnClose80IC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose80IC.Click
        btnSave80IC_Click((sender), e)
    End Sub

    Private Sub sprInvestment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprInvestment.MouseDown
        ' Records this grid as activeSpread when it is clicked, so shared code that reads
        ' activeSpread acts on it.
        activeSpread = sprInvestment
    End Sub
    Private Sub txt80DHealth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt80DMedical.TextChanged, txt80DPreventive.TextChanged, txt80DHealth.TextChanged
        ' Any of the three 80D boxes triggers Calculation80D before the total is set. The total is
        ' the plain sum of the boxes, so 25000, 5000 and blank give 30000.
        Calculation80D()
        txtTotal80DDeduction.Text = Val(txt80DPreventive.Text) + Val(txt80DMedical.Text) + Val(txt80DHealth.Text)
    End Sub

    Private Sub btn80DClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80DClose.Click
        ' Unlike the other close buttons, this one closes without saving anything.
        Me.Close()
    End Sub
End Class
