' Opens the detail panels of a capital-gain grid when a button cell in it is clicked, and loads
' each panel's grid from its database table. A row's panels can open only once its asset type, in
' column 0, is filled in. The clicked row and asset type go into the form-level fields intAssetNo
' and strAssetType, which the panels use afterwards. Each query filters on intAssesseeNo, strAY
' and the row index plus one as AssetNo. Column 2 opens buyers, 4 exchange rates, 18 improvements,
' 29 treaty relief, and every other column the investment/exemption panel.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles every button click on the grid and branches on the clicked column. Each branch moves
    ''' and shows one group box, resets its grid, and then fills the grid from the rows returned by
    ''' GetTable.
    ''' </summary>
    Private Sub sprCapitalGain_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ButtonClicked
        Dim dtTemp As New DataTable
        Dim i As Integer
        ' The grid row index is zero-based, so the queries below match it to the stored AssetNo as
        ' intAssetNo + 1. For example, row 0 is asset 1.
        intAssetNo = e.Row

        ' A row without an asset type gets an error message and the cursor moves to its type cell.
        ' Nothing is opened for that row.
        If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text = "" Then
            ShowErrorMessage("Please select Type of Asset in Row No. " & intAssetNo.ToString)
            sprCapitalGain_Sheet1.SetActiveCell(intAssetNo, 0)
            Exit Sub
        End If

        strAssetType = sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text
        ' Holds the row of the exchange-rate grid that belongs to the current record's Particulars
        ' value.
        Dim stdf As Short
        Select Case e.Column
            Case 2  '----------Details of Buyer
                ' Column 2 can hold a button or another cell type. Only a button opens the buyer
                ' panel. Any other type passes the row and column to CapitalGainCalculation
                ' instead.
                If TypeOf sprCapitalGain_Sheet1.Cells(e.Row, 2).CellType Is ButtonCellType Then
                    grbCGBuyer.Text = "Buyer's details of " & strAssetType
                    grbCGBuyer.Size = New Point(980, 321)
                    grbCGBuyer.Location = New Point(50, 100)
                    grbCGBuyer.Visible = True
                    grbCGBuyer.BringToFront()
                    ' Setting RowCount to 0 and then to 2 throws away the previous asset's buyers
                    ' and leaves two empty rows.
                    sprBuyer_Sheet1.RowCount = 0
                    sprBuyer_Sheet1.RowCount = 2
                    StrSql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetNo=" & CStr(intAssetNo + 1) & ""
                    dtTemp = GetTable(StrSql)
                    If dtTemp.Rows.Count > 0 Then
                        For i = 0 To dtTemp.Rows.Count - 1
                            ' Adds a row whenever the record being written would use the last row,
                            ' so one blank row always stays below the loaded buyers. With 3
                            ' records, the row count grows 2 → 3 → 4.
                            If i >= (sprBuyer_Sheet1.RowCount - 1) Then
                                sprBuyer_Sheet1.RowCount += 1
                            End If
                            sprBuyer_Sheet1.Cells(i, 0).Text = dtTemp.Rows(i)("BuyName").ToString()
                            sprBuyer_Sheet1.Cells(i, 1).Text = dtTemp.Rows(i)("BuyPAN").ToString()
                            sprBuyer_Sheet1.Cells(i, 2).Text = dtTemp.Rows(i)("BuyAadhar").ToString()
                            sprBuyer_Sheet1.Cells(i, 3).Text = Val(dtTemp.Rows(i)("BuyPer").ToString())
                            sprBuyer_Sheet1.Cells(i, 4).Text = Val(dtTemp.Rows(i)("BuyAmount").ToString())
                            sprBuyer_Sheet1.Cells(i, 5).Text = dtTemp.Rows(i)("BuyAddress").ToString()
                            sprBuyer_Sheet1.Cells(i, 6).Text = dtTemp.Rows(i)("BuyPin").ToString()
                            sprBuyer_Sheet1.Cells(i, 7).Text = dtTemp.Rows(i)("Buystate").ToString()
                        Next
                    Else
                        ' When no buyers are saved yet, the first buyer's amount is filled in from
                        ' column 7 of the asset row. Val turns an empty cell into 0.
                        sprBuyer_Sheet1.Cells(0, 4).Text = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value)
                    End If
                    dtTemp.Dispose()
                Else
                    CapitalGainCalculation(e.Row, e.Column)
                End If
            Case 4  '-----------Non Resident
                grbNonResident.Visible = True
                grbNonResident.Size = New Point(801, 239)
                grbNonResident.Location = New Point(81, 130)
                ' Clears only the data in columns 1 through 5 of every row. The row labels in
                ' column 0 stay.
                sprExchangeRate_Sheet1.ClearRange(0, 1, sprExchangeRate_Sheet1.RowCount, 5, True)
                StrSql = "select * from CGExchangeRate where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and AssetNo=" & CStr(intAssetNo + 1) & " "
                dtTemp.Clear()
                dtTemp = GetTable(StrSql)
                For i = 0 To dtTemp.Rows.Count - 1
                    ' Each Particulars value has a fixed row in the exchange-rate grid:
                    ' SaleConsideration 0, Acquisition 1, Expenditure 2, Balance 3, CapitalGain 4.
                    Select Case dtTemp.Rows(i)("Particulars").ToString
                        Case "SaleConsideration"
                            stdf = 0
                        Case "Acquisition"
                            stdf = 1
                        Case "Expenditure"
                            stdf = 2
                        Case "Balance"
                            stdf = 3
                        Case "CapitalGain"
                            stdf = 4
                    End Select
                    ' In the CapitalGain row, column 1 is a flag, not an amount. Any nonzero
                    ' AmountRs sets it to True, and zero or non-numeric text sets it to False.
                    If stdf = 4 Then
                        sprExchangeRate_Sheet1.Cells(stdf, 1).Value = IIf(Val(dtTemp.Rows(i)("AmountRs").ToString()) = 0, False, True)
                    Else
                        sprExchangeRate_Sheet1.Cells(stdf, 1).Value = dtTemp.Rows(i)("AmountRs").ToString()
                    End If
                    sprExchangeRate_Sheet1.Cells(stdf, 2).Value = dtTemp.Rows(i)("CGDate").ToString()
                    sprExchangeRate_Sheet1.Cells(stdf, 3).Value = dtTemp.Rows(i)("CurrencyRs").ToString()
                    sprExchangeRate_Sheet1.Cells(stdf, 4).Value = dtTemp.Rows(i)("BuyingRate").ToString()
                    sprExchangeRate_Sheet1.Cells(stdf, 5).Value = dtTemp.Rows(i)("SellingRate").ToString()
                    sprExchangeRate_Sheet1.Cells(stdf, 6).Value = dtTemp.Rows(i)("AverageExchangeRate").ToString()
                    sprExchangeRate_Sheet1.Cells(stdf, 7).Value = dtTemp.Rows(i)("ForeignAmt").ToString()
                Next
                ' Column 26 of the asset row holds the gain type. Only the exact text "LTCG" gives
                ' the LTCG label; any other value, including empty, is labelled STCG.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG" Then
                    sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-LTCG"
                Else
                    sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-STCG"
                End If
                dtTemp.Dispose()
            Case 18  '-----------Improvement
                ' The message is informational only. The improvement panel still opens for
                ' non-residents.
                If strResStatus = "Non-Resident" Then ShowMessage("Applicable for Resident only.")
                ' Column 9 holds the date used to look up the cost index. If it is not a valid
                ' date, intSaleIndex keeps whatever value it had before.
                If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                    ' The cell text is converted to a date, formatted as dd/MM/yyyy, and read back
                    ' by DateValue. This leaves a date with no time part, which is then passed to
                    ' FYOfDate.
                    Dim dtToday As Date = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text), "dd/MM/yyyy"))
                    intSaleIndex = SearchCostIndex(BriteRexMain.FYOfDate(dtToday))

                End If
                txtTotalImprovement.Text = 0
                txtTotalImprovementCost.Text = 0

                grbImprovement.Location = New Point(110, 350)
                grbImprovement.Size = New Point(427, 214)
                grbImprovement.Visible = True
                grbImprovement.BringToFront()
                sprImprovement_Sheet1.RowCount = 0
                sprImprovement_Sheet1.RowCount = 10
                StrSql = "select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & CStr(intAssetNo + 1) & " and AY='" & strAY & "'"
                dtTemp = New DataTable
                dtTemp = GetTable(StrSql)
                For i = 0 To dtTemp.Rows.Count - 1
                    If i >= sprImprovement_Sheet1.RowCount Then
                        sprImprovement_Sheet1.RowCount += 1
                    End If
                    sprImprovement_Sheet1.Cells(i, 0).Text = dtTemp.Rows(i)("ImprovementFY").ToString()
                    sprImprovement_Sheet1.Cells(i, 1).Text = dtTemp.Rows(i)("ImprovementCost").ToString()
                    sprImprovement_Sheet1.Cells(i, 2).Text = dtTemp.Rows(i)("ImprovementCostIndex").ToString()
                    sprImprovement_Sheet1.Cells(i, 3).Text = dtTemp.Rows(i)("CostRate").ToString()
                    ' Both totals are running sums over the loaded rows. For example, costs of 100
                    ' and 250 give txtTotalImprovementCost = 350, and column 2 is summed the same
                    ' way into txtTotalImprovement.
                    txtTotalImprovement.Text = Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(i, 2).Value)
                    txtTotalImprovementCost.Text = Val(txtTotalImprovementCost.Text) + Val(sprImprovement_Sheet1.Cells(i, 1).Value)
                Next
                grbImprovement.Focus()
                sprImprovement.Focus()
                sprImprovement_Sheet1.SetActiveCell(0, 0)
                dtTemp.Dispose()
            Case 29  '------DTAA
                ' As with the resident check above, the message does not stop the panel from
                ' opening.
                If strResStatus <> "Non-Resident" Then ShowMessage("Applicable for Non-Resident only.")

                Dim mCntryCombo As New ComboBoxCellType
                Dim ClsErr As New ClsError

                ' The country combo is attached to column 0 before any rows are loaded. Saved
                ' CountryName values are therefore written into combo cells built from
                ' ClsErr.arrCountryList.
                mCntryCombo.Items = ClsErr.arrCountryList
                sprDTAA_Sheet1.Columns(0).CellType = mCntryCombo
                grbDTAA.Location = New Point(110, 410)
                grbDTAA.Size = New Point(1127, 158)
                grbDTAA.Visible = True
                grbDTAA.BringToFront()
                sprDTAA_Sheet1.RowCount = 0
                sprDTAA_Sheet1.RowCount = 2

                dtTemp = New DataTable
                StrSql = "select * from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo=" & CStr(intAssetNo + 1) & " "
                dtTemp = GetTable(StrSql)
                sprDTAA_Sheet1.RowCount = 0
                sprDTAA_Sheet1.RowCount = 2
                For i = 0 To dtTemp.Rows.Count - 1
                    sprDTAA_Sheet1.Cells(i, 0).Text = dtTemp.Rows(i)("CountryName").ToString()
                    sprDTAA_Sheet1.Cells(i, 1).Text = dtTemp.Rows(i)("CountryCode").ToString()
                    sprDTAA_Sheet1.Cells(i, 2).Text = dtTemp.Rows(i)("DTAAArticle").ToString()
                    sprDTAA_Sheet1.Cells(i, 3).Text = dtTemp.Rows(i)("TRCObtained").ToString()
                    sprDTAA_Sheet1.Cells(i, 4).Value = Val(dtTemp.Rows(i)("DTAAAmount").ToString())
                    sprDTAA_Sheet1.Cells(i, 5).Value = Val(dtTemp.Rows(i)("RateAsPerTreaty").ToString())
                    sprDTAA_Sheet1.Cells(i, 6).Value = dtTemp.Rows(i)("SecITAct").ToString()
                    sprDTAA_Sheet1.Cells(i, 7).Value = Val(dtTemp.Rows(i)("RateAsPerITAct").ToString())
                    sprDTAA_Sheet1.Cells(i, 8).Value = Val(dtTemp.Rows(i)("ApplicableRate").ToString())
                    sprDTAA_Sheet1.Cells(i, 9).Text = dtTemp.Rows(i)("CGTYPE").ToString()
                    sprDTAA_Sheet1.Cells(i, 10).Text = dtTemp.Rows(i)("DTAAAdjusted").ToString()
                Next
                dtTemp.Dispose()
            Case Else   '-----Exemption u/s 54/10C/11B/ etc

                ' The multiple-exemption controls appear only when the capital-gain grid has more
                ' than two non-empty rows. Otherwise they are hidden, and so is chkLTCG10.
                If sprCapitalGain_Sheet1.NonEmptyRowCount > 2 Then      '------ Check Multiple Exemption
                    chkMultipalExemption.Visible = True
                    Label21.Visible = True
                    chkLTCG20.Visible = True
                Else
                    chkMultipalExemption.Visible = False
                    Label21.Visible = False
                    chkLTCG10.Visible = False
                    chkLTCG20.Visible = False
                End If


                ' Passes the trimmed gain type from column 26 to InvestItemList before the
                ' investment grid is shown.
                InvestItemList(Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text))
                txtTotalCGExempt.Text = 0
                grbInvestment.Location = New Point(110, 350)
                grbInvestment.Size = New Point(1300, 300)
                grbInvestment.Visible = True
                grbInvestment.BringToFront()
                sprInvestment_Sheet1.RowCount = 0
                sprInvestment_Sheet1.RowCount = 2
                StrSql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo=" & CStr(intAssetNo + 1) & ""
                dtTemp = GetTable(StrSql)
                chkMultipalExemption.Checked = False
                chkLTCG20.Checked = False
                If dtTemp.Rows.Count > 0 Then
                    ' The grid starts with 2 rows. When there are more records, rows are inserted
                    ' at index 1 until the row count equals the record count. For example, 5
                    ' records add 3 rows, giving 5.
                    If sprInvestment_Sheet1.RowCount < dtTemp.Rows.Count Then
                        sprInvestment_Sheet1.Rows.Add(1, dtTemp.Rows.Count - sprInvestment_Sheet1.Rows.Count)
                    End If
                    For i = 0 To dtTemp.Rows.Count - 1
                        sprInvestment_Sheet1.Cells(i, 0).Text = dtTemp.Rows(i)("GainInvestedIn").ToString()
                        sprInvestment_Sheet1.Cells(i, 1).Text = dtTemp.Rows(i)("Section").ToString()
                        sprInvestment_Sheet1.Cells(i, 2).Text = dtTemp.Rows(i)("InvestmentDate").ToString()
                        sprInvestment_Sheet1.Cells(i, 3).Text = dtTemp.Rows(i)("InvestmentPeriod").ToString()
                        sprInvestment_Sheet1.Cells(i, 4).Text = dtTemp.Rows(i)("InvestmentAmount").ToString()
                        sprInvestment_Sheet1.Cells(i, 5).Text = dtTemp.Rows(i)("ExemptAmount").ToString()
                        sprInvestment_Sheet1.Cells(i, 6).Value = dtTemp.Rows(i)("CapitalGain").ToString()
                        sprInvestment_Sheet1.Cells(i, 8).Text = dtTemp.Rows(i)("ASDepositDate").ToString()
                        sprInvestment_Sheet1.Cells(i, 9).Text = dtTemp.Rows(i)("ASAccountNo").ToString()
                        sprInvestment_Sheet1.Cells(i, 10).Text = dtTemp.Rows(i)("ASIFSCode").ToString()
                        sprInvestment_Sheet1.Cells(i, 11).Text = dtTemp.Rows(i)("BFAF23July2024").ToString()
                        txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(i, 5).Value)
                        If dtTemp.Rows(i)("chkMultipalExemption").ToString() = "Yes" Then chkMultipalExemption.Checked = True
                        If dtTemp.Rows(i)("chkLTCG20").ToString() = "Yes" Then chkLTCG20.Checked = True
                    Next

                End If
                sprInvestment_Sheet1.SetActiveCell(0, sprInvestment_Sheet1.NonEmptyRowCount)
                sprInvestment.Focus()
                dtTemp.Dispose()
        End Select
    End Sub

End Class
