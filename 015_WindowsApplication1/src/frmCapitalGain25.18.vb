' Handles the capital-gain entry form's asset grid, installment breakup sheet, set-off sheet,
' option fields and buyer records for the current assessment year held in strAY. RefreshAmt
' normalises each asset row's amounts by the CGType text in column 26. mnuCopyData_Click copies
' these sections from another assessee, found by PAN, in a fixed order: assets, installments,
' other fields, set-off, then buyers, and finishes with CalculateTotal. Only the buyer rows are
' written straight to the database, replacing the current assessee's rows. The two import pictures
' either convert a chosen CSV file to text for ImportAIScsvFileText or save the data and hand over
' to the AIS import form.
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the grid rows and rounds or recomputes their amounts. STCG rows, and LTCG rows whose
    ''' column 13 date is after the fixed cutoff, get columns 4 to 6 zeroed and keep only column 7.
    ''' Older LTCG rows get column 7 rebuilt as column 4 times column 5, and column 10 as column 4
    ''' times column 6. Rows with any other CGType text get only the final rounding.
    ''' </summary>
    Private Sub RefreshAmt()
        ' NonEmptyRowCount bounds the loop, so rows below the last non-empty one are never
        ' touched, while blank rows inside that range still get their rounded columns written.
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(i, 26).Text = "STCG" Then
                sprCapitalGain_Sheet1.Cells(i, 4).Value = 0
                sprCapitalGain_Sheet1.Cells(i, 5).Value = 0
                sprCapitalGain_Sheet1.Cells(i, 6).Value = 0
                ' AwayFromZero rounds 1234.5 to 1235 and -1234.5 to -1235, where the default
                ' banker's rounding would give 1234.
                sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value), 0, MidpointRounding.AwayFromZero)

            ElseIf sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" Then
                ' CDate parses both the cell text and the literal with the current culture's date
                ' order, and an empty or unparsable date in column 13 makes CDate throw.
                If CDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) > CDate("01/02/2018") Then
                    sprCapitalGain_Sheet1.Cells(i, 4).Value = 0
                    sprCapitalGain_Sheet1.Cells(i, 5).Value = 0
                    sprCapitalGain_Sheet1.Cells(i, 6).Value = 0

                    sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value), 0, MidpointRounding.AwayFromZero)
                Else
                    ' Column 5 is rounded before the multiplication below, so 100 units at 12.6
                    ' give 100 × 13 = 1300 in column 7 rather than 1260.
                    sprCapitalGain_Sheet1.Cells(i, 5).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 5).Value), 0, MidpointRounding.AwayFromZero)

                    ' Both cells must be positive; otherwise column 7 keeps its existing value and
                    ' is only rounded at the end. For example, 50 units at 20 give 1000.
                    If Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(i, 5).Value) > 0 Then
                        sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(i, 5).Value), 0, MidpointRounding.AwayFromZero)
                    End If
                    ' Column 6 is not rounded first, so 50 units at 10.25 give 512.5, which rounds
                    ' to 513 in column 10.
                    If Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(i, 6).Value) > 0 Then
                        sprCapitalGain_Sheet1.Cells(i, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(i, 6).Value), 0, MidpointRounding.AwayFromZero)
                    End If
                End If
            End If

            ' These three roundings run for every visited row, whatever its CGType.
            sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(i, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 10).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(i, 12).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 12).Value), 0, MidpointRounding.AwayFromZero)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the form's capital-gain data with the data of the assessee whose PAN is entered,
    ''' for the same assessment year.
    ''' </summary>
    Private Sub mnuCopyData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyData.Click
        Dim j As Int16
        Dim intOldAssessee As Long
        Dim strUserPAN As String

        ' Nothing is read or deleted unless the user answers Yes.
        If BriteRexMain.ShowDialogMSG("Are you sure want to copy data from another Assessee.") = Windows.Forms.DialogResult.Yes Then
            strUserPAN = InputBox("Enter User PAN of Assessee:", "Enter PAN")
            ' Backslashes and single quotes are doubled so the PAN can sit inside the quoted SQL
            ' literal.
            strUserPAN = Replace(Replace(strUserPAN, "\", "\\"), "'", "''")
            '=======Asset Code begin============

            BriteRexMain.StrSql = "select AssesseeNo from AssesseeInfo where PAN='" & strUserPAN & "'"
            ' Val turns a non-numeric result into 0.
            intOldAssessee = Val(GetSqlvalue(BriteRexMain.StrSql, Nothing).ToString)

            ' Both flags are switched off before DataSource is assigned, so binding keeps the
            ' grid's own cell types and column widths.
            sprCapitalGain_Sheet1.DataAutoCellTypes = False
            sprCapitalGain_Sheet1.DataAutoSizeColumns = False

            ' The select order does not matter for the grid, because columns are bound by name
            ' below. ISSTTPaid and IndexCastRate are selected only to be read from the table in
            ' the loop that follows.
            BriteRexMain.StrSql = "select AssetType,AssetDesc,ISSTTPaid,ISINCode,NoofShare,SalePricePerShare," _
            & "FMVPerShare,SalePrice,ValuationForStamp,SaleDate,FMV,COA,PurchasePrice,PurchaseDate,AdvMoneyRet,TransferExpences," _
            & "IndexCast,TotalImprovement,TotalImprovement,CapitalGain,ShareOfAsset,CapitalGainShares,TotalInvestment,TotalInvestment,TotalLTCG,TotalSTCG,CGType,TaxRate,DTAAAmount,DTAAAmount,'',IndexCastRate" _
            & " from capitalGain where AssesseeNo='" & intOldAssessee.ToString & "' and AY='" & strAY & "' order by RowID"

            Dim dt As DataTable = GetTable(BriteRexMain.StrSql)
            If dt.Rows.Count > 0 Then
                sprCapitalGain_Sheet1.DataSource = dt
                ' ColumnCount is set after DataSource so the grid keeps 30 columns, whatever
                ' number of columns the query returns.
                sprCapitalGain_Sheet1.ColumnCount = 30

                sprCapitalGain_Sheet1.BindDataColumn(0, "AssetType")
                sprCapitalGain_Sheet1.BindDataColumn(1, "AssetDesc")

                ' Column 2 is given -1 rather than a field name, and its checkbox is set in the
                ' loop below from ISSTTPaid. Columns 18, 23 and 29 receive no binding here.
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
                ' Setting RowCount to 0 and then to 10 clears every existing row and leaves ten
                ' empty rows when the other assessee has no assets.
                sprCapitalGain_Sheet1.RowCount = 0
                sprCapitalGain_Sheet1.RowCount = 10
            End If

            For j = 0 To dt.Rows.Count - 1
                ShowChkAndBtn(j, 0)

                ' A -1 in either field ticks the column 2 checkbox and overwrites the
                ' ValuationForStamp value bound to column 8 with 0.
                If Val(dt.Rows(j).Item("ISSTTPaid").ToString) = -1 Or Val(dt.Rows(j).Item("ValuationForStamp").ToString) = -1 Then
                    sprCapitalGain_Sheet1.Cells(j, 2).Value = True
                    sprCapitalGain_Sheet1.Cells(j, 8).Value = 0
                End If
                ' IndexCastRate is kept in the Tag of the column 16 cell rather than as a visible
                ' value.
                sprCapitalGain_Sheet1.Cells(j, 16).Tag = dt.Rows(j).Item("IndexCastRate").ToString
            Next
            '========Asset Code End=========

            '==========Installment Breakups==================
            BriteRexMain.StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & intOldAssessee.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
            dt = New DataTable
            ' The empty table created above is replaced at once by GetTable's result.
            dt = GetTable(BriteRexMain.StrSql)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    ' Only the first seven installments, ordered by InstallmentNo, are copied,
                    ' into breakup rows 1 to 7. Breakup row 0 is left unchanged and further rows
                    ' are ignored.
                    If i > 6 Then

                    Else
                        ' Val turns null or empty fields into 0 before the number is written as
                        ' text.
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 1).Text = Val(dt.Rows(i).Item("LTCG10").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 2).Text = Val(dt.Rows(i).Item("LTCG20").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 3).Text = Val(dt.Rows(i).Item("STCG10").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 4).Text = Val(dt.Rows(i).Item("STCG").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = Val(dt.Rows(i).Item("STCG30").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 6).Text = Val(dt.Rows(i).Item("VDA").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 7).Text = Val(dt.Rows(i).Item("STCG20").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 8).Text = Val(dt.Rows(i).Item("LTCG125").ToString)
                        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 9).Text = Val(dt.Rows(i).Item("TotalAmount").ToString)
                    End If
                Next
            End If
            '===================================================================

            '==========Other information==================
            BriteRexMain.StrSql = "Select * From CGOther Where  AssesseeNo = '" & intOldAssessee.ToString & "' and AY = '" & strAY & "'"
            dt = New DataTable
            dt = GetTable(BriteRexMain.StrSql)
            If dt.Rows.Count > 0 Then
                ' DBNull fields become empty strings in these text boxes.
                txt947111A.Text = dt.Rows(0).Item("us947111A").ToString
                txt947Not111A.Text = dt.Rows(0).Item("us947Not111A").ToString
                txtLTCGExemptCalculated.Text = dt.Rows(0).Item("LTCG10").ToString
                txtBuyBcakShares.Text = dt.Rows(0).Item("BuyBackShare").ToString
                txtLanAcquir.Text = dt.Rows(0).Item("LandAcquired").ToString
                txtAgriLandExempt.Text = dt.Rows(0).Item("ExemptAgriculture").ToString
                ' A null flag unticks the box. Otherwise the stored value is converted to Boolean.
                chkMultipalExemption.Checked = IIf(IsDBNull(dt.Rows(0).Item("MultipalExemptionFlag")) = True, False, dt.Rows(0).Item("MultipalExemptionFlag"))
                chkCGDetailsAnnux.Checked = IIf(IsDBNull(dt.Rows(0).Item("CGDetailsAnnux")) = True, False, dt.Rows(0).Item("CGDetailsAnnux"))

                chkLTCG10.Checked = IIf(IsDBNull(dt.Rows(0).Item("LTCG10MultipalExemptionFlag")) = True, False, dt.Rows(0).Item("LTCG10MultipalExemptionFlag"))
                chkLTCG20.Checked = IIf(IsDBNull(dt.Rows(0).Item("LTCG20MultipalExemptionFlag")) = True, False, dt.Rows(0).Item("LTCG20MultipalExemptionFlag"))

            End If
            '=============================================

            'CG Set off

            BriteRexMain.StrSql = "select * from CGSetoff where AssesseeNo='" & intOldAssessee.ToString & "' and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(BriteRexMain.StrSql)
            ' k is not reset for each record, so a TypeOfCapital text that matches no case writes
            ' into the row used by the previous record, or into row 0 for the first record.
            Dim TypeCapital As String = "" : Dim k As Int16 = 0
            If dt.Rows.Count > 0 Then
                For j = 0 To dt.Rows.Count - 1
                    ' DBNull.ToString gives an empty string, so a null TypeOfCapital reaches the
                    ' Select Case as "".
                    TypeCapital = IIf(IsDBNull(dt.Rows(j).Item("TypeOfCapital").ToString) = True, "", dt.Rows(j).Item("TypeOfCapital").ToString)
                    ' Labels must match exactly, including the spacing and trailing spaces, to
                    ' land on set-off rows 0 to 9.
                    Select Case TypeCapital
                        Case "Loss to be set off"
                            k = 0
                        Case "Short Term Capital Gain @ 15 %"
                            k = 1
                        Case "Short Term Capital Gain @ 30 %"
                            k = 2
                        Case "Short Term Capital Gain @ App."
                            k = 3
                        Case "Long Term Capital Gain @ 10%"
                            k = 4
                        Case "Long Term Capital Gain @20%"
                            k = 5
                        Case "Short Term Capital Gain @ 20 %"
                            k = 6
                        Case "Long Term Capital Gain @ 12.5 %"
                            k = 7
                        Case "Total Loss set off "
                            k = 8
                        Case "Loss remaining after set off "
                            k = 9
                    End Select
                    ' Columns 1 to 9 of the chosen row take the numeric fields, with nulls read as
                    ' 0.
                    sprCGSetOff_Sheet1.Cells(k, 1).Value = Val(dt.Rows(j).Item("Income").ToString)
                    sprCGSetOff_Sheet1.Cells(k, 2).Value = Val(dt.Rows(j).Item("STCG15").ToString)
                    sprCGSetOff_Sheet1.Cells(k, 3).Value = Val(dt.Rows(j).Item("STCG30").ToString)
                    sprCGSetOff_Sheet1.Cells(k, 4).Value = Val(dt.Rows(j).Item("STCGApp").ToString)
                    sprCGSetOff_Sheet1.Cells(k, 5).Value = Val(dt.Rows(j).Item("LTCG10").ToString)
                    sprCGSetOff_Sheet1.Cells(k, 6).Value = Val(dt.Rows(j).Item("LTCG20").ToString)
                    sprCGSetOff_Sheet1.Cells(k, 7).Value = Val(dt.Rows(j).Item("STCG20").ToString)
                    sprCGSetOff_Sheet1.Cells(k, 8).Value = Val(dt.Rows(j).Item("LTCG125").ToString)
                    sprCGSetOff_Sheet1.Cells(k, 9).Value = Val(dt.Rows(j).Item("CGafterSetOff").ToString)

                Next
            End If

            ' The other assessee's buyers are read before the delete, so copying from the current
            ' assessee's own PAN still keeps its rows.
            BriteRexMain.StrSql = "Select * From CGBuyer where AssesseeNo='" & intOldAssessee.ToString & "' and AY='" & strAY & "'"
            Dim Dt2 As DataTable = GetTable(BriteRexMain.StrSql)

            'Delete Same year CGBuyer
            BriteRexMain.StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            ' Deleting the current assessee's buyers for this year means the copied rows replace
            ' them rather than being added to them.
            RunSql(BriteRexMain.StrSql)

            ' After the delete, this select returns an empty table that still has the columns
            ' needed by NewRow. The same statement is passed to UpdateDataSet.
            BriteRexMain.StrSql = "Select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(BriteRexMain.StrSql)
            For i = 0 To Dt2.Rows.Count - 1
                Dim dtrow As DataRow
                dtrow = dt.NewRow()

                dtrow.Item("AssesseeNo") = intAssesseeNo.ToString
                dtrow.Item("AY") = strAY
                dtrow.Item("AssetNo") = Dt2.Rows(i).Item("AssetNo").ToString
                dtrow.Item("BuyName") = Dt2.Rows(i).Item("BuyName").ToString
                dtrow.Item("BuyPAN") = Dt2.Rows(i).Item("BuyPAN").ToString
                dtrow.Item("BuyAadhar") = Dt2.Rows(i).Item("BuyAadhar").ToString
                dtrow.Item("BuyPer") = Val(Dt2.Rows(i).Item("BuyPer").ToString)
                dtrow.Item("BuyAmount") = Val(Dt2.Rows(i).Item("BuyAmount").ToString)
                dtrow.Item("BuyAddress") = Dt2.Rows(i).Item("BuyAddress").ToString
                dtrow.Item("BuyPin") = Dt2.Rows(i).Item("BuyPin").ToString
                ' Trim drops surrounding spaces from the state value.
                dtrow.Item("Buystate") = Trim(Dt2.Rows(i).Item("Buystate").ToString)

                dt.Rows.Add(dtrow)
            Next

            ' The added rows are handed to UpdateDataSet together with the select statement the
            ' table came from.
            UpdateDataSet(BriteRexMain.StrSql, dt)

            ' Totals are recalculated only after every section has been filled.
            CalculateTotal()
        End If ' end of if in condition 
    End Sub
    ''' <summary>
    ''' Converts a chosen CSV file into a text file in the same folder and imports that text file.
    ''' </summary>
    Private Sub picExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExcel.Click
        Dim ofd As OpenFileDialog = New OpenFileDialog
        Dim xLfilenamepath As String

        ofd.DefaultExt = ".csv"
        ofd.Filter = "Text File (*.csv)|*.csv|All files (*.*)|*.*"
        If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        xLfilenamepath = ofd.FileName


        ' For example, D:\Files\report.csv maps to D:\Files\report.txt.
        Dim strFilename As String = IO.Directory.GetParent(xLfilenamepath).FullName & "\" & IO.Path.GetFileNameWithoutExtension(xLfilenamepath).ToString() & ".txt"

        ' The conversion runs only for a .csv name, in any letter case. For any other file, a .txt
        ' file with the same base name is passed on as it is.
        If xLfilenamepath.EndsWith(".csv", StringComparison.OrdinalIgnoreCase) Then
            ' Any old text file is removed first so Excel's SaveAs does not meet an existing file.
            If System.IO.File.Exists(strFilename) Then
                System.IO.File.Delete(strFilename)
            End If


            Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
            Dim xlapp As New Microsoft.Office.Interop.Excel.Application
            xlBook = xlapp.Workbooks.Open(xLfilenamepath)
            ' Excel saves the workbook in its current-platform text format under the .txt name.
            xlBook.SaveAs(strFilename, Microsoft.Office.Interop.Excel.XlFileFormat.xlCurrentPlatformText)
            xlBook.Close()
            ' Quit ends the Excel instance started for the conversion.
            xlapp.Quit()
        End If


        ImportAIScsvFileText(strFilename)
    End Sub


    ''' <summary>
    ''' Opens the AIS import form for the allowed licence types, after saving and closing this form.
    ''' </summary>
    Private Sub PicImportJson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportJson.Click


        ' The empty Then branch lets only these three licence types continue.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
        Else
            ' Every other licence type sees an upgrade message and stops here.
            ShowMessage("This Feature available only in GalreRen IT Platinum Version. Please contact to GalreRen Support 0123-4567890 to get platinum version.")
            Exit Sub
        End If

        ' The import form is shown first. SaveCapitalGain then runs while this form's controls
        ' still exist, and bringing the import form to the front after Close keeps it on top.
        frmImportAISFiles.Show()

        SaveCapitalGain()
        Me.Close()
        frmImportAISFiles.BringToFront()
    End Sub



End Class
