' Imports an encrypted JSON statement into this capital gain form and saves buyer rows taken from
' a spreadsheet grid. ImportAISJsonData decrypts and deserializes the file, then walks part B's
' sections. Dividend elements become rows in an in-memory DataTable that is saved after the loop.
' Security and land sale rows are written straight into the capital gain grid, using column
' positions chosen per row. blnImportExcel is held True for the whole import, and the grid is then
' recalculated row by row before totals, break-up and set-off run. ImportExcelSheetBuserDtls
' deletes and rewrites the CGBuyer rows for the current assessee and year.
Imports Newtonsoft.Json
Imports BriteRex.API21
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Private Sub ImportAISJsonData(strPath As String)
        ' intRowNo starts at 0 and is the next grid row to fill; it is shared by the securities
        ' and land sections, so land rows follow the securities rows.
        Dim strQuery, strPassword As String, i, intRowNo, intRow, intRowLT, intRowST, intExcel As Int16
        Dim intRate, intPurchaseLT, intCost, intPurchaseDt, intNoOfUnit, intAmt, intSaleExp, intDesc, intISIN As Int16
        Dim objDecrypter As New JsonEncrypter
        ' The password is the assessee's PAN in lower case followed by the DOB text with every "/"
        ' removed; dtAssessee must already hold a row or Rows(0) throws.
        strPassword = LCase(dtAssessee.Rows(0).Item("PAN").ToString) & Replace(dtAssessee.Rows(0).Item("DOB").ToString, "/", "")
        Dim json As String = objDecrypter.GetDecryptedJsonData(strPath, strPassword)
        Dim oAISJson21 As New AISJson.Rootobject
        ' The instance created on the line above is discarded; the deserialized object replaces
        ' it.
        oAISJson21 = JsonConvert.DeserializeObject(Of AISJson.Rootobject)(json)
        ' blnImportExcel stays True until the recalculation below has finished, and is reset only
        ' just before the refresh.
        blnImportExcel = True
        Dim strPurchaseDt, strPurchaseDate, strSaleDate, strGainType, strDesc, strParticular As String
        Dim nPurchaseVal As Boolean = False
        Dim decBuyAmt, decSaleAmt As Double
        Dim dtDividend As New DataTable
        Dim rDivRow As DataRow
        ' intRowCheck has three states: 0 means not yet asked, 1 means import dividends, 2 means
        ' declined; the prompt therefore appears at most once per import, however many Dividend
        ' elements the file has.
        Dim intRowCheck As Int16 = 0
        ' intSaleLand is reused as a column index, first for the dividend amount and later for the
        ' status column of sale rows.
        Dim intSaleLand As Int16 = 16
        For Each record As AISJson.Section In oAISJson21.partB.sections
            Select Case record.heading
                Case "SFT Information"
                    For Each record2 As AISJson.Element In record.elements
                        Select Case record2.title
                            Case "Dividend"
                                If intRowCheck = 0 Then
                                    If ShowDialogMSG("Do you want to Import Dividend details also in Other Sources Income Head") = DialogResult.Yes Then
                                        ' Existing DIV10(34) rows for this assessee and year are
                                        ' deleted before the reselect, so dtDividend starts empty
                                        ' but carries the table's columns for NewRow.
                                        StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                                        RunSql(StrSql)
                                        ' strQuery is kept and reused for UpdateDataSet after the
                                        ' loop; it is only set here, and dtDividend can only gain
                                        ' rows after this branch has run.
                                        strQuery = "Select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                                        dtDividend = GetTable(strQuery)
                                        intRowCheck = 1
                                    Else
                                        intRowCheck = 2
                                    End If
                                End If
                                If intRowCheck = 1 Then
                                    ' Every l2 row is paired with every l1 row; with 2 l2 rows and
                                    ' 3 l1 rows, 6 dividend rows are added, each carrying its l2
                                    ' row's description.
                                    For Each record3 As String() In record2.l2.columnData
                                        strDesc = ""
                                        strPurchaseDate = ""
                                        decBuyAmt = 0
                                        If record3(3).ToString <> Nothing Then
                                            strDesc = record3(3).ToString
                                        End If
                                        ' The amount column in l1 depends on l2 column 1: index 4
                                        ' when it equals "SFT-18(Div)", otherwise index 2.
                                        If record3(1).ToString = "SFT-18(Div)" Then
                                            intSaleLand = 4
                                        Else
                                            intSaleLand = 2
                                        End If
                                        For Each record4 As String() In record2.l1.columnData
                                            ' A VB comparison with Nothing treats an empty string
                                            ' as Nothing, so l1 rows with a blank column 1 add no
                                            ' dividend row.
                                            If record4(1).ToString <> Nothing Then
                                                If IsDate(record4(1).ToString) Then
                                                    strPurchaseDate = Format(CDate(record4(1).ToString), "dd/MM/yyyy")
                                                End If
                                                If record4(intSaleLand).ToString <> Nothing Then
                                                    ' Commas are stripped before Val, so "1,250.50"
                                                    ' becomes 1250.5; Val would otherwise stop reading
                                                    ' at the first comma.
                                                    decBuyAmt = Val(record4(intSaleLand).ToString.Replace(",", ""))
                                                End If
                                                ' Each row is saved as a minor-0, RowNo-0 row with
                                                ' DivDesc DIV10(34), matching the filter used by the
                                                ' delete and select above.
                                                rDivRow = dtDividend.NewRow
                                                rDivRow("AssesseeNo") = intAssesseeNo.ToString
                                                rDivRow("AY") = strAY
                                                rDivRow("DividentFrom") = strDesc
                                                rDivRow("DividentInc") = decBuyAmt
                                                rDivRow("DividentDate") = strPurchaseDate
                                                rDivRow("MinorNo") = 0
                                                rDivRow("DivDesc") = "DIV10(34)"
                                                rDivRow("RowNo") = 0
                                                dtDividend.Rows.Add(rDivRow)
                                            End If
                                        Next
                                    Next
                                End If
                            Case "Sale of securities and units of mutual fund"
                                For Each record3 As String() In record2.l1.columnData
                                    strGainType = ""
                                    ' The grid grows by one row whenever the next row would be the
                                    ' last one, so a spare empty row stays at the bottom; with
                                    ' RowCount 10 and intRowNo 9, RowCount becomes 11.
                                    If intRowNo >= sprCapitalGain_Sheet1.RowCount - 1 Then
                                        sprCapitalGain_Sheet1.RowCount += 1
                                    End If
                                    strParticular = record3(3).ToString
                                    ' Column 3 of the row selects a layout that maps each grid
                                    ' field to a position in record3; the branches differ only in
                                    ' these indexes.
                                    Select Case strParticular
                                        Case "Listed Equity Share"
                                            intRow = 3
                                            intRowLT = 2
                                            intRowST = 2
                                            intExcel = 7
                                            intRate = 8
                                            intPurchaseLT = 11
                                            intCost = 9
                                            intPurchaseDt = 1
                                            intNoOfUnit = 3
                                            intAmt = 12
                                            intSaleExp = 10
                                            intDesc = 6
                                            intISIN = 17
                                        Case "Unit of Equity Oriented Mutual Fund"
                                            ' Equity fund rows whose column 5 starts with "AMC"
                                            ' use the layout shifted right; the others use the
                                            ' same positions as listed shares.
                                            If Trim(record3(5).ToString).StartsWith("AMC") Then
                                                intRow = 3
                                                intRowLT = 4
                                                intRowST = 4
                                                intExcel = 8
                                                intRate = 9
                                                intPurchaseLT = 14
                                                intCost = 10
                                                intPurchaseDt = 2
                                                intNoOfUnit = 3
                                                intAmt = 14
                                                intSaleExp = 12
                                                intDesc = 7
                                            Else
                                                intRow = 3
                                                intRowLT = 2
                                                intRowST = 2
                                                intExcel = 7
                                                intRate = 8
                                                intPurchaseLT = 11
                                                intCost = 9
                                                intPurchaseDt = 1
                                                intNoOfUnit = 3
                                                intAmt = 12
                                                intSaleExp = 10
                                                intDesc = 6
                                            End If
                                        Case "Other Units"
                                            ' For Other Units, a date in column 1 selects the
                                            ' narrower layout; otherwise the shifted layout is
                                            ' used.
                                            If IsDate(record3(1).ToString) Then
                                                intRow = 3
                                                intRowLT = 2
                                                intRowST = 2
                                                intExcel = 7
                                                intRate = 8
                                                intPurchaseLT = 14
                                                intCost = 9
                                                intSaleExp = 10
                                                intPurchaseDt = 1
                                                intNoOfUnit = 3
                                                intAmt = 13
                                                intDesc = 6
                                            Else
                                                intRow = 3
                                                intRowLT = 4
                                                intRowST = 4
                                                intExcel = 8
                                                intRate = 9
                                                intPurchaseLT = 14
                                                intCost = 10
                                                intSaleExp = 12
                                                intPurchaseDt = 2
                                                intNoOfUnit = 3
                                                intAmt = 14
                                                intDesc = 7
                                            End If
                                        Case Else
                                            ' An unrecognised particular sets intRow to 0, which
                                            ' skips the row without advancing intRowNo, so the
                                            ' grid row is reused by the next record.
                                            intRow = 0
                                    End Select
                                    If intRow <> 0 Then
                                        nPurchaseVal = False
                                        ' This sets the grid's gain type label and picks the
                                        ' status column (14 or 16) checked for INACTIVE below.
                                        Select Case Trim(UCase(record3(3).ToString))
                                            Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                                strGainType = "Units of UTI or Equity Oriented Mutual Fund"
                                                intSaleLand = 14
                                            Case "LISTED EQUITY SHARE"
                                                strGainType = "Listed Shares and Securities"
                                                intSaleLand = 14
                                            Case "OTHER UNITS"
                                                nPurchaseVal = True
                                                ' Other Units are split into long and short term
                                                ' only by whether the column at intDesc contains
                                                ' "LONG".
                                                If UCase(record3(intDesc).ToString).Contains("LONG") Then
                                                    strGainType = "LTCG @ 20% (Specify)"
                                                    intSaleLand = 16
                                                Else
                                                    strGainType = "STCG @ Applicable Rate (Specify)"
                                                    intSaleLand = 14
                                                End If
                                            Case Else
                                                strGainType = "Listed Shares and Securities"
                                                intSaleLand = 16
                                        End Select
                                        ' Rows whose status column reads INACTIVE, in any case,
                                        ' are skipped and do not use up a grid row.
                                        If UCase(record3(intSaleLand).ToString) <> "INACTIVE" Then
                                            sprCapitalGain_Sheet1.Cells(intRowNo, 0).Text = strGainType
                                            sprCapitalGain_Sheet1.Cells(intRowNo, 1).Text = record3(intRowLT).ToString
                                            ' For values longer than 15 characters, cell 3 takes
                                            ' 12 characters that end just before the last one; a
                                            ' 20-character value gives Substring(7, 12), which
                                            ' drops its final character.
                                            If record3(intRowST).ToString.Length > 15 Then
                                                sprCapitalGain_Sheet1.Cells(intRowNo, 3).Text = record3(intRowST).ToString.Substring(Len(record3(intRowST).ToString) - 13, 12)
                                            End If
                                            ' Units, rate, column 6 and column 10 are filled only
                                            ' for long-term rows that are not Other Units; for
                                            ' other rows these cells keep whatever they held
                                            ' before.
                                            If (UCase(record3(intDesc).ToString).Contains("LONG") And nPurchaseVal = False) Then
                                                sprCapitalGain_Sheet1.Cells(intRowNo, 4).Text = Val(record3(intExcel).ToString.Replace(",", ""))
                                                sprCapitalGain_Sheet1.Cells(intRowNo, 5).Text = Val(record3(intRate).ToString.Replace(",", ""))
                                                sprCapitalGain_Sheet1.Cells(intRowNo, 6).Text = Val(record3(intPurchaseLT).ToString.Replace(",", ""))
                                                sprCapitalGain_Sheet1.Cells(intRowNo, 10).Text = Val(record3(intAmt).ToString.Replace(",", ""))
                                                ' When both values are positive, column 6 is
                                                ' replaced by their ratio rounded to 4 places; an
                                                ' amount of 1500 over 100 gives 15.
                                                If Val(record3(intPurchaseLT).ToString.Replace(",", "")) > 0 And Val(record3(intAmt).ToString.Replace(",", "")) > 0 Then
                                                    sprCapitalGain_Sheet1.Cells(intRowNo, 6).Text = Math.Round(Val(record3(intAmt).ToString.Replace(",", "")) / Val(record3(intPurchaseLT).ToString.Replace(",", "")), 4)
                                                End If
                                            End If
                                            sprCapitalGain_Sheet1.Cells(intRowNo, 7).Text = Val(record3(intCost).ToString.Replace(",", ""))
                                            ' This runs only when cost, units and rate are all
                                            ' positive. With 10 units at 50 and a cost of 600, the
                                            ' product 500 is below the cost, so the rate becomes
                                            ' 600 / 10 = 60.
                                            If Val(sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRowNo, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRowNo, 5).Value) > 0 Then
                                                If (Val(sprCapitalGain_Sheet1.Cells(intRowNo, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRowNo, 5).Value)) < Val(sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value) Then
                                                    sprCapitalGain_Sheet1.Cells(intRowNo, 5).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(intRowNo, 4).Value), 2)
                                                Else
                                                    ' If the cost is lower, column 15 gets the
                                                    ' difference: 10 × 50 = 500 against a cost of 400
                                                    ' gives 100. Only the product is rounded, and equal
                                                    ' values change nothing.
                                                    If Val(sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value) < (Val(sprCapitalGain_Sheet1.Cells(intRowNo, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRowNo, 5).Value)) Then
                                                        sprCapitalGain_Sheet1.Cells(intRowNo, 15).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRowNo, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRowNo, 5).Value)) - Val(sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value)
                                                    End If
                                                End If
                                            End If
                                            ' Dates are rewritten as dd/MM/yyyy; a value that does
                                            ' not parse as a date leaves cell 9 unchanged.
                                            If IsDate(record3(intPurchaseDt).ToString) Then
                                                sprCapitalGain_Sheet1.Cells(intRowNo, 9).Text = Format(CDate(record3(intPurchaseDt).ToString), "dd/MM/yyyy")
                                            Else
                                                ShowErrorMessage("")
                                            End If
                                            sprCapitalGain_Sheet1.Cells(intRowNo, 12).Text = Val(record3(intSaleExp).ToString.Replace(",", ""))
                                            ' Column 13 gets a date set from the description:
                                            ' short-term rows use 1 April of the first four
                                            ' characters of strFinancialYear, and other rows get
                                            ' one of two fixed dates depending on whether the
                                            ' description starts with a number.
                                            If UCase(record3(intDesc).ToString).Contains("SHORT") Then
                                                sprCapitalGain_Sheet1.Cells(intRowNo, 13).Text = "01/04/" & Microsoft.VisualBasic.Left(strFinancialYear, 4)
                                            Else
                                                If Val(record3(intDesc).ToString) > 0 Then
                                                    sprCapitalGain_Sheet1.Cells(intRowNo, 13).Text = "01/01/2018"
                                                Else
                                                    sprCapitalGain_Sheet1.Cells(intRowNo, 13).Text = "30/03/2018"
                                                End If
                                            End If
                                            ' Column 23 is read only when the record has at least
                                            ' 24 entries, so shorter layouts leave cell 16
                                            ' untouched.
                                            If record3.Length > 23 Then
                                                sprCapitalGain_Sheet1.Cells(intRowNo, 16).Text = Val(record3(23).ToString.Replace(",", ""))
                                            End If
                                            ShowChkAndBtn(intRowNo, 0)
                                            ' The label written into column 0 above decides
                                            ' whether the column 2 checkbox is ticked; the other
                                            ' labels leave it as it is.
                                            Select Case UCase(sprCapitalGain_Sheet1.Cells(intRowNo, 0).Text)
                                                Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                                                    sprCapitalGain_Sheet1.Cells(intRowNo, 2).Value = -1
                                                    sprCapitalGain_Sheet1.Cells(intRowNo, 2).Value = True
                                                Case Else
                                            End Select
                                            intRowNo += 1
                                        End If
                                    End If
                                Next
                                ' After each securities element the label shows how many grid rows
                                ' have been filled so far.
                                Me.Label1.Text = "Data Importing....." & intRowNo.ToString
                            Case "Sale of land or building"
                                ' Land sale rows are written without any particular filter or
                                ' INACTIVE check; they only fill the label, description, cost and
                                ' date columns.
                                For Each record3 As String() In record2.l1.columnData
                                    If intRowNo >= sprCapitalGain_Sheet1.RowCount - 1 Then
                                        sprCapitalGain_Sheet1.RowCount += 1
                                    End If
                                    sprCapitalGain_Sheet1.Cells(intRowNo, 0).Text = "Land"
                                    sprCapitalGain_Sheet1.Cells(intRowNo, 1).Text = record3(2).ToString
                                    sprCapitalGain_Sheet1.Cells(intRowNo, 7).Text = Val(record3(6).ToString.Replace(",", ""))
                                    If IsDate(record3(5).ToString) Then
                                        sprCapitalGain_Sheet1.Cells(intRowNo, 9).Text = Format(CDate(record3(5).ToString), "dd/MM/yyyy")
                                    Else
                                        ShowErrorMessage("")
                                    End If
                                    ShowChkAndBtn(intRowNo, 0)
                                    intRowNo += 1
                                Next
                        End Select
                    Next
            End Select
        Next
        ' Dividends are saved only if some were added. A Dividend row in OthIncome with zero
        ' amounts is inserted only when the count query finds none, so repeated imports do not
        ' duplicate it.
        If dtDividend.Rows.Count > 0 Then
            UpdateDataSet(strQuery, dtDividend)
            StrSql = "select count(*) from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0' and strOthIncomeSource='Dividend'"
            If Val(GetSqlvalue(StrSql, Nothing).ToString) > 0 Then
            Else
                StrSql = "Insert Into OthIncome (AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,OthIncTDS)values(" & intAssesseeNo.ToString & ", '" & strAY.ToString & "', '0','0','Dividend',0,0,0,0) "
                RunSql(StrSql)
            End If
        End If
        ' Each filled row is recalculated in turn; DoEvents lets the progress label repaint during
        ' the loop.
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            System.Windows.Forms.Application.DoEvents()
            Me.Label1.Text = "Data Importing....." & i.ToString
            Call CapitalGainCalculation(i, 12)
        Next
        ' The break-up, totals and inter-head set-off run only after every row has been
        ' recalculated, and in this order.
        Call CalculateCapitalGainBreakUp()
        CalculateTotal()
        Call CGInterHeadSetoff()
        ' The flag is cleared before the refresh, so the refresh runs in normal mode and not
        ' import mode.
        blnImportExcel = False
        PicReferesh_Click(Nothing, Nothing)
        ShowMessage("File Imported Successful..")
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Shows the stored AssetNo values for this assessee and year in AssetNo order, or nothing when
    ''' there are none.
    ''' </summary>
    Private Sub mnuInvestmentRowNo_Click(sender As Object, e As EventArgs) Handles mnuInvestmentRowNo.Click
        Dim str As String = ""
        Dim dt As New DataTable
        StrSql = "select AssetNo from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'  order by AssetNo"
        dt = GetTable(StrSql)
        For intRow As Int16 = 0 To dt.Rows.Count - 1
            ' Each value is prefixed with ", ", so two assets give "Asset No- , 1, 2" with a
            ' leading separator.
            str = str + ", " + dt.Rows(intRow).Item("AssetNo").ToString
        Next
        dt.Dispose()
        If str <> "" Then
            ShowMessage("Asset No- " & str.ToString)
        End If
    End Sub

    Private Sub sprCapitalGain_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCapitalGain.CellClick

    End Sub
    ''' <summary>
    ''' The Return button reuses the tax details button's handler.
    ''' </summary>
    Private Sub TsbReturn_Click(sender As Object, e As EventArgs) Handles TsbReturn.Click
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the cost inflation index page in a maximized window through the shell.
    ''' </summary>
    Private Sub lnkCII_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCII.LinkClicked
        Shell("explorer https://www.incometaxindia.gov.in/charts%20%20tables/cost-inflation-index.htm", AppWinStyle.MaximizedFocus)
    End Sub

    ''' <summary>
    ''' Opens a FAQ document in a maximized window through the shell.
    ''' </summary>
    Private Sub picNew_Click(sender As Object, e As EventArgs)
        Shell("explorer https://products.vendor.example/temp/FAQs%20on%20LTCG.pdf", AppWinStyle.MaximizedFocus)
    End Sub
    ''' <summary>
    ''' Moving forward from the buyer grid's last cell adds a new row instead of leaving the grid.
    ''' </summary>
    Private Sub sprBuyer_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBuyer.Advance
        If e.AdvanceNext Then
            sprBuyer_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Replaces every CGBuyer row for the current assessee and year with the rows typed into the
    ''' spreadsheet grid.
    ''' </summary>
    Private Sub ImportExcelSheetBuserDtls()
        Dim intRow As Int16
        Dim dt As DataTable
        Dim dtrow As DataRow
        ' The delete runs before the select, so the table comes back empty but with the CGBuyer
        ' columns, ready for NewRow.
        StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = GetTable(StrSql)
        ' Row 0 is skipped, and reading stops at the first row with a blank column 0, even if
        ' later rows hold data.
        For intRow = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(intRow, 0).Text = "" Then
                Exit For
            End If
            dtrow = dt.NewRow
            dtrow("AssesseeNo") = intAssesseeNo.ToString
            dtrow("AY") = strAY
            ' Val turns non-numeric asset numbers, shares and amounts into 0 instead of raising an
            ' error.
            dtrow("AssetNo") = Val(sprExcel_Sheet1.Cells(intRow, 0).Value)
            dtrow("BuyName") = sprExcel_Sheet1.Cells(intRow, 1).Text
            dtrow("BuyPAN") = sprExcel_Sheet1.Cells(intRow, 2).Text
            dtrow("BuyAadhar") = sprExcel_Sheet1.Cells(intRow, 3).Text
            dtrow("BuyPer") = Val(sprExcel_Sheet1.Cells(intRow, 4).Value)
            dtrow("BuyAmount") = Val(sprExcel_Sheet1.Cells(intRow, 5).Value)
            dtrow("BuyAddress") = sprExcel_Sheet1.Cells(intRow, 6).Text
            dtrow("BuyPin") = sprExcel_Sheet1.Cells(intRow, 7).Text
            dtrow("Buystate") = Trim(sprExcel_Sheet1.Cells(intRow, 8).Text)
            dt.Rows.Add(dtrow)
        Next
        ' The saved table uses the same select text that loaded it.
        UpdateDataSet(StrSql, dt)
    End Sub
End Class
