' Backs a capital gains entry form built on spreadsheet grids, where each asset row of
' sprCapitalGain is recalculated as it is edited, and side panels hold exemption investments and
' improvement costs for one asset. Investment and improvement rows are read from and written to
' the CGExemption and CGImprovement tables, keyed by assessee, assessment year and a 1-based asset
' or row number. The improvement panel writes its totals back into the asset row and calls
' CapitalGainCalculation again. SaveData stores the assets, copies the set-off grid's figures into
' TaxDetails, and marks the CG income head before the toolbar moves to the next form.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Data.OleDb

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

#Region " Investment Details"
    Private Sub sprCapitalGain_Change(sender As Object, e As ChangeEventArgs) Handles sprCapitalGain.Change
        ' Changes raised while an Excel import is filling the grid are skipped, so the import is
        ' not recalculated cell by cell.
        If blnImportExcel Then Exit Sub
        ' The edited cell is recalculated before EnableImprovementDetails runs for that row, so
        ' that it sees the new values.
        CapitalGainCalculation(e.Row, e.Column, True)
        EnableImprovementDetails(e.Row)
    End Sub

    Private Sub chkMultipalExemption_CheckedChanged(sender As Object, e As EventArgs) Handles chkMultipalExemption.CheckedChanged
        ' Only this box clears chkLTCG20; checking chkLTCG20 does not clear this box here.
        If chkMultipalExemption.Checked = True Then
            chkLTCG20.Checked = False
        End If
    End Sub

    Private Sub sprInvestment_Advance(sender As Object, e As AdvanceEventArgs) Handles sprInvestment.Advance
        If e.AdvanceNext = True Then
            ' Each advance past a cell adds a row to the grid, so the user can keep entering rows
            ' without running out.
            sprInvestment_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprInvestment_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprInvestment.ButtonClicked
        grbInvestmentDetails.Visible = True
        grbInvestmentDetails.Location = New Point(234, 451)
        grbInvestmentDetails.Size = New Point(500, 194)
        grbInvestmentDetails.BringToFront()

        Dim ctCld As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The array is sized from the count of non-empty asset rows. Row 0 of sprCapitalGain is
        ' never offered, so slots stay Nothing where a row's first cell is blank.
        Dim strType(sprCapitalGain_Sheet1.NonEmptyRowCount - 1) As String
        Dim i As Integer

        ' The exemption serial number is the grid row plus one, so it is 1-based, matching the
        ' Srno saved in CGExemption.
        intExemptionSrNo = sprInvestment_Sheet1.ActiveRowIndex + 1

        ctCld.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ctCld.Editable = False
        ctCld.MaxDrop = 15
        ' Each list entry is the asset row's index as text. For example, with asset rows 1 to 3
        ' filled, the combo offers "1", "2" and "3".
        For i = 1 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(i, 0).Text <> "" Then
                strType(i - 1) = i.ToString
            End If
        Next
        ctCld.Items = strType
        sprInvestmentDetails_Sheet1.Columns(0).CellType = ctCld

        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0

        Dim dtInvestment As DataTable = New DataTable
        StrSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        dtInvestment = GetTable(StrSql)
        For i = 0 To dtInvestment.Rows.Count - 1
            ' A row is added only when i reaches the last grid row, so one spare row always stays
            ' below the loaded data.
            If sprInvestmentDetails_Sheet1.RowCount - 1 <= i Then
                sprInvestmentDetails_Sheet1.Rows.Add(i, 1)
            End If
            ' DBNull fields are shown as empty cells, and Val later counts them as 0 in the
            ' totals.
            sprInvestmentDetails_Sheet1.Cells(i, 0).Value = IIf(IsDBNull(dtInvestment.Rows(i).Item("AssetNo")), "", dtInvestment.Rows(i).Item("AssetNo"))
            sprInvestmentDetails_Sheet1.Cells(i, 1).Value = IIf(IsDBNull(dtInvestment.Rows(i).Item("CapitalGain")), "", dtInvestment.Rows(i).Item("CapitalGain"))
            sprInvestmentDetails_Sheet1.Cells(i, 2).Value = IIf(IsDBNull(dtInvestment.Rows(i).Item("Investment")), "", dtInvestment.Rows(i).Item("Investment"))
            sprInvestmentDetails_Sheet1.Cells(i, 3).Value = IIf(IsDBNull(dtInvestment.Rows(i).Item("Exemption")), "", dtInvestment.Rows(i).Item("Exemption"))

            ' The totals are rebuilt from zero as the rows load, so they hold the stored rows'
            ' sums when the panel opens.
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
        Next

    End Sub

