' Handles editing and saving of a capital-gain grid and its side panels: investment and exemption
' details, cost-of-improvement entries, and a set-off summary written to TaxDetails. Edits in
' sprCapitalGain and sprImprovement trigger recalculation through CapitalGainCalculation and
' SearchCostIndex, using shared state such as intAssetNo, intSaleIndex, intAssesseeNo and strAY,
' which must be set before the panels are used. btnImprovement_Click replaces the stored
' improvement rows for the current asset, copies their totals into the main grid and recalculates
' that row. SaveData saves the grid, writes one UPDATE to TaxDetails and reloads dtTaxDetails; the
' toolbar handlers then hide this form and show another one chosen from the income-head
' checkboxes.
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports VB = Microsoft.VisualBasic

Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    Private Sub sprCapitalGain_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGain.Change
        ' While blnImportExcel is set, the grid is being filled by an import, so no recalculation
        ' runs for each cell written.
        If blnImportExcel = True Then Exit Sub
        Call CapitalGainCalculation(e.Row, e.Column)
        Call EnableImprovementDetails(e.Row)
    End Sub
    Private Sub chkMultipalExemption_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMultipalExemption.CheckedChanged
        ' The two boxes are exclusive in one direction only: checking chkMultipalExemption clears
        ' chkLTCG20, but nothing here clears it when chkLTCG20 is checked.
        If chkMultipalExemption.Checked Then chkLTCG20.Checked = False
    End Sub

    Private Sub sprInvestment_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestment.Advance
        If e.AdvanceNext = True Then
            With sprInvestment_Sheet1
                ' Grows the sheet through RowCount, whereas the other Advance handlers call
                ' Rows.Add at the end.
                .RowCount += 1
            End With
        End If
    End Sub
    Private Sub sprInvestment_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ButtonClicked
        grbInvestmentDetails.Visible = True

        grbInvestmentDetails.Location = New System.Drawing.Point(234, 451)
        grbInvestmentDetails.Size = New System.Drawing.Point(500, 194)
        grbInvestmentDetails.BringToFront()

        Dim cboBox As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The loop starts at row 1, so item i-1 holds the text of i and row 0 of sprCapitalGain is
        ' never offered. Rows whose column 0 is empty leave Nothing in their slot. For example,
        ' NonEmptyRowCount 4 with rows 1 to 3 filled gives "1", "2", "3".
        Dim Items(sprCapitalGain_Sheet1.NonEmptyRowCount - 1) As String
        ' This is the 1-based row of the clicked button, and it chooses which CGExemption rows are
        ' loaded below.
        intExemptionSrNo = sprInvestment_Sheet1.ActiveRowIndex + 1
        cboBox.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cboBox.Editable = False
        cboBox.MaxDrop = 15
        Dim intRow As Integer
        For intRow = 1 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(intRow, 0).Text <> "" Then
                Items(intRow - 1) = intRow.ToString
            End If
        Next intRow
        cboBox.Items = Items
        sprInvestmentDetails_Sheet1.Columns(0).CellType = cboBox
        ' Totals restart at 0 so they reflect only the rows loaded for this serial number.
        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0
        Dim dt As New DataTable
        StrSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        dt = GetTable(StrSql)
        For intRow = 0 To dt.Rows.Count - 1
            ' A row is inserted whenever RowCount - 1 is not greater than intRow. For example,
            ' with RowCount 1 and intRow 0 a row is added at 0, which keeps a spare row after the
            ' loaded data.
            If sprInvestmentDetails_Sheet1.RowCount - 1 > intRow = False Then sprInvestmentDetails_Sheet1.Rows.Add(intRow, 1)
            ' DBNull values become empty strings, and Val of those adds 0 to the totals below.
            sprInvestmentDetails_Sheet1.Cells(intRow, 0).Value = IIf(IsDBNull(dt.Rows(intRow).Item("AssetNo")), "", dt.Rows(intRow).Item("AssetNo"))
            sprInvestmentDetails_Sheet1.Cells(intRow, 1).Value = IIf(IsDBNull(dt.Rows(intRow).Item("CapitalGain")), "", dt.Rows(intRow).Item("CapitalGain"))
            sprInvestmentDetails_Sheet1.Cells(intRow, 2).Value = IIf(IsDBNull(dt.Rows(intRow).Item("Investment")), "", dt.Rows(intRow).Item("Investment"))
            sprInvestmentDetails_Sheet1.Cells(intRow, 3).Value = IIf(IsDBNull(dt.Rows(intRow).Item("Exemption")), "", dt.Rows(intRow).Item("Exemption"))

            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(intRow, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(intRow, 3).Value)
        Next intRow
    End Sub
    Private Sub btnImprovement_Click(sender As System.Object, e As System.EventArgs) Handles btnImprovement.Click
        'Calculation Total Cost of Improvement and Total Cost of Improvement With Indexation
        dblTotalCostOfImprovement = 0
        dblTotalCostOfImprovementWithIndexation = 0
        Dim IsDBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
        grbInvestmentDetails.Visible = False
        Dim intRow As Integer
        Dim dr As DataRow
        ' The current asset's rows are deleted and then re-inserted. The Select uses the same
        ' filter, so it returns an empty table with the right schema to build new rows in. AssetNo
        ' is stored as intAssetNo + 1 because intAssetNo is the 0-based grid row.
        StrSql = "Delete from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = GetTable(StrSql)
        ' Every row up to NonEmptyRowCount is written, including blank rows in between, whose cost
        ' columns become 0 through Val.
        For intRow = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("AssetNo") = (intAssetNo + 1).ToString
            dr("ImprovementFY") = sprImprovement_Sheet1.Cells(intRow, 0).Text
            dr("ImprovementCost") = Val(sprImprovement_Sheet1.Cells(intRow, 1).Value)
            dblTotalCostOfImprovement = dblTotalCostOfImprovement + Val(sprImprovement_Sheet1.Cells(intRow, 1).Value)
            dr("ImprovementCostIndex") = Val(sprImprovement_Sheet1.Cells(intRow, 2).Value)
            dblTotalCostOfImprovementWithIndexation = dblTotalCostOfImprovementWithIndexation + Val(sprImprovement_Sheet1.Cells(intRow, 2).Value)
            dr("CostRate") = sprImprovement_Sheet1.Cells(intRow, 3).Text
            dt.Rows.Add(dr)
        Next intRow
        UpdateDataSet(StrSql, dt) 'Updating DataSet values to Database
        grbImprovement.Visible = False
        ' Column 9 of the asset row sets where the totals go. If it parses as a date on or after
        ' the literal cutoff, column 17 gets the unindexed total and column 36 the indexed one.
        ' Otherwise column 17 gets the indexed total. These values come from the text boxes kept
        ' by sprImprovement_Change, not from the dbl totals summed above.
        If IsDate((sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text)) = True Then
            If (CDate((sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text)) >= #7/23/2024#) Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 17).Value = Val(txtTotalImprovementCost.Text)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 36).Value = Val((txtTotalImprovement.Text)) 'Improvement With Index
            Else
                sprCapitalGain_Sheet1.Cells(intAssetNo, 17).Value = Val((txtTotalImprovement.Text))
            End If
        Else
            sprCapitalGain_Sheet1.Cells(intAssetNo, 17).Value = Val((txtTotalImprovement.Text))
        End If
        ' Recalculates the asset row as if column 15 had been edited.
        Call CapitalGainCalculation(intAssetNo, 15)
    End Sub
    Private Sub sprInvestmentDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestmentDetails.Advance
        If e.AdvanceNext = True Then
            With sprInvestmentDetails_Sheet1
                .Rows.Add(.RowCount, 1)
            End With
        End If
    End Sub
    Private Sub sprInvestmentDetails_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestmentDetails.ComboCloseUp
        ' Two Tab keystrokes go to whichever control has focus, so the cell focus moves on only
        ' while this spread is still focused.
        System.Windows.Forms.SendKeys.Send("{Tab}")
        System.Windows.Forms.SendKeys.Send("{Tab}")

    End Sub

    Private Sub SaveData()
        ' The grid is saved before the set-off values, which are read from sprCGSetOff, are
        ' written.
        Call SaveCapitalGain()
        dtTaxDetails.Clear()
        Dim strSetOffSet As String = ""
        ' For each head, a positive value in column 9 of its row is stored as is. Otherwise the
        ' negated row-9 value in that head's column is stored. For example, a zero at (1,9) and
        ' -5000 at (9,2) stores STCG111A=5000. The row/column pairs are STCG111A 1/2, STCG30 2/3,
        ' STCGOther 3/4, LTCG10 4/5, LTCG20 5/6, STCG20 6/7 and LTCG125 7/8.
        If Val(sprCGSetOff_Sheet1.Cells(1, 9).Value) > 0 Then
            strSetOffSet = "set STCG111A=" & Val(sprCGSetOff_Sheet1.Cells(1, 9).Value).ToString & ""
        Else
            strSetOffSet = "set STCG111A=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 2).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(6, 9).Value) > 0 Then
            strSetOffSet = strSetOffSet + ", STCG20=" & Val(sprCGSetOff_Sheet1.Cells(6, 9).Value).ToString & ""
        Else
            strSetOffSet = strSetOffSet + ", STCG20=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 7).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(7, 9).Value) > 0 Then
            strSetOffSet = strSetOffSet + ", LTCG125=" & Val(sprCGSetOff_Sheet1.Cells(7, 9).Value).ToString & ""
        Else
            strSetOffSet = strSetOffSet + ", LTCG125=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 8).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(2, 9).Value) > 0 Then
            strSetOffSet = strSetOffSet + ", STCG30=" & Val(sprCGSetOff_Sheet1.Cells(2, 9).Value).ToString & ""
        Else
            strSetOffSet = strSetOffSet + ", STCG30=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 3).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(3, 9).Value) > 0 Then
            strSetOffSet = strSetOffSet + ", STCGOther=" & Val(sprCGSetOff_Sheet1.Cells(3, 9).Value).ToString & ""
        Else
            strSetOffSet = strSetOffSet + ", STCGOther=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 4).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(4, 9).Value) > 0 Then
            strSetOffSet = strSetOffSet + ", LTCG10=" & Val(sprCGSetOff_Sheet1.Cells(4, 9).Value).ToString & ""
        Else
            strSetOffSet = strSetOffSet + ", LTCG10=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 5).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(5, 9).Value) > 0 Then
            strSetOffSet = strSetOffSet + ", LTCG20=" & Val(sprCGSetOff_Sheet1.Cells(5, 9).Value).ToString & ""
        Else
            strSetOffSet = strSetOffSet + ", LTCG20=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 6).Value)).ToString & ""
        End If
        ' AY is compared as a string. For same-length "YYYY-YY" values this orders by year, so
        ' "2023-24" >= "2022-23" is true.
        If strAY >= "2022-23" Then strSetOffSet = strSetOffSet + ", TaxBeforeDet=" & Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value).ToString & ""
        StrSql = "Update TaxDetails " & strSetOffSet & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' dtTaxDetails was cleared at the start, so it is reloaded here through strQsql to pick up
        ' the values just written.
        dtTaxDetails = GetTable(strQsql)
        Connect.UpdateIncHeads("CG")
        frmIncomeHead.chkCG.Checked = True
        ' Change tracking is reset only after all writes succeed, so a failure earlier leaves the
        ' form marked as changed.
        ResetChanges(FormChangedComponent1)
    End Sub
    Private Sub TsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        ' Saving always happens. If blnCntrl is set, the handler returns after saving and leaves
        ' this form visible.
        Call SaveData()
        blnNext = True
        If blnCntrl = True Then Exit Sub
        If frmIncomeHead.chkOS.Checked = True Then
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        Else
            frmDeduction.Show()
            frmDeduction.BringToFront()
        End If
        frmAssesseeIndex.Visible = False
        Me.Visible = False
        Exit Sub


    End Sub
    Private Sub TsbBack_Click(sender As System.Object, e As System.EventArgs) Handles TsbBack.Click

        ' Goes back to the first checked head in the order BP, HP, Salary, or to frmIncomeHead if
        ' none is checked. No data is saved on this path.
        If frmIncomeHead.chkBP.Checked Then
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf frmIncomeHead.chkHP.Checked Then
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf frmIncomeHead.chkSalary.Checked Then
            frmSalary.Show()
            frmSalary.BringToFront()
        Else
            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        End If
        blnBack = True

        Me.Visible = False
        Exit Sub
    End Sub

    Private Sub TsbHome_Click(sender As System.Object, e As System.EventArgs) Handles TsbHome.Click
        ' Returns to the index without saving.
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()

        Me.Visible = False
        Exit Sub

    End Sub
    ''' <summary>
    ''' One handler serves five buttons, and the sender is passed on so the shared routine can style
    ''' the button being hovered.
    ''' </summary>
    Private Sub btnDeemedCapital_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnDeemedCapital.MouseHover, btnDeemedOK.MouseHover, btnImprovement.MouseHover, btnInvestmentOk.MouseHover, btnInvestment.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnDeemedCapital_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnDeemedCapital.MouseLeave, btnDeemedOK.MouseLeave, btnImprovement.MouseLeave, btnInvestmentOk.MouseLeave, btnInvestment.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub sprImprovement_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImprovement.Advance
        If e.AdvanceNext = True Then
            With sprImprovement_Sheet1
                .Rows.Add(.RowCount, 1)
            End With
        End If
    End Sub
    Private Sub sprImprovement_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprImprovement.Change
        ' Both totals are zeroed before every branch. An edit to column 2 returns right after this
        ' reset.
        txtTotalImprovement.Text = 0
        txtTotalImprovementCost.Text = 0
        ' With blnRefreshImprovementDetails set, every row is recomputed, for example after the
        ' sale index changes. Otherwise only the edited row is recomputed and the totals are then
        ' summed again.
        If blnRefreshImprovementDetails = True Then
            For intRow As Int16 = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                If (Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) = "LTCG" And sprImprovement_Sheet1.Cells(intRow, 0).Value <> Nothing) Then
                    ' The indexed cost is cost / SearchCostIndex(FY) * intSaleIndex. For example,
                    ' cost 100000, FY index 200 and sale index 300 give 150000, and column 3 shows
                    ' "300 / 200". This applies only when the asset's column 26 reads "LTCG" and
                    ' the FY cell is set; otherwise column 2 copies the cost.
                    sprImprovement_Sheet1.Cells(intRow, 2).Value = Val(sprImprovement_Sheet1.Cells(intRow, 1).Value) / SearchCostIndex(
                            sprImprovement_Sheet1.Cells(intRow, 0).Text) * intSaleIndex

                    sprImprovement_Sheet1.Cells(intRow, 3).Value = intSaleIndex.ToString & " / " & SearchCostIndex(sprImprovement_Sheet1.Cells(intRow, 0).Text).ToString
                Else
                    sprImprovement_Sheet1.Cells(intRow, 2).Value = Val(sprImprovement_Sheet1.Cells(intRow, 1).Value)
                End If
                ' Math.Round runs on each running sum, so the totals are whole numbers. A half is
                ' rounded to the even neighbour, so 2.5 becomes 2.
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(intRow, 2).Value))
                txtTotalImprovementCost.Text = Math.Round(Val(txtTotalImprovementCost.Text) + Val(sprImprovement_Sheet1.Cells(intRow, 1).Value))
            Next
        Else
            If e.Column = 2 Then Exit Sub
            If (Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) = "LTCG" And sprImprovement_Sheet1.Cells(e.Row, 0).Value <> Nothing) Then
                sprImprovement_Sheet1.Cells(e.Row, 2).Value = Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value) / SearchCostIndex(
              sprImprovement_Sheet1.Cells(e.Row, 0).Text) * intSaleIndex

                sprImprovement_Sheet1.Cells(e.Row, 3).Value = intSaleIndex.ToString & " / " & SearchCostIndex(sprImprovement_Sheet1.Cells(e.Row, 0).Text).ToString
            Else
                sprImprovement_Sheet1.Cells(e.Row, 2).Value = Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value)
            End If
            For intRow As Int16 = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(intRow, 2).Value))
                txtTotalImprovementCost.Text = Math.Round(Val(txtTotalImprovementCost.Text) + Val(sprImprovement_Sheet1.Cells(intRow, 1).Value))
            Next
        End If
    End Sub
End Class
