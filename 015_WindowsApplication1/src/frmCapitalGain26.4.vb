' Handles a button click in the capital-gain grid by opening a floating panel for the clicked
' asset row and loading that asset's saved detail rows from the database into the panel's grid.
' The clicked row becomes the form-level intAssetNo, and the clicked column picks the panel:
' buyers, foreign exchange rates, improvement costs, treaty relief, or investments for exemption.
' Each lookup filters on intAssesseeNo, strAY and the row number plus one. Each branch resets its
' grid before filling it, so records from an earlier asset do not remain.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch needs a Type of Asset in column 0 of the clicked row. Without one, the handler
    ''' stops before any panel opens and moves the cursor back to that cell.
    ''' </summary>
    Private Sub sprCapitalGain_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ButtonClicked
        Dim tblTemp As New DataTable

        ' intAssetNo is form-level state that the panels use after this handler returns. Grid rows
        ' are zero-based while the stored AssetNo is one-based, so row 0 is saved and loaded as
        ' AssetNo 1.
        intAssetNo = e.Row
        If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text = "" Then
            ShowErrorMessage("Please select Type of Asset in Row No. " & intAssetNo.ToString)
            sprCapitalGain_Sheet1.SetActiveCell(intAssetNo, 0)
            Exit Sub
        End If

        strAssetType = sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text

        ' The column number alone chooses the panel: 2 for buyers, 4 for exchange rates, 18 for
        ' improvements, 29 for treaty relief, and any other button column for investments.
        Select Case e.Column
            Case 2
                'Condition for Buyer button
                If TypeOf sprCapitalGain_Sheet1.Cells(e.Row, 2).CellType Is ButtonCellType Then
                    grbCGBuyer.Text = "Buyer's details of " & strAssetType
                    grbCGBuyer.Size = New Point(980, 321)
                    grbCGBuyer.Location = New Point(50, 100)
                    grbCGBuyer.Visible = True
                    grbCGBuyer.BringToFront()

                    Dim intRow, intTotalRow As Integer

                    ' Setting the row count to zero and then to 2 empties the grid, so buyers of a
                    ' previously opened asset are not shown.
                    sprBuyer_Sheet1.RowCount = 0
                    sprBuyer_Sheet1.RowCount = 2

                    'fetch data from sql table and put into spread sheet if data available
                    StrSql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
                    tblTemp = GetTable(StrSql)
                    If tblTemp.Rows.Count > 0 Then
                        intTotalRow = tblTemp.Rows.Count - 1

                        For intRow = 0 To intTotalRow
                            ' Comparing against RowCount - 1 keeps one spare blank row below the
                            ' last buyer. For example, 3 records grow the grid from 2 to 3 rows at
                            ' index 1 and to 4 rows at index 2, leaving row 3 empty for a new
                            ' entry.
                            If intRow >= sprBuyer_Sheet1.RowCount - 1 Then
                                sprBuyer_Sheet1.RowCount += 1
                            End If

                            sprBuyer_Sheet1.Cells(intRow, 0).Text = tblTemp.Rows(intRow)("BuyName").ToString
                            sprBuyer_Sheet1.Cells(intRow, 1).Text = tblTemp.Rows(intRow)("BuyPAN").ToString
                            sprBuyer_Sheet1.Cells(intRow, 2).Text = tblTemp.Rows(intRow)("BuyAadhar").ToString
                            ' Val turns the stored percentage and amount into numbers, so a blank
                            ' or non-numeric value shows as 0.
                            sprBuyer_Sheet1.Cells(intRow, 3).Text = Val(tblTemp.Rows(intRow)("BuyPer").ToString)
                            sprBuyer_Sheet1.Cells(intRow, 4).Text = Val(tblTemp.Rows(intRow)("BuyAmount").ToString)
                            sprBuyer_Sheet1.Cells(intRow, 5).Text = tblTemp.Rows(intRow)("BuyAddress").ToString
                            sprBuyer_Sheet1.Cells(intRow, 6).Text = tblTemp.Rows(intRow)("BuyPin").ToString
                            sprBuyer_Sheet1.Cells(intRow, 7).Text = tblTemp.Rows(intRow)("Buystate").ToString
                        Next
                    Else
                        ' When no buyer is saved yet, the first buyer's amount is pre-filled from
                        ' column 7 of the asset row.
                        sprBuyer_Sheet1.Cells(0, 4).Text = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value)
                    End If
                    tblTemp.Dispose()
                Else
                    CapitalGainCalculation(e.Row, e.Column, False)
                End If
            Case 4
                grbNonResident.Visible = True
                grbNonResident.Size = New Point(801, 239)
                grbNonResident.Location = New Point(81, 130)
                Dim Cindex, intRow, intTotalRow As Integer
                'Fetch Data From Sql Table (Non-Resident) 
                sprExchangeRate_Sheet1.ClearRange(0, 1, sprExchangeRate_Sheet1.RowCount, 5, True)
                StrSql = "select * from CGExchangeRate where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and AssetNo=" & (intAssetNo + 1).ToString & " "
                tblTemp.Clear()
                tblTemp = GetTable(StrSql)
                intTotalRow = tblTemp.Rows.Count - 1
                For intRow = 0 To intTotalRow
                    ' Each record lands on a fixed grid row chosen by its Particulars text, not by
                    ' its position in the table. Cindex is not reset for each record, so a
                    ' Particulars value outside these five writes to the row used by the previous
                    ' record, or row 0 for the first record.
                    Select Case tblTemp.Rows(intRow)("Particulars").ToString
                        Case "SaleConsideration"
                            Cindex = 0
                        Case "Acquisition"
                            Cindex = 1
                        Case "Expenditure"
                            Cindex = 2
                        Case "Balance"
                            Cindex = 3
                        Case "CapitalGain"
                            Cindex = 4
                    End Select
                    ' The capital gain row stores a flag in column 1 instead of an amount: False
                    ' when AmountRs is zero or blank, True for any other value.
                    If Cindex = 4 Then ' Capital Gain
                        sprExchangeRate_Sheet1.Cells(Cindex, 1).Value = IIf((Val(tblTemp.Rows(intRow)("AmountRs").ToString) = 0), False, True)
                    Else
                        sprExchangeRate_Sheet1.Cells(Cindex, 1).Value = tblTemp.Rows(intRow)("AmountRs").ToString
                    End If
                    sprExchangeRate_Sheet1.Cells(Cindex, 2).Value = tblTemp.Rows(intRow)("CGDate").ToString
                    sprExchangeRate_Sheet1.Cells(Cindex, 3).Value = tblTemp.Rows(intRow)("CurrencyRs").ToString
                    sprExchangeRate_Sheet1.Cells(Cindex, 4).Value = tblTemp.Rows(intRow)("BuyingRate").ToString
                    sprExchangeRate_Sheet1.Cells(Cindex, 5).Value = tblTemp.Rows(intRow)("SellingRate").ToString
                    sprExchangeRate_Sheet1.Cells(Cindex, 6).Value = tblTemp.Rows(intRow)("AverageExchangeRate").ToString
                    sprExchangeRate_Sheet1.Cells(Cindex, 7).Value = tblTemp.Rows(intRow)("ForeignAmt").ToString
                Next
                ' The caption of the capital gain row follows the LTCG/STCG classification held in
                ' column 26 of the asset row.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG" Then
                    sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-LTCG"
                Else
                    sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-STCG"
                End If
                tblTemp.Dispose()
            Case 18                                         'Improvement

                ' The message only informs the user; execution continues and the improvement panel
                ' still opens for a non-resident.
                If strResStatus = "Non-Resident" Then
                    ShowMessage("Applicable for Resident only.")
                End If

                ' When column 9 holds a valid sale date, its financial year is looked up with
                ' SearchCostIndex and stored in intSaleIndex. Otherwise intSaleIndex keeps
                ' whatever value it already had.
                If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) = True Then
                    Dim SaleDate As Date
                    SaleDate = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text), "dd/MM/yyyy"))
                    intSaleIndex = SearchCostIndex(FYOfDate(SaleDate))
                End If

                ' Both totals are reset here and then rebuilt by the loop below, so reopening the
                ' panel does not add to old totals.
                txtTotalImprovement.Text = 0
                txtTotalImprovementCost.Text = 0
                grbImprovement.Location = New Point(110, 350)
                grbImprovement.Size = New Point(427, 214)
                grbImprovement.Visible = True
                grbImprovement.BringToFront()
                Dim intRow, intTotalRow As Integer


                ' The improvement grid always starts with 10 blank rows. Unlike the buyer grid, it
                ' grows only once the records exceed the rows, with no spare row; 12 records give
                ' exactly 12 rows.
                sprImprovement_Sheet1.RowCount = 0
                sprImprovement_Sheet1.RowCount = 10

                'fetch data from sql table and put into spread sheet if data available
                StrSql = "select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
                tblTemp = New DataTable
                tblTemp = GetTable(StrSql)
                intTotalRow = tblTemp.Rows.Count - 1

                For intRow = 0 To intTotalRow
                    If intRow >= sprImprovement_Sheet1.RowCount Then
                        sprImprovement_Sheet1.RowCount += 1
                    End If

                    sprImprovement_Sheet1.Cells(intRow, 0).Text = tblTemp.Rows(intRow)("ImprovementFY").ToString
                    sprImprovement_Sheet1.Cells(intRow, 1).Text = tblTemp.Rows(intRow)("ImprovementCost").ToString
                    sprImprovement_Sheet1.Cells(intRow, 2).Text = tblTemp.Rows(intRow)("ImprovementCostIndex").ToString
                    sprImprovement_Sheet1.Cells(intRow, 3).Text = tblTemp.Rows(intRow)("CostRate").ToString
                    ' The running totals use Val, so a blank cell adds 0. For example, costs of
                    ' 1000 and 500 make txtTotalImprovementCost 1500. Column 2, loaded from
                    ' ImprovementCostIndex, is summed into txtTotalImprovement.
                    txtTotalImprovement.Text = Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(intRow, 2).Value)
                    txtTotalImprovementCost.Text = Val(txtTotalImprovementCost.Text) + Val(sprImprovement_Sheet1.Cells(intRow, 1).Value)
                Next

                grbImprovement.Focus()
                sprImprovement.Focus()
                sprImprovement_Sheet1.SetActiveCell(0, 0)
                tblTemp.Dispose()
            Case 29
                ' This warning is also informational only, and the treaty panel opens regardless
                ' of residential status.
                If strResStatus <> "Non-Resident" Then
                    ShowMessage("Applicable for Non-Resident only.")
                End If

                Dim cmbGain As New ComboBoxCellType
                Dim objError As New ClsError

                ' Column 0 of the treaty grid becomes a drop-down filled from arrCountryList of a
                ' fresh ClsError instance. It is rebuilt on every click.
                cmbGain.Items = objError.arrCountryList
                sprDTAA_Sheet1.Columns(0).CellType = cmbGain

                grbDTAA.Location = New Point(110, 410)
                grbDTAA.Size = New Point(1127, 158)
                grbDTAA.Visible = True
                grbDTAA.BringToFront()
                Dim intRow, intTotalRow As Integer

                sprDTAA_Sheet1.RowCount = 0
                sprDTAA_Sheet1.RowCount = 2
                tblTemp = New DataTable

                StrSql = "select * from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo=" & (intAssetNo + 1).ToString & " "
                tblTemp = GetTable(StrSql)
                ' The grid is reset to two blank rows again after the query. This loop, unlike the
                ' buyer and improvement loops, never raises the row count.
                sprDTAA_Sheet1.RowCount = 0
                sprDTAA_Sheet1.RowCount = 2
                intTotalRow = tblTemp.Rows.Count - 1
                For intRow = 0 To intTotalRow
                    sprDTAA_Sheet1.Cells(intRow, 0).Text = tblTemp.Rows(intRow)("CountryName").ToString
                    sprDTAA_Sheet1.Cells(intRow, 1).Text = tblTemp.Rows(intRow)("CountryCode").ToString
                    sprDTAA_Sheet1.Cells(intRow, 2).Text = tblTemp.Rows(intRow)("DTAAArticle").ToString
                    sprDTAA_Sheet1.Cells(intRow, 3).Text = tblTemp.Rows(intRow)("TRCObtained").ToString
                    sprDTAA_Sheet1.Cells(intRow, 4).Value = Val(tblTemp.Rows(intRow)("DTAAAmount").ToString)
                    sprDTAA_Sheet1.Cells(intRow, 5).Value = Val(tblTemp.Rows(intRow)("RateAsPerTreaty").ToString)
                    sprDTAA_Sheet1.Cells(intRow, 6).Value = tblTemp.Rows(intRow)("SecITAct").ToString
                    sprDTAA_Sheet1.Cells(intRow, 7).Value = Val(tblTemp.Rows(intRow)("RateAsPerITAct").ToString)
                    sprDTAA_Sheet1.Cells(intRow, 8).Value = Val(tblTemp.Rows(intRow)("ApplicableRate").ToString)
                    sprDTAA_Sheet1.Cells(intRow, 9).Text = tblTemp.Rows(intRow)("CGTYPE").ToString
                    sprDTAA_Sheet1.Cells(intRow, 10).Text = tblTemp.Rows(intRow)("DTAAAdjusted").ToString
                Next
                tblTemp.Dispose()
            Case Else

                ' NonEmptyRowCount counts the non-empty rows of the asset grid. More than two
                ' shows the multiple-exemption and LTCG 20 options, and otherwise they are hidden.
                ' chkLTCG10 is only ever hidden in this branch.
                If sprCapitalGain_Sheet1.NonEmptyRowCount > 2 Then
                    chkMultipalExemption.Visible = True
                    Label21.Visible = True
                    chkLTCG20.Visible = True
                Else
                    chkMultipalExemption.Visible = False
                    Label21.Visible = False
                    chkLTCG10.Visible = False
                    chkLTCG20.Visible = False
                End If

                ' The investment choices offered depend on the trimmed LTCG/STCG text in column 26
                ' of the asset row.
                InvestItemList(Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text))
                Dim intRow, intTotalRow As Integer
                txtTotalCGExempt.Text = 0
                grbInvestment.Location = New Point(110, 350)
                grbInvestment.Size = New Point(1300, 300)
                grbInvestment.Visible = True
                grbInvestment.BringToFront()

                sprInvestment_Sheet1.RowCount = 0
                sprInvestment_Sheet1.RowCount = 2

                'fetch data from sql table and put into spread sheet if data available
                StrSql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
                tblTemp = GetTable(StrSql)
                ' Both check boxes are cleared before loading. Each is then ticked if any saved
                ' investment record for the asset stores "Yes" for it, so one record is enough to
                ' set it.
                chkMultipalExemption.Checked = False
                chkLTCG20.Checked = False
                If tblTemp.Rows.Count > 0 Then
                    ' Rows.Add inserts the shortfall at index 1. For example, 5 records against
                    ' the starting 2 rows add 3 rows, giving exactly 5.
                    If sprInvestment_Sheet1.RowCount < tblTemp.Rows.Count Then
                        sprInvestment_Sheet1.Rows.Add(1, (tblTemp.Rows.Count - sprInvestment_Sheet1.Rows.Count))
                    End If

                    intTotalRow = tblTemp.Rows.Count - 1
                    For intRow = 0 To intTotalRow


                        sprInvestment_Sheet1.Cells(intRow, 0).Text = tblTemp.Rows(intRow)("GainInvestedIn").ToString
                        sprInvestment_Sheet1.Cells(intRow, 1).Text = tblTemp.Rows(intRow)("Section").ToString
                        sprInvestment_Sheet1.Cells(intRow, 2).Text = tblTemp.Rows(intRow)("InvestmentDate").ToString
                        sprInvestment_Sheet1.Cells(intRow, 3).Text = tblTemp.Rows(intRow)("InvestmentPeriod").ToString
                        sprInvestment_Sheet1.Cells(intRow, 4).Text = tblTemp.Rows(intRow)("InvestmentAmount").ToString
                        sprInvestment_Sheet1.Cells(intRow, 5).Text = tblTemp.Rows(intRow)("ExemptAmount").ToString
                        sprInvestment_Sheet1.Cells(intRow, 6).Value = tblTemp.Rows(intRow)("CapitalGain").ToString
                        sprInvestment_Sheet1.Cells(intRow, 8).Text = tblTemp.Rows(intRow)("ASDepositDate").ToString
                        sprInvestment_Sheet1.Cells(intRow, 9).Text = tblTemp.Rows(intRow)("ASAccountNo").ToString
                        sprInvestment_Sheet1.Cells(intRow, 10).Text = tblTemp.Rows(intRow)("ASIFSCode").ToString
                        sprInvestment_Sheet1.Cells(intRow, 11).Text = tblTemp.Rows(intRow)("BFAF23July2024").ToString
                        ' txtTotalCGExempt was reset to 0 above and here accumulates the exempt
                        ' amount in column 5; blank values count as 0.
                        txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(intRow, 5).Value)

                        If tblTemp.Rows(intRow)("chkMultipalExemption").ToString = "Yes" Then chkMultipalExemption.Checked = True
                        If tblTemp.Rows(intRow)("chkLTCG20").ToString = "Yes" Then chkLTCG20.Checked = True

                    Next
                End If
                sprInvestment_Sheet1.SetActiveCell(0, sprInvestment_Sheet1.NonEmptyRowCount)
                sprInvestment.Focus()
                tblTemp.Dispose()
        End Select


    End Sub
End Class
