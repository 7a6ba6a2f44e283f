' Handles a capital-gain entry form's grid: it recomputes and rounds row amounts, copies another
' assessee's capital-gain data into the form, imports a CSV through a text conversion, and hands
' off to an import form. The main grid's column indexes follow the BindDataColumn map in
' mnuCopyData_Click: 4 is NoofShare, 5 SalePricePerShare, 6 FMVPerShare, 7 SalePrice, 10 FMV, 13
' PurchaseDate and 26 CGType. RefreshAmt and the copy routine work on the same sheet, so changing
' a column index in one means changing it in the other. The copy routine fills four sheets and
' text boxes from tables keyed by AssesseeNo and AY (strAY). It rewrites only the CGBuyer rows in
' the database and then calls CalculateTotal.
Imports System.IO
Imports System.Math
Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every non-empty row and sets the per-share cells and the rounded totals for that row,
    ''' based on the CGType text in column 26. Cells go through Val, so blank or non-numeric text
    ''' counts as 0.
    ''' </summary>
    Private Sub RefreshAmt()
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            '1.  Type	2.  ISIN code	3.   QTY	4.  Sales Price/Share	5.   FMV Price per Share	6.  Actual Sales Price	7.  Valuation for Stamp Paid of Purchase/FMV as on 31/01/2018	8. Sales Price considering as per DV	9. Date of Sales	10. FMV as on 31/01/2018 	11. Cost of Acqusition 	12. Purchase Price	13. Date of Purchase	14. Money Received on Advance	15. Expense on Sale  	16. Indexed Cost 	17. Improvement Cost 	18. Indexed Improvement 	19. Capital Gain With Appli	20. Capital Gain With DTAA	21. Share in Asset	22. Capital Gain On Shares	23. Investment in New Asset @	24. Investment in New Asset @ on Shares	25. Total LTCG	26. Total STCG 	27. Capital Gain Type 	28. Tax Rate	29. DTAA Amount	30. Cast Acqusition 0.80	31.MONTH/CIITA_Index	32.
            If sprCapitalGain_Sheet1.Cells(i, 26).Text = "STCG" Then
                ' STCG rows do not use the per-share breakdown, so quantity, sale price per share
                ' and FMV per share are cleared, and the typed SalePrice is only rounded to a
                ' whole number.
                sprCapitalGain_Sheet1.Cells(i, 4).Value = 0
                sprCapitalGain_Sheet1.Cells(i, 5).Value = 0
                sprCapitalGain_Sheet1.Cells(i, 6).Value = 0
                sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value), 0, MidpointRounding.AwayFromZero)

            ElseIf sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" Then
                ' Column 13 is PurchaseDate; TryParse runs first so CDate is reached only for text
                ' that parses as a date.
                Dim dateValue As String = sprCapitalGain_Sheet1.Cells(i, 13).Text
                Dim result As DateTime
                ' A purchase after the cutoff literal is handled like STCG: the per-share cells
                ' are cleared. An unparseable or empty date falls to the Else branch.
                If DateTime.TryParse(dateValue, result) AndAlso CDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) > #1/31/2018# Then
                    sprCapitalGain_Sheet1.Cells(i, 4).Value = 0
                    sprCapitalGain_Sheet1.Cells(i, 5).Value = 0
                    sprCapitalGain_Sheet1.Cells(i, 6).Value = 0
                    sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value), 0, MidpointRounding.AwayFromZero)
                Else
                    ' SalePrice is rebuilt from quantity times sale price per share, but only when
                    ' both are positive, so a row without per-share data keeps its typed total.
                    ' Example: 150 shares at 12.5 gives 1875; 3 at 10.5 gives 31.5, which rounds
                    ' to 32 with AwayFromZero.
                    If Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(i, 5).Value) > 0 Then
                        sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(i, 5).Value), 0, MidpointRounding.AwayFromZero)
                    End If
                    ' FMV (column 10) is rebuilt in the same way from quantity times FMV per
                    ' share, again only when both are positive.
                    If Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(i, 6).Value) > 0 Then
                        sprCapitalGain_Sheet1.Cells(i, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(i, 6).Value), 0, MidpointRounding.AwayFromZero)
                    End If
                End If

            End If

            ' Runs for every row whatever its CGType, including rows that match neither branch.
            ' SalePrice, ValuationForStamp, FMV, PurchasePrice and TransferExpences are left as
            ' whole numbers, with halves rounded away from zero (2.5 becomes 3, not 2).
            sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(i, 8).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 8).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(i, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 10).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(i, 12).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 12).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(i, 15).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 15).Value), 0, MidpointRounding.AwayFromZero)
        Next

    End Sub

    Private Sub mnuCopyData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyData.Click
        Dim FromPAN As String
        Dim lngFromAssesseeNo As Long
        ' Nothing is read or changed unless the user answers Yes.
        If ShowDialogMSG("Are you sure want to copy data from another Assessee.") = Windows.Forms.DialogResult.Yes Then
            FromPAN = InputBox("Enter User PAN of Assessee:", "Enter PAN")
            ' Backslashes are doubled and single quotes are doubled before the PAN is placed
            ' inside the quoted SQL literal.
            FromPAN = Replace(Replace(FromPAN, "\", "\\"), "'", "''")
            StrSql = "select AssesseeNo from AssesseeInfo where PAN='" & FromPAN & "'"
            ' Val turns the looked-up AssesseeNo into a number. Text that is not numeric gives 0,
            ' and the queries below then use 0 as the source.
            lngFromAssesseeNo = Val(GetSqlvalue(StrSql, Nothing).ToString)

            ' Turning off automatic cell types and column sizing keeps the sheet's own cell types
            ' and widths when the DataTable is bound.
            sprCapitalGain_Sheet1.DataAutoCellTypes = False
            sprCapitalGain_Sheet1.DataAutoSizeColumns = False

            ' The select lists some fields twice and includes an empty literal. Only the names
            ' bound below reach the grid; ISSTTPaid and IndexCastRate are read from tbl in the
            ' loop that follows.
            StrSql = "select AssetType,AssetDesc,ISSTTPaid,ISINCode,NoofShare,SalePricePerShare,FMVPerShare,SalePrice,ValuationForStamp,SaleDate,FMV,COA,PurchasePrice,PurchaseDate,AdvMoneyRet,TransferExpences,IndexCast,TotalImprovement,TotalImprovement,CapitalGain,ShareOfAsset,CapitalGainShares,TotalInvestment,TotalInvestment,TotalLTCG,TotalSTCG,CGType,TaxRate,DTAAAmount,DTAAAmount,'',IndexCastRate from capitalGain where AssesseeNo='" & lngFromAssesseeNo.ToString & "' and AY='" & strAY & "'" & " order by RowID"
            Dim tbl As DataTable = GetTable(StrSql)

            If tbl.Rows.Count > 0 Then
                sprCapitalGain_Sheet1.DataSource = tbl
                ' Column 2 is bound to -1, so it stays unbound and is set by the loop below.
                ' Columns 18, 23 and 29 are also left unbound.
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

            Else
                ' With no source rows the grid is emptied first and then set back to 10 blank
                ' rows.
                sprCapitalGain_Sheet1.RowCount = 0
                sprCapitalGain_Sheet1.RowCount = 10
            End If

            ' Uses the same row order as the grid (order by RowID), so row k of tbl matches grid
            ' row k.
            For k As Short = 0 To tbl.Rows.Count - 1

                ShowChkAndBtn(k, 0)
                ' When the stored flag test passes, the checkbox in column 2 is ticked and the
                ' ValuationForStamp cell is set to 0.
                If Val(tbl.Rows(k).Item("ISSTTPaid").ToString) = True Or Val(tbl.Rows(k).Item("ValuationForStamp").ToString) = True Then
                    sprCapitalGain_Sheet1.Cells(k, 2).Value = True
                    sprCapitalGain_Sheet1.Cells(k, 8).Value = 0
                End If
                ' IndexCastRate has no grid column of its own, so it is kept in the Tag of the
                ' IndexCast cell.
                sprCapitalGain_Sheet1.Cells(k, 16).Tag = tbl.Rows(k).Item("IndexCastRate").ToString
            Next

            StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & lngFromAssesseeNo.ToString & "' and AY='" & strAY & "'" & " order by InstallmentNo"
            tbl = New DataTable
            tbl = GetTable(StrSql)
            If tbl.Rows.Count > 0 Then

                For i = 0 To tbl.Rows.Count - 1
                    ' Only the first seven installments (i from 0 to 6) are copied. They go to
                    ' sheet rows 1 to 7, which leaves row 0 untouched; any further rows are
                    ' ignored.
                    If i <= 6 Then
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 1).Text = Val(tbl.Rows(i).Item("LTCG10").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 2).Text = Val(tbl.Rows(i).Item("LTCG20").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 3).Text = Val(tbl.Rows(i).Item("STCG10").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 4).Text = Val(tbl.Rows(i).Item("STCG").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = Val(tbl.Rows(i).Item("STCG30").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 6).Text = Val(tbl.Rows(i).Item("VDA").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 7).Text = Val(tbl.Rows(i).Item("STCG20").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 8).Text = Val(tbl.Rows(i).Item("LTCG125").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 9).Text = Val(tbl.Rows(i).Item("TotalAmount").ToString)
                    End If
                Next
            End If

            StrSql = "Select * From CGOther Where  AssesseeNo = '" & lngFromAssesseeNo.ToString & "' and AY = '" & strAY & "'"
            tbl = New DataTable
            tbl = GetTable(StrSql)
            ' Only the first CGOther row is used. A DBNull flag field becomes False rather than
            ' raising an error on assignment to Checked.
            If tbl.Rows.Count > 0 Then
                txt947111A.Text = tbl.Rows(0).Item("us947111A").ToString
                txt947Not111A.Text = tbl.Rows(0).Item("us947Not111A").ToString
                txtLTCGExemptCalculated.Text = tbl.Rows(0).Item("LTCG10").ToString
                txtBuyBcakShares.Text = tbl.Rows(0).Item("BuyBackShare").ToString
                txtLanAcquir.Text = tbl.Rows(0).Item("LandAcquired").ToString
                txtAgriLandExempt.Text = tbl.Rows(0).Item("ExemptAgriculture").ToString
                chkMultipalExemption.Checked = IIf(IsDBNull(tbl.Rows(0).Item("MultipalExemptionFlag")), False, tbl.Rows(0).Item("MultipalExemptionFlag"))
                chkCGDetailsAnnux.Checked = IIf(IsDBNull(tbl.Rows(0).Item("CGDetailsAnnux")), False, tbl.Rows(0).Item("CGDetailsAnnux"))

                chkLTCG10.Checked = IIf(IsDBNull(tbl.Rows(0).Item("LTCG10MultipalExemptionFlag")), False, tbl.Rows(0).Item("LTCG10MultipalExemptionFlag"))
                chkLTCG20.Checked = IIf(IsDBNull(tbl.Rows(0).Item("LTCG20MultipalExemptionFlag")), False, tbl.Rows(0).Item("LTCG20MultipalExemptionFlag"))

            End If

            StrSql = "select * from CGSetoff where AssesseeNo='" & lngFromAssesseeNo.ToString & "' and AY='" & strAY & "'"
            tbl = New DataTable
            tbl = GetTable(StrSql)
            Dim TypeOfCapital As String = ""
            Dim index As Short = 0
            If tbl.Rows.Count > 0 Then

                For k As Short = 0 To tbl.Rows.Count - 1
                    TypeOfCapital = IIf(IsDBNull(tbl.Rows(k).Item("TypeOfCapital").ToString), "", tbl.Rows(k).Item("TypeOfCapital").ToString)
                    ' Each stored label picks its set-off row. Matches are exact, including the
                    ' trailing spaces in the last two labels.
                    Select Case TypeOfCapital
                        Case "Loss to be set off"
                            index = 0
                        Case "Short Term Capital Gain @ 15 %"
                            index = 1
                        Case "Short Term Capital Gain @ 30 %"
                            index = 2
                        Case "Short Term Capital Gain @ App."
                            index = 3
                        Case "Long Term Capital Gain @ 10%"
                            index = 4
                        Case "Long Term Capital Gain @20%"
                            index = 5
                        Case "Short Term Capital Gain @ 20 %"
                            index = 6
                        Case "Long Term Capital Gain @ 12.5 %"
                            index = 7
                        Case "Total Loss set off "
                            index = 8
                        Case "Loss remaining after set off "
                            index = 9
                    End Select
                    ' A label that matches no case leaves index at its previous value (0 for the
                    ' first row), so its amounts overwrite that row.
                    sprCGSetOff_Sheet1.Cells(index, 1).Value = Val(tbl.Rows(k).Item("Income").ToString)

                    sprCGSetOff_Sheet1.Cells(index, 2).Value = Val(tbl.Rows(k).Item("STCG15").ToString)
                    sprCGSetOff_Sheet1.Cells(index, 3).Value = Val(tbl.Rows(k).Item("STCG30").ToString)
                    sprCGSetOff_Sheet1.Cells(index, 4).Value = Val(tbl.Rows(k).Item("STCGApp").ToString)
                    sprCGSetOff_Sheet1.Cells(index, 5).Value = Val(tbl.Rows(k).Item("LTCG10").ToString)
                    sprCGSetOff_Sheet1.Cells(index, 6).Value = Val(tbl.Rows(k).Item("LTCG20").ToString)
                    sprCGSetOff_Sheet1.Cells(index, 7).Value = Val(tbl.Rows(k).Item("STCG20").ToString)
                    sprCGSetOff_Sheet1.Cells(index, 8).Value = Val(tbl.Rows(k).Item("LTCG125").ToString)
                    sprCGSetOff_Sheet1.Cells(index, 9).Value = Val(tbl.Rows(k).Item("CGafterSetOff").ToString)
                Next
            End If


            ' The source buyers are read before the delete, so when the source PAN belongs to the
            ' current assessee, the rows are still in hand to be reinserted.
            StrSql = "Select * From CGBuyer where AssesseeNo='" & lngFromAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Dim tblBuyer As DataTable = GetTable(StrSql)

            StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            RunSql(StrSql)
            ' After the delete this select returns no rows. It serves only to get the CGBuyer
            ' schema for NewRow and the command text for UpdateDataSet.
            StrSql = "Select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            tbl = New DataTable
            tbl = GetTable(StrSql)

            Dim dr As DataRow
            ' Each source buyer is copied under the current intAssesseeNo and AY. Percentage and
            ' amount go through Val, and state is trimmed.
            For i = 0 To tblBuyer.Rows.Count - 1
                dr = tbl.NewRow()
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY
                dr("AssetNo") = tblBuyer.Rows(i).Item("AssetNo").ToString
                dr("BuyName") = tblBuyer.Rows(i).Item("BuyName").ToString
                dr("BuyPAN") = tblBuyer.Rows(i).Item("BuyPAN").ToString
                dr("BuyAadhar") = tblBuyer.Rows(i).Item("BuyAadhar").ToString
                dr("BuyPer") = Val(tblBuyer.Rows(i).Item("BuyPer").ToString)
                dr("BuyAmount") = Val(tblBuyer.Rows(i).Item("BuyAmount").ToString)
                dr("BuyAddress") = tblBuyer.Rows(i).Item("BuyAddress").ToString
                dr("BuyPin") = tblBuyer.Rows(i).Item("BuyPin").ToString
                dr("Buystate") = Trim(tblBuyer.Rows(i).Item("Buystate").ToString)
                tbl.Rows.Add(dr)
            Next

            ' Writes the new rows to CGBuyer using the same select statement that built tbl.
            UpdateDataSet(StrSql, tbl)

            ' Totals are recomputed from the freshly filled sheets.
            CalculateTotal()


        End If

    End Sub

    Private Sub picExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExcel.Click
        Dim openExcel As New OpenFileDialog
        openExcel.DefaultExt = ".csv"
        openExcel.Filter = "Text File (*.csv)|*.csv|All files (*.*)|*.*"
        If openExcel.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim filepath As String = openExcel.FileName

        ' The text file goes next to the chosen file, with the same base name and a .txt
        ' extension.
        Dim fileTextPath As String = IO.Directory.GetParent(filepath).FullName & "\" & Path.GetFileNameWithoutExtension(filepath).ToString & ".txt"
        ' The match is case-sensitive, so a name ending in .CSV skips the conversion, and the
        ' import then reads whatever .txt of that name already exists.
        If filepath.EndsWith(".csv") Then
            ' A leftover .txt is deleted first so that SaveAs writes a fresh copy.
            If File.Exists(fileTextPath) Then File.Delete(fileTextPath)

            Dim objWbk As Microsoft.Office.Interop.Excel.Workbook
            Dim objExcel As New Microsoft.Office.Interop.Excel.Application

            objWbk = objExcel.Workbooks.Open(filepath)
            ' Excel opens the CSV and saves it as platform text format; the workbook is then
            ' closed without saving changes to the CSV itself.
            objWbk.SaveAs(fileTextPath, Microsoft.Office.Interop.Excel.XlFileFormat.xlCurrentPlatformText, , , False)
            objWbk.Close(False)
        End If
        ' The import reads the converted text file, not the CSV.
        ImportAIScsvFileText(fileTextPath)
    End Sub

    Private Sub PicImportJson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportJson.Click
        ' Only the three listed license types may open the import form; any other type gets the
        ' message and nothing else changes.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
            frmImportAISFiles.Show()
            ' Saving before Me.Close keeps the grid's current entries from being lost when the
            ' form closes.
            SaveCapitalGain()
            Me.Close()
            ' Runs after this form closes, so the import form ends up in front.
            frmImportAISFiles.BringToFront()
        Else
            ShowMessage("This Feature available only in TaxPro IT Platinum Version. Please contact to TaxPro Support 000-5550100 to get platinum version.")
            Exit Sub
        End If
    End Sub
End Class
