' Keeps a capital gain form's grids, exemption panels and saved tables in step: grid Change events
' recompute per-asset gains, indexed improvement costs and allowed exemption amounts, and buttons
' write those figures to the CGImprovement and TaxDetails tables through Connect. The shared
' fields intAssetNo, intAssesseeNo, strAY and intSaleIndex choose which asset row, assessee and
' year each calculation and query uses, and StrSql is reused as the scratch query text. Saving
' runs SaveCapitalGain first, then updates TaxDetails from the set-off sheet, then refreshes the
' income heads. The toolbar buttons hide this form and open the next or previous form, chosen by
' which income head boxes are ticked.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.TipAppearance
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.DefaultSpanModel
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports Microsoft.Office

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Private Sub sprCapitalGain_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGain.Change
        ' While blnImportExcel is True, bulk writes from an import do not trigger a recalculation
        ' for every cell; otherwise the changed row is recalculated before its improvement details
        ' are refreshed.
        If blnImportExcel = True Then Exit Sub
        CapitalGainCalculation(e.Row, e.Column)
        EnableImprovementDetails(e.Row)
    End Sub

    Private Sub chkMultipalExemption_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMultipalExemption.CheckedChanged

    End Sub

    Private Sub sprInvestment_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestment.Advance
        ' Pressing advance past the last cell adds one row to the investment sheet, so entry can
        ' carry on downward.
        If e.AdvanceNext = True Then
            sprInvestment_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprInvestment_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ButtonClicked
        ' Shows the investment details panel at a fixed position, then loads the saved exemption
        ' rows for the active investment row.
        grbInvestmentDetails.Visible = True
        grbInvestmentDetails.Location = New Point(234, 451)
        grbInvestmentDetails.Size = New Point(500, 194)
        grbInvestmentDetails.BringToFront()
        Dim cmbAssetNo As FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbAssetNo = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The array has NonEmptyRowCount slots, but the loop starts at row 1, so sheet row 0 is
        ' never offered. Rows whose first cell is empty leave their slot as Nothing. Example: a
        ' count of 4 gives the items "1","2","3" in slots 0 to 2, and slot 3 stays empty.
        Dim m_Array(sprCapitalGain_Sheet1.NonEmptyRowCount - 1) As String
        ' Srno in CGExemption is the 1-based position of the active investment row.
        intExemptionSrNo = sprInvestment_Sheet1.ActiveRowIndex + 1
        cmbAssetNo.AutoSearch = FarPoint.Win.AutoSearch.Single
        cmbAssetNo.Editable = False
        cmbAssetNo.MaxDrop = 15
        For k As Integer = 1 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(k, 0).Text <> "" Then
                m_Array(k - 1) = k.ToString
            End If
        Next
        cmbAssetNo.Items = m_Array
        sprInvestmentDetails_Sheet1.Columns(0).CellType = cmbAssetNo
        ' Both totals restart at 0 and are built with Val from each loaded row, so a null column
        ' (shown as "") adds 0.
        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0
        Dim dtCGExemption As New DataTable
        StrSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        dtCGExemption = Connect.GetTable(StrSql)
        For i As Integer = 0 To dtCGExemption.Rows.Count - 1
            ' Inserts a row whenever no row exists past index i, so the sheet always keeps at
            ' least one row after the last loaded record.
            If sprInvestmentDetails_Sheet1.RowCount - 1 <= i Then
                sprInvestmentDetails_Sheet1.Rows.Add(i, 1)
            End If
            ' A DBNull column becomes an empty string; any other value is shown as stored.
            sprInvestmentDetails_Sheet1.Cells(i, 0).Value = IIf(IsDBNull(dtCGExemption.Rows(i)("AssetNo")) = True, "", dtCGExemption.Rows(i)("AssetNo"))
            sprInvestmentDetails_Sheet1.Cells(i, 1).Value = IIf(IsDBNull(dtCGExemption.Rows(i)("CapitalGain")) = True, "", dtCGExemption.Rows(i)("CapitalGain"))
            sprInvestmentDetails_Sheet1.Cells(i, 2).Value = IIf(IsDBNull(dtCGExemption.Rows(i)("Investment")) = True, "", dtCGExemption.Rows(i)("Investment"))
            sprInvestmentDetails_Sheet1.Cells(i, 3).Value = IIf(IsDBNull(dtCGExemption.Rows(i)("Exemption")) = True, "", dtCGExemption.Rows(i)("Exemption"))
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    Private Sub btnImprovement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprovement.Click
        Dim btn As FarPoint.Win.Spread.CellType.ButtonCellType
        btn = New FarPoint.Win.Spread.CellType.ButtonCellType
        grbInvestmentDetails.Visible = False

        ' Replaces rather than merges. Every saved improvement row for this assessee, year and
        ' asset is deleted first. Table asset numbers are 1-based, while intAssetNo is the sheet
        ' row index, hence the +1.
        StrSql = "Delete from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & intAssetNo + 1 & " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        Dim drNew As DataRow
        ' After the delete, this select returns no rows. It only supplies the table schema for
        ' NewRow, and the same query text is handed to UpdateDataSet.
        StrSql = "Select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & intAssetNo + 1 & " and AY='" & strAY & "'"
        Dim dtCGImp As DataTable = Connect.GetTable(StrSql)
        ' One record is built per non-empty improvement grid row; Val stores blank or non-numeric
        ' cost cells as 0.
        For i As Integer = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
            drNew = dtCGImp.NewRow
            drNew("AssesseeNo") = intAssesseeNo.ToString
            drNew("AY") = strAY
            drNew("AssetNo") = (intAssetNo + 1).ToString
            drNew("ImprovementFY") = sprImprovement_Sheet1.Cells(i, 0).Text
            drNew("ImprovementCost") = Val(sprImprovement_Sheet1.Cells(i, 1).Value)
            drNew("ImprovementCostIndex") = Val(sprImprovement_Sheet1.Cells(i, 2).Value)
            drNew("CostRate") = sprImprovement_Sheet1.Cells(i, 3).Text
            dtCGImp.Rows.Add(drNew)
        Next
        Connect.UpdateDataSet(StrSql, dtCGImp)
        grbImprovement.Visible = False
        ' Puts the improvement total into column 17 of the asset's row, then reruns the
        ' calculation from column 15 so that dependent columns take the new cost.
        sprCapitalGain_Sheet1.Cells(intAssetNo, 17).Value = Val(txtTotalImprovement.Text)
        CapitalGainCalculation(intAssetNo, 15)
    End Sub

    Private Sub sprInvestmentDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestmentDetails.Advance
        If e.AdvanceNext = True Then
            ' Same growth as the investment sheet, done by appending one row at the end.
            sprInvestmentDetails_Sheet1.Rows.Add(sprInvestmentDetails_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprInvestmentDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestmentDetails.ComboCloseUp
        ' After an asset number is picked, two Tab presses move focus two cells on. SendKeys acts
        ' on whichever window is active.
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub SaveData()
        ' Capital gain rows are saved before the tax figures are derived from the set-off sheet.
        SaveCapitalGain()
        dtTaxDetails.Clear()

        Dim strTaxDetailsSqlValue As String = ""
        ' For each of the five categories, a positive net value in column 7 (rows 1 to 5) is
        ' stored. Otherwise the negated row 7 value of the matching column (2 to 6) is stored.
        ' Example: Cells(1,7)=0 and Cells(7,2)=1500 give STCG111A=-1500.
        If Val(sprCGSetOff_Sheet1.Cells(1, 7).Value) > 0 Then
            strTaxDetailsSqlValue = "set STCG111A=" & Val(sprCGSetOff_Sheet1.Cells(1, 7).Value).ToString & ""
        Else
            strTaxDetailsSqlValue = "set STCG111A=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 2).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(2, 7).Value) > 0 Then
            strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", STCG30=" & Val(sprCGSetOff_Sheet1.Cells(2, 7).Value).ToString & ""
        Else
            strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", STCG30=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 3).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(3, 7).Value) > 0 Then
            strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", STCGOther=" & Val(sprCGSetOff_Sheet1.Cells(3, 7).Value).ToString & ""
        Else
            strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", STCGOther=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 4).Value)).ToString & ""
        End If

        If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
            strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", LTCG10=" & Val(sprCGSetOff_Sheet1.Cells(4, 7).Value).ToString & ""
        Else
            strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", LTCG10=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 5).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
            strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", LTCG20=" & Val(sprCGSetOff_Sheet1.Cells(5, 7).Value).ToString & ""
        Else
            strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", LTCG20=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 6).Value)).ToString & ""
        End If
        ' Year labels share the "YYYY-YY" shape, so the string comparison orders them by year;
        ' "2023-24" passes and "2021-22" does not.
        If strAY >= "2022-23" Then strTaxDetailsSqlValue = strTaxDetailsSqlValue & ", TaxBeforeDet=" & Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 6).Value).ToString & ""
        StrSql = "Update TaxDetails " & strTaxDetailsSqlValue & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        ' Reloads the cleared dtTaxDetails so it reflects the update just run.
        dtTaxDetails = Connect.GetTable(strQsql)
        Connect.UpdateIncHeads("CG")
        frmIncomeHead.chkCG.Checked = True
        ResetChanges(FormChangedComponent1)
    End Sub
    Private Sub TsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        ' Saves before any navigation. blnNext is set even when blnCntrl then stops the form
        ' switch.
        SaveData()
        blnNext = True
        If blnCntrl = True Then Exit Sub
        ' Goes on to the other-source form if that head is ticked, else to deductions.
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

    Private Sub TsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbBack.Click
        ' Going back does not save. It opens the first ticked head among business, house property
        ' and salary, in that order, and falls back to the income head form.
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

    Private Sub TsbHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbHome.Click
        ' Returns to the assessee index without saving.
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnDeemedCapital_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCapital.MouseHover, btnImprovement.MouseHover, btnInvestment.MouseHover, btnInvestmentOk.MouseHover, btnDeemedOK.MouseHover
        ' One handler serves five buttons and passes the sender through, so they all share the
        ' same hover styling.
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnDeemedCapital_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCapital.MouseLeave, btnImprovement.MouseLeave, btnInvestment.MouseLeave, btnInvestmentOk.MouseLeave, btnDeemedOK.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub sprImprovement_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImprovement.Advance
        ' Appends a row when advancing past the last improvement cell.
        If e.AdvanceNext = True Then
            sprImprovement_Sheet1.Rows.Add(sprImprovement_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprImprovement_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprImprovement.Change
        ' Column 2 holds the computed value, so edits there are not recalculated.
        If e.Column = 2 Then Exit Sub
        ' For an LTCG asset with a year entered, cost is indexed as cost / SearchCostIndex(year) *
        ' intSaleIndex, and the ratio is shown in column 3. Example: cost 100000, year index 200
        ' and sale index 300 give 150000. Other cases copy the cost unchanged.
        If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) = "LTCG" And sprImprovement_Sheet1.Cells(e.Row, 0).Value <> Nothing Then
            sprImprovement_Sheet1.Cells(e.Row, 2).Value = (Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value) / SearchCostIndex(sprImprovement_Sheet1.Cells(e.Row, 0).Text) * intSaleIndex)
            sprImprovement_Sheet1.Cells(e.Row, 3).Value = intSaleIndex.ToString & " / " & SearchCostIndex(sprImprovement_Sheet1.Cells(e.Row, 0).Text).ToString
        Else
            sprImprovement_Sheet1.Cells(e.Row, 2).Value = Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value)
        End If
        txtTotalImprovement.Text = 0
        ' The total is rebuilt from column 2 of every non-empty row and rounded after each
        ' addition.
        For i As Int16 = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
            txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(i, 2).Value))
        Next


    End Sub

    Private Sub sprInvestment_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestment.Change
        ' Edits to column 5, the computed exemption, skip the recalculation but still refresh the
        ' total below. Edits to the item name or code first recheck the allowable exemption.
        If e.Column <> 5 Then
            If e.Column = 0 Or e.Column = 1 Then
                CheckAllowableExemption(1, e.Row)
            End If

            Dim dblCapitalGain, dblSalePrice, dblExpenses, dblInvestment, dblAllowable, dblCostIndex As Double
            Dim shtRow As Int16
            ' In multiple-exemption mode, gain (col 21), sale price (col 7) and expenses (col 15)
            ' are pooled across the rows that pass all four tests. The pooled gain goes to column
            ' 6 and the totals to the label. dblCostIndex stays 0 here and is later raised to 1
            ' for 54F.
            If chkMultipalExemption.Checked = True And chkMultipalExemption.Visible = True Then
                For shtRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    If Val(sprCapitalGain_Sheet1.Cells(shtRow, 27).Value) = 10 And sprCapitalGain_Sheet1.Cells(shtRow, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(shtRow, 2).Value) = -1 And sprCapitalGain_Sheet1.Cells(shtRow, 0).Text <> "Units of Debts Oriented Mutual Fund" Then
                        dblCapitalGain = dblCapitalGain + Val(sprCapitalGain_Sheet1.Cells(shtRow, 21).Value)
                        dblSalePrice = dblSalePrice + Val(sprCapitalGain_Sheet1.Cells(shtRow, 7).Value)
                        dblExpenses = dblExpenses + Val(sprCapitalGain_Sheet1.Cells(shtRow, 15).Value)
                    End If
                Next
                dblInvestment = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblCapitalGain
                lblInvestCost.Text = "Sale Price (" & dblSalePrice.ToString & ") Capital Gain (" & dblCapitalGain.ToString & ") Expenses (" & dblExpenses.ToString & ")"
            Else
                ' For a single asset, when the sale price cell is a button cell, column 20 is
                ' added to the gain. Column 20 also supplies the cost index.
                dblCapitalGain = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value)
                If TypeOf (sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType) Is ButtonCellType Then
                    dblCapitalGain = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value) + Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                End If
                dblSalePrice = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value)
                dblExpenses = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 15).Value)
                dblCostIndex = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                dblInvestment = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
            End If
            Dim strItemSearch As String = sprInvestment_Sheet1.Cells(e.Row, 1).Text
            Dim dblContribute As Double
            Select Case strItemSearch
                ' The exemption is the gain's share of net sale value, applied to the amount
                ' invested, then capped at the investment. Example: gain 400000, sale 1000000,
                ' expenses 0, index 1 and investment 500000 give 200000. A zero index is treated
                ' as 1 so the product is not 0.
                Case "54F"
                    If dblCostIndex = 0 Then dblCostIndex = 1
                    dblContribute = Math.Round((dblCapitalGain / ((dblSalePrice - dblExpenses) * dblCostIndex)) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                    If dblContribute >= Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value) Then dblContribute = sprInvestment_Sheet1.Cells(e.Row, 4).Value
                    dblContribute = IIf(dblInvestment < dblContribute, dblInvestment, dblContribute)
                ' Lesser of gain and investment, capped at 5,000,000.
                Case "54EC" 'Invest in Capital Gain Bonds(54EC)
                    dblContribute = IIf(dblCapitalGain < dblInvestment, dblCapitalGain, dblInvestment)
                    If dblContribute > 5000000 Then dblContribute = 5000000
                Case Else
                    ' Any other code allows the lesser of investment and gain.
                    dblContribute = IIf(dblInvestment < dblCapitalGain, dblInvestment, dblCapitalGain)
            End Select
            ' Negative results are floored to 0 before rounding.
            sprInvestment_Sheet1.Cells(e.Row, 5).Value = Math.Round(IIf(dblContribute < 0, 0, dblContribute))
        End If
        txtTotalCGExempt.Text = 0
        ' The total exemption is summed again from column 5 of all non-empty rows.
        For i As Int16 = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    Private Sub sprInvestment_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp
        If e.Column = 0 Then
            ' A combined pick such as "Capital Asset Held Under Trust-11(1A)" is split at its
            ' hyphens: the second piece becomes the code in column 1 and the first piece stays as
            ' the name, then focus skips two cells.
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                sprInvestment_Sheet1.Cells(e.Row, 1).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-"c)(1)
                sprInvestment_Sheet1.Cells(e.Row, 0).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-"c)(0)
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            Else
                ' Without a hyphen, focus moves to the code cell and F4 is sent to it.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{F4}")
            End If
        ElseIf e.Column = 1 Then
            CheckAllowableExemption(1, e.Row)
        End If
    End Sub
    ''' <summary>
    ''' Fills the name and code drop-downs of the investment sheet. "STCG" gets the shorter list,
    ''' and any other value gets the longer list that adds the 54EC bonds and the 54 and 54F
    ''' residential items. Names are editable and both lists drop up to 20 entries.
    ''' </summary>
    Private Sub InvestItemList(ByVal strItem As String)
        Dim cmbInvestCostName As FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbInvestCostName = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim cmbInvestCostCode As FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbInvestCostCode = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ItemName() As String
        Dim ItemCode() As String
        Select Case strItem
            Case "STCG"
                ItemName = {"Agricultural Land-54B", "Capital Gain Account Scheme", "Capital Asset Held Under Trust-11(1A)", "Eligible Issue of Equity Share Capital-54ED", "Equity Shares of an Eligible Company-54GB", "Industrial Undertaking from urban area-54G", "Industrial Undertaking from urban area to SEZ-54GA", "Industrial Undertaking-54D", "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}
                ItemCode = {"54B", "11(1A)", "54ED", "54GB", "54G", "54GA", "54D", "115F", "54EE"}
            Case Else
                ItemName = {"Agricultural Land-54B", "Bonds of National Highways Authority of India-54EC", "Bonds of Rural Electrification Corporation Ltd-54EC", "Bonds of Power Finance Corporation-54EC", "Bonds of Indian Railways Finance Corporation-54EC", "Capital Gain Account Scheme", "Capi4tal Asset Held Under Trust-11(1A)", "Eligible Issue of Equity Share Capital-54ED", "Equity Shares of an Eligible Company-54GB", "Industrial Undertaking from urban area-54G", "Industrial Undertaking from urban area to SEZ-54GA", "Industrial Undertaking-54D", "Residential Property-54F", "Residential Property-54", "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}
                ItemCode = {"54B", "54EC", "11(1A)", "54ED", "54GB", "54G", "54GA", "54D", "54F", "54", "115F", "54EE"}
        End Select
        cmbInvestCostName.Items = ItemName
        cmbInvestCostName.AutoSearch = FarPoint.Win.AutoSearch.Single
        cmbInvestCostName.Editable = True
        cmbInvestCostName.MaxDrop = 20
        cmbInvestCostName.ListWidth = 0
        sprInvestment_Sheet1.Columns(0).CellType = cmbInvestCostName
        cmbInvestCostCode.Items = ItemCode
        cmbInvestCostCode.AutoSearch = FarPoint.Win.AutoSearch.Single
        cmbInvestCostCode.MaxDrop = 20
        cmbInvestCostCode.ListWidth = 0
        sprInvestment_Sheet1.Columns(1).CellType = cmbInvestCostCode
    End Sub

End Class
