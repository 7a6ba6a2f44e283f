' Loads, shows and saves capital-gain data for the current assessee (intAssesseeNo) and assessment
' year (strAY), and handles the combo lists of the investment grid. InvestItemList fills the
' investment grid's description and section-code combos. The ComboCloseUp handler then splits a
' picked "description-section" entry across those two columns. LoadCapitalGains reads the
' capitalGain, CGInstallmentBreakup, CGOther and CGSetoff tables into grids and text boxes. When
' the first capital-gain row has a blank CGType, it sets blnfillfromAIS so that the refresh and
' recalculation routines run. Deemed capital-gain rows are read by LoadDeemedCapital, edited in a
' panel that btnDeemedCapital_Click shows, and rewritten by btnDeemed_Click, which then re-runs
' the breakup, total and set-off calculations.
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 0 of the investment grid holds the exemption description and column 1 holds the
    ''' section code.
    ''' </summary>
    Private Sub sprInvestment_ComboCloseUp(ByVal sender As System.Object,
       ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp

        If (e.Column = 0) Then

            ' For example, "Agricultural Land-54B" puts "54B" in column 1 and "Agricultural Land"
            ' in column 0. Column 1 must be set first, because it reads the full text of column 0
            ' before that text is cut. Only the first two hyphen-separated pieces are used.
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

                sprInvestment_Sheet1.Cells(e.Row, 1).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(1)
                sprInvestment_Sheet1.Cells(e.Row, 0).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(0)

                ' The section is already filled, so two tabs move past it. Without a hyphen, one
                ' tab moves to the section column and F4 opens its dropdown so the user can pick a
                ' code.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            Else
                SendKeys.Send("{Tab}")
                SendKeys.Send("{F4}")
            End If


            ' This test runs after the split, so it compares the text left in column 0. The scheme
            ' entry has no section suffix, so it reaches this point unchanged.
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Capital Gain Account Scheme" Then
                ShowMessage("Dear User,From A.Y. 2024–25, if Amount deposited in Capital Gains Accounts Scheme before due date then it is required to fill the Date of deposit, Account No and IFS Code in the respective columns.")
            End If



        ElseIf (e.Column = 1) Then
            ' Picking a section code in column 1 triggers the exemption check for this row.
            CheckAllowableExemption(1, e.Row)
        End If
    End Sub

    ''' <summary>
    ''' Builds the combo cell types for columns 0 and 1 of the investment grid. "STCG" gets the
    ''' shorter list. Any other value, including an empty string, gets the longer list, which adds
    ''' the 54EC, 54F and 54 entries.
    ''' </summary>
    Private Sub InvestItemList(ByVal strItem As String)

        Dim CGCate As FarPoint.Win.Spread.CellType.ComboBoxCellType _
        = New FarPoint.Win.Spread.CellType.ComboBoxCellType()

        Dim CGSectionCode As FarPoint.Win.Spread.CellType.ComboBoxCellType _
        = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim Items0 As String()
        Dim strItem0 As String()
        Select Case strItem

            Case "STCG"

                Items0 = {"Agricultural Land-54B",
                "Capital Gain Account Scheme",
                "Capital Asset Held Under Trust-11(1A)",
                "Eligible Issue of Equity Share Capital-54ED",
                "Equity Shares of an Eligible Company-54GB",
                "Industrial Undertaking from urban area-54G",
                "Industrial Undertaking from urban area to SEZ-54GA",
                "Industrial Undertaking-54D",
                "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}

                ' The code list is separate from the description list and is not aligned with it
                ' by index. The scheme entry has no code, so this array is one shorter than
                ' Items0.
                strItem0 = {"54B",
                "11(1A)",
                "54ED",
                "54GB",
                "54G",
                "54GA",
                "54D",
                "115F", "54EE"}

            Case Else

                Items0 = {"Agricultural Land-54B",
                "Bonds of National Highways Authority of India-54EC",
                "Bonds of Rural Electrification Corporation Ltd-54EC",
                "Bonds of Power Finance Corporation-54EC",
                "Bonds of Indian Railways Finance Corporation-54EC",
                "Capital Gain Account Scheme",
                "Capi4tal Asset Held Under Trust-11(1A)",
        "Eligible Issue of Equity Share Capital-54ED",
        "Equity Shares of an Eligible Company-54GB",
        "Industrial Undertaking from urban area-54G",
        "Industrial Undertaking from urban area to SEZ-54GA",
        "Industrial Undertaking-54D", "Residential Property-54F", "Residential Property-54", "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}

                strItem0 = {"54B",
                "54EC",
                "11(1A)",
                "54ED",
                "54GB",
                "54G",
                "54GA",
                "54D", "54F", "54", "115F", "54EE"}
        End Select


        ' Column 0 is editable, so a typed description not in the list is kept. Single-character
        ' auto-search jumps to the entries that start with the typed letter.
        CGCate.Items = Items0

        CGCate.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter

        'Set Editabel propbertty to true 
        CGCate.Editable = True

        'Set no of item want to show 

        CGCate.MaxDrop = 20
        CGCate.ListWidth = 0
        ' Assigning a cell type to the whole column applies it to every existing and new row.
        sprInvestment_Sheet1.Columns(0).CellType = CGCate

        ' The section-code combo is not made editable, so its editability stays at the cell type's
        ' default.
        CGSectionCode.Items = strItem0

        CGSectionCode.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter

        'Set no of item want to show 

        CGSectionCode.MaxDrop = 20
        CGSectionCode.ListWidth = 0
        sprInvestment_Sheet1.Columns(1).CellType = CGSectionCode
    End Sub

    ''' <summary>
    ''' Reads all saved capital-gain data for the assessee and year into the form's grids and text
    ''' boxes. Then it recalculates, and when blnfillfromAIS is set it also refreshes.
    ''' </summary>
    Private Sub LoadCapitalGains()

        ' These two settings stop the data binding from replacing the sheet's configured cell
        ' types and column widths.
        sprCapitalGain_Sheet1.DataAutoCellTypes = False
        sprCapitalGain_Sheet1.DataAutoSizeColumns = False
        ' Ordering by RowID reloads the rows in the order they were saved. Only the columns bound
        ' below appear in the sheet.
        StrSql = "select AssetType,AssetDesc,ISSTTPaid,ISINCode,NoofShare,SalePricePerShare,FMVPerShare,SalePrice,ValuationForStamp,SaleDate,FMV,COA,PurchasePrice,PurchaseDate,AdvMoneyRet,TransferExpences,IndexCast,TotalImprovement,TotalImprovement,CapitalGain,ShareOfAsset,CapitalGainShares,TotalInvestment,TotalInvestment,TotalLTCG,TotalSTCG,CGType,TaxRate,DTAAAmount,DTAAAmount,'',IndexCastRate from capitalGain where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' order by RowID"

        Dim dtCapgain As DataTable = GetTable(StrSql)
        If (dtCapgain.Rows.Count > 0) Then
            sprCapitalGain_Sheet1.DataSource = dtCapgain

            sprCapitalGain_Sheet1.ColumnCount = 30
            sprCapitalGain_Sheet1.BindDataColumn(0, "AssetType")
            sprCapitalGain_Sheet1.BindDataColumn(1, "AssetDesc")
            ' Column 2 is bound to the name "-1" instead of ISSTTPaid. Its checkbox value is set
            ' in the loop below from ISSTTPaid or ValuationForStamp.
            sprCapitalGain_Sheet1.BindDataColumn(2, CStr(-1))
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

            ' Only the first row's CGType decides this flag. It is set True here and never reset
            ' in this method.
            If dtCapgain.Rows(0)("CGType").ToString = "" Then
                blnfillfromAIS = True
            End If
        Else
            ' With no saved rows, the sheet is cleared and given 10 blank rows for entry.
            sprCapitalGain_Sheet1.RowCount = 0
            sprCapitalGain_Sheet1.RowCount = 10

        End If
        ' This loop does not run when the query returned no rows.
        For ij As Int16 = 0 To dtCapgain.Rows.Count - 1
            ShowChkAndBtn(ij, 0)
            ' A stored flag of -1 in either column ticks the checkbox in column 2 and zeroes
            ' column 8 of that row.
            If Val(dtCapgain.Rows(ij)("ISSTTPaid").ToString()) = -1 Or Val(dtCapgain.Rows(ij)("ValuationForStamp").ToString()) = -1 Then
                sprCapitalGain_Sheet1.Cells(ij, 2).Value = True
                sprCapitalGain_Sheet1.Cells(ij, 8).Value = 0
            End If
            ' IndexCastRate is not bound to a column, so it is kept in the Tag of the index-cost
            ' cell.
            sprCapitalGain_Sheet1.Cells(ij, 16).Tag = dtCapgain.Rows(ij)("IndexCastRate").ToString()



        Next

        ' Ordering by InstallmentNo maps installment n to grid row n. Only the first seven rows
        ' are loaded, into grid rows 1 to 7.
        StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' order by InstallmentNo"

        dtCapgain = New DataTable
        dtCapgain = GetTable(StrSql)
        If dtCapgain.Rows.Count > 0 Then

            For i = 0 To dtCapgain.Rows.Count - 1

                If i <= 6 Then

                    ' Val turns a null or blank value into 0, so each cell always shows a number.
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 1).Text = CStr(Val(dtCapgain.Rows(i)("LTCG10").ToString()))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 2).Text = CStr(Val(dtCapgain.Rows(i)("LTCG20").ToString()))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 3).Text = CStr(Val(dtCapgain.Rows(i)("STCG10").ToString()))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 4).Text = CStr(Val(dtCapgain.Rows(i)("STCG").ToString()))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = CStr(Val(dtCapgain.Rows(i)("STCG30").ToString()))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 6).Text = CStr(Val(dtCapgain.Rows(i)("VDA").ToString()))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 7).Text = CStr(Val(dtCapgain.Rows(i)("TotalAmount").ToString()))

                End If
            Next
        End If


        ' Only the first CGOther row for the assessee and year is used.
        StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString() & "' and AY = '" & strAY & "'"

        dtCapgain = New DataTable
        dtCapgain = GetTable(StrSql)

        If dtCapgain.Rows.Count > 0 Then

            txt947111A.Text = dtCapgain.Rows(0)("us947111A").ToString()
            txt947Not111A.Text = dtCapgain.Rows(0)("us947Not111A").ToString()
            txtLTCGExemptCalculated.Text = dtCapgain.Rows(0)("LTCG10").ToString()
            txtBuyBcakShares.Text = dtCapgain.Rows(0)("BuyBackShare").ToString()
            txtLanAcquir.Text = dtCapgain.Rows(0)("LandAcquired").ToString()
            txtAgriLandExempt.Text = dtCapgain.Rows(0)("ExemptAgriculture").ToString()
            ' A DBNull flag leaves the checkbox unticked. Otherwise the stored value is assigned.
            chkMultipalExemption.Checked = IIf(IsDBNull(dtCapgain.Rows(0)("MultipalExemptionFlag")), False, dtCapgain.Rows(0)("MultipalExemptionFlag"))
            chkCGDetailsAnnux.Checked = IIf(IsDBNull(dtCapgain.Rows(0)("CGDetailsAnnux")), False, dtCapgain.Rows(0)("CGDetailsAnnux"))
            chkLTCG10.Checked = IIf(IsDBNull(dtCapgain.Rows(0)("LTCG10MultipalExemptionFlag")), False, dtCapgain.Rows(0)("LTCG10MultipalExemptionFlag"))
            chkLTCG20.Checked = IIf(IsDBNull(dtCapgain.Rows(0)("LTCG20MultipalExemptionFlag")), False, dtCapgain.Rows(0)("LTCG20MultipalExemptionFlag"))

        End If
        ' DoEvents lets pending UI messages run before the refresh handlers are called directly
        ' with Nothing arguments.
        If blnfillfromAIS = True Then

            System.Windows.Forms.Application.DoEvents()
            mnuRefreshSTT_Click(Nothing, Nothing)
            PicReferesh_Click(Nothing, Nothing)
        End If


        ' Each CGSetoff row is written to the set-off grid row chosen by its TypeOfCapital text.
        StrSql = "select * from CGSetoff where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "'"

        dtCapgain = New DataTable
        dtCapgain = GetTable(StrSql)

        Dim strTypeofCap As String = ""
        Dim intOption As Int16 = 0

        If dtCapgain.Rows.Count > 0 Then

            For i = 0 To dtCapgain.Rows.Count - 1

                strTypeofCap = IIf(IsDBNull(dtCapgain.Rows(i)("TypeOfCapital").ToString()), "", dtCapgain.Rows(i)("TypeOfCapital").ToString())



                ' The matches are exact, including the trailing spaces in the last two cases. A
                ' text that matches no case keeps the row index from the previous iteration, or 0
                ' on the first.
                Select Case strTypeofCap

                    Case "Loss to be set off"
                        intOption = 0
                    Case "Short Term Capital Gain @ 15 %"
                        intOption = 1
                    Case "Short Term Capital Gain @ 30 %"
                        intOption = 2
                    Case "Short Term Capital Gain @ App."
                        intOption = 3
                    Case "Long Term Capital Gain @ 10%"
                        intOption = 4
                    Case "Long Term Capital Gain @20@"
                        intOption = 5
                    Case "Total Loss set off "
                        intOption = 6
                    Case "Loss remaining after set off "
                        intOption = 7
                End Select
                sprCGSetOff_Sheet1.Cells(intOption, 1).Value = Val(dtCapgain.Rows(i)("Income").ToString())
                sprCGSetOff_Sheet1.Cells(intOption, 2).Value = Val(dtCapgain.Rows(i)("STCG15").ToString())
                sprCGSetOff_Sheet1.Cells(intOption, 3).Value = Val(dtCapgain.Rows(i)("STCG30").ToString())
                sprCGSetOff_Sheet1.Cells(intOption, 4).Value = Val(dtCapgain.Rows(i)("STCGApp").ToString())
                sprCGSetOff_Sheet1.Cells(intOption, 5).Value = Val(dtCapgain.Rows(i)("LTCG10").ToString())
                sprCGSetOff_Sheet1.Cells(intOption, 6).Value = Val(dtCapgain.Rows(i)("LTCG20").ToString())
                sprCGSetOff_Sheet1.Cells(intOption, 7).Value = Val(dtCapgain.Rows(i)("CGafterSetOff").ToString())
            Next

        End If

        ' For AIS-filled data, the breakup, totals and inter-head set-off are recomputed after all
        ' tables are loaded. CalculateTotal then runs again in every case.
        If blnfillfromAIS = True Then
            System.Windows.Forms.Application.DoEvents()
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        End If
        CalculateTotal()

        ' The refresh runs only when the capital-gain grid has at least one non-empty row.
        If sprCapitalGain_Sheet1.NonEmptyRowCount > 0 Then
            PicReferesh_Click(Nothing, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Saves the deemed capital-gain grid by deleting every CGDeemed row for the assessee and year
    ''' and then inserting one row per grid row. Any error is logged and reported, and the handler
    ''' exits through L0.
    ''' </summary>
    Private Sub btnDeemed_Click(ByVal sender As System.Object,
             ByVal e As System.EventArgs) Handles btnDeemedOK.Click
        On Error GoTo L1
        grbDeemedCapital.Visible = False

        StrSql = "Delete from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString() & "  and AY='" & strAY & "'"
        RunSql(StrSql)

        ' Run after the delete, this query returns an empty table that carries the CGDeemed schema
        ' for the new rows.
        StrSql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"

        Dim dtTable As DataTable = GetTable(StrSql)
        Dim drRow As DataRow
        For k As Int16 = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1

            ' Rows within the non-empty count whose asset cell is blank are skipped.
            If sprDeemedCapitalGain_Sheet1.Cells(k, 0).Text <> "" Then
                drRow = dtTable.NewRow()
                drRow("AssesseeNo") = intAssesseeNo.ToString()
                drRow("AY") = strAY
                drRow("Asset") = sprDeemedCapitalGain_Sheet1.Cells(k, 0).Text
                drRow("DeductionClaimed") = sprDeemedCapitalGain_Sheet1.Cells(k, 1).Text
                drRow("ClaimedFrom") = sprDeemedCapitalGain_Sheet1.Cells(k, 2).Text
                drRow("PreviousYear") = sprDeemedCapitalGain_Sheet1.Cells(k, 3).Text
                drRow("Year") = sprDeemedCapitalGain_Sheet1.Cells(k, 4).Text
                ' Val stores blank amount cells as 0.
                drRow("AmountInvested") = Val(sprDeemedCapitalGain_Sheet1.Cells(k, 5).Value)
                drRow("AmountUtilized") = Val(sprDeemedCapitalGain_Sheet1.Cells(k, 6).Value)
                drRow("DeemedCapitalGain") = Val(sprDeemedCapitalGain_Sheet1.Cells(k, 7).Value)
                drRow("AmountUtilizedAftMarch20") = Val(sprDeemedCapitalGain_Sheet1.Cells(k, 8).Value)
                dtTable.Rows.Add(drRow)
            End If

        Next

        ' The calculations below run after the save, so the totals and set-off reflect the new
        ' deemed amounts.
        UpdateDataSet(StrSql, dtTable)

        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()

L0:
        Exit Sub
L1:     LogError("frmCGCapitalGain - btnDeemed_Click")
        ReportErrors()
        Resume L0

    End Sub
    ''' <summary>
    ''' Shows the deemed capital-gain panel at a fixed position, 20 pixels narrower than pnlmain and
    ''' 350 high, in front of the other controls.
    ''' </summary>
    Private Sub btnDeemedCapital_Click(ByVal sender As System.Object,
          ByVal e As System.EventArgs) Handles btnDeemedCapital.Click

        grbDeemedCapital.Visible = True
        grbDeemedCapital.Location = New Point(8, 320)
        grbDeemedCapital.Size = New Point(pnlmain.Width - 20, 350)
        grbDeemedCapital.BringToFront()
        ' Places the cursor on the first row after the filled rows, so new entry starts on a blank
        ' line.
        sprDeemedCapitalGain_Sheet1.SetActiveCell(sprDeemedCapitalGain_Sheet1.NonEmptyRowCount, 0)
        TextBackColorSubForm(grbDeemedCapital)
    End Sub

    ''' <summary>
    ''' Loads the CGDeemed rows into the deemed grid and totals column 7 by the type in column 2.
    ''' </summary>
    Private Sub LoadDeemedCapital()
        On Error GoTo L1
        ' The totals start at 0, so they stay 0 when there are no saved rows.
        txtDeemedLTCG.Text = 0
        txtDeemedSTCG.Text = 0
        txtDeemedTotal.Text = 0
        StrSql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString() & "  and AY='" & strAY & "'"

        Dim dtTable As DataTable = GetTable(StrSql)

        If dtTable.Rows.Count > 0 Then
            ' Adds one sheet row per loaded record, inserted at index 1.
            sprDeemedCapitalGain_Sheet1.AddRows(1, dtTable.Rows.Count)
            For j As Int16 = 0 To dtTable.Rows.Count - 1
                sprDeemedCapitalGain_Sheet1.Cells(j, 0).Text = dtTable.Rows(j)("Asset").ToString()
                sprDeemedCapitalGain_Sheet1.Cells(j, 1).Text = dtTable.Rows(j)("DeductionClaimed").ToString()
                sprDeemedCapitalGain_Sheet1.Cells(j, 2).Text = dtTable.Rows(j)("ClaimedFrom").ToString()
                sprDeemedCapitalGain_Sheet1.Cells(j, 3).Text = dtTable.Rows(j)("PreviousYear").ToString()
                sprDeemedCapitalGain_Sheet1.Cells(j, 4).Text = dtTable.Rows(j)("Year").ToString()
                sprDeemedCapitalGain_Sheet1.Cells(j, 5).Text = dtTable.Rows(j)("AmountInvested").ToString()
                sprDeemedCapitalGain_Sheet1.Cells(j, 6).Text = dtTable.Rows(j)("AmountUtilized").ToString()
                sprDeemedCapitalGain_Sheet1.Cells(j, 7).Text = dtTable.Rows(j)("DeemedCapitalGain").ToString()
                sprDeemedCapitalGain_Sheet1.Cells(j, 8).Text = dtTable.Rows(j)("AmountUtilizedAftMarch20").ToString()

                ' For example, rows of LTCG 1000, STCG 500 and another type with 200 give LTCG
                ' 1000, STCG 500 and a total of 1700. The total counts every row, whatever its
                ' type.
                If sprDeemedCapitalGain_Sheet1.Cells(j, 2).Text = "LTCG" Then
                    txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(j, 7).Value)
                End If
                If sprDeemedCapitalGain_Sheet1.Cells(j, 2).Text = "STCG" Then
                    txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(j, 7).Value)
                End If
                txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(j, 7).Value)
            Next
        End If
L0:
        Exit Sub
' On error the handler logs, reports and resumes at L0. Rows and totals that were already filled
' stay on the form.
L1:     LogError("frmCGCapitalGain - btnDeemedCapital_Click")
        ReportErrors()
        Resume L0
    End Sub


End Class
