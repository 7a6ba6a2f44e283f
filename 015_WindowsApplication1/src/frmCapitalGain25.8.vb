' Loads, edits and saves the capital gain details of the current assessee (intAssesseeNo) for the
' year strAY, and fills the form's grids and text boxes from several tables. LoadCapitalGains
' reads capitalGain, CGInvestment, CGInstallmentBreakup, CGOther and CGSetoff in that order. When
' the first asset row has an empty CGType, it sets blnfillfromAIS and blnRoundofffillfromAISAmt,
' and those flags later start the STT refresh, the round-off and clearing prompts, and the
' breakup, total and set-off recalculation. Deemed capital gains use a separate subform:
' btnDeemedCapital_Click shows it, btnDeemed_Click replaces the CGDeemed rows and recalculates,
' and LoadDeemedCapital fills the grid and its totals. Every query is built into the shared StrSql
' field before it runs.
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    'Capital Gain25

    Private Sub LoadCapitalGains()
        ' Automatic cell types and column sizing are turned off so that binding the DataTable
        ' below keeps the sheet's existing cell types and widths.
        sprCapitalGain_Sheet1.DataAutoCellTypes = False
        sprCapitalGain_Sheet1.DataAutoSizeColumns = False
        ' Columns are bound by name below, so their order in this select list does not decide
        ' where they appear in the grid. ISSTTPaid and IndexCastRate are selected but not bound,
        ' and are read by hand in the row loop.
        StrSql = "select AssetType,AssetDesc,ISSTTPaid,ISINCode,NoofShare,SalePricePerShare," &
                "FMVPerShare,SalePrice,ValuationForStamp,SaleDate,FMV,COA,PurchasePrice,PurchaseDate,AdvMoneyRet,TransferExpences,IndexCast," &
                "TotalImprovement,TotalImprovement,CapitalGain,ShareOfAsset,CapitalGainShares,TotalInvestment,TotalInvestment,TotalLTCG,TotalSTCG,CGType,TaxRate," &
                "DTAAAmount,DTAAAmount,'',IndexCastRate,LTCG20WithIndex,LTCG20WithIndexTax,LTCG125WithoutIndex,LTCG125WithoutIndexTax,LTCGApplicable,IndexCastAF23July24,TotalImpCostIndex from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowID"
        Dim dt As DataTable
        dt = Connect.GetTable(StrSql)
        ' The table is bound only when rows exist. Otherwise the grid is reset to blank rows for
        ' entry.
        If dt.Rows.Count > 0 Then
            sprCapitalGain_Sheet1.DataSource = dt
            ' The sheet gets 37 columns (0 to 36). Columns 18, 23 and 29 get no binding. Column 2
            ' is given -1 instead of a field name and is set per row from ISSTTPaid or
            ' ValuationForStamp.
            sprCapitalGain_Sheet1.ColumnCount = 37
            sprCapitalGain_Sheet1.BindDataColumn(0, "AssetType")
            sprCapitalGain_Sheet1.BindDataColumn(1, "AssetDesc")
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
            ' Only the first row's CGType is checked. If it is empty, both flags are set for the
            ' rest of this load, and they decide the refresh, the prompts and the recalculation
            ' further down.
            If dt.Rows(0)("CGType").ToString = "" Then
                blnfillfromAIS = True
                blnRoundofffillfromAISAmt = True

            End If
        Else
            ' Setting RowCount to 0 first clears any rows left from earlier, then ten blank rows
            ' are added.
            sprCapitalGain_Sheet1.RowCount = 0
            sprCapitalGain_Sheet1.RowCount = 10
        End If

        ' AssetNo values are compared with one-based grid positions (RowNo + 1) in the loop below.
        StrSql = "select AssetNo from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' " &
                " order by AssetNo"
        Dim Invest As DataTable
        Invest = Connect.GetTable(StrSql)
        Dim SlapName As String
        Dim SlapNo As Int16
        ' If capitalGain returned no rows, this loop does not run, and the blank rows get no
        ' ShowChkAndBtn call here.
        For RowNo As Int16 = 0 To dt.Rows.Count - 1
            ShowChkAndBtn(RowNo, 0)
            ' A stored -1 in either field ticks column 2 and sets the stamp valuation in column 8
            ' to 0.
            If Val(dt.Rows(RowNo)("ISSTTPaid").ToString) = -1 Or Val(dt.Rows(RowNo)("ValuationForStamp").ToString) = -1 Then
                sprCapitalGain_Sheet1.Cells(RowNo, 2).Value = True
                sprCapitalGain_Sheet1.Cells(RowNo, 8).Value = 0
            End If
            ' The index cost rate is kept in the Tag of column 16 and is not shown as a column.
            sprCapitalGain_Sheet1.Cells(RowNo, 16).Tag = dt.Rows(RowNo)("IndexCastRate").ToString
            ' Example: grid row 2 with TotalInvestment 50000 turns column 22 light green only if
            ' CGInvestment has an AssetNo equal to "3". The match is a string comparison, so a
            ' stored "03" would not match.
            If Val(dt.Rows(RowNo)("TotalInvestment").ToString) > 0 Then
                If Invest.Rows.Count > 0 Then
                    For rowI As Int16 = 0 To Invest.Rows.Count - 1
                        If Invest.Rows(rowI)("AssetNo").ToString = (RowNo + 1).ToString Then
                            sprCapitalGain_Sheet1.Cells(RowNo, 22).BackColor = Color.LightGreen
                        End If
                    Next
                End If
            End If
        Next
        ' Breakup records come in InstallmentNo order and are placed by their position in the
        ' result.
        StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' " &
       "order by InstallmentNo"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Only the first seven records are shown, in sheet rows 1 to 7. Sheet row 0 is
                ' left untouched, and records from the eighth on are skipped. Val turns blank or
                ' null fields into 0.
                If i <= 6 Then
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
                End If
            Next
        End If


        ' Only row 0 of CGOther is read, so one row per assessee and year is what this code uses.
        StrSql = "Select * From CGOther Where " &
             " AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            txt947111A.Text = dt.Rows(0)("us947111A").ToString
            txt947Not111A.Text = dt.Rows(0)("us947Not111A").ToString
            txtLTCGExemptCalculated.Text = dt.Rows(0)("LTCG10").ToString
            txtBuyBcakShares.Text = dt.Rows(0)("BuyBackShare").ToString
            txtLanAcquir.Text = dt.Rows(0)("LandAcquired").ToString
            txtAgriLandExempt.Text = dt.Rows(0)("ExemptAgriculture").ToString
            ' A DBNull flag falls back to False, and any other value is converted to Boolean when
            ' it is assigned to Checked.
            chkMultipalExemption.Checked = IIf(IsDBNull(dt.Rows(0)("MultipalExemptionFlag")), False, dt.Rows(0)("MultipalExemptionFlag"))
            chkCGDetailsAnnux.Checked = IIf(IsDBNull(dt.Rows(0)("CGDetailsAnnux")), False, dt.Rows(0)("CGDetailsAnnux"))
            chkLTCG10.Checked = IIf(IsDBNull(dt.Rows(0)("LTCG10MultipalExemptionFlag")), False, dt.Rows(0)("LTCG10MultipalExemptionFlag"))
            chkLTCG20.Checked = IIf(IsDBNull(dt.Rows(0)("LTCG20MultipalExemptionFlag")), False, dt.Rows(0)("LTCG20MultipalExemptionFlag"))
            ' This flag is stored as text. Only the exact value "Yes" ticks the box, and any other
            ' value, including null, clears it.
            If dt.Rows(0)("LTCG112AOnly").ToString = "Yes" Then
                chkLTCG112AOnly.Checked = True
            Else
                chkLTCG112AOnly.Checked = False
            End If

        End If

        ' This runs after the asset grid and CGOther fields are loaded but before the set-off grid
        ' is filled. DoEvents lets pending UI messages run before the two handlers are called
        ' directly with Nothing arguments.
        If blnfillfromAIS = True Then
            Application.DoEvents()
            mnuRefreshSTT_Click(Nothing, Nothing)
            PicReferesh_Click(Nothing, Nothing)
        End If

        StrSql = "select * from CGSetoff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        SlapName = ""
        SlapNo = 0
        If dt.Rows.Count > 0 Then
            For RowNo As Int16 = 0 To dt.Rows.Count - 1
                ' Each stored label chooses a row in the set-off sheet, and it must match one of
                ' the cases exactly, including the trailing space on the last two. A label that
                ' matches no case keeps the previous SlapNo, so its values go into that row (row 0
                ' for the first record).
                SlapName = IIf(IsDBNull(dt.Rows(RowNo)("TypeOfCapital").ToString), "", dt.Rows(RowNo)("TypeOfCapital").ToString)
                Select Case SlapName
                    Case "Loss to be set off"
                        SlapNo = 0
                    Case "Short Term Capital Gain @ 15 %"
                        SlapNo = 1
                    Case "Short Term Capital Gain @ 30 %"
                        SlapNo = 2
                    Case "Short Term Capital Gain @ App."
                        SlapNo = 3
                    Case "Long Term Capital Gain @ 10%"
                        SlapNo = 4
                    Case "Long Term Capital Gain @20%"
                        SlapNo = 5
                    Case "Short Term Capital Gain @ 20 %"
                        SlapNo = 6
                    Case "Long Term Capital Gain @ 12.5 %"
                        SlapNo = 7
                    Case "Total Loss set off "
                        SlapNo = 8
                    Case "Loss remaining after set off "
                        SlapNo = 9
                End Select

                sprCGSetOff_Sheet1.Cells(SlapNo, 1).Value = Val(dt.Rows(RowNo)("Income").ToString)
                sprCGSetOff_Sheet1.Cells(SlapNo, 2).Value = Val(dt.Rows(RowNo)("STCG15").ToString)
                sprCGSetOff_Sheet1.Cells(SlapNo, 3).Value = Val(dt.Rows(RowNo)("STCG30").ToString)
                sprCGSetOff_Sheet1.Cells(SlapNo, 4).Value = Val(dt.Rows(RowNo)("STCGApp").ToString)
                sprCGSetOff_Sheet1.Cells(SlapNo, 5).Value = Val(dt.Rows(RowNo)("LTCG10").ToString)
                sprCGSetOff_Sheet1.Cells(SlapNo, 6).Value = Val(dt.Rows(RowNo)("LTCG20").ToString)
                sprCGSetOff_Sheet1.Cells(SlapNo, 7).Value = Val(dt.Rows(RowNo)("STCG20").ToString)
                sprCGSetOff_Sheet1.Cells(SlapNo, 8).Value = Val(dt.Rows(RowNo)("LTCG125").ToString)
                sprCGSetOff_Sheet1.Cells(SlapNo, 9).Value = Val(dt.Rows(RowNo)("CGafterSetOff").ToString)
            Next
        End If
        ' These prompts appear only when the first row's CGType was empty. Rounding is offered
        ' first, and clearing share counts and prices second.
        If blnRoundofffillfromAISAmt = True Then
            If ShowDialogMSG("Do you want to round off all the amount ?") = Windows.Forms.DialogResult.Yes Then
                RoundUpAll()
            End If

            If ShowDialogMSG("Do you want to clear No. of share/Unit And sale-price per share/unit of share acquired after 31st January 2018 for LTCG And ALL STCG ?") = Windows.Forms.DialogResult.Yes Then
                RefreshAmt()
                ShowMessage("Process Completed Successfully.")
            End If
        End If
        ' After any rounding or clearing, the breakup, totals and inter-head set-off are
        ' recomputed from the current grid values.
        If blnfillfromAIS = True Then
            Application.DoEvents()
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        End If
        ' Totals are recalculated in every case, so the displayed totals match the loaded data
        ' even when no refresh ran.
        CalculateTotal()

    End Sub


    ''' <summary>
    ''' Saves the deemed grid by hiding the subform, setting both LTCG totals to zero, and deleting
    ''' every CGDeemed row for this assessee and year. It then reads the now empty table to get its
    ''' schema, adds one row per filled grid line, writes them with UpdateDataSet, and recalculates.
    ''' Any error is logged and reported, and the method exits through L0.
    ''' </summary>
    Private Sub btnDeemed_Click(sender As Object, e As EventArgs) Handles btnDeemedOK.Click
        On Error GoTo L1
        Dim RowD As DataRow
        grbDeemedCapital.Visible = False
        dblDeemedLTCGYes = 0
        dblDeemedLTCGNo = 0
        StrSql = "Delete from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & "  and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim i As Int16
        ' The scan is bounded by NonEmptyRowCount, and lines with an empty asset cell are skipped.
        For i = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprDeemedCapitalGain_Sheet1.Cells(i, 0).Text <> "" Then
                RowD = dt.NewRow
                RowD("AssesseeNo") = intAssesseeNo.ToString
                RowD("AY") = strAY
                RowD("Asset") = sprDeemedCapitalGain_Sheet1.Cells(i, 0).Text
                RowD("DeductionClaimed") = sprDeemedCapitalGain_Sheet1.Cells(i, 1).Text
                RowD("ClaimedFrom") = sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text
                RowD("PreviousYear") = sprDeemedCapitalGain_Sheet1.Cells(i, 3).Text
                RowD("Year") = sprDeemedCapitalGain_Sheet1.Cells(i, 4).Text
                RowD("AmountInvested") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 5).Value)
                RowD("AmountUtilized") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 6).Value)
                RowD("DeemedCapitalGain") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                RowD("AmountUtilizedAftMarch20") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 8).Value)
                RowD("WhetherDateBF23July") = sprDeemedCapitalGain_Sheet1.Cells(i, 9).Text
                ' Only rows claimed from "LTCG" add to the two totals, split on column 9. Example:
                ' LTCG rows of 1000 marked "Yes" and 500 marked anything else give
                ' dblDeemedLTCGYes 1000 and dblDeemedLTCGNo 500.
                If sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = "LTCG" Then
                    If sprDeemedCapitalGain_Sheet1.Cells(i, 9).Text = "Yes" Then
                        dblDeemedLTCGYes += Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                    Else
                        dblDeemedLTCGNo += Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
                    End If
                End If
                dt.Rows.Add(RowD)
            End If
        Next
        ' The save comes before the recalculation so the breakup, totals and set-off use the new
        ' deemed LTCG totals.
        Connect.UpdateDataSet(StrSql, dt)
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

    ''' <summary>
    ''' Shows the deemed-gain subform over the main panel, 20 narrower than the panel and 350 high,
    ''' with the cursor on the first empty grid row.
    ''' </summary>
    Private Sub btnDeemedCapital_Click(sender As Object, e As EventArgs) Handles btnDeemedCapital.Click
        grbDeemedCapital.Visible = True
        grbDeemedCapital.Location = New System.Drawing.Point(8, 320)
        grbDeemedCapital.Size = New System.Drawing.Point(pnlmain.Width - 20, 350)
        grbDeemedCapital.BringToFront()
        sprDeemedCapitalGain_Sheet1.SetActiveCell(sprDeemedCapitalGain_Sheet1.NonEmptyRowCount, 0)
        TextBackColorSubForm(grbDeemedCapital)
    End Sub

    ''' <summary>
    ''' Fills the deemed grid from CGDeemed and builds the LTCG, STCG and overall totals.
    ''' dblDeemedLTCGYes and dblDeemedLTCGNo are not reset here, so this method adds to whatever
    ''' values they already hold.
    ''' </summary>
    Private Sub LoadDeemedCapital()
        Dim RowNo As Int16
        On Error GoTo L1
        txtDeemedLTCG.Text = 0
        txtDeemedSTCG.Text = 0
        txtDeemedTotal.Text = 0
        StrSql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & "  and AY='" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Rows are added so the sheet has room for every stored record before the cells are
            ' filled from index 0.
            sprDeemedCapitalGain_Sheet1.AddRows(1, dt.Rows.Count)
            For RowNo = 0 To dt.Rows.Count - 1
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 0).Text = dt.Rows(RowNo)("Asset").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 1).Text = dt.Rows(RowNo)("DeductionClaimed").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 2).Text = dt.Rows(RowNo)("ClaimedFrom").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 3).Text = dt.Rows(RowNo)("PreviousYear").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 4).Text = dt.Rows(RowNo)("Year").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 5).Text = dt.Rows(RowNo)("AmountInvested").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 6).Text = dt.Rows(RowNo)("AmountUtilized").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 7).Text = dt.Rows(RowNo)("DeemedCapitalGain").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 8).Text = dt.Rows(RowNo)("AmountUtilizedAftMarch20").ToString
                sprDeemedCapitalGain_Sheet1.Cells(RowNo, 9).Text = dt.Rows(RowNo)("WhetherDateBF23July").ToString
                If sprDeemedCapitalGain_Sheet1.Cells(RowNo, 2).Text = "LTCG" Then
                    ' The text totals follow column 2. Example: an LTCG row of 1000, an STCG row
                    ' of 300 and a row with another value of 200 give LTCG 1000, STCG 300 and a
                    ' total of 1500, because the total counts every row.
                    txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(RowNo, 7).Value)

                    If sprDeemedCapitalGain_Sheet1.Cells(RowNo, 9).Text = "Yes" Then
                        dblDeemedLTCGYes += Val(sprDeemedCapitalGain_Sheet1.Cells(RowNo, 7).Value)
                    Else
                        dblDeemedLTCGNo += Val(sprDeemedCapitalGain_Sheet1.Cells(RowNo, 7).Value)
                    End If
                End If

                If sprDeemedCapitalGain_Sheet1.Cells(RowNo, 2).Text = "STCG" Then
                    txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(RowNo, 7).Value)
                End If
                txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(RowNo, 7).Value)
            Next
            ' Green text on the button shows that deemed capital gain rows exist for this assessee
            ' and year.
            btnDeemedCapital.ForeColor = Color.Green
        End If
L0:
        Exit Sub
L1:
        ' On error the failure is logged and reported, and the method exits through L0, leaving
        ' any rows already filled in the grid.
        ClsError.LogError("frmCGCapitalGain - btnDeemedCapital_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub


End Class
