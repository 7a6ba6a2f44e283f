' Loads one assessee's capital gain data for one assessment year into the form's grids and text
' boxes, and saves and reloads the deemed capital gain rows. Every query is keyed by intAssesseeNo
' and strAY. LoadCapitalGains binds the main grid to capitalGain rows and marks rows that have
' CGInvestment records. It then fills the installment breakup, the other-exemption fields and the
' set-off grid. When the first row has an empty CGType, it runs the STT refresh and the
' recalculation chain. btnDeemed_Click replaces the CGDeemed rows with the deemed grid's contents
' and recalculates, LoadDeemedCapital reads them back, and both add to the shared dblDeemedLTCGYes
' and dblDeemedLTCGNo totals.
Imports FarPoint.Win.Spread

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    Private Sub LoadCapitalGains()
        ' Turning off automatic cell types and column sizing keeps the sheet's own cell types and
        ' widths when the DataTable is bound.
        sprCapitalGain_Sheet1.DataAutoCellTypes = False
        sprCapitalGain_Sheet1.DataAutoSizeColumns = False
        ' Binding below is by column name, not by position in this select list. ISSTTPaid and
        ' IndexCastRate are selected only to be read row by row in the loop further down.
        StrSql = "select AssetType,AssetDesc,ISSTTPaid,ISINCode,NoofShare,SalePricePerShare,FMVPerShare,SalePrice,ValuationForStamp,SaleDate,FMV,COA,PurchasePrice,PurchaseDate,AdvMoneyRet,TransferExpences,IndexCast,TotalImprovement,TotalImprovement,CapitalGain,ShareOfAsset,CapitalGainShares,TotalInvestment,TotalInvestment,TotalLTCG,TotalSTCG,CGType,TaxRate,DTAAAmount,DTAAAmount,'',IndexCastRate,LTCG20WithIndex,LTCG20WithIndexTax,LTCG125WithoutIndex,LTCG125WithoutIndexTax,LTCGApplicable,IndexCastAF23July24,TotalImpCostIndex from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowID"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            sprCapitalGain_Sheet1.DataSource = dt
            ' Set after DataSource so the sheet keeps exactly columns 0 to 36. Columns 18, 23 and
            ' 29 get no binding below.
            sprCapitalGain_Sheet1.ColumnCount = 37
            sprCapitalGain_Sheet1.BindDataColumn(0, "AssetType")
            sprCapitalGain_Sheet1.BindDataColumn(1, "AssetDesc")

            ' Column 2 is left unbound (-1) because the loop below sets it as a flag from
            ' ISSTTPaid or ValuationForStamp.
            sprCapitalGain_Sheet1.BindDataColumn(2, -1)
            sprCapitalGain_Sheet1.BindDataColumn(3, "ISINCode")
            sprCapitalGain_Sheet1.BindDataColumn(4, "NoofShare")
            sprCapitalGain_Sheet1.BindDataColumn(5, "SalePricePerShare")
            sprCapitalGain_Sheet1.BindDataColumn(6, "FMVPerShare")

            sprCapitalGain_Sheet1.BindDataColumn(7, "SalePrice")
            sprCapitalGain_Sheet1.BindDataColumn(8, "ValuationForStamp")
            sprCapitalGain_Sheet1.BindDataColumn(9, "SaleDate")
            sprCapitalGain_Sheet1.BindDataColumn(10, "FMV")
            sprCapitalGain_Sheet1.BindDataColumn(11, "COA")
            sprCapitalGain_Sheet1.BindDataColumn(12, "PurchasePrice")
            sprCapitalGain_Sheet1.BindDataColumn(13, "PurchaseDate")
            sprCapitalGain_Sheet1.BindDataColumn(14, "AdvMoneyRet")
            sprCapitalGain_Sheet1.BindDataColumn(15, "TransferExpences")
            sprCapitalGain_Sheet1.BindDataColumn(16, "IndexCast")
            sprCapitalGain_Sheet1.BindDataColumn(17, "TotalImprovement")

            sprCapitalGain_Sheet1.BindDataColumn(19, "CapitalGain")
            sprCapitalGain_Sheet1.BindDataColumn(20, "ShareOfAsset")

            sprCapitalGain_Sheet1.BindDataColumn(21, "CapitalGainShares")
            sprCapitalGain_Sheet1.BindDataColumn(22, "TotalInvestment")

            sprCapitalGain_Sheet1.BindDataColumn(24, "TotalLTCG")
            sprCapitalGain_Sheet1.BindDataColumn(25, "TotalSTCG")
            sprCapitalGain_Sheet1.BindDataColumn(26, "CGType")
            sprCapitalGain_Sheet1.BindDataColumn(27, "TaxRate")
            sprCapitalGain_Sheet1.BindDataColumn(28, "DTAAAmount")
            sprCapitalGain_Sheet1.BindDataColumn(30, "LTCG20WithIndex")
            sprCapitalGain_Sheet1.BindDataColumn(31, "LTCG20WithIndexTax")
            sprCapitalGain_Sheet1.BindDataColumn(32, "LTCG125WithoutIndex")
            sprCapitalGain_Sheet1.BindDataColumn(33, "LTCG125WithoutIndexTax")
            sprCapitalGain_Sheet1.BindDataColumn(34, "LTCGApplicable")
            sprCapitalGain_Sheet1.BindDataColumn(35, "IndexCastAF23July24")
            sprCapitalGain_Sheet1.BindDataColumn(36, "TotalImpCostIndex")

            ' Only the first row's CGType is tested. This is the only place in this file that sets
            ' blnfillfromAIS to True.
            If dt.Rows(0)("CGType").ToString = "" Then blnfillfromAIS = True
        Else
            ' With no saved rows, the sheet is cleared and then given 10 blank rows for entry.
            sprCapitalGain_Sheet1.RowCount = 0
            sprCapitalGain_Sheet1.RowCount = 10
        End If

        StrSql = "select AssetNo from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'  order by AssetNo"
        Dim myRsSd As DataTable = Connect.GetTable(StrSql)

        ' Grid row i matches table row i because the bound rows keep the RowID order. An empty
        ' table skips the loop.
        For i As Int16 = 0 To dt.Rows.Count - 1
            ShowChkAndBtn(i, 0)

            ' Val returns a Double and True widens to -1, so this holds only when a field's text
            ' parses to -1. In that case column 2 is set and the stamp valuation in column 8 is
            ' zeroed.
            If (Val(dt.Rows(i)("ISSTTPaid").ToString) = True Or Val(dt.Rows(i)("ValuationForStamp").ToString) = True) Then
                sprCapitalGain_Sheet1.Cells(i, 2).Value = True
                sprCapitalGain_Sheet1.Cells(i, 8).Value = 0
            End If

            ' The index rate has no bound column, so it is kept in the Tag of the IndexCast cell.
            sprCapitalGain_Sheet1.Cells(i, 16).Tag = dt.Rows(i)("IndexCastRate").ToString

            ' A row with a positive TotalInvestment is shaded green in column 22 if CGInvestment
            ' holds an AssetNo equal to its 1-based row number. For example, grid row 0 matches
            ' AssetNo "1".
            If Val(dt.Rows(i)("TotalInvestment").ToString) > 0 Then

                If myRsSd.Rows.Count > 0 Then
                    For J As Int16 = 0 To myRsSd.Rows.Count - 1
                        If myRsSd.Rows(J)("AssetNo").ToString = CStr(i + 1).ToString Then
                            sprCapitalGain_Sheet1.Cells(i, 22).BackColor = Color.LightGreen
                        End If
                    Next
                End If
            End If
        Next

        ' Installment rows are written from sheet row 1 onward, leaving row 0 of the breakup sheet
        ' untouched.
        StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Only the first seven installments (i = 0 to 6) are shown, in sheet rows 1 to 7.
                ' Any further rows are ignored.
                If i > 6 Then Continue For

                ' Val turns a blank or null column into 0, so every breakup cell gets a number.
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 1).Text = Val(dt.Rows(i)("LTCG10").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 2).Text = Val(dt.Rows(i)("LTCG20").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 3).Text = Val(dt.Rows(i)("STCG10").ToString)


                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 4).Text = Val(dt.Rows(i)("STCG").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = Val(dt.Rows(i)("STCG30").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 6).Text = Val(dt.Rows(i)("VDA").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 7).Text = Val(dt.Rows(i)("STCG20").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 8).Text = Val(dt.Rows(i)("LTCG125").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 9).Text = Val(dt.Rows(i)("TotalAmount").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 10).Text = Val(dt.Rows(i)("LTCG10Other").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 11).Text = Val(dt.Rows(i)("LTCG125Other").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 12).Text = Val(dt.Rows(i)("LTCG125234C").ToString)

            Next

        End If

        ' Only the first CGOther row is read, if there is one.
        StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString() & "' and AY = '" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            txt947111A.Text = dt.Rows(0)("us947111A").ToString
            txt947Not111A.Text = dt.Rows(0)("us947Not111A").ToString
            txtLTCGExemptCalculated.Text = dt.Rows(0)("LTCG10").ToString
            txtBuyBcakShares.Text = dt.Rows(0)("BuyBackShare").ToString
            txtLanAcquir.Text = dt.Rows(0)("LandAcquired").ToString
            txtAgriLandExempt.Text = dt.Rows(0)("ExemptAgriculture").ToString
            ' A DBNull flag shows as unchecked. Otherwise the stored value sets the box.
            chkMultipalExemption.Checked = IIf(IsDBNull(dt.Rows(0)("MultipalExemptionFlag")) = True, False, dt.Rows(0)("MultipalExemptionFlag"))
            chkCGDetailsAnnux.Checked = IIf(IsDBNull(dt.Rows(0)("CGDetailsAnnux")) = True, False, dt.Rows(0)("CGDetailsAnnux"))
            chkLTCG10.Checked = IIf(IsDBNull(dt.Rows(0)("LTCG10MultipalExemptionFlag")) = True, False, dt.Rows(0)("LTCG10MultipalExemptionFlag"))
            chkLTCG20.Checked = IIf(IsDBNull(dt.Rows(0)("LTCG20MultipalExemptionFlag")) = True, False, dt.Rows(0)("LTCG20MultipalExemptionFlag"))
            ' Only the exact text "Yes" checks the box. Any other value, including null, clears
            ' it.
            If dt.Rows(0)("LTCG112AOnly").ToString = "Yes" Then chkLTCG112AOnly.Checked = True Else chkLTCG112AOnly.Checked = False

        End If

        ' DoEvents lets the form repaint before Label17 is shown during the refresh. The menu
        ' handler is called directly, with Nothing for sender and e.
        If blnfillfromAIS = True Then
            Application.DoEvents()
            Label17.Visible = True
            mnuRefreshSTT_Click(Nothing, Nothing)
            Label17.Visible = False
        End If

        StrSql = "select * from CGSetoff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim strSource As String = ""
        Dim intDestination As Int16 = 0

        If dt.Rows.Count > 0 Then

            For i As Int16 = 0 To dt.Rows.Count - 1
                ' strSource is the row's label text, which picks the destination row in the
                ' set-off sheet.
                strSource = IIf(IsDBNull(dt.Rows(i)("TypeOfCapital").ToString), "", dt.Rows(i)("TypeOfCapital").ToString)

                ' Labels must match exactly, including the trailing spaces in the last two. For
                ' example, "Long Term Capital Gain @ 12.5 %" maps to row 7. A label that matches
                ' no case leaves intDestination at its previous value (0 for the first row), so
                ' that row is overwritten.
                Select Case strSource
                    Case "Loss to be set off"
                        intDestination = 0
                    Case "Short Term Capital Gain @ 15 %"
                        intDestination = 1
                    Case "Short Term Capital Gain @ 30 %"
                        intDestination = 2
                    Case "Short Term Capital Gain @ App."
                        intDestination = 3
                    Case "Long Term Capital Gain @ 10%"
                        intDestination = 4
                    Case "Long Term Capital Gain @20%"
                        intDestination = 5
                    Case "Short Term Capital Gain @ 20 %"
                        intDestination = 6
                    Case "Long Term Capital Gain @ 12.5 %"
                        intDestination = 7
                    Case "Total Loss set off "
                        intDestination = 8
                    Case "Loss remaining after set off "
                        intDestination = 9
                End Select


                ' Columns 1 to 9 of the chosen row receive the stored amounts, with blanks read as
                ' 0.
                sprCGSetOff_Sheet1.Cells(intDestination, 1).Value = Val(dt.Rows(i)("Income").ToString)
                sprCGSetOff_Sheet1.Cells(intDestination, 2).Value = Val(dt.Rows(i)("STCG15").ToString)
                sprCGSetOff_Sheet1.Cells(intDestination, 3).Value = Val(dt.Rows(i)("STCG30").ToString)
                sprCGSetOff_Sheet1.Cells(intDestination, 4).Value = Val(dt.Rows(i)("STCGApp").ToString)
                sprCGSetOff_Sheet1.Cells(intDestination, 5).Value = Val(dt.Rows(i)("LTCG10").ToString)
                sprCGSetOff_Sheet1.Cells(intDestination, 6).Value = Val(dt.Rows(i)("LTCG20").ToString)
                sprCGSetOff_Sheet1.Cells(intDestination, 7).Value = Val(dt.Rows(i)("STCG20").ToString)
                sprCGSetOff_Sheet1.Cells(intDestination, 8).Value = Val(dt.Rows(i)("LTCG125").ToString)
                sprCGSetOff_Sheet1.Cells(intDestination, 9).Value = Val(dt.Rows(i)("CGafterSetOff").ToString)
            Next
        End If
        ' The AIS fill recomputes the breakup, totals and inter-head set-off in the same order
        ' btnDeemed_Click uses.
        If blnfillfromAIS Then
            Application.DoEvents()
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        End If
        ' This runs on every load, so in the AIS case CalculateTotal runs twice.
        CalculateTotal()
    End Sub

    Private Sub btnDeemed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedOK.Click
        ' Any error is logged and reported, and Resume L0 then leaves the method.
        On Error GoTo L1
        grbDeemedCapital.Visible = False
        ' The LTCG accumulators are rebuilt from the grid, so they start at zero here.
        dblDeemedLTCGYes = 0
        dblDeemedLTCGNo = 0
        ' Saving is a full replace: all of this assessee's CGDeemed rows for the year are deleted
        ' before the grid is written back.
        StrSql = "Delete from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & "  and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        Dim myRow As DataRow
        ' After the delete this query returns an empty table, used only for its schema. The same
        ' StrSql is passed to UpdateDataSet to insert the new rows.
        StrSql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim myRs As DataTable = Connect.GetTable(StrSql)
        ' Only rows up to the last non-empty one are scanned, and rows with a blank asset in
        ' column 0 are skipped.
        For i = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprDeemedCapitalGain_Sheet1.Cells(i, 0).Text = "" Then Continue For

            myRow = myRs.NewRow()
            myRow("AssesseeNo") = intAssesseeNo.ToString
            myRow("AY") = strAY
            myRow("Asset") = sprDeemedCapitalGain_Sheet1.Cells(i, 0).Text
            myRow("DeductionClaimed") = sprDeemedCapitalGain_Sheet1.Cells(i, 1).Text
            myRow("ClaimedFrom") = sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text
            myRow("PreviousYear") = sprDeemedCapitalGain_Sheet1.Cells(i, 3).Text
            myRow("Year") = sprDeemedCapitalGain_Sheet1.Cells(i, 4).Text
            ' The amount columns are stored through Val, so a blank cell is saved as 0.
            myRow("AmountInvested") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 5).Value)
            myRow("AmountUtilized") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 6).Value)
            myRow("DeemedCapitalGain") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
            myRow("AmountUtilizedAftMarch20") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 8).Value)
            myRow("WhetherDateBF23July") = sprDeemedCapitalGain_Sheet1.Cells(i, 9).Text
            ' Only LTCG rows add to the accumulators, split by column 9. For example, a "Yes" row
            ' with 1000 in column 7 adds 1000 to dblDeemedLTCGYes.
            If sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = "LTCG" Then
                If sprDeemedCapitalGain_Sheet1.Cells(i, 9).Text = "Yes" Then
                    dblDeemedLTCGYes += Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                Else
                    dblDeemedLTCGNo += Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                End If
            End If
            myRs.Rows.Add(myRow)
        Next

        ' Inserts the new rows, then recalculates the breakup, totals and inter-head set-off from
        ' the updated deemed amounts.
        Connect.UpdateDataSet(StrSql, myRs)
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()

