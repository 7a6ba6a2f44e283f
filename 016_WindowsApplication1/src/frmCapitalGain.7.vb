' Loads the capital-gain screen from several tables keyed by the form-level intAssesseeNo and
' strAY, and saves the deemed-capital-gain grid back. LoadCapitalGains binds the main gain sheet
' to a query, then fills the installment breakup sheet, the other-details boxes and the set-off
' sheet, each from its own table. When the first gain row has an empty CGType it also runs the
' refresh handlers and the recalculation chain. The deemed section opens a panel over the main
' panel, rewrites its table from the grid on OK, and then recalculates. Every query is built in
' the shared strsql field.
Imports FarPoint.Win.Spread

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

#Region "                                   Carry Forward Losses"

#End Region


#Region "                                      Load Data"

    ''' <summary>
    ''' Loads the views in a fixed order: main sheet, installment breakup, other details, then
    ''' set-off. When blnfillfromAIS is set, the refresh handlers run before the set-off values are
    ''' read, and the recalculations run after them.
    ''' </summary>
    Private Sub LoadCapitalGains()

        ' With automatic cell types and column sizing off, binding the DataTable keeps the sheet's
        ' own cell types and widths.
        sprCapitalGain_Sheet1.DataAutoCellTypes = False
        sprCapitalGain_Sheet1.DataAutoSizeColumns = False

        ' ISSTTPaid and IndexCastRate are selected but not bound to columns; the row loop below
        ' reads them. Ordering by RowID keeps table row i on sheet row i.
        strsql = "select AssetType,AssetDesc,ISSTTPaid,ISINCode,NoofShare,SalePricePerShare,FMVPerShare,SalePrice,ValuationForStamp,SaleDate,FMV,COA,PurchasePrice,PurchaseDate,AdvMoneyRet,TransferExpences,IndexCast,TotalImprovement,TotalImprovement,CapitalGain,ShareOfAsset,CapitalGainShares,TotalInvestment,TotalInvestment,TotalLTCG,TotalSTCG,CGType,TaxRate,DTAAAmount,DTAAAmount,'',IndexCastRate from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowID"

        Dim DT As DataTable = GetTable(strsql)

        ' If rows exist, the table becomes the data source. If not, the sheet is cleared and given
        ' blank rows for entry.
        If DT.Rows.Count > 0 Then

            sprCapitalGain_Sheet1.DataSource = DT

            ' After binding, columns 18, 23 and 29 get no data column. Column 2 is unbound (-1) so
            ' it can hold the check value set per row below.
            sprCapitalGain_Sheet1.ColumnCount = 30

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

            ' Only the first row is tested. An empty CGType there sets blnfillfromAIS, which later
            ' triggers the refresh handlers and recalculation.
            If DT.Rows(0).Item("CGType").ToString = "" Then blnfillfromAIS = True

        Else
            ' Dropping to zero rows first discards whatever the sheet held before the ten blank
            ' rows are created.
            sprCapitalGain_Sheet1.RowCount = 0
            sprCapitalGain_Sheet1.RowCount = 10
        End If

        Dim strCGType As String
        Dim shoCGType As Short

        ' For an empty table this loop does not run, so the ten blank rows get no ShowChkAndBtn
        ' call and no tag.
        For intRowIndex As Short = 0 To DT.Rows.Count - 1

            ShowChkAndBtn(intRowIndex, 0)
            ' If either the STT-paid field or the stamp-valuation field reads as True, the unbound
            ' column 2 is checked and column 8 is set to 0.
            If Val(DT.Rows(intRowIndex).Item("ISSTTPaid").ToString) = True Or Val(DT.Rows(intRowIndex).Item("ValuationForStamp").ToString) = True Then
                sprCapitalGain_Sheet1.Cells(intRowIndex, 2).Value = True
                sprCapitalGain_Sheet1.Cells(intRowIndex, 8).Value = 0
            End If

            ' The index cost rate is kept in the Tag of column 16, so it travels with the row
            ' without a visible column.
            sprCapitalGain_Sheet1.Cells(intRowIndex, 16).Tag = DT.Rows(intRowIndex).Item("IndexCastRate").ToString

            ' The progress label and DoEvents let the form repaint during long loads; queued UI
            ' events can also run mid-load.
            Label1.Text = "Data Loading....." & intRowIndex.ToString
            Application.DoEvents()

        Next

        ' Installment row i is written to sheet row i+1, so sheet row 0 is left as it is. Only i
        ' from 0 to 6 is used, so sheet rows 1 to 7 are filled and an eighth installment is
        ' ignored.
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        DT = New DataTable

        DT = GetTable(strsql)

        If DT.Rows.Count > 0 Then
            For i = 0 To DT.Rows.Count - 1
                If Not (i > 6) Then

                    ' Val turns blank or non-numeric values into 0. Columns 1 to 6 hold the
                    ' buckets and column 7 the stored total.
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 1).Text = Val(DT.Rows(i).Item("LTCG10").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 2).Text = Val(DT.Rows(i).Item("LTCG20").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 3).Text = Val(DT.Rows(i).Item("STCG10").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 4).Text = Val(DT.Rows(i).Item("STCG").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = Val(DT.Rows(i).Item("STCG30").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 6).Text = Val(DT.Rows(i).Item("VDA").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 7).Text = Val(DT.Rows(i).Item("TotalAmount").ToString)

                End If
            Next

        End If

        ' Only the first CGOther row is read into the text boxes.
        strsql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        DT = New DataTable

        DT = GetTable(strsql)

        If DT.Rows.Count > 0 Then

            txt947111A.Text = DT.Rows(0).Item("us947111A").ToString
            txt947Not111A.Text = DT.Rows(0).Item("us947Not111A").ToString
            txtLTCGExemptCalculated.Text = DT.Rows(0).Item("LTCG10").ToString
            txtBuyBcakShares.Text = DT.Rows(0).Item("BuyBackShare").ToString
            txtLanAcquir.Text = DT.Rows(0).Item("LandAcquired").ToString
            txtAgriLandExempt.Text = DT.Rows(0).Item("ExemptAgriculture").ToString
            ' A null flag in the database leaves the box unchecked instead of failing the
            ' conversion.
            chkMultipalExemption.Checked = IIf(IsDBNull(DT.Rows(0).Item("MultipalExemptionFlag")), False, DT.Rows(0).Item("MultipalExemptionFlag"))
            chkCGDetailsAnnux.Checked = IIf(IsDBNull(DT.Rows(0).Item("CGDetailsAnnux")), False, DT.Rows(0).Item("CGDetailsAnnux"))

        End If

        ' Both handlers are called directly with Nothing for the sender and event args.
        If blnfillfromAIS = True Then
            Application.DoEvents()
            mnuRefreshSTT_Click(Nothing, Nothing)
            PicReferesh_Click(Nothing, Nothing)
        End If

        ' Each set-off row is placed on a fixed sheet row chosen by its TypeOfCapital text.
        strsql = "select * from CGSetoff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        DT = New DataTable

        DT = GetTable(strsql)
        strCGType = ""
        shoCGType = 0

        If DT.Rows.Count > 0 Then

            For intRowIndex As Short = 0 To DT.Rows.Count - 1

                strCGType = IIf(IsDBNull(DT.Rows(intRowIndex).Item("TypeOfCapital").ToString), "", DT.Rows(intRowIndex).Item("TypeOfCapital").ToString)
                ' Matching is exact, including the trailing space in the last two labels. For
                ' example, "Long Term Capital Gain @ 10%" goes to row 4. Text that matches no case
                ' keeps the previous row's index (0 at the start), so that row overwrites the same
                ' sheet row.
                Select Case strCGType

                    Case "Loss to be set off"
                        shoCGType = 0
                    Case "Short Term Capital Gain @ 15 %"
                        shoCGType = 1
                    Case "Short Term Capital Gain @ 30 %"
                        shoCGType = 2
                    Case "Short Term Capital Gain @ App."
                        shoCGType = 3
                    Case "Long Term Capital Gain @ 10%"
                        shoCGType = 4
                    Case "Long Term Capital Gain @20@"
                        shoCGType = 5

                    Case "Total Loss set off "
                        shoCGType = 6
                    Case "Loss remaining after set off "
                        shoCGType = 7

                End Select


                ' Column 1 takes Income, columns 2 to 6 the five rate buckets, and column 7 the
                ' amount after set-off. Blanks become 0.
                sprCGSetOff_Sheet1.Cells(shoCGType, 1).Value = Val(DT.Rows(intRowIndex).Item("Income").ToString)
                sprCGSetOff_Sheet1.Cells(shoCGType, 2).Value = Val(DT.Rows(intRowIndex).Item("STCG15").ToString)
                sprCGSetOff_Sheet1.Cells(shoCGType, 3).Value = Val(DT.Rows(intRowIndex).Item("STCG30").ToString)
                sprCGSetOff_Sheet1.Cells(shoCGType, 4).Value = Val(DT.Rows(intRowIndex).Item("STCGApp").ToString)
                sprCGSetOff_Sheet1.Cells(shoCGType, 5).Value = Val(DT.Rows(intRowIndex).Item("LTCG10").ToString)
                sprCGSetOff_Sheet1.Cells(shoCGType, 6).Value = Val(DT.Rows(intRowIndex).Item("LTCG20").ToString)
                sprCGSetOff_Sheet1.Cells(shoCGType, 7).Value = Val(DT.Rows(intRowIndex).Item("CGafterSetOff").ToString)

            Next

        End If

        ' The order matters: the breakup is computed first, then the totals, then the inter-head
        ' set-off.
        If blnfillfromAIS = True Then
            Application.DoEvents()

            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()

        End If



        ' Totals are recomputed on every load, so an AIS-flagged load runs CalculateTotal twice.
        CalculateTotal()

    End Sub

#End Region

#Region "                                     Load Deemed Capital"

    ''' <summary>
    ''' Saves the deemed grid. It hides the panel and deletes every CGDeemed row for the assessee
    ''' and year. It then selects from the now-empty table to get its schema, adds one row per grid
    ''' row and writes them back with UpdateDataSet. Finally it reruns the breakup, total and
    ''' set-off calculations.
    ''' </summary>
    Private Sub btnDeemed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedOK.Click
        ' Any error is logged and reported, then control resumes at L0 and exits. The calculations
        ' after the failing step are skipped.
        On Error GoTo L1

        grbDeemedCapital.Visible = False

        strsql = "Delete from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & "  and AY='" & strAY & "'"
        RunSql(strsql)

        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim DR As DataRow

        Dim DT As DataTable = GetTable(strsql)
        Dim intRowIndex As Short

        ' Rows whose Asset cell (column 0) is blank are skipped, so a row with amounts but no
        ' asset is not saved.
        For intRowIndex = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1

            If sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 0).Text <> "" Then

                DR = DT.NewRow

                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY

                DR("Asset") = sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 0).Text
                DR("DeductionClaimed") = sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 1).Text
                DR("ClaimedFrom") = sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 2).Text
                DR("PreviousYear") = sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 3).Text
                DR("Year") = sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 4).Text
                ' The amount columns go through Val, so a blank cell is stored as 0. The other
                ' columns are stored as their cell text.
                DR("AmountInvested") = Val(sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 5).Value)
                DR("AmountUtilized") = Val(sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 6).Value)
                DR("DeemedCapitalGain") = Val(sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 7).Value)
                DR("AmountUtilizedAftMarch20") = Val(sprDeemedCapitalGain_Sheet1.Cells(intRowIndex, 8).Value)

                DT.Rows.Add(DR)

            End If

        Next

        UpdateDataSet(strsql, DT)

        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()

L0:     Exit Sub
L1:     LogError("frmCGCapitalGain - btnDeemed_Click") : ReportErrors() : Resume L0
    End Sub

    ''' <summary>
    ''' Places the deemed panel at 8,320 with a height of 350 and a width 20 narrower than pnlmain.
    ''' The active cell goes to the first row after the filled ones.
    ''' </summary>
    Private Sub btnDeemedCapital_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCapital.Click
        grbDeemedCapital.Visible = True
        grbDeemedCapital.Location = New Point(8, 320)
        grbDeemedCapital.Size = New Point((pnlmain.Width - 20), 350)
        grbDeemedCapital.BringToFront()

        sprDeemedCapitalGain_Sheet1.SetActiveCell(sprDeemedCapitalGain_Sheet1.NonEmptyRowCount, 0)

        TextBackColorSubForm(grbDeemedCapital)

    End Sub

    ''' <summary>
    ''' Fills the deemed grid and sums column 7 into the LTCG, STCG and total boxes. The boxes are
    ''' reset to 0 first, so they reflect only the loaded rows. Example: an LTCG row of 5000 and an
    ''' STCG row of 2000 give 5000, 2000 and 7000. A row with other ClaimedFrom text counts only
    ''' toward the total.
    ''' </summary>
    Private Sub LoadDeemedCapital()
        On Error GoTo L1

        txtDeemedLTCG.Text = 0
        txtDeemedSTCG.Text = 0
        txtDeemedTotal.Text = 0

        strsql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & "  and AY='" & strAY & "'"
        Dim shoRowIndex As Short

        Dim DT As DataTable = GetTable(strsql)

        If DT.Rows.Count > 0 Then
            ' Adds as many rows as were loaded, inserted at index 1. The data is written from row
            ' 0 onward.
            sprDeemedCapitalGain_Sheet1.AddRows(1, DT.Rows.Count)

            For shoRowIndex = 0 To DT.Rows.Count - 1

                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 0).Text = DT.Rows(shoRowIndex).Item("Asset").ToString
                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 1).Text = DT.Rows(shoRowIndex).Item("DeductionClaimed").ToString
                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 2).Text = DT.Rows(shoRowIndex).Item("ClaimedFrom").ToString
                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 3).Text = DT.Rows(shoRowIndex).Item("PreviousYear").ToString
                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 4).Text = DT.Rows(shoRowIndex).Item("Year").ToString
                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 5).Text = DT.Rows(shoRowIndex).Item("AmountInvested").ToString
                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 6).Text = DT.Rows(shoRowIndex).Item("AmountUtilized").ToString
                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 7).Text = DT.Rows(shoRowIndex).Item("DeemedCapitalGain").ToString
                sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 8).Text = DT.Rows(shoRowIndex).Item("AmountUtilizedAftMarch20").ToString

                If sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 2).Text = "LTCG" Then txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 7).Value)
                If sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 2).Text = "STCG" Then txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 7).Value)
                txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(shoRowIndex, 7).Value)
            Next

        End If

L0:     Exit Sub
L1:     LogError("frmCGCapitalGain - btnDeemedCapital_Click") : ReportErrors() : Resume L0
    End Sub

#End Region

End Class
