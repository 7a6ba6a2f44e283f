' Saves the 80IA, 80IB and 80IC deduction grids of this form to their database tables, then copies
' each section's total into the parent frmDeduction grid and recomputes that form's overall
' deductible total. Each save runs in a fixed order: delete the assessee's rows for the year,
' re-select to get an empty table, add new rows, update, push the total to the parent, then close.
' The close buttons for the three sections run the same save. The same form also sets notes and a
' suggested amount when an investment type is picked from a combo, and keeps the 80D total in step
' with its three text boxes.
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    '============================================================================================================
    '---------------------   SECTION 80IA SAVE BUTTON CODE STARTS ------------
    Private Sub btnSave80IA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave80IA.Click
        ' Any runtime error jumps to L1, which logs, reports and resumes at L0, so the sub exits
        ' without reaching Me.Close and the form stays open.
        On Error GoTo L1
        Dim i As Integer
        Dim mTable As DataTable
        Dim mRow As DataRow
        ' A button cell type is used so the parent grid shows the section total as the caption of
        ' a clickable cell.
        Dim mCellType As FarPoint.Win.Spread.CellType.ButtonCellType
        mCellType = New FarPoint.Win.Spread.CellType.ButtonCellType


        mTable = New DataTable

        'Delete earlier details   
        StrSql = "delete from Deduction80IA" & _
                        " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        ' Run after the delete, this select returns no rows; its table gives the column layout for
        ' NewRow, and the same StrSql is then passed to UpdateDataSet with the filled table.
        StrSql = "select * from Deduction80IA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mTable = GetTable(StrSql)
        mRow = mTable.NewRow

        mRow("AssesseeNo") = intAssesseeNo.ToString
        mRow("AY") = strAY.ToString
        ' Rows 0 to 4 of column 1 map in order to the five stored amounts; Val reads the leading
        ' number of each cell, so a blank cell stores 0 and "1200abc" stores 1200.
        mRow("AmtInfraStructure") = Val(sprDeductionSec80IA_Sheet1.Cells(0, 1).Value)
        mRow("AmtTelecommunication") = Val(sprDeductionSec80IA_Sheet1.Cells(1, 1).Value)
        mRow("AmtSEZ") = Val(sprDeductionSec80IA_Sheet1.Cells(2, 1).Value)
        mRow("AmtPower") = Val(sprDeductionSec80IA_Sheet1.Cells(3, 1).Value)
        mRow("AmtRevivalOfPower") = Val(sprDeductionSec80IA_Sheet1.Cells(4, 1).Value)

        mTable.Rows.Add(mRow)
        UpdateDataSet(StrSql, mTable)
        ' Row 5 holds the section total; it is not stored in the table but becomes both the button
        ' caption and the amount in column 3 of the parent row int80CCERow.
        mCellType.Text = Val(sprDeductionSec80IA_Sheet1.Cells(5, 1).Value)
        My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(My.Forms.frmDeduction.int80CCERow, 2).CellType = mCellType
        My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(My.Forms.frmDeduction.int80CCERow, 3).Text = Val(sprDeductionSec80IA_Sheet1.Cells(5, 1).Value)
        ' The parent total is rebuilt from zero by adding column 3 of every non-empty row; for
        ' example, amounts 1000, blank and 500 give 1500, since Val of a blank cell is 0.
        My.Forms.frmDeduction.txtDeductibleAmtTotal.Text = 0
        For i = 0 To My.Forms.frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
            My.Forms.frmDeduction.txtDeductibleAmtTotal.Text = Val(My.Forms.frmDeduction.txtDeductibleAmtTotal.Text) + Val(My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
        Next

        Me.Close()
L0:
        Exit Sub
' Error path: the label passed to LogError identifies the handler; Resume L0 clears the error and
' leaves the sub.
L1:
        LogError("frmDeduction - picSec80IASave_Click")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub btnClose80IA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose80IA.Click
        ' Closing this section through its close button always goes through the full save, so the
        ' table and the parent grid are updated before the form closes.
        Call btnSave80IA_Click(sender, e)
    End Sub
    '---------------------   SECTION 80IA CODE ENDS

    '---------------------   SECTION 80IB CODE STARTS ----------------------------
    Private Sub btnSave80IB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave80IB.Click
        On Error GoTo L1
        Dim i As Integer
        Dim mTable As DataTable
        Dim mRow As DataRow
        Dim mCellType As FarPoint.Win.Spread.CellType.ButtonCellType
        mCellType = New FarPoint.Win.Spread.CellType.ButtonCellType

        mTable = New DataTable

        'Delete earlier details            
        StrSql = "delete from Deduction80IB" & _
                " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        ' Same pattern as 80IA, with fourteen amounts in rows 0 to 13 and the section total in row
        ' 14.
        StrSql = "select * from Deduction80IB where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        mTable = GetTable(StrSql)
        mRow = mTable.NewRow

        mRow("AssesseeNo") = intAssesseeNo.ToString
        mRow("AY") = strAY.ToString
        mRow("AmtSmallCaseIndst") = Val(sprDeductionSec80IB_Sheet1.Cells(0, 1).Value)
        mRow("AmtJammuKashmir") = Val(sprDeductionSec80IB_Sheet1.Cells(1, 1).Value)
        mRow("AmtBackwordState") = Val(sprDeductionSec80IB_Sheet1.Cells(2, 1).Value)
        mRow("AmtBackwordDistrict") = Val(sprDeductionSec80IB_Sheet1.Cells(3, 1).Value)
        mRow("AmtMultiplexTheater") = Val(sprDeductionSec80IB_Sheet1.Cells(4, 1).Value)
        mRow("AmtConvention") = Val(sprDeductionSec80IB_Sheet1.Cells(5, 1).Value)
        mRow("AmtScientificResearch") = Val(sprDeductionSec80IB_Sheet1.Cells(6, 1).Value)
        mRow("AmtMineralOil") = Val(sprDeductionSec80IB_Sheet1.Cells(7, 1).Value)
        mRow("AmtHouseProjects") = Val(sprDeductionSec80IB_Sheet1.Cells(8, 1).Value)
        mRow("AmtChainFacility") = Val(sprDeductionSec80IB_Sheet1.Cells(9, 1).Value)
        mRow("AmtPackaging") = Val(sprDeductionSec80IB_Sheet1.Cells(10, 1).Value)
        mRow("AmtTransportation") = Val(sprDeductionSec80IB_Sheet1.Cells(11, 1).Value)
        mRow("AmtRuralHospital") = Val(sprDeductionSec80IB_Sheet1.Cells(12, 1).Value)
        mRow("AmtMainTrainHospital") = Val(sprDeductionSec80IB_Sheet1.Cells(13, 1).Value)

        mTable.Rows.Add(mRow)
        UpdateDataSet(StrSql, mTable)

        ' Row 14 is the 80IB total that is copied to the parent grid.
        mCellType.Text = Val(sprDeductionSec80IB_Sheet1.Cells(14, 1).Value)
        My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(My.Forms.frmDeduction.int80CCERow, 2).CellType = mCellType
        My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(My.Forms.frmDeduction.int80CCERow, 3).Text = Val(sprDeductionSec80IB_Sheet1.Cells(14, 1).Value)
        My.Forms.frmDeduction.txtDeductibleAmtTotal.Text = 0
        For i = 0 To My.Forms.frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
            My.Forms.frmDeduction.txtDeductibleAmtTotal.Text = Val(My.Forms.frmDeduction.txtDeductibleAmtTotal.Text) + Val(My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
        Next

        Me.Close()
L0:
        Exit Sub
L1:
        LogError("frmDeduction - picSec80IBSave_Click")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub btnClose80IB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose80IB.Click
        Call btnSave80IB_Click(sender, e)
    End Sub
    '---------------------   SECTION 80IB CODE ENDS

    Private Sub btnSave80IC_Click(sender As System.Object, e As System.EventArgs) Handles btnSave80IC.Click
        On Error GoTo L1

        Dim mTable As DataTable
        Dim mRow As DataRow
        Dim mCellType As FarPoint.Win.Spread.CellType.ButtonCellType
        mCellType = New FarPoint.Win.Spread.CellType.ButtonCellType

        Dim i As Integer

        'Delete earlier details            
        StrSql = "Delete from DeductionSec80IC" & _
                    " where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        StrSql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"

        mTable = New DataTable
        mTable = GetTable(StrSql)

        ' Every grid row except the last and except row 3 is stored as its own record; SrNo keeps
        ' the grid index, so the stored serial numbers jump from 2 to 4.
        For i = 0 To sprDeductionSec80IC_Sheet1.RowCount - 2
            If i <> 3 Then
                mRow = mTable.NewRow
                mRow("AssesseeNo") = intAssesseeNo.ToString
                mRow("AY") = strAY.ToString
                mRow("SrNo") = i
                mRow("Particulars") = Trim(sprDeductionSec80IC_Sheet1.Cells(i, 0).Text)
                mRow("DeductionAmt") = Val(sprDeductionSec80IC_Sheet1.Cells(i, 1).Value)
                mTable.Rows.Add(mRow)
            End If
        Next
        UpdateDataSet(StrSql, mTable)

        ' Row 12 supplies the total shown in the parent grid.
        mCellType.Text = Val(sprDeductionSec80IC_Sheet1.Cells(12, 1).Value)
        My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(My.Forms.frmDeduction.int80CCERow, 2).CellType = mCellType
        My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(My.Forms.frmDeduction.int80CCERow, 3).Text = Val(sprDeductionSec80IC_Sheet1.Cells(12, 1).Value)
        My.Forms.frmDeduction.txtDeductibleAmtTotal.Text = 0
        For i = 0 To My.Forms.frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
            My.Forms.frmDeduction.txtDeductibleAmtTotal.Text = Val(My.Forms.frmDeduction.txtDeductibleAmtTotal.Text) + Val(My.Forms.frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
        Next

        Me.Close()
L0:
        Exit Sub
L1:
        LogError("frmDeduction - picSec80ICSave_Click")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub sprInvestment_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp
        ' Non-individual assessees who choose the Sukanya Samridhi item get a message, and the sub
        ' exits early, so no note is set and no Tab is sent.
        If strAssesseeStatus <> "Individual" And sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Investment in Sukanya Samridhi Account" Then
            ShowMessage("Available for Individual only.")
            Exit Sub
        End If
        If sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Investment in Sukanya Samridhi Account" Then
            lbl80CNote.Text = "Note:- Available for Individual only."
        ElseIf sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Contribution to Pension Funds u/s 80CCC" Then
            lbl80CNote.Text = "Note:- u/s 80CCC linit has been Increased from Rs.1,00,000 to Rs.1,50,000 lakhs."
        ElseIf sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Employees Contribution to New Pension Scheme u/s 80CCD(1)" Then
            ' This is a plain string comparison; with the "YYYY-YY" format, "2019-20" is at least
            ' "2018-19" because "2019" sorts after "2018".
            If strAY >= "2018-19" Then
                lbl80CNote.Text = "Note:- 10% of salary [for a self-employed person :20% of GTI]. Maximum Deduction Limit Applicable."
            Else
                lbl80CNote.Text = "Note:- 10% of salary [for a self-employed person :10% of GTI]. Maximum Deduction Limit Applicable."
            End If
            '10% of Salary
            StrSql = "select count(*) from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            ' Any row in SalMain for this assessee and year selects SalBasicAllowances as the
            ' salary source; otherwise the basic and DA amounts come from Sal_17desc.
            If Val(GetSqlvalue(StrSql, Nothing).ToString) > 0 Then
                'It's new Return
                StrSql = "select sum(salTotal) from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (SalDetails='Basic*' or salDetails='Dearness Allowance')"
            Else
                StrSql = "select sum(AllowAmount) from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AllowDesc in ('Basic Salary','Dearness Allowance')"
            End If
            ' The suggested amount is 10% of the salary sum, rounded; for example, a sum of 523456
            ' gives 52345.6, stored as 52346. Tot80CCE is then called with the new amount in
            ' place.
            sprInvestment_Sheet1.Cells(e.Row, 1).Value = Math.Round(Val(GetSqlvalue(StrSql, Nothing).ToString) * 0.1)
            Call Tot80CCE()
        ElseIf sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Employer Contribution to New Pension Scheme u/s 80CCD(2)" Then
            ShowMessage("Provide Details in Deduction Sheet.")
            ' 80CCD(2) and 80CCD(1B) are not taken in this grid; the chosen text is cleared, so
            ' the Tab check below sees an empty cell and moves focus on.
            sprInvestment_Sheet1.Cells(e.Row, 0).Text = ""
        ElseIf sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Contribution to NPS by individual u/s 80CCD(1B)" Then
            ShowMessage("Provide Details in Deduction Sheet.")
            sprInvestment_Sheet1.Cells(e.Row, 0).Text = ""
        Else
            lbl80CNote.Text = ""
        End If

        ' For "Other (Specify)", focus is left in place; for any other choice, a Tab keystroke
        ' moves it to the next cell.
        If sprInvestment_Sheet1.Cells(e.Row, 0).Text <> "Other (Specify)" Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub btnClose80IC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose80IC.Click
        Call btnSave80IC_Click(sender, e)
    End Sub
    Private Sub sprInvestment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprInvestment.MouseDown
        ' Any mouse press on the investment grid records it as activeSpread.
        activeSpread = sprInvestment
    End Sub

    ''' <summary>
    ''' One handler serves all three 80D text boxes. Calculation80D runs first, then the total is
    ''' the Val sum of the three, so a blank box counts as 0; for example, 25000, blank and 5000
    ''' give 30000.
    ''' </summary>
    Private Sub txt80DHealth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt80DHealth.TextChanged, txt80DMedical.TextChanged, txt80DPreventive.TextChanged
        Call Calculation80D()
        txtTotal80DDeduction.Text = Val(txt80DPreventive.Text) + Val(txt80DMedical.Text) + Val(txt80DHealth.Text)
    End Sub
    Private Sub btn80DClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80DClose.Click
        ' Unlike the section close buttons above, this one closes without running any save.
        Me.Close()
    End Sub

End Class