L0:
        Exit Sub
L1:
        ClsError.LogError("frmCGCapitalGain - btnDeemed_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub btnDeemedCapital_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCapital.Click
        grbDeemedCapital.Visible = True
        ' The panel is placed below the main grid, 20 pixels narrower than pnlmain and 350 pixels
        ' high.
        grbDeemedCapital.Location = New Point(8, 320)
        grbDeemedCapital.Size = New Point(pnlmain.Width - 20, 350)
        grbDeemedCapital.BringToFront()
        ' The cursor goes to the first empty row so new deemed entries are appended.
        sprDeemedCapitalGain_Sheet1.SetActiveCell(sprDeemedCapitalGain_Sheet1.NonEmptyRowCount, 0)
        TextBackColorSubForm(grbDeemedCapital)
    End Sub
    Private Sub LoadDeemedCapital()
        On Error GoTo L1
        ' Only the text box totals are reset here. dblDeemedLTCGYes and dblDeemedLTCGNo are added
        ' to from whatever they already hold.
        txtDeemedLTCG.Text = 0
        txtDeemedSTCG.Text = 0
        txtDeemedTotal.Text = 0
        StrSql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & "  and AY='" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Inserts one sheet row per saved record at index 1. The records are then written from
            ' row 0.
            sprDeemedCapitalGain_Sheet1.AddRows(1, dt.Rows.Count)
            For i = 0 To dt.Rows.Count - 1
                sprDeemedCapitalGain_Sheet1.Cells(i, 0).Text = dt.Rows(i)("Asset").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 1).Text = dt.Rows(i)("DeductionClaimed").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = dt.Rows(i)("ClaimedFrom").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 3).Text = dt.Rows(i)("PreviousYear").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 4).Text = dt.Rows(i)("Year").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 5).Text = dt.Rows(i)("AmountInvested").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 6).Text = dt.Rows(i)("AmountUtilized").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 7).Text = dt.Rows(i)("DeemedCapitalGain").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 8).Text = dt.Rows(i)("AmountUtilizedAftMarch20").ToString
                sprDeemedCapitalGain_Sheet1.Cells(i, 9).Text = dt.Rows(i)("WhetherDateBF23July").ToString
                'total of LTCG 
                If sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = "LTCG" Then
                    ' The totals are kept as text and re-parsed with Val on each row. For example,
                    ' an LTCG row of 1000 and an STCG row of 500 give LTCG 1000, STCG 500 and
                    ' Total 1500.
                    txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                    If sprDeemedCapitalGain_Sheet1.Cells(i, 9).Text = "Yes" Then
                        dblDeemedLTCGYes += Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                    Else
                        dblDeemedLTCGNo += Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                    End If
                End If
                'total of STCG 
                If sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = "STCG" Then
                    txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                End If
                ' The overall total includes every row, whatever its ClaimedFrom value.
                txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
            Next
            ' The button turns green only when saved deemed rows exist.
            btnDeemedCapital.ForeColor = Color.Green
        End If

L0:
        Exit Sub
L1:
        ' The log text names btnDeemedCapital_Click, so errors from this loader are reported under
        ' that label.
        ClsError.LogError("frmCGCapitalGain - btnDeemedCapital_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
