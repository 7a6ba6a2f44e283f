' Handles menu actions on the balance sheet and depreciation form: loading saved previous-year
' balance sheet figures into one grid column, exporting or printing whichever depreciation grid is
' active, and filling a Word template with depreciation rows and totals before PDF conversion. The
' print and export handlers branch on activeSpread.Name, so they act only on sprDepChart or
' sprDepChart2. They share form state: dtAssessee row 0 supplies the assessee name and PAN, and
' strFY, strPreFY, cboFY and cboDep2FY supply the financial-year text used in queries, headings
' and footers. Each handler runs on its own click, with no required order between them.
Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Math
Imports Microsoft.Office.Interop

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the previous-year column of the individual balance sheet grid, either from a saved
    ''' balance sheet row for the previous financial year or, when none exists, only from computed
    ''' gross block and depreciation figures.
    ''' </summary>
    Private Sub ViewPreviousYearBalanceSheetDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewPreviousYearBalanceSheetDataToolStripMenuItem.Click
        ShowMessage("If Previous FY Data has filled in the Balance sheet then It will show Balance sheet Data in Previous Year Column.")
        Dim dtTable As DataTable
        ' The query is keyed on assessee number, previous financial year and the business picked
        ' in cboBusinessBS; single quotes in the business name are doubled so a name containing an
        ' apostrophe stays inside the SQL string literal.
        StrSql = "Select * from FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strPreFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "'"
        dtTable = GetTable(StrSql)
        ' Only row 0 of the result is read. Column 11 - 4 is index 7, the previous-year column,
        ' and each field goes to a fixed row of the sheet layout, so moving rows in the sheet
        ' means updating these indices. Val turns empty or non-numeric field text into 0, so a
        ' missing amount shows as 0.
        If dtTable.Rows.Count > 0 Then
            sprBalSheetInd_Sheet1.Cells(1, 11 - 4).Text = Val(dtTable.Rows(0)("PropritorCapital").ToString)
            sprBalSheetInd_Sheet1.Cells(3, 11 - 4).Text = Val(dtTable.Rows(0)("RevaluationReserve").ToString)
            sprBalSheetInd_Sheet1.Cells(4, 11 - 4).Text = Val(dtTable.Rows(0)("CapitalReserve").ToString)
            sprBalSheetInd_Sheet1.Cells(5, 11 - 4).Text = Val(dtTable.Rows(0)("StatutaryReserve").ToString)
            sprBalSheetInd_Sheet1.Cells(6, 11 - 4).Text = Val(dtTable.Rows(0)("AnyOtherReserve").ToString)
            'SECURED LOAN
            sprBalSheetInd_Sheet1.Cells(11, 11 - 4).Text = Val(dtTable.Rows(0)("ForeginCurrencyLoan").ToString)
            sprBalSheetInd_Sheet1.Cells(13, 11 - 4).Text = Val(dtTable.Rows(0)("SecLoanFromBank").ToString)
            sprBalSheetInd_Sheet1.Cells(14, 11 - 4).Text = Val(dtTable.Rows(0)("SecLoanFromOther").ToString)
            'UNSECURED LOAN
            sprBalSheetInd_Sheet1.Cells(18, 11 - 4).Text = Val(dtTable.Rows(0)("UnSecLoanFromBank").ToString)
            sprBalSheetInd_Sheet1.Cells(19, 11 - 4).Text = Val(dtTable.Rows(0)("UnSecLoanFromOther").ToString)
            sprBalSheetInd_Sheet1.Cells(22, 11 - 4).Text = Val(dtTable.Rows(0)("DeferredtaxLiability").ToString)
            'CURRENT ASSETS
            sprBalSheetInd_Sheet1.Cells(24, 11 - 4).Text = Val(dtTable.Rows(0)("AdvITAct").ToString)
            sprBalSheetInd_Sheet1.Cells(25, 11 - 4).Text = Val(dtTable.Rows(0)("AdvOther").ToString)
            ' Rows 29 and 30 hold gross block and depreciation; the Else branch writes to the same
            ' two cells, so both paths fill these rows.
            sprBalSheetInd_Sheet1.Cells(29, 11 - 4).Text = Val(dtTable.Rows(0)("GrossBlock").ToString)
            sprBalSheetInd_Sheet1.Cells(30, 11 - 4).Text = Val(dtTable.Rows(0)("Depriciation").ToString)
            sprBalSheetInd_Sheet1.Cells(32, 11 - 4).Text = Val(dtTable.Rows(0)("CapitalWorkInProgress").ToString)
            sprBalSheetInd_Sheet1.Cells(36, 11 - 4).Text = Val(dtTable.Rows(0)("QuotedGovtOthSecurities").ToString)
            sprBalSheetInd_Sheet1.Cells(37, 11 - 4).Text = Val(dtTable.Rows(0)("UnquotedGovtOthSecurities").ToString)
            sprBalSheetInd_Sheet1.Cells(40, 11 - 4).Text = Val(dtTable.Rows(0)("EquityShare").ToString)
            sprBalSheetInd_Sheet1.Cells(41, 11 - 4).Text = Val(dtTable.Rows(0)("PreferenceShare").ToString)
            sprBalSheetInd_Sheet1.Cells(42, 11 - 4).Text = Val(dtTable.Rows(0)("Debenture").ToString)
            'Stock in trade
            sprBalSheetInd_Sheet1.Cells(48, 11 - 4).Text = Val(dtTable.Rows(0)("PackagingMaterial").ToString)
            sprBalSheetInd_Sheet1.Cells(49, 11 - 4).Text = Val(dtTable.Rows(0)("RawMaterial").ToString)
            sprBalSheetInd_Sheet1.Cells(50, 11 - 4).Text = Val(dtTable.Rows(0)("StockInProcess").ToString)
            sprBalSheetInd_Sheet1.Cells(51, 11 - 4).Text = Val(dtTable.Rows(0)("FinishedGood").ToString)
            'Sundry Debotors
            sprBalSheetInd_Sheet1.Cells(53, 11 - 4).Text = Val(dtTable.Rows(0)("SundryDebtors").ToString)
            sprBalSheetInd_Sheet1.Cells(55, 11 - 4).Text = Val(dtTable.Rows(0)("CashInHand").ToString)
            sprBalSheetInd_Sheet1.Cells(56, 11 - 4).Text = Val(dtTable.Rows(0)("BalanceWithBank").ToString)
            sprBalSheetInd_Sheet1.Cells(58, 11 - 4).Text = Val(dtTable.Rows(0)("OtherCurrentAsset").ToString)
            sprBalSheetInd_Sheet1.Cells(61, 11 - 4).Text = Val(dtTable.Rows(0)("AdvanceRecoverable").ToString)
            sprBalSheetInd_Sheet1.Cells(62, 11 - 4).Text = Val(dtTable.Rows(0)("Deposits").ToString)
            sprBalSheetInd_Sheet1.Cells(63, 11 - 4).Text = Val(dtTable.Rows(0)("BalanceWithTaxAuthorities").ToString)
            'Current Liabilities
            sprBalSheetInd_Sheet1.Cells(68, 11 - 4).Text = Val(dtTable.Rows(0)("SundryCreditors").ToString)
            sprBalSheetInd_Sheet1.Cells(69, 11 - 4).Text = Val(dtTable.Rows(0)("LiabilityForLeasedAsset").ToString)
            sprBalSheetInd_Sheet1.Cells(70, 11 - 4).Text = Val(dtTable.Rows(0)("InterestAccured").ToString)
            sprBalSheetInd_Sheet1.Cells(71, 11 - 4).Text = Val(dtTable.Rows(0)("InterestAccuredDueOnLoan").ToString)
            sprBalSheetInd_Sheet1.Cells(74, 11 - 4).Text = Val(dtTable.Rows(0)("ProvisionForIT").ToString)
            sprBalSheetInd_Sheet1.Cells(75, 11 - 4).Text = Val(dtTable.Rows(0)("ProvisionForWT").ToString)
            sprBalSheetInd_Sheet1.Cells(76, 11 - 4).Text = Val(dtTable.Rows(0)("ProvisionForLeaveEncashment").ToString)
            sprBalSheetInd_Sheet1.Cells(77, 11 - 4).Text = Val(dtTable.Rows(0)("OtherProvision").ToString)
            'Assests
            sprBalSheetInd_Sheet1.Cells(81, 11 - 4).Text = Val(dtTable.Rows(0)("MiscExpend").ToString)
            sprBalSheetInd_Sheet1.Cells(82, 11 - 4).Text = Val(dtTable.Rows(0)("DeferredTaxAsset").ToString)
            sprBalSheetInd_Sheet1.Cells(83, 11 - 4).Text = Val(dtTable.Rows(0)("PLAccount").ToString)
            'Total    
            sprBalSheetInd_Sheet1.Cells(87, 11 - 4).Text = Val(dtTable.Rows(0)("AmtTotalSundryDebtors").ToString)
            sprBalSheetInd_Sheet1.Cells(88, 11 - 4).Text = Val(dtTable.Rows(0)("AmtTotalSundryCreaditors").ToString)
            sprBalSheetInd_Sheet1.Cells(89, 11 - 4).Text = Val(dtTable.Rows(0)("AmtTotalStockInTrade").ToString)
            sprBalSheetInd_Sheet1.Cells(90, 11 - 4).Text = Val(dtTable.Rows(0)("AmtCashBalance").ToString)
        Else
            ' With no saved record, only gross block and depreciation are filled, computed for the
            ' previous year; every other previous-year cell keeps whatever it already held. These
            ' two use Value, so the cell holds a number rather than text.
            sprBalSheetInd_Sheet1.Cells(29, 11 - 4).Value = Val(PopulateGrossBlock(strPreFY.ToString))
            sprBalSheetInd_Sheet1.Cells(30, 11 - 4).Value = Val(PopulateDepreciationValue(strPreFY.ToString))
        End If
        ' Releases the result table once its values have been copied into the grid.
        dtTable.Dispose()
    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        ' Exports whichever grid is active; the workbook name is the assessee name followed by "
        ' Depreciation".
        ExportSpreadsheetToExcel(activeSpread, dtAssessee.Rows(0)("AssesseeName").ToString & " Depreciation")
    End Sub

    ''' <summary>
    ''' Adds a temporary totals row below the active depreciation grid, prints it with a heading and
    ''' footer, then removes the row so the grid returns to its editable state.
    ''' </summary>
    Private Sub PreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PreviewToolStripMenuItem.Click
        Dim intCount As Integer
        Dim strTitle As String
        Dim strFooter As String
        If activeSpread.Name = "sprDepChart" Then
            ' The totals row sits two rows past NonEmptyRowCount. For example, with
            ' NonEmptyRowCount 10 it goes at row index 12; if RowCount is 12 or less, three rows
            ' are added so index 12 exists.
            intCount = sprDepChart_Sheet1.NonEmptyRowCount + 2
            If Not intCount < sprDepChart_Sheet1.RowCount Then sprDepChart_Sheet1.RowCount += 3
            ' Column 20 is hidden only while printing and shown again after PrintSpreadSheet
            ' returns.
            sprDepChart_Sheet1.Columns(20).Visible = False
            ' Totals come from the form's summary text boxes, not from summing the grid; Val makes
            ' blank boxes print as 0.
            sprDepChart_Sheet1.Cells(intCount, 8).Value = Val(txtSalesConsideration.Text)
            sprDepChart_Sheet1.Cells(intCount, 9).Value = Val(txtFullRate1.Text)
            sprDepChart_Sheet1.Cells(intCount, 10).Value = Val(txtHalfRate1.Text)
            sprDepChart_Sheet1.Cells(intCount, 11).Value = Val(txtTotalValue.Text)
            sprDepChart_Sheet1.Cells(intCount, 13).Value = Val(txtFullRate2.Text)
            sprDepChart_Sheet1.Cells(intCount, 14).Value = Val(txtHalfRate2.Text)
            sprDepChart_Sheet1.Cells(intCount, 21).Value = Val(txtTotalDepriciation.Text)
            sprDepChart_Sheet1.Cells(intCount, 23).Value = Val(txtClosingBal.Text)
            sprDepChart_Sheet1.Cells(intCount, 24).Value = Val(txtSTCG.Text)
            ' The four booleans draw only the top edge, giving a rule line above each total.
            sprDepChart_Sheet1.Cells(intCount, 8).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(intCount, 9).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(intCount, 10).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(intCount, 11).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(intCount, 13).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(intCount, 14).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(intCount, 21).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(intCount, 23).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(intCount, 24).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            ' The header uses FarPoint print codes: /fz sets font size, /fb1 and /fb0 switch bold
            ' on and off, /c centres and /n starts a new line. The third line is the depreciation
            ' date typed in txtDepDate.
            strTitle = "/fz""14""/c/fb1" + dtAssessee.Rows(0)("AssesseeName").ToString + "/n/fz""11""/n" + "/c/fb1" + " Depreciation Chart" + "/fz""11""/n" + "/c/fb0" + txtDepDate.Text + "/n"
            strFooter = "/fz""8""TaxPro Financial Desktop Depreciation " + dtAssessee.Rows(0)("AssesseeName").ToString + " / F.Y." + strFY
            PrintSpreadSheet(activeSpread, strTitle, strFooter)
            sprDepChart_Sheet1.Columns(20).Visible = True
            ' Only the totals row is removed; rows added to RowCount above stay in the sheet.
            sprDepChart_Sheet1.RemoveRows(intCount, 1)
        ElseIf activeSpread.Name = "sprDepChart2" Then
            intCount = sprDepChart2_Sheet1.NonEmptyRowCount + 2
            ' Same totals-row placement as for sprDepChart, two rows past NonEmptyRowCount, using
            ' the summary boxes of the second chart.
            If Not intCount < sprDepChart2_Sheet1.RowCount Then sprDepChart2_Sheet1.RowCount += 3
            sprDepChart2_Sheet1.Cells(intCount, 4).Value = Val(txtComPurchase.Text)
            sprDepChart2_Sheet1.Cells(intCount, 5).Value = Val(txtComWDV.Text)
            sprDepChart2_Sheet1.Cells(intCount, 6).Value = Val(txtComAddition.Text)
            sprDepChart2_Sheet1.Cells(intCount, 8).Value = Val(txtComSalvage.Text)
            sprDepChart2_Sheet1.Cells(intCount, 10).Value = Val(txtComSale.Text)
            sprDepChart2_Sheet1.Cells(intCount, 15).Value = Val(txtComDep.Text)
            sprDepChart2_Sheet1.Cells(intCount, 16).Value = Val(txtComNetBlock.Text)
            sprDepChart2_Sheet1.Cells(intCount, 4).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(intCount, 5).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(intCount, 6).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(intCount, 10).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(intCount, 15).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(intCount, 16).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            strTitle = "/fz""14""/c/fb1" + dtAssessee.Rows(0)("AssesseeName").ToString + "/n/fz""11""/n" + "/c/fb1" + " Depreciation Chart" + "/fz""11""/n" + "/c/fb0" + txtDepDate.Text + "/n"
            ' The footer year comes from cboDep2FY here, while the first chart uses strFY.
            strFooter = "/fz""8""TaxPro Financial Desktop Depreciation " + dtAssessee.Rows(0)("AssesseeName").ToString + " / F.Y." + cboDep2FY.Text
            PrintSpreadSheet(activeSpread, strTitle, strFooter)
            sprDepChart2_Sheet1.RemoveRows(intCount, 1)
        End If
    End Sub


    ''' <summary>
    ''' Fills the depreciation Word template with the rows of sprDepChart and their column totals,
    ''' saves it under the assessee's PAN, then converts the folder's output to PDF.
    ''' </summary>
    Private Sub ExportToPDFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportToPDFToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        ' The output file name is the assessee's PAN with a .docx extension inside ITRWord under
        ' the application folder.
        Dim fileName = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString & ".docx"
        ' Any earlier output for the same PAN is deleted first, so the saved document is always
        ' built fresh from the template.
        If File.Exists(fileName) Then
            File.Delete(fileName)
        End If

        ' FormatType.Automatic lets DocIO detect the template's format from the file itself.
        Dim wordDocument As New Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath & "\Report\Depreciation", Syncfusion.DocIO.FormatType.Automatic)
        Dim bmkNavigator As New Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument)
        Dim WordFormatBold As New Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument)
        Dim WordFormat As New Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument)
        WordFormatBold.Bold = True
        WordFormatBold.FontSize = 9
        WordFormatBold.FontName = "Times New Roman"
        WordFormat.Bold = False
        WordFormat.FontSize = 9
        WordFormat.FontName = "Times New Roman"

        Dim intCount As Integer
        Dim intTransCount As Integer
        Dim k As Integer = 0
        Dim l As Integer = 0
        Dim m As Integer = 0
        Dim n As Integer = 0
        Dim o As Integer = 0
        Dim p As Integer = 0
        Dim q As Integer = 0
        Dim r As Integer = 0
        ' With an empty grid the template table is left untouched and every running total stays 0.
        If sprDepChart_Sheet1.NonEmptyRowCount > 0 Then
            Dim docTable As Syncfusion.DocIO.DLS.IWTable = wordDocument.Sections(0).Tables(0)
            For intCount = 0 To sprDepChart_Sheet1.NonEmptyRowCount - 1
                ' Table rows 0 and 1 come before the data, so grid row 0 lands in table row 2.
                intTransCount = intCount + 2
                ' The template already holds one data row at index 2, so a row is added on each
                ' pass except the last. With three grid rows, two rows are added and data is
                ' written to table rows 2, 3 and 4.
                If intCount < sprDepChart_Sheet1.NonEmptyRowCount - 1 Then docTable.AddRow(True, True)

                ' Grid columns 0, 2, 3, 4, 5, 8, 11, 19, 21 and 23 map in order to table columns 0
                ' to 9; the other grid columns are left out of the document.
                docTable(intTransCount, 0).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 0).Text)
                docTable(intTransCount, 1).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 2).Text)
                docTable(intTransCount, 2).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 3).Text)
                docTable(intTransCount, 3).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 4).Text)
                docTable(intTransCount, 4).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 5).Text)
                docTable(intTransCount, 5).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 8).Text)

                docTable(intTransCount, 6).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 11).Text)

                docTable(intTransCount, 7).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 19).Text)
                docTable(intTransCount, 8).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 21).Text)
                docTable(intTransCount, 9).AddParagraph.AppendText(sprDepChart_Sheet1.Cells(intCount, 23).Text)

                k = txtFullRate1.Text
                ' Running sums of the numeric columns feed bookmarks tot2 to tot8. They are held
                ' in Integer variables, so each Val result is converted to a whole number as it is
                ' added.
                l = l + Val(sprDepChart_Sheet1.Cells(intCount, 4).Text)
                m = m + Val(sprDepChart_Sheet1.Cells(intCount, 5).Text)
                n = n + Val(sprDepChart_Sheet1.Cells(intCount, 8).Text)

                o = o + Val(sprDepChart_Sheet1.Cells(intCount, 11).Text)
                p = p + Val(sprDepChart_Sheet1.Cells(intCount, 19).Text)
                q = q + Val(sprDepChart_Sheet1.Cells(intCount, 21).Text)
                r = r + Val(sprDepChart_Sheet1.Cells(intCount, 23).Text)
            Next
        End If
        ' Each total is written at a named bookmark, so these names must match the bookmarks in
        ' the Report\Depreciation template.
        bmkNavigator.MoveToBookmark("tot1")
        bmkNavigator.InsertText(k)

        bmkNavigator.MoveToBookmark("tot2")
        bmkNavigator.InsertText(l)

        bmkNavigator.MoveToBookmark("tot3")
        bmkNavigator.InsertText(m)
        bmkNavigator.MoveToBookmark("tot4")
        bmkNavigator.InsertText(n)
        bmkNavigator.MoveToBookmark("tot5")
        bmkNavigator.InsertText(o)
        bmkNavigator.MoveToBookmark("tot6")
        bmkNavigator.InsertText(p)
        bmkNavigator.MoveToBookmark("tot7")
        bmkNavigator.InsertText(q)
        bmkNavigator.MoveToBookmark("tot8")
        bmkNavigator.InsertText(r)

        ' FY takes the year text exactly as shown in cboFY.
        bmkNavigator.MoveToBookmark("FY")
        bmkNavigator.InsertText(cboFY.Text)
        bmkNavigator.MoveToBookmark("AsseesseeName")
        bmkNavigator.InsertText(dtAssessee.Rows(0)("AssesseeName").ToString)
        bmkNavigator.MoveToBookmark("FYEnd")
        ' FYEnd is the first four characters of cboFY plus one, so "2019-20" gives 2020; Substring
        ' needs at least four characters in cboFY.Text.
        bmkNavigator.InsertText((Val((cboFY.Text.Substring(0, 4))) + 1).ToString)
        ' The document is saved before ConvertPDF is given the ITRWord folder to convert.
        wordDocument.Save(fileName)
        ConvertPDF(Application.StartupPath & "\ITRWord\")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prints the active depreciation grid with a heading dated to 31 March of the year the chart
    ''' covers, and a footer naming the assessee and financial year.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Dim strTitle As String
        Dim strFooter As String
        If activeSpread.Name = "sprDepChart" Then
            ' The heading year is the first four characters of strFY plus one, so "2019-20" prints
            ' as 31st March 2020.
            strTitle = "/fz""14""/c/fb1" + dtAssessee.Rows(0)("AssesseeName").ToString + "/n/fz""11""/n" + "/c/fb1" + " Depreciation Chart" + "/fz""11""/n" + "/c/fb0" + "as on 31st day of March, " + (Val(Strings.Left(strFY, 4)) + 1).ToString + "/n"
            strFooter = "/fz""8""TaxPro Financial Desktop Depreciation " + dtAssessee.Rows(0)("AssesseeName").ToString + " / F.Y. " + strFY
            PrintSpreadSheet(activeSpread, strTitle, strFooter)
        ElseIf activeSpread.Name = "sprDepChart2" Then
            ' Unlike the first chart, the year is taken from cboDep2FY without adding one, so
            ' "2019-20" prints as 31st March 2019.
            strTitle = "/fz""14""/c/fb1" + dtAssessee.Rows(0)("AssesseeName").ToString + "/n/fz""11""/n" + "/c/fb1" + " Depreciation Chart" + "/fz""11""/n" + "/c/fb0" + "as on 31st day of March, " + Strings.Left(cboDep2FY.Text, 4) + "/n"
            strFooter = "/fz""8""TaxPro Financial Desktop Depreciation " + dtAssessee.Rows(0)("AssesseeName").ToString + " / F.Y. " + cboDep2FY.Text
            PrintSpreadSheet(activeSpread, strTitle, strFooter)
        End If
    End Sub
End Class