#End Region

#Region " CG Improvement Details"
    Private Sub btnImprovement_Click(sender As Object, e As EventArgs) Handles btnImprovement.Click
        Dim drNew As DataRow
        Dim i As Integer
        Dim dtImp As DataTable
        Dim btnImp As New FarPoint.Win.Spread.CellType.ButtonCellType

        ' The improvement totals are reset so that only the rows in the grid now are summed.
        dblTotalCostOfImprovement = 0
        dblTotalCostOfImprovementWithIndexation = 0

        grbInvestmentDetails.Visible = False

        ' The stored rows for this asset are deleted first, and the grid is then saved as the full
        ' new set. AssetNo is stored 1-based, one more than the grid row in intAssetNo.
        StrSql = "Delete from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        ' After the delete, this select returns no rows. It supplies the CGImprovement columns for
        ' the new rows and the command that UpdateDataSet uses to write them.
        StrSql = "Select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
        dtImp = GetTable(StrSql)
        For i = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
            drNew = dtImp.NewRow
            drNew("AssesseeNo") = intAssesseeNo.ToString
            drNew("AY") = strAY
            drNew("AssetNo") = (intAssetNo + 1).ToString
            drNew("ImprovementFY") = sprImprovement_Sheet1.Cells(i, 0).Text
            drNew("ImprovementCost") = Val(sprImprovement_Sheet1.Cells(i, 1).Value)
            dblTotalCostOfImprovement += Val(sprImprovement_Sheet1.Cells(i, 1).Value)
            drNew("ImprovementCostIndex") = Val(sprImprovement_Sheet1.Cells(i, 2).Value)
            dblTotalCostOfImprovementWithIndexation += Val(sprImprovement_Sheet1.Cells(i, 2).Value)
            drNew("CostRate") = sprImprovement_Sheet1.Cells(i, 3).Text
            dtImp.Rows.Add(drNew)
        Next
        UpdateDataSet(StrSql, dtImp)

        grbImprovement.Visible = False

        ' When the date in column 9 is on or after the fixed cutoff, the plain cost goes to column
        ' 17 and the indexed cost to column 36. For other dates, and when the cell holds no date,
        ' column 17 takes the indexed total.
        If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
            If CDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) >= New Date(2024, 7, 23) Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 17).Value = Val(txtTotalImprovementCost.Text)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 36).Value = Val(txtTotalImprovement.Text) 'indexation
            Else
                sprCapitalGain_Sheet1.Cells(intAssetNo, 17).Value = Val(txtTotalImprovement.Text) 'indexation
            End If
        Else
            sprCapitalGain_Sheet1.Cells(intAssetNo, 17).Value = Val(txtTotalImprovement.Text) 'indexation
        End If

        ' The asset row is recalculated, starting from column 15, so the new improvement cost
        ' reaches the gain.
        CapitalGainCalculation(intAssetNo, 15, False)
    End Sub

    Private Sub sprInvestmentDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles sprInvestmentDetails.Advance
        If e.AdvanceNext = True Then
            sprInvestmentDetails_Sheet1.Rows.Add(sprInvestmentDetails_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprInvestmentDetails_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprInvestmentDetails.ComboCloseUp
        ' Two tabs after the combo closes move focus two cells on, past the capital gain column to
        ' the investment column.
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
    End Sub

#End Region

#Region "Screen Events"

    Private Sub SaveData()
        Dim strCGDetails As String = ""
        ' The asset rows are saved before TaxDetails is built from the set-off grid.
        SaveCapitalGain()
        dtTaxDetails.Clear()
        ' Each category follows the same rule. The column 9 amount is used if it is positive;
        ' otherwise the row 9 figure in that category's column is negated. For example,
        ' Cells(1,9)=0 and Cells(9,2)=5000 give STCG111A=-5000.
        If Val(sprCGSetOff_Sheet1.Cells(1, 9).Value) > 0 Then
            strCGDetails = "set STCG111A=" & Val(sprCGSetOff_Sheet1.Cells(1, 9).Value).ToString & ""
        Else
            strCGDetails = "set STCG111A=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 2).Value)).ToString & ""
        End If

        If Val(sprCGSetOff_Sheet1.Cells(6, 9).Value) > 0 Then
            strCGDetails = strCGDetails & ", STCG20=" & Val(sprCGSetOff_Sheet1.Cells(6, 9).Value).ToString & ""
        Else
            strCGDetails = strCGDetails & ", STCG20=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 7).Value)).ToString & ""
        End If

        If Val(sprCGSetOff_Sheet1.Cells(7, 9).Value) > 0 Then
            strCGDetails = strCGDetails & ", LTCG125=" & Val(sprCGSetOff_Sheet1.Cells(7, 9).Value).ToString & ""
        Else
            strCGDetails = strCGDetails & ", LTCG125=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 8).Value)).ToString & ""
        End If

        If Val(sprCGSetOff_Sheet1.Cells(2, 9).Value) > 0 Then
            strCGDetails = strCGDetails & ", STCG30=" & Val(sprCGSetOff_Sheet1.Cells(2, 9).Value).ToString & ""
        Else
            strCGDetails = strCGDetails & ", STCG30=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 3).Value)).ToString & ""
        End If

        If Val(sprCGSetOff_Sheet1.Cells(3, 9).Value) > 0 Then
            strCGDetails = strCGDetails & ", STCGOther=" & Val(sprCGSetOff_Sheet1.Cells(3, 9).Value).ToString & ""
        Else
            strCGDetails = strCGDetails & ", STCGOther=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 4).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(4, 9).Value) > 0 Then
            strCGDetails = strCGDetails & ", LTCG10=" & Val(sprCGSetOff_Sheet1.Cells(4, 9).Value).ToString & ""
        Else
            strCGDetails = strCGDetails & ", LTCG10=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 5).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(5, 9).Value) > 0 Then
            strCGDetails = strCGDetails & ", LTCG20=" & Val(sprCGSetOff_Sheet1.Cells(5, 9).Value).ToString & ""
        Else
            strCGDetails = strCGDetails & ", LTCG20=" & (-Val(sprCGSetOff_Sheet1.Cells(9, 6).Value)).ToString & ""
        End If

        ' The year strings share one fixed-width "YYYY-YY" layout, so the text comparison orders
        ' them as years; earlier years do not set TaxBeforeDet.
        If strAY >= "2022-23" Then
            strCGDetails = strCGDetails & ", TaxBeforeDet=" & Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value).ToString & ""
        End If

        StrSql = "Update TaxDetails " & strCGDetails & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' dtTaxDetails is reloaded with strQsql after the update, so later forms read the values
        ' just written.
        dtTaxDetails = GetTable(strQsql)
        UpdateIncHeads("CG")

        ' The CG income head is marked as filled, and the form's change tracking is reset so the
        ' saved state counts as unchanged.
        frmIncomeHead.chkCG.Checked = True
        ResetChanges(FormChangedComponent1)
    End Sub

    Private Sub TsbNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbNext.Click

        ' The data is saved before the blnCntrl check, so it is saved even when the form stays
        ' open.
        SaveData()
        blnNext = True
        If blnCntrl Then Exit Sub
        ' The next form is Other Sources when that head is ticked, and Deductions otherwise.
        If frmIncomeHead.chkOS.Checked = True Then
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        Else
            frmDeduction.Show()
            frmDeduction.BringToFront()
        End If
        frmAssesseeIndex.Visible = False
        Me.Visible = False

    End Sub

    Private Sub TsbBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbBack.Click
        ' Back goes to the nearest earlier ticked income head, checked in the order business,
        ' house property, salary, and to the income head list if none is ticked. Nothing is saved
        ' on this path.
        If frmIncomeHead.chkBP.Checked = True Then
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf frmIncomeHead.chkHP.Checked = True Then
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf frmIncomeHead.chkSalary.Checked = True Then
            frmSalary.Show()
            frmSalary.BringToFront()
        Else
            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        End If
        blnBack = True
        Me.Visible = False
    End Sub

    Private Sub TsbHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbHome.Click
        ' Home shows the assessee index without saving.
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' All five panel buttons share one hover and leave styling through MouseHoverEvent and
    ''' MouseLeaveEvent.
    ''' </summary>
    Private Sub btnDeemedCapital_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvestment.MouseHover, btnInvestmentOk.MouseHover, btnImprovement.MouseHover, btnDeemedCapital.MouseHover, btnDeemedOK.MouseHover
        Dim btn As Button = CType(sender, Button)
        MouseHoverEvent(btn)
    End Sub

    Private Sub btnDeemedCapital_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvestment.MouseLeave, btnInvestmentOk.MouseLeave, btnImprovement.MouseLeave, btnDeemedCapital.MouseLeave, btnDeemedOK.MouseLeave
        Dim btn As Button = CType(sender, Button)
        MouseLeaveEvent(btn)
    End Sub

    Private Sub sprImprovement_Advance(sender As Object, e As AdvanceEventArgs) Handles sprImprovement.Advance
        If e.AdvanceNext = True Then
            sprImprovement_Sheet1.Rows.Add(sprImprovement_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprImprovement_Change(sender As Object, e As ChangeEventArgs) Handles sprImprovement.Change
        Dim i As Int16

        ' The totals are reset and summed again over every non-empty row on each change, so rows
        ' deleted earlier drop out of them.
        txtTotalImprovement.Text = 0
        txtTotalImprovementCost.Text = 0

        ' With blnRefreshImprovementDetails set, every row's indexed cost is recalculated, as when
        ' the sale index has changed. Otherwise only the edited row is recalculated.
        If blnRefreshImprovementDetails = True Then
            For i = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) = "LTCG" And sprImprovement_Sheet1.Cells(i, 0).Value <> Nothing Then
                    ' For an LTCG asset, the indexed cost is the cost divided by the cost index
                    ' for that row's year, times intSaleIndex. For example, 100000 / 200 * 300
                    ' gives 150000, and column 3 shows "300 / 200". Rows with no year, and
                    ' non-LTCG assets, keep the plain cost.
                    sprImprovement_Sheet1.Cells(i, 2).Value = (Val(sprImprovement_Sheet1.Cells(i, 1).Value) / SearchCostIndex(sprImprovement_Sheet1.Cells(i, 0).Text)) * intSaleIndex
                    sprImprovement_Sheet1.Cells(i, 3).Value = intSaleIndex.ToString & " / " & SearchCostIndex(sprImprovement_Sheet1.Cells(i, 0).Text).ToString
                Else
                    sprImprovement_Sheet1.Cells(i, 2).Value = Val(sprImprovement_Sheet1.Cells(i, 1).Value)
                End If
                ' Each step of the running sum is rounded, so the total is a sum of rounded
                ' partial sums.
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(i, 2).Value))
                txtTotalImprovementCost.Text = Math.Round(Val(txtTotalImprovementCost.Text) + Val(sprImprovement_Sheet1.Cells(i, 1).Value))
            Next
        Else
            ' An edit to the indexed cost column itself is left as typed, and the totals are not
            ' recalculated.
            If e.Column = 2 Then Exit Sub
            If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) = "LTCG" And sprImprovement_Sheet1.Cells(e.Row, 0).Value <> Nothing Then
                sprImprovement_Sheet1.Cells(e.Row, 2).Value = (Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value) / SearchCostIndex(sprImprovement_Sheet1.Cells(e.Row, 0).Text)) * intSaleIndex
                sprImprovement_Sheet1.Cells(e.Row, 3).Value = intSaleIndex.ToString & " / " & SearchCostIndex(sprImprovement_Sheet1.Cells(e.Row, 0).Text).ToString
            Else
                sprImprovement_Sheet1.Cells(e.Row, 2).Value = Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value)
            End If
            For i = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(i, 2).Value))
                txtTotalImprovementCost.Text = Math.Round(Val(txtTotalImprovementCost.Text) + Val(sprImprovement_Sheet1.Cells(i, 1).Value))
            Next
        End If
    End Sub

#End Region

End Class
