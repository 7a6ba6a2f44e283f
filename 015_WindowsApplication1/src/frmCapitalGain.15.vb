' Copies, imports and hands off capital gain data for the assessee and assessment year currently
' held in intAssesseeNo and strAY. The copy action finds another assessee by PAN and loads that
' assessee's rows for the same year into the main grid, the installment breakup grid, the text
' boxes and checkboxes, and the set-off grid. It also replaces the current assessee's buyer rows
' in the database, then recalculates totals. The CSV action has Excel re-save the chosen file as
' text and passes that file to ImportAIScsvFileText. The JSON action checks the license type,
' opens the import form, saves, and closes this form.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.CallType
Imports System.IO

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Private Sub mnuCopyData_Click(sender As System.Object, e As System.EventArgs) Handles mnuCopyData.Click

        ' Nothing is copied unless the user answers Yes to the confirmation.
        If ShowDialogMSG("Are you sure want to copy data from another Assessee.") = Windows.Forms.DialogResult.Yes Then
            Dim UserPAN As String = InputBox("Enter User PAN of Assessee:", "Enter PAN")
            ' Only letters and digits are kept, so input such as "AB-12 3" becomes "AB123" before
            ' it goes into the lookup.
            UserPAN = New String(UserPAN.Where(Function(ch) Char.IsLetterOrDigit(ch)).ToArray())

            StrSql = "select AssesseeNo from AssesseeInfo where PAN='" & UserPAN & "'"
            Dim UserAssessee As Long
            ' Val turns the looked-up assessee number into a number, and non-numeric text gives 0.
            UserAssessee = Val(GetSqlvalue(StrSql, Nothing).ToString)

            ' Both automatic options are switched off so that assigning DataSource below does not
            ' replace the grid's own cell types or column widths.
            sprCapitalGain_Sheet1.DataAutoCellTypes = False
            sprCapitalGain_Sheet1.DataAutoSizeColumns = False

            StrSql = "select AssetType,AssetDesc,ISSTTPaid,ISINCode,NoofShare,SalePricePerShare,FMVPerShare,SalePrice,ValuationForStamp,SaleDate,FMV,COA,PurchasePrice" & _
                    ",PurchaseDate,AdvMoneyRet,TransferExpences,IndexCast,TotalImprovement,TotalImprovement,CapitalGain,ShareOfAsset,CapitalGainShares,TotalInvestment,TotalInvestment" & _
                    ",TotalLTCG,TotalSTCG,CGType,TaxRate,DTAAAmount,DTAAAmount,'',IndexCastRate from capitalGain where AssesseeNo='" & UserAssessee.ToString & "'" & _
                    " and AY='" & strAY & "' order by RowID"

            Dim tblCapitalGain As DataTable
            tblCapitalGain = GetTable(StrSql)

            If tblCapitalGain.Rows.Count > 0 Then
                sprCapitalGain_Sheet1.DataSource = tblCapitalGain

                ' The column count is set to 30 after DataSource is assigned, and each column is
                ' then bound by name. Column 2 is unbound (-1) and is filled by the loop below
                ' instead of from the table.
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
                ' Clearing to 0 and then setting 10 leaves ten empty rows when the other assessee
                ' has no data for this year.
                sprCapitalGain_Sheet1.RowCount = 0
                sprCapitalGain_Sheet1.RowCount = 10
            End If

            ' Table row i maps to sheet row i. An empty table runs no passes.
            For i As Int16 = 0 To tblCapitalGain.Rows.Count - 1
                ShowChkAndBtn(i, 0)
                ' Either flag that compares equal to True ticks column 2 and puts 0 in column 8.
                If Val(tblCapitalGain.Rows(i)("ISSTTPaid").ToString) = True Or _
                   Val(tblCapitalGain.Rows(i)("ValuationForStamp").ToString) = True Then
                    sprCapitalGain_Sheet1.Cells(i, 2).Value = True
                    sprCapitalGain_Sheet1.Cells(i, 8).Value = 0
                End If
                ' IndexCastRate is not shown as a cell value. It is kept on the Tag of column 16
                ' for that row.
                sprCapitalGain_Sheet1.Cells(i, 16).Tag = tblCapitalGain.Rows(i)("IndexCastRate").ToString
            Next

            StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & UserAssessee.ToString & "'" & _
                    " and AY='" & strAY & "' order by InstallmentNo"
            tblCapitalGain = New DataTable
            tblCapitalGain = GetTable(StrSql)

            If tblCapitalGain.Rows.Count > 0 Then
                For i = 0 To tblCapitalGain.Rows.Count - 1
                    ' Only table rows 0 to 6 are used, and each goes to sheet rows 1 to 7, so
                    ' sheet row 0 is never written.
                    If i > 6 Then Continue For
                    ' Each value passes through Val, so a blank or null field shows as "0".
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 1).Text = Val(tblCapitalGain.Rows(i)("LTCG10").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 2).Text = Val(tblCapitalGain.Rows(i)("LTCG20").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 3).Text = Val(tblCapitalGain.Rows(i)("STCG10").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 4).Text = Val(tblCapitalGain.Rows(i)("STCG").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = Val(tblCapitalGain.Rows(i)("STCG30").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 6).Text = Val(tblCapitalGain.Rows(i)("VDA").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 7).Text = Val(tblCapitalGain.Rows(i)("TotalAmount").ToString)
                Next
            End If

            StrSql = "Select * From CGOther " & _
                    "Where  AssesseeNo = '" & UserAssessee.ToString & "' and AY = '" & strAY & "'"
            tblCapitalGain = New DataTable
            tblCapitalGain = GetTable(StrSql)

            ' Only the first CGOther row is read. With no row, the text boxes and checkboxes keep
            ' their current values.
            If tblCapitalGain.Rows.Count > 0 Then
                txt947111A.Text = tblCapitalGain.Rows(0)("us947111A").ToString
                txt947Not111A.Text = tblCapitalGain.Rows(0)("us947Not111A").ToString
                txtLTCGExemptCalculated.Text = tblCapitalGain.Rows(0)("LTCG10").ToString
                txtBuyBcakShares.Text = tblCapitalGain.Rows(0)("BuyBackShare").ToString
                txtLanAcquir.Text = tblCapitalGain.Rows(0)("LandAcquired").ToString
                txtAgriLandExempt.Text = tblCapitalGain.Rows(0)("ExemptAgriculture").ToString

                ' A null flag gives an unchecked box. Any other value is converted to the box's
                ' Boolean.
                chkMultipalExemption.Checked = IIf(IsDBNull(tblCapitalGain.Rows(0)("MultipalExemptionFlag")), False, tblCapitalGain.Rows(0)("MultipalExemptionFlag"))
                chkCGDetailsAnnux.Checked = IIf(IsDBNull(tblCapitalGain.Rows(0)("CGDetailsAnnux")), False, tblCapitalGain.Rows(0)("CGDetailsAnnux"))
                chkLTCG10.Checked = IIf(IsDBNull(tblCapitalGain.Rows(0)("LTCG10MultipalExemptionFlag")), False, tblCapitalGain.Rows(0)("LTCG10MultipalExemptionFlag"))
                chkLTCG20.Checked = IIf(IsDBNull(tblCapitalGain.Rows(0)("LTCG20MultipalExemptionFlag")), False, tblCapitalGain.Rows(0)("LTCG20MultipalExemptionFlag"))

            End If


            'Set Off Loss to be set off
            StrSql = "select * from CGSetoff where AssesseeNo='" & UserAssessee.ToString & "'" & _
                    " and AY='" & strAY & "'"
            tblCapitalGain = New DataTable
            tblCapitalGain = GetTable(StrSql)

            Dim DataSt1 As String

            Dim r As Int16 = 0
            Dim j As Int16 = 0

            DataSt1 = ""

            If tblCapitalGain.Rows.Count > 0 Then
                For r = 0 To tblCapitalGain.Rows.Count - 1

                    ' ToString already turns a null into an empty string. That string matches no
                    ' case below, so j keeps its value from the previous row.
                    DataSt1 = IIf(IsDBNull(tblCapitalGain.Rows(r)("TypeOfCapital").ToString), "", tblCapitalGain.Rows(r)("TypeOfCapital").ToString)

                    ' Each label picks a set-off grid row from 0 to 7. The text must match
                    ' exactly, including spacing, or j is not changed.
                    Select Case DataSt1
                        Case "Loss to be set off"
                            j = 0
                        Case "Short Term Capital Gain @ 15 %"
                            j = 1
                        Case "Short Term Capital Gain @ 30 %"
                            j = 2
                        Case "Short Term Capital Gain @ App."
                            j = 3
                        Case "Long Term Capital Gain @ 10%"
                            j = 4
                        Case "Long Term Capital Gain @20@"
                            j = 5
                        Case "Total Loss set off "
                            j = 6
                        Case "Loss remaining after set off "
                            j = 7
                    End Select


                    ' The seven amounts go into columns 1 to 7 of the chosen row. A later table
                    ' row with the same label overwrites an earlier one.
                    sprCGSetOff_Sheet1.Cells(j, 1).Value = Val(tblCapitalGain.Rows(r)("Income").ToString)
                    sprCGSetOff_Sheet1.Cells(j, 2).Value = Val(tblCapitalGain.Rows(r)("STCG15").ToString)
                    sprCGSetOff_Sheet1.Cells(j, 3).Value = Val(tblCapitalGain.Rows(r)("STCG30").ToString)
                    sprCGSetOff_Sheet1.Cells(j, 4).Value = Val(tblCapitalGain.Rows(r)("STCGApp").ToString)
                    sprCGSetOff_Sheet1.Cells(j, 5).Value = Val(tblCapitalGain.Rows(r)("LTCG10").ToString)
                    sprCGSetOff_Sheet1.Cells(j, 6).Value = Val(tblCapitalGain.Rows(r)("LTCG20").ToString)
                    sprCGSetOff_Sheet1.Cells(j, 7).Value = Val(tblCapitalGain.Rows(r)("CGafterSetOff").ToString)

                Next
            End If

            ' The other assessee's buyers are read before anything is deleted, because the copy
            ' below depends on this table.
            StrSql = "Select * From CGBuyer where AssesseeNo='" & UserAssessee.ToString & "' and AY='" & strAY & "'"
            Dim tblBuyer As DataTable = GetTable(StrSql)

            ' Unlike the grids, which only change on screen here, buyer data is changed in the
            ' database at once. The current assessee's buyer rows for this year are deleted first.
            StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            RunSql(StrSql)

            ' After the delete this query returns no rows. It supplies an empty table with the
            ' CGBuyer columns, which NewRow needs.
            StrSql = "Select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            tblCapitalGain = New DataTable
            tblCapitalGain = GetTable(StrSql)
            Dim dtrowCapitalGain As DataRow
            For i = 0 To tblBuyer.Rows.Count - 1
                dtrowCapitalGain = tblCapitalGain.NewRow
                ' Each copied row is given the current assessee number, not the number it was read
                ' under.
                dtrowCapitalGain("AssesseeNo") = intAssesseeNo.ToString
                dtrowCapitalGain("AY") = strAY
                dtrowCapitalGain("AssetNo") = tblBuyer.Rows(i)("AssetNo").ToString
                dtrowCapitalGain("BuyName") = tblBuyer.Rows(i)("BuyName").ToString
                dtrowCapitalGain("BuyPAN") = tblBuyer.Rows(i)("BuyPAN").ToString
                dtrowCapitalGain("BuyAadhar") = tblBuyer.Rows(i)("BuyAadhar").ToString
                ' Percentage and amount go through Val, so blanks become 0.
                dtrowCapitalGain("BuyPer") = Val(tblBuyer.Rows(i)("BuyPer").ToString)
                dtrowCapitalGain("BuyAmount") = Val(tblBuyer.Rows(i)("BuyAmount").ToString)
                dtrowCapitalGain("BuyAddress") = tblBuyer.Rows(i)("BuyAddress").ToString
                dtrowCapitalGain("BuyPin") = tblBuyer.Rows(i)("BuyPin").ToString
                dtrowCapitalGain("Buystate") = Trim(tblBuyer.Rows(i)("Buystate").ToString)
                tblCapitalGain.Rows.Add(dtrowCapitalGain)
            Next
            ' The select text is passed with the table of new rows so the added rows can be
            ' stored.
            UpdateDataSet(StrSql, tblCapitalGain)
            ' Totals are recomputed after all grids and boxes are filled, so they reflect the
            ' copied data.
            CalculateTotal()

        End If
    End Sub

    ''' <summary>
    ''' The user picks a CSV file. Excel re-saves it as a text file beside the original, and that
    ''' text file is imported.
    ''' </summary>
    Private Sub picExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExcel.Click
        Dim ofdSpreadSheet As OpenFileDialog = New OpenFileDialog()

        ofdSpreadSheet.DefaultExt = ".csv"
        ofdSpreadSheet.Filter = "Text File (*.csv)|*.csv|All files (*.*)|*.*"

        ' A cancelled dialog ends the method before any file is touched.
        If ofdSpreadSheet.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If

        Dim strFullPath As String = ofdSpreadSheet.FileName

        Dim strPath As String = Directory.GetParent(strFullPath).FullName

        Dim strFileName As String = Path.GetFileNameWithoutExtension(strFullPath).ToString
        ' The target path keeps the folder and base name and changes the extension, so
        ' C:\data\ais.csv becomes C:\data\ais.txt.
        Dim dest As String = strPath & "\" & strFileName & ".txt"

        ' EndsWith is case-sensitive here. A file named ".CSV" or with another extension skips
        ' conversion, but its .txt path is still passed on below.
        If strFullPath.EndsWith(".csv") Then
            ' Any earlier .txt with the same name is deleted first, so SaveAs writes a fresh file.
            If System.IO.File.Exists(dest) Then
                System.IO.File.Delete(dest)
            End If

            Dim myCSVWorkbook As Excel.Workbook
            Dim ExcelApp As Excel.Application = New Excel.Application()

            'Open Excel csv file
            myCSVWorkbook = ExcelApp.Workbooks.Open(strFullPath)

            ' The file is saved in Excel's platform text format. The fifth argument turns off the
            ' read-only recommendation.
            myCSVWorkbook.SaveAs(dest, Excel.XlFileFormat.xlCurrentPlatformText, , , False)

            ' Closing with False drops unsaved changes to the workbook. The text copy was already
            ' written.
            myCSVWorkbook.Close(False)
        End If
        ' The import runs on the .txt path whether or not a conversion happened.
        ImportAIScsvFileText(dest)
    End Sub

    ''' <summary>
    ''' Opens the AIS import form after a license check, then saves this form's data and closes it.
    ''' </summary>
    Private Sub PicImportJson_Click(sender As Object, e As EventArgs) Handles PicImportJson.Click
        ' Only these three license types go on. Any other type shows a message and returns without
        ' opening anything.
        If LicenseType = License_Type.LIC_W_EFILING Or _
           LicenseType = License_Type.LIC_WO_EFILING Or _
           LicenseType = License_Type.DEMO_ACTIVE Then
            'Allow to form using
        Else
            ShowMessage("This Feature available only in GalreRen IT Platinum Version. Please contact to GalreRen Support 555-0100 to get platinum version.")
            Exit Sub
        End If
        ' The import form is shown first and SaveCapitalGain runs before Me.Close, so the current
        ' entries are saved before this form goes away. The import form is then brought to the
        ' front.
        frmImportAISFiles.Show()
        Call SaveCapitalGain()
        Me.Close()
        frmImportAISFiles.BringToFront()
    End Sub

End Class
