' Handles the capital gains entry form, whose data sits in FarPoint Spread grids. Edits to the
' main asset grid trigger recalculation. The improvement and investment grids compute indexed
' improvement cost and exemption amounts, which go back into the main grid or into total text
' boxes. SaveData persists the capital gains, writes the set-off results into the TaxDetails row
' for the assessee and year, then marks the CG income head. Form-level state ties the handlers
' together: intAssetNo must hold the edited asset's grid row before the improvement and investment
' handlers run, and intSaleIndex must already hold the sale-year index.
Imports System
Imports FarPoint
Imports System.Data.OleDb
Imports System.IO.File
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.CellType
Imports excel = Microsoft.Office.Interop.Excel
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While blnImportExcel is set, per-cell recalculation is skipped so bulk loading does not
    ''' trigger it. Otherwise the changed cell's row is recalculated first, and only then is
    ''' EnableImprovementDetails called for that same row.
    ''' </summary>
    Private Sub sprCapitalGain_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGain.Change
        If blnImportExcel = True Then Exit Sub
        CapitalGainCalculation(e.Row, e.Column)
        EnableImprovementDetails(e.Row)
    End Sub

    ''' <summary>
    ''' Ticking chkMultipalExemption clears chkLTCG20, but nothing here clears chkMultipalExemption
    ''' when chkLTCG20 is ticked.
    ''' </summary>
    Private Sub chkMultipalExemption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultipalExemption.CheckedChanged
        If chkMultipalExemption.Checked = True Then
            chkLTCG20.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Adds a row when the user advances past the last cell, so entry can continue without a manual
    ''' insert.
    ''' </summary>
    Private Sub sprInvestment_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestment.Advance
        If e.AdvanceNext = True Then
            sprInvestment_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Opens the investment-details panel for the active investment row, fills its asset-number
    ''' dropdown and loads that row's saved exemption records.
    ''' </summary>
    Private Sub sprInvestment_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ButtonClicked
        grbInvestmentDetails.Visible = True
        grbInvestmentDetails.Location = New System.Drawing.Point(234, 451)
        grbInvestmentDetails.Size = New Drawing.Point(500, 194)
        grbInvestmentDetails.BringToFront()
        Dim typeCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' Dim with upper bound NonEmptyRowCount - 1 gives NonEmptyRowCount slots, and the loop
        ' fills slot i-1 with "i". With 4 non-empty rows, slots 0..2 get "1","2","3", the last
        ' slot stays Nothing, and grid row 0 is never listed.
        Dim strComboList(sprCapitalGain_Sheet1.NonEmptyRowCount - 1) As String
        Dim i As Int32
        Dim dtCGExemption As DataTable

        ' The serial number is 1-based (active row 0 gives Srno 1) and is the key used in the
        ' CGExemption query below.
        intExemptionSrNo = sprInvestment_Sheet1.ActiveRowIndex + 1
        typeCombo.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        typeCombo.Editable = False

        typeCombo.MaxDrop = 15

        For i = 1 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(i, 0).Text <> "" Then
                strComboList(i - 1) = i.ToString
            End If
        Next
        typeCombo.Items = strComboList
        sprInvestmentDetails_Sheet1.Columns(0).CellType = typeCombo

        ' Both totals restart at zero, because the loop below accumulates into them through Val on
        ' their current text.
        txtTotalInvestment.Text = CStr(0)
        txtTotalExemption.Text = CStr(0)
        dtCGExemption = New DataTable
        StrSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        dtCGExemption = GetTable(StrSql)
        For i = 0 To dtCGExemption.Rows.Count - 1
            ' A row is inserted whenever the sheet has no row beyond index i, so there is always
            ' room for record i.
            If sprInvestmentDetails_Sheet1.RowCount - 1 <= i Then
                sprInvestmentDetails_Sheet1.Rows.Add(i, 1)
            End If
            ' Database nulls become empty strings, which Val in the totals below reads as 0.
            sprInvestmentDetails_Sheet1.Cells(i, 0).Value = IIf(IsDBNull(dtCGExemption.Rows(i).Item("AssetNo")), "", dtCGExemption.Rows(i).Item("AssetNo"))
            sprInvestmentDetails_Sheet1.Cells(i, 1).Value = IIf(IsDBNull(dtCGExemption.Rows(i).Item("CapitalGain")), "", dtCGExemption.Rows(i).Item("CapitalGain"))
            sprInvestmentDetails_Sheet1.Cells(i, 2).Value = IIf(IsDBNull(dtCGExemption.Rows(i).Item("Investment")), "", dtCGExemption.Rows(i).Item("Investment"))
            sprInvestmentDetails_Sheet1.Cells(i, 3).Value = IIf(IsDBNull(dtCGExemption.Rows(i).Item("Exemption")), "", dtCGExemption.Rows(i).Item("Exemption"))
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Saves the improvement grid for the current asset by deleting its stored rows and reinserting
    ''' the grid contents, then copies the total into the main grid and recalculates.
    ''' </summary>
    Private Sub btnImprovement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprovement.Click
        Dim typButton As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dR As DataRow
        Dim i As Integer
        Dim dTableImpDetail As DataTable

        grbInvestmentDetails.Visible = False

        ' The table's AssetNo is 1-based (intAssetNo + 1), while intAssetNo itself is the 0-based
        ' grid row.
        StrSql = "Delete from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        ' After the delete this query returns an empty table that still carries the schema, used
        ' both for NewRow and as the target of UpdateDataSet.
        StrSql = "Select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
        dTableImpDetail = GetTable(StrSql)
        ' Only rows up to the last non-empty one are saved; blank rows in between are still
        ' written.
        For i = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
            dR = dTableImpDetail.NewRow
            dR("AssesseeNo") = intAssesseeNo.ToString
            dR("AY") = strAY
            dR("AssetNo") = (intAssetNo + 1).ToString
            dR("ImprovementFY") = sprImprovement_Sheet1.Cells(i, 0).Text
            dR("ImprovementCost") = Val(sprImprovement_Sheet1.Cells(i, 1).Value)
            dR("ImprovementCostIndex") = Val(sprImprovement_Sheet1.Cells(i, 2).Value)
            dR("CostRate") = sprImprovement_Sheet1.Cells(i, 3).Text
            dTableImpDetail.Rows.Add(dR)
        Next
        UpdateDataSet(StrSql, dTableImpDetail)

        grbImprovement.Visible = False
        ' The improvement total goes into column 17, and recalculation is then called with column
        ' 15 as the changed column.
        sprCapitalGain_Sheet1.Cells(intAssetNo, 17).Value = Val(txtTotalImprovement.Text)
        CapitalGainCalculation(intAssetNo, 15)
    End Sub

    ''' <summary>
    ''' Appends a row at the end of the details grid when the user advances past the last cell.
    ''' </summary>
    Private Sub sprInvestmentDetails_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestmentDetails.Advance
        If e.AdvanceNext = True Then
            sprInvestmentDetails_Sheet1.Rows.Add(sprInvestmentDetails_Sheet1.RowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' After an asset number is picked from the dropdown, two Tab keystrokes move focus two cells
    ''' to the right.
    ''' </summary>
    Private Sub sprInvestmentDetails_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestmentDetails.ComboCloseUp
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Saves capital gains, then writes the set-off results into TaxDetails and reloads that table.
    ''' dtTaxDetails is cleared first and refilled from strQsql only after the update has run.
    ''' </summary>
    Private Sub SaveData()
        Dim strUpdateTaxDetails As String
        SaveCapitalGain()
        dtTaxDetails.Clear()

        strUpdateTaxDetails = ""
        ' Rows 1 to 5 of the set-off grid map to STCG111A, STCG30, STCGOther, LTCG10 and LTCG20. A
        ' positive column-7 value is stored as is. Otherwise the value in row 7 at column 2..6 is
        ' negated, so if row 7 column 2 holds 5000, STCG111A becomes -5000.
        If Val(sprCGSetOff_Sheet1.Cells(1, 7).Value) > 0 Then
            strUpdateTaxDetails = "set STCG111A=" & Val(sprCGSetOff_Sheet1.Cells(1, 7).Value).ToString & ""
        Else
            strUpdateTaxDetails = "set STCG111A=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 2).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(2, 7).Value) > 0 Then
            strUpdateTaxDetails = strUpdateTaxDetails & ", STCG30=" & Val(sprCGSetOff_Sheet1.Cells(2, 7).Value).ToString & ""
        Else
            strUpdateTaxDetails = strUpdateTaxDetails & ", STCG30=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 3).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(3, 7).Value) > 0 Then
            strUpdateTaxDetails = strUpdateTaxDetails & ", STCGOther=" & Val(sprCGSetOff_Sheet1.Cells(3, 7).Value).ToString & ""
        Else
            strUpdateTaxDetails = strUpdateTaxDetails & ", STCGOther=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 4).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
            strUpdateTaxDetails = strUpdateTaxDetails & ", LTCG10=" & Val(sprCGSetOff_Sheet1.Cells(4, 7).Value).ToString & ""
        Else
            strUpdateTaxDetails = strUpdateTaxDetails & ", LTCG10=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 5).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
            strUpdateTaxDetails = strUpdateTaxDetails & ", LTCG20=" & Val(sprCGSetOff_Sheet1.Cells(5, 7).Value).ToString & ""
        Else
            strUpdateTaxDetails = strUpdateTaxDetails & ", LTCG20=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 6).Value)).ToString & ""
        End If
        ' The assessment year is compared as text, which orders correctly for the fixed "YYYY-YY"
        ' form; "2023-24" >= "2022-23" is true.
        If strAY >= "2022-23" Then
            strUpdateTaxDetails = strUpdateTaxDetails & ", TaxBeforeDet=" & Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value).ToString & ""
        End If
        ' All column assignments built above go out in a single UPDATE for this assessee and year.
        StrSql = "Update TaxDetails " & strUpdateTaxDetails & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        dtTaxDetails = GetTable(strQsql)

        UpdateIncHeads("CG")
        frmIncomeHead.chkCG.Checked = True

        ' Resets the change tracking, so the form no longer counts as modified after a save.
        ResetChanges(FormChangedComponent1)
    End Sub

    ''' <summary>
    ''' Always saves before navigating. blnNext is set even when blnCntrl stops the navigation that
    ''' follows.
    ''' </summary>
    Private Sub TsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        SaveData()
        blnNext = True
        If blnCntrl = True Then
            Exit Sub
        End If
        ' The next form depends on whether the Other Source head is ticked; if not, it goes to
        ' deductions.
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

    ''' <summary>
    ''' Goes back without saving, checking the Business, House Property and Salary heads in that
    ''' order before falling back to the income head form.
    ''' </summary>
    Private Sub TsbBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbBack.Click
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

    ''' <summary>
    ''' Returns to the assessee index without saving.
    ''' </summary>
    Private Sub TsbHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbHome.Click
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' One handler serves hover for all five listed buttons and passes the sender cast to Button.
    ''' </summary>
    Private Sub btnDeemedCapital_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnImprovement.MouseHover, btnInvestmentOk.MouseHover, btnDeemedOK.MouseHover, btnInvestment.MouseHover, _
        btnDeemedCapital.MouseHover

        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnDeemedCapital_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnImprovement.MouseLeave, btnInvestmentOk.MouseLeave, btnDeemedOK.MouseLeave, btnInvestment.MouseLeave, _
        btnDeemedCapital.MouseLeave

        MouseLeaveEvent(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' Appends a row at the end of the improvement grid on advance.
    ''' </summary>
    Private Sub sprImprovement_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImprovement.Advance
        If e.AdvanceNext = True Then
            sprImprovement_Sheet1.Rows.Add(sprImprovement_Sheet1.RowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the indexed cost for the edited improvement row and re-totals the whole grid.
    ''' </summary>
    Private Sub sprImprovement_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprImprovement.Change
        Dim iCount As Short

        ' Column 2 holds the computed indexed cost, so edits there are not recomputed.
        If e.Column = 2 Then Exit Sub

        ' Indexing applies only when the current asset row is typed "LTCG" and the row's year cell
        ' is filled. Example: cost 100000, year index 200 and intSaleIndex 300 give 150000, and
        ' column 3 shows "300 / 200".
        If (Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) = "LTCG") And sprImprovement_Sheet1.Cells(e.Row, 0).Value <> Nothing Then
            sprImprovement_Sheet1.Cells(e.Row, 2).Value = (Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value) / SearchCostIndex(CStr(sprImprovement_Sheet1.Cells(e.Row, 0).Text))) * intSaleIndex
            sprImprovement_Sheet1.Cells(e.Row, 3).Value = intSaleIndex.ToString & " / " & SearchCostIndex(CStr(sprImprovement_Sheet1.Cells(e.Row, 0).Text)).ToString
        Else
            ' Without indexing, the indexed cost equals the plain cost.
            sprImprovement_Sheet1.Cells(e.Row, 2).Value = Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value)
        End If
        txtTotalImprovement.Text = CStr(0)
        For iCount = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
            ' The running total is rounded at each step, not just once at the end.
            txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(iCount, 2).Value))
        Next
    End Sub

    ''' <summary>
    ''' Computes the exemption amount in column 5 for the edited investment row from a pool of gains
    ''' chosen by the checkboxes, then re-totals column 5 into txtTotalCGExempt.
    ''' </summary>
    Private Sub sprInvestment_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestment.Change
        Dim dTotacgLTCG, dTotSaleLTCG, dTotExpenseOnSaleLTCG As Double   ''Bug_23037
        Dim dInvestmentCost, dActualCapitalGain, dIndexCG As Double
        Dim iCount As Short

        ' An edit to column 5 itself skips the recomputation, but the total below is still
        ' refreshed.
        If e.Column <> 5 Then
            'Bug_44591 start
            If e.Column = 0 Or e.Column = 1 Then
                CheckAllowableExemption(1, e.Row)
            End If
            'Bug_44591 End

            If chkMultipalExemption.Checked = True And chkMultipalExemption.Visible = True Then

                ' This pool covers rows with rate 10 in column 27, type "LTCG" and -1 in column 2,
                ' leaving out the named debt-fund description. It sums gain (column 21), sale
                ' price (column 7) and expenses (column 15).
                For iCount = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    If Val(sprCapitalGain_Sheet1.Cells(iCount, 27).Value) = 10 And sprCapitalGain_Sheet1.Cells(iCount, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(iCount, 2).Value) = -1 And sprCapitalGain_Sheet1.Cells(iCount, 0).Text <> "Units of Debts Oriented Mutual Fund" Then
                        dTotacgLTCG = dTotacgLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 21).Value)
                        dTotSaleLTCG = dTotSaleLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 7).Value)
                        dTotExpenseOnSaleLTCG = dTotExpenseOnSaleLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 15).Value)
                    End If
                Next
                dInvestmentCost = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dTotacgLTCG
                lblInvestCost.Text = "Sale Price (" & dTotSaleLTCG.ToString & ") Capital Gain (" & dTotacgLTCG.ToString & ") Expenses (" & dTotExpenseOnSaleLTCG.ToString & ")"


            ElseIf chkLTCG10.Checked = True And chkLTCG10.Visible = True Then ''Bug_23037
                ' This pool also uses rate 10 and "LTCG", but takes the rows whose column 2 is not
                ' -1.
                For iCount = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    If Val(sprCapitalGain_Sheet1.Cells(iCount, 27).Value) = 10 And sprCapitalGain_Sheet1.Cells(iCount, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(iCount, 2).Value) <> -1 Then
                        dTotacgLTCG = dTotacgLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 21).Value)
                        dTotSaleLTCG = dTotSaleLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 7).Value)
                        dTotExpenseOnSaleLTCG = dTotExpenseOnSaleLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 15).Value)
                    End If
                Next
                dInvestmentCost = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dTotacgLTCG
                lblInvestCost.Text = "Sale Price (" & dTotSaleLTCG.ToString & ") Capital Gain (" & dTotacgLTCG.ToString & ") Expenses (" & dTotExpenseOnSaleLTCG.ToString & ")"

            ElseIf chkLTCG20.Checked = True And chkLTCG20.Visible = True Then
                ' This pool is the same as the previous one but uses rate 20.
                For iCount = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    If Val(sprCapitalGain_Sheet1.Cells(iCount, 27).Value) = 20 And sprCapitalGain_Sheet1.Cells(iCount, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(iCount, 2).Value) <> -1 Then
                        dTotacgLTCG = dTotacgLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 21).Value)
                        dTotSaleLTCG = dTotSaleLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 7).Value)
                        dTotExpenseOnSaleLTCG = dTotExpenseOnSaleLTCG + Val(sprCapitalGain_Sheet1.Cells(iCount, 15).Value)
                    End If
                Next
                dInvestmentCost = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dTotacgLTCG
                lblInvestCost.Text = "Sale Price (" & dTotSaleLTCG.ToString & ") Capital Gain (" & dTotacgLTCG.ToString & ") Expenses (" & dTotExpenseOnSaleLTCG.ToString & ")"

                ''Bug_23037
            Else
                ' When no pool is chosen, only the asset at intAssetNo is used. If its sale cell
                ' is a button cell, column 20 is added to the gain. dIndexCG is set only in this
                ' branch and stays 0 in the pooled ones.
                dTotacgLTCG = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value)
                If TypeOf sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                    dTotacgLTCG = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value) + Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                End If
                dTotSaleLTCG = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value)
                dTotExpenseOnSaleLTCG = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 15).Value)
                dIndexCG = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                dInvestmentCost = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
            End If

            ' The exemption section is read as text from column 1.
            Select Case sprInvestment_Sheet1.Cells(e.Row, 1).Text
                Case "54"
                    ' The exemption is the smaller of the investment and the gain.
                    dActualCapitalGain = IIf(dInvestmentCost < dTotacgLTCG, dInvestmentCost, dTotacgLTCG)
                    If strAY >= "2024-25" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then    ' Deduction u/s 54 is restricted  to maximum Rs.10cr for the year.
                        If dActualCapitalGain > 100000000 Then
                            dActualCapitalGain = 100000000                       ' Max Deduction U/s 54 will be allowed upto 10cr.
                        End If
                    End If
                Case "54F"
                    ' A zero index is replaced by 1, so in the pooled branches the divisor is just
                    ' net sale price. Example: gain 400000, sale 1000000, expenses 0, investment
                    ' 500000 gives 0.4 × 500000 = 200000, then capped at the investment.
                    If dIndexCG = 0 Then dIndexCG = 1
                    dActualCapitalGain = Math.Round(dTotacgLTCG / ((dTotSaleLTCG - dTotExpenseOnSaleLTCG) * dIndexCG) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                    If dActualCapitalGain >= Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value) Then dActualCapitalGain = CDbl(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                    dActualCapitalGain = IIf(dInvestmentCost < dActualCapitalGain, dInvestmentCost, dActualCapitalGain)

                    If strAY >= "2024-25" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then    ' Deduction u/s 54F is restricted  to maximum Rs.10cr for the year.
                        If dActualCapitalGain > 100000000 Then
                            dActualCapitalGain = 100000000                       ' Max Deduction U/s 54 will be allowed upto 10cr.
                        End If
                    End If
                Case "54EC"
                    ' The exemption is the smaller of gain and investment, and then the cap below
                    ' is applied.
                    dActualCapitalGain = IIf(dTotacgLTCG < dInvestmentCost, dTotacgLTCG, dInvestmentCost)
                    If dActualCapitalGain > 5000000 Then
                        ' The deduction under section 54EC is restricted to Rs.50 lakhs for the year.
                        dActualCapitalGain = 5000000
                    End If
                ' Any other section uses the plain smaller of investment and gain, with no cap.
                Case Else
                    dActualCapitalGain = IIf(dInvestmentCost < dTotacgLTCG, dInvestmentCost, dTotacgLTCG)
            End Select
            ' Negative results are stored as 0, and the value is rounded to a whole number.
            sprInvestment_Sheet1.Cells(e.Row, 5).Value = Math.Round(IIf(dActualCapitalGain < 0, 0, dActualCapitalGain))
        End If

        ' The total is rebuilt over all non-empty rows after every change, not adjusted by the
        ' difference.
        txtTotalCGExempt.Text = CStr(0)
        For iCount = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(iCount, 5).Value)
        Next
    End Sub

End Class
