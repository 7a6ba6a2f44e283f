' Imports a decrypted AIS JSON file into the capital gain grid and the other-sources dividend
' table, and holds the rest of the form's menu, link and toolbar handlers. The import builds the
' decryption key from the assessee's PAN and date of birth, deserializes the result and walks only
' the "SFT Information" section. From that section it writes dividend rows to OSDividendIncDtls,
' and share, mutual fund and land sale rows to sprCapitalGain_Sheet1. It then recalculates every
' non-empty grid row and the totals. The other handlers share that grid's column layout and the
' intAssesseeNo/strAY pair that scopes every SQL statement.
Imports BriteRex.API21
Imports Newtonsoft.Json
Imports Microsoft.Office.Interop

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid row index k starts at zero and is shared by the share and land blocks, so land rows are
    ''' appended after the share rows of the same file.
    ''' </summary>
    Private Sub ImportAISJsonData(ByVal strPath As String)
        Dim strSelectSql As String
        Dim strDecryptKey, strDecryptedJson As String
        Dim json As New BriteRex.API21.JsonEncrypter
        ' The key is the PAN in lower case followed by the date of birth with its slashes removed,
        ' both read from the first assessee row. dtAssessee must therefore hold at least one row
        ' before the import starts.
        strDecryptKey = LCase(dtAssessee.Rows(0)("PAN").ToString) & Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")

        strDecryptedJson = json.GetDecryptedJsonData(strPath, strDecryptKey)

        Dim obj As AISJson.Rootobject = New AISJson.Rootobject
        ' The object created on the previous line is replaced by the deserialized one.
        obj = JsonConvert.DeserializeObject(Of AISJson.Rootobject)(strDecryptedJson)
        Dim dtOSDiv As New DataTable
        Dim i As Short, strDIV0 As String, dtDiv As Date, dblDiv As Double
        Dim strTranCode As String
        Dim k, intRowNos, intColNos As Int16
        Dim intColNoss, intColNosss, intColMinNosss, intColSaleNosss, intColSaleValueNosss, intColAcquisitionNossS, intRowNosValue, intColMinnosSaleRate, intColStatus, intColLTCG20, intRowNossCodeValue As Int16
        ' blnPeakDepo marks "Other Units" rows, which skip the long-term quantity, rate and fair
        ' value columns. blnImportExcel stays True for the whole import and is cleared only after
        ' recalculation. q records the dividend prompt: 0 means not asked yet, 1 means import, 2
        ' means skip.
        Dim blnPeakDepo As Boolean = False
        blnImportExcel = True
        Dim q As Short = 0
        Dim intColNo As Integer = 16
        ' Section headings and element titles are compared as exact, case-sensitive strings, so
        ' any other heading or title is ignored.
        For Each sec As AISJson.Section In obj.partB.sections
            If sec.heading = "SFT Information" Then
                For Each element As AISJson.Element In sec.elements
                    If element.title = "Dividend" Then

                        ' The prompt is shown only once per file, even when several Dividend
                        ' elements appear.
                        If q = 0 Then
                            If ShowDialogMSG("Do you want to Import Dividend details also in Other Sources Income Head") = Windows.Forms.DialogResult.Yes Then
                                ' Existing DIV10(34) rows for this assessee, year and minor 0 are
                                ' deleted first, so a re-import replaces them instead of adding to
                                ' them. The following select then returns an empty table that
                                ' carries the schema for the new rows and for the later
                                ' UpdateDataSet.
                                StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                                RunSql(StrSql)
                                strSelectSql = "Select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                                dtOSDiv = GetTable(strSelectSql)
                                q = 1
                            Else
                                q = 2

                            End If
                        End If

                        If q = 1 Then
                            For Each table As String() In element.l2.columnData
                                strDIV0 = ""
                                Dim dblAmt As Double = 0
                                Dim strDIVDate As String = ""
                                If table(3).ToString <> Nothing Then strDIV0 = table(3).ToString
                                ' Picks the column of the l1 rows that holds the amount: 4 for
                                ' "SFT-18(Div)" payers and 2 for all others.
                                If table(1).ToString = "SFT-18(Div)" Then intRowNos = 4 Else intRowNos = 2
                                ' Each l1 row is written once for every l2 row, with the payer
                                ' name taken from the current l2 row.
                                For Each table1 As String() In element.l1.columnData
                                    If table1(1).ToString <> Nothing Then
                                        If IsDate(table1(1).ToString) = True Then strDIVDate = Format(CDate(table1(1).ToString), "dd/MM/yyyy")
                                        ' Commas are removed before Val, so "1,250.50" becomes
                                        ' 1250.5.
                                        If table1(intRowNos).ToString <> Nothing Then dblAmt = Val(table1(intRowNos).ToString.Replace(",", ""))
                                        Dim row As DataRow = dtOSDiv.NewRow
                                        row("AssesseeNo") = intAssesseeNo.ToString
                                        row("AY") = strAY
                                        row("DividentFrom") = strDIV0
                                        row("DividentInc") = dblAmt
                                        row("DividentDate") = strDIVDate
                                        row("MinorNo") = 0
                                        row("DivDesc") = "DIV10(34)"
                                        row("RowNo") = 0
                                        dtOSDiv.Rows.Add(row)
                                    End If
                                Next
                            Next
                        End If

                    End If
                    If element.title = "Sale of securities and units of mutual fund" Then
                        For Each table1 As String() In element.l1.columnData
                            strDIV0 = ""
                            ' Keeps at least one spare row beyond k. When k reaches RowCount-1,
                            ' one row is added before writing.
                            If k >= sprCapitalGain_Sheet1.RowCount - 1 Then
                                sprCapitalGain_Sheet1.RowCount = sprCapitalGain_Sheet1.RowCount + 1
                            End If
                            ' Each category maps to its own set of source column indices, because
                            ' the AIS row layouts differ.
                            Select Case table1(3).ToString()
                                Case "Listed Equity Share"
                                    intRowNos = 3
                                    intColNos = 2
                                    intColNoss = 2
                                    intColNosss = 7
                                    intColMinNosss = 8
                                    intColSaleNosss = 11
                                    intColSaleValueNosss = 9
                                    intColAcquisitionNossS = 1
                                    intRowNosValue = 3
                                    intColMinnosSaleRate = 12
                                    intColStatus = 10
                                    intColLTCG20 = 6
                                    intRowNossCodeValue = 17
                                Case "Unit of Equity Oriented Mutual Fund"
                                    ' Equity fund rows whose column 5 starts with "AMC" have the
                                    ' wider layout, with most fields shifted right.
                                    If Trim(table1(5).ToString).StartsWith("AMC") Then
                                        intRowNos = 3
                                        intColNos = 4
                                        intColNoss = 4
                                        intColNosss = 8
                                        intColMinNosss = 9
                                        intColSaleNosss = 14
                                        intColSaleValueNosss = 10
                                        intColAcquisitionNossS = 2
                                        intRowNosValue = 3
                                        intColMinnosSaleRate = 14
                                        intColStatus = 12
                                        intColLTCG20 = 7
                                    Else
                                        intRowNos = 3
                                        intColNos = 2
                                        intColNoss = 2
                                        intColNosss = 7
                                        intColMinNosss = 8
                                        intColSaleNosss = 11
                                        intColSaleValueNosss = 9
                                        intColAcquisitionNossS = 1
                                        intRowNosValue = 3
                                        intColMinnosSaleRate = 12
                                        intColStatus = 10
                                        intColLTCG20 = 6
                                    End If
                                Case "Other Units"
                                    ' "Other Units" rows with a date in column 1 use the narrow
                                    ' layout, and all other rows use the wider one.
                                    If IsDate(table1(1).ToString) = True Then
                                        intRowNos = 3
                                        intColNos = 2
                                        intColNoss = 2
                                        intColNosss = 7
                                        intColMinNosss = 8
                                        intColSaleNosss = 14
                                        intColSaleValueNosss = 9
                                        intColStatus = 10
                                        intColAcquisitionNossS = 1
                                        intRowNosValue = 3
                                        intColMinnosSaleRate = 13
                                        intColLTCG20 = 6
                                    Else
                                        intRowNos = 3
                                        intColNos = 4
                                        intColNoss = 4
                                        intColNosss = 8
                                        intColMinNosss = 9
                                        intColSaleNosss = 14
                                        intColSaleValueNosss = 10
                                        intColAcquisitionNossS = 2
                                        intRowNosValue = 3
                                        intColMinnosSaleRate = 14
                                        intColStatus = 12
                                        intColLTCG20 = 7
                                    End If
                                Case Else
                                    ' A zero flags an unrecognised category, and the row is
                                    ' skipped. A grid row added above for it remains available for
                                    ' the next write.
                                    intRowNos = 0
                            End Select
                            If intRowNos <> 0 Then
                                blnPeakDepo = False
                                ' Sets the grid category label and intColNo, the source column
                                ' read for the status text. Other Units are split into long-term
                                ' and short-term labels by whether the term column contains
                                ' "LONG".
                                strTranCode = UCase(Trim(table1(3).ToString))
                                Select Case strTranCode
                                    Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                        strDIV0 = "Units of UTI or Equity Oriented Mutual Fund"
                                        intColNo = 14
                                    Case "LISTED EQUITY SHARE"
                                        strDIV0 = "Listed Shares and Securities"
                                        intColNo = 14
                                    Case "OTHER UNITS"
                                        blnPeakDepo = True
                                        If UCase(table1(intColLTCG20).ToString).Contains("LONG") Then
                                            strDIV0 = "LTCG @ 20% (Specify)"
                                            intColNo = 16
                                        Else
                                            strDIV0 = "STCG @ Applicable Rate (Specify)"
                                            intColNo = 14
                                        End If
                                    Case Else
                                        strDIV0 = "Listed Shares and Securities"
                                        intColNo = 16
                                End Select
                                ' Rows whose status is "INACTIVE" are not written, and k does not
                                ' advance for them.
                                If UCase(table1(intColNo).ToString) <> "INACTIVE" Then

                                    sprCapitalGain_Sheet1.Cells(k, 0).Text = strDIV0
                                    sprCapitalGain_Sheet1.Cells(k, 1).Text = table1(intColNos).ToString
                                    ' For values longer than 15 characters, the 12 characters
                                    ' before the last one are kept. A 20-character value gives
                                    ' Substring(7, 12).
                                    If table1(intColNoss).ToString.Length > 15 Then sprCapitalGain_Sheet1.Cells(k, 3).Text = table1(intColNoss).ToString.Substring(Len(table1(intColNoss).ToString) - 13, 12)
                                    ' Quantity, rate and fair value columns are filled only for
                                    ' long-term rows outside "Other Units".
                                    If UCase(table1(intColLTCG20).ToString).Contains("LONG") And blnPeakDepo = False Then
                                        sprCapitalGain_Sheet1.Cells(k, 4).Text = Val(table1(intColNosss).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(k, 5).Text = Val(table1(intColMinNosss).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(k, 6).Text = Val(table1(intColSaleNosss).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(k, 10).Text = Val(table1(intColMinnosSaleRate).ToString.Replace(",", ""))
                                        ' When both source values are positive, column 6 becomes
                                        ' the column 10 source divided by the column 6 source, to
                                        ' four decimals. For example, 1000 and 4 give 250.
                                        If Val(table1(intColSaleNosss).ToString.Replace(",", "")) > 0 And Val(table1(intColMinnosSaleRate).ToString.Replace(",", "")) > 0 Then sprCapitalGain_Sheet1.Cells(k, 6).Text = Math.Round(Val(table1(intColMinnosSaleRate).ToString.Replace(",", "")) / Val(table1(intColSaleNosss).ToString.Replace(",", "")), 4)
                                    End If
                                    sprCapitalGain_Sheet1.Cells(k, 7).Text = Val(table1(intColSaleValueNosss).ToString.Replace(",", ""))
                                    ' This reconciles quantity (column 4) times rate (column 5)
                                    ' with sale value (column 7). With 10, 50 and 600, 500 is
                                    ' below 600, so the rate becomes 600 / 10 = 60. With a sale
                                    ' value of 450, the rate stays and column 15 gets 500 - 450 =
                                    ' 50.
                                    If Val(sprCapitalGain_Sheet1.Cells(k, 7).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(k, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(k, 5).Value) > 0 Then
                                        If Val(sprCapitalGain_Sheet1.Cells(k, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(k, 5).Value) < Val(sprCapitalGain_Sheet1.Cells(k, 7).Value) Then
                                            sprCapitalGain_Sheet1.Cells(k, 5).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(k, 4).Value), 2)
                                        Else
                                            If (Val(sprCapitalGain_Sheet1.Cells(k, 7).Value) < Val(sprCapitalGain_Sheet1.Cells(k, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(k, 5).Value)) Then sprCapitalGain_Sheet1.Cells(k, 15).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(k, 5).Value)) - Val(sprCapitalGain_Sheet1.Cells(k, 7).Value)
                                        End If
                                    End If
                                    ' Column 9 gets the source date in dd/MM/yyyy form when it
                                    ' parses as a date.
                                    If IsDate(table1(intColAcquisitionNossS).ToString) = True Then
                                        sprCapitalGain_Sheet1.Cells(k, 9).Text = Format(CDate(table1(intColAcquisitionNossS).ToString), "dd/MM/yyyy")
                                    Else
                                        ShowErrorMessage("")
                                    End If
                                    sprCapitalGain_Sheet1.Cells(k, 12).Text = Val(table1(intColStatus).ToString.Replace(",", ""))

                                    ' Column 13 gets 1 April of the year formed by the first four
                                    ' characters of strFinancialYear for short-term rows.
                                    ' Otherwise it gets one of two fixed dates, chosen by whether
                                    ' the term column's text has a positive Val.
                                    If UCase(table1(intColLTCG20).ToString).Contains("SHORT") Then
                                        sprCapitalGain_Sheet1.Cells(k, 13).Text = "01/04/" & Microsoft.VisualBasic.Left(strFinancialYear, 4)
                                    Else
                                        If (Val(table1(intColLTCG20).ToString) > 0) Then
                                            sprCapitalGain_Sheet1.Cells(k, 13).Text = "01/01/2018"
                                        Else
                                            sprCapitalGain_Sheet1.Cells(k, 13).Text = "30/03/2018"
                                        End If
                                    End If
                                    ' Column 16 is filled only when the source row has an index
                                    ' 23.
                                    If table1.Length > 23 Then sprCapitalGain_Sheet1.Cells(k, 16).Text = Val(table1(23).ToString.Replace(",", ""))
                                    ShowChkAndBtn(k, 0)
                                    ' Column 2 is set for the three listed share and equity fund
                                    ' category labels.
                                    Select Case UCase(sprCapitalGain_Sheet1.Cells(k, 0).Text)
                                        Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                                            sprCapitalGain_Sheet1.Cells(k, 2).Value = -1
                                            sprCapitalGain_Sheet1.Cells(k, 2).Value = True
                                    End Select
                                    ' Because k advances only here, every written row is packed
                                    ' right after the previous one.
                                    k = k + 1
                                End If

                            End If
                        Next
                        ' The count shown is the running k, so it includes rows from earlier
                        ' elements.
                        Label1.Text = "Data Importing....." & k.ToString

                    End If
                    ' Land sale rows always get the category "Land", the column 2 text, the sale
                    ' value from column 6 and the date from column 5. No status filtering is
                    ' applied.
                    If element.title = "Sale of land or building" Then
                        For Each table1 As String() In element.l1.columnData
                            If k >= sprCapitalGain_Sheet1.RowCount - 1 Then
                                sprCapitalGain_Sheet1.RowCount = sprCapitalGain_Sheet1.RowCount + 1
                            End If
                            sprCapitalGain_Sheet1.Cells(k, 0).Text = "Land"
                            sprCapitalGain_Sheet1.Cells(k, 1).Text = table1(2).ToString
                            sprCapitalGain_Sheet1.Cells(k, 7).Text = Val(table1(6).ToString.Replace(",", ""))
                            If IsDate(table1(5).ToString) = True Then
                                sprCapitalGain_Sheet1.Cells(k, 9).Text = Format(CDate(table1(5).ToString), "dd/MM/yyyy")
                            Else
                                ShowErrorMessage("")
                            End If
                            ShowChkAndBtn(k, 0)
                            k = k + 1
                        Next
                    End If
                Next
            End If
        Next
        ' The new dividend rows are saved through the same select used to build the table.
        If dtOSDiv.Rows.Count > 0 Then
            UpdateDataSet(strSelectSql, dtOSDiv)
            StrSql = "select count(*) from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0' and strOthIncomeSource='Dividend'"
            ' Inserts a zero-amount 'Dividend' row into OthIncome only when none exists, so
            ' repeated imports never add a second one.
            If Val(GetSqlvalue(StrSql, Nothing).ToString) <= 0 Then
                StrSql = "Insert Into OthIncome (AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,OthIncTDS)values(" & intAssesseeNo.ToString & ", '" & strAY.ToString & "', '0','0','Dividend',0,0,0,0) "
                RunSql(StrSql)
            End If

        End If
        ' Each non-empty row is recalculated before the break-up, totals and inter-head set-off,
        ' which follow in that order.
        For i = 0 To CShort(sprCapitalGain_Sheet1.NonEmptyRowCount - 1)
            Application.DoEvents()
            Label1.Text = "Data Importing....." & i.ToString
            CapitalGainCalculation(i, 12)
        Next i
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        ' The flag is cleared before the refresh and the success message.
        blnImportExcel = False
        PicReferesh_Click(Nothing, Nothing)
        ShowMessage("File Imported Successful..")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub mnuInvestmentRowNo_Click(sender As System.Object, e As System.EventArgs) Handles mnuInvestmentRowNo.Click
        ' Asset numbers are read in ascending order for the current assessee and year.
        StrSql = "select AssetNo from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'  order by AssetNo"
        Dim dt As DataTable = GetTable(StrSql)

        Dim lStrFaceDescription As String = ""
        For i As Short = 0 To dt.Rows.Count - 1
            ' Each number is prefixed by ", ", so assets 1 and 3 produce ", 1, 3".
            lStrFaceDescription = lStrFaceDescription & ", " & dt.Rows(i).Item("AssetNo").ToString()
        Next i
        dt.Dispose()

        ' When there are no assets, nothing is shown.
        If lStrFaceDescription <> "" Then ShowMessage("Asset No- " & lStrFaceDescription.ToString)
    End Sub
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        ' BringToFront raises the form if it was already open behind this one.
        CGPYDetails.Show()
        CGPYDetails.BringToFront()
    End Sub

    Private Sub lblexempcalc_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblexempcalc.LinkClicked
        ' Opens the page in the default browser.
        Process.Start("https://incometaxindia.gov.in/Pages/tools/exemption-from-capital-gains-tool.aspx")
    End Sub

    Private Sub chkLTCG20_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkLTCG20.CheckedChanged
        ' The exclusion works one way only: checking this box clears multiple exemption, but the
        ' reverse is not enforced here.
        If chkLTCG20.Checked = True Then chkMultipalExemption.Checked = False
    End Sub

    Private Sub mnuRoundOffsalesValueShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoundOffsalesValueShare.Click
        If ShowDialogMSG("It will clear No. of share/Unit and sale-price per share/unit of share acquired after 31st January 2018" & vbCrLf & "Do you sure wants to round off sale/transfer value ?") = Windows.Forms.DialogResult.Yes Then
            For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                ' Only rows whose column 13 date is later than the fixed cutoff are changed.
                ' Column 13 must hold parseable date text for every non-empty row.
                If CDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) > CDate("01/02/2018") Then
                    sprCapitalGain_Sheet1.Cells(i, 4).Value = 0
                    sprCapitalGain_Sheet1.Cells(i, 5).Value = 0
                    sprCapitalGain_Sheet1.Cells(i, 6).Value = 0
                    ' Math.Round without a mode rounds halves to even, so 1234.5 becomes 1234 and
                    ' 1235.5 becomes 1236.
                    sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value))
                End If
            Next
        End If
    End Sub

    Private Sub RoundOffFairMarketValueToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RoundOffFairMarketValueToolStripMenuItem.Click
        ' Columns 6 and 10 are rounded to whole numbers, with the same half-to-even rule as above.
        For i As Short = 0 To CShort(sprCapitalGain_Sheet1.NonEmptyRowCount - 1)
            sprCapitalGain_Sheet1.Cells(i, 6).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 6).Value))
        Next i
        For i As Short = 0 To CShort(sprCapitalGain_Sheet1.NonEmptyRowCount - 1)
            sprCapitalGain_Sheet1.Cells(i, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 10).Value))
        Next i
    End Sub

    Private Sub sprCapitalGain_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCapitalGain.CellClick
    End Sub
    Private Sub btnImpAISJson_Click(sender As System.Object, e As System.EventArgs) Handles btnImpAISJson.Click
        ' Only the three listed license types continue. All others see the message and the handler
        ' exits.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
        Else
            ShowMessage("This Feature available only in TaxPro IT Platinum Version. Please contact to TaxPro Support 0000-0000000 to get platinum version.")
            Exit Sub
        End If
        ' The import form is shown, then this form saves its capital gain data and closes, and the
        ' import form is raised last.
        frmImportAISFiles.Show()
        SaveCapitalGain()
        Me.Close()
        frmImportAISFiles.BringToFront()
    End Sub

    Private Sub btnImpAISExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnImpAISExcel.Click
        Dim myFiles As Microsoft.Office.Interop.Excel.Workbook
        Dim FilesPath As String
        Dim strDownloadPath As String

        Dim FD As New System.Windows.Forms.OpenFileDialog
        FD.DefaultExt = ".csv"
        FD.Filter = "Text File (*.csv)|*.csv|All files (*.*)|*.*"
        If FD.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        strDownloadPath = FD.FileName
        ' The text file path is the chosen file's folder and base name with ".txt", so ais.csv
        ' becomes ais.txt in the same folder.
        FilesPath = IO.Directory.GetParent(strDownloadPath).FullName & "\" & System.IO.Path.GetFileNameWithoutExtension(strDownloadPath).ToString & ".txt"
        ' The extension test is case-sensitive. For any other file no conversion runs, and the
        ' derived .txt path is still what gets imported.
        If strDownloadPath.EndsWith(".csv") Then
            ' An existing text file is deleted first, so SaveAs writes a new one.
            If System.IO.File.Exists(FilesPath) = True Then System.IO.File.Delete(FilesPath)
            Dim m_xlApp1 As Microsoft.Office.Interop.Excel.Application
            m_xlApp1 = New Microsoft.Office.Interop.Excel.Application
            myFiles = m_xlApp1.Workbooks.Open(strDownloadPath)
            ' Excel reopens the CSV and writes it in the platform's text format. The workbook is
            ' then closed without saving changes to the CSV.
            myFiles.SaveAs(FilesPath, FileFormat:=Microsoft.Office.Interop.Excel.XlFileFormat.xlCurrentPlatformText, ReadOnlyRecommended:=False)
            myFiles.Close(False)
        End If
        ImportAIScsvFileText(FilesPath)

    End Sub

    Private Sub TsbComputation_Click(sender As System.Object, e As System.EventArgs) Handles TsbComputation.Click
        ' Does nothing when there are no income head rows.
        If dtIncomeHead.Rows.Count <= 0 Then Exit Sub

        SaveData()
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        ' Data is saved first, so the statement of income built here reflects the current grid.
        ' The detail form is then closed and disposed.
        frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
        frmTaxDetail.Close()
        frmTaxDetail.Dispose()
    End Sub

    Private Sub TsbReturn_Click(sender As System.Object, e As System.EventArgs) Handles TsbReturn.Click
        ' Runs the same handler as the tax details button.
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub

    Private Sub lnkCII_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCII.LinkClicked
        ' Starts the shell with the page address, which opens a maximised, focused window.
        Shell("explorer https://www.incometaxindia.gov.in/charts%20%20tables/cost-inflation-index.htm", AppWinStyle.MaximizedFocus)
    End Sub

End Class
