' Partial form code for the capital gain screen that fills the capital gain grid and a dividend
' detail table from a decrypted annual information JSON file, then recalculates the sheet. Import
' rows go into sprCapitalGain_Sheet1 starting at row 0. Every row is then recalculated, followed
' by the break-up, total and set-off passes, in that order. Assessee number, assessment year and
' financial year come from BriteRexMain, and blnImportExcel stays set while an import runs. The
' remaining handlers round grid columns, gate the JSON import by licence type, convert a chosen
' CSV to text through Excel before importing it, and show or open reference links.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decrypts the JSON at strPath and reads only the "SFT Information" section. Dividend elements
    ''' go to OSDividendIncDtls if the user agrees, and sale elements become grid rows. It then
    ''' saves the dividends, makes sure a Dividend row exists in OthIncome, and recalculates every
    ''' non-empty grid row before the summary passes.
    ''' </summary>
    Private Sub ImportAISJsonData(ByVal strPath As String)

        Dim strSql, strIncomeSource, DecryptJson, strPassword, taxTitle As String
        ' Despite their prefixes, most of these Shorts hold positions within a sale row's field
        ' array, not amounts; they are reassigned for each row by security type below.
        Dim intCGRowCount, intGIndex, intGrossIncome, dblExpences, DblNetIncome, dblTDS, OSDIVTitle, intDateIndex, applicableUnit, intCGTableId, intTermIndex As Short
        Dim intRowIndex, intRegNo As Short
        Dim DblIncomeAmt As Double = 0
        Dim strBankName, OSDividentDate As String
        Dim blnDividend As Boolean = False
        Dim encrypter As New BriteRex.API21.JsonEncrypter
        Dim DivDtlst As New DataTable
        Dim intDivIndex As Short = 0
        ' Index of the field compared with "INACTIVE" to skip a sale row; it is reset per row by
        ' the income source choice.
        Dim intLeaseTerm As Short = 16

        ' The decryption password is the lower-cased PAN followed by the date of birth with every
        ' "/" removed, so a dd/mm/yyyy birth date contributes its eight digits in that order.
        strPassword = LCase(BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString) & Replace(BriteRexMain.dtAssessee.Rows(0).Item("DOB").ToString, "/", "", 1)
        DecryptJson = encrypter.GetDecryptedJsonData(strPath, strPassword)
        Dim JRoot As New BriteRex.API21.AISJson.Rootobject

        ' The deserialized tree is walked as partB.sections, then elements, then the l1 and l2
        ' columnData string arrays.
        JRoot = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.AISJson.Rootobject)(DecryptJson)
        ' The flag stays set through the import and all recalculation passes and is cleared only
        ' just before the final refresh.
        blnImportExcel = True

        ' Elements are matched by their title text, so an element whose title matches none of the
        ' three handled titles is ignored.
        For Each Section As BriteRex.API21.AISJson.Section In JRoot.partB.sections
            If Section.heading = "SFT Information" Then
                For Each Form As BriteRex.API21.AISJson.Element In Section.elements
                    If Form.title = "Dividend" Then
                        ' intDivIndex records the single answer for all dividend elements: 0 means
                        ' not yet asked, 1 means import and 2 means the user declined.
                        If intDivIndex = 0 Then
                            If BriteRexMain.ShowDialogMSG("Do you want to Import Dividend details also in Other Sources Income Head") = Windows.Forms.DialogResult.Yes Then
                                ' Earlier imported DIV10(34) rows for this assessee and year are
                                ' deleted before reloading. The select that follows then returns
                                ' an empty table that supplies the columns for new rows. strSql is
                                ' kept for the save after the loop.
                                BriteRexMain.StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                                RunSql(BriteRexMain.StrSql)
                                strSql = "Select * from OSDividendIncDtls where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                                DivDtlst = GetTable(strSql)
                                intDivIndex = 1
                            Else
                                intDivIndex = 2
                            End If
                        End If
                        If intDivIndex = 1 Then
                            ' Each l2 row supplies the payer name at index 3 and a code at index
                            ' 1, and the code decides which l1 field holds the amount.
                            For Each Dividends As String() In Form.l2.columnData
                                strBankName = "" : OSDividentDate = "" : DblIncomeAmt = 0.0
                                ' Comparing a String with Nothing in VB treats Nothing as an empty
                                ' string, so this only takes a non-empty name.
                                If Dividends(3).ToString <> Nothing Then strBankName = Dividends(3).ToString
                                Dim ToBeAddedAmt As Short
                                ' "SFT-18(Div)" rows read the amount from field 4 of each l1 row,
                                ' and any other code reads field 2.
                                If Dividends(1).ToString = "SFT-18(Div)" Then ToBeAddedAmt = 4 Else ToBeAddedAmt = 2
                                ' The inner loop runs over every l1 row for each l2 row, so two l2
                                ' rows and three l1 rows add six dividend rows.
                                For Each CGStocks As String() In Form.l1.columnData
                                    If CGStocks(1).ToString <> Nothing Then
                                        If IsDate(CGStocks(1).ToString) Then OSDividentDate = Format(CDate(CGStocks(1).ToString), "dd/MM/yyyy")
                                        ' Thousands separators are stripped before Val, so
                                        ' "1,250.50" becomes 1250.5. If the field is empty, the
                                        ' amount keeps the 0 set for this l2 row.
                                        If CGStocks(ToBeAddedAmt).ToString <> Nothing Then DblIncomeAmt = Val(CGStocks(ToBeAddedAmt).ToString.Replace(",", ""))

                                        Dim dRow As DataRow
                                        dRow = DivDtlst.NewRow
                                        dRow.Item("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                                        dRow.Item("AY") = BriteRexMain.strAY
                                        dRow.Item("DividentFrom") = strBankName
                                        dRow.Item("DividentInc") = DblIncomeAmt
                                        dRow.Item("DividentDate") = OSDividentDate
                                        dRow.Item("MinorNo") = 0
                                        dRow.Item("DivDesc") = "DIV10(34)"
                                        dRow.Item("RowNo") = 0
                                        DivDtlst.Rows.Add(dRow)

                                    End If
                                Next
                            Next
                        End If
                    End If
                    If Form.title = "Sale of securities and units of mutual fund" Then
                        For Each CGRow As String() In Form.l1.columnData
                            strBankName = ""
                            ' The sheet is grown so that a spare row always remains beyond the row
                            ' being written.
                            If intCGRowCount >= (sprCapitalGain_Sheet1.RowCount - 1) Then sprCapitalGain_Sheet1.RowCount += 1
                            taxTitle = CGRow.ElementAt(3).ToString()
                            ' Field positions differ by security type. For equity fund units, a
                            ' field 5 starting with "AMC" selects the layout shifted by one or two
                            ' positions. For "Other Units", the shifted layout is used when field
                            ' 1 is not a date. An unknown type sets intRegNo to 0 so the row is
                            ' skipped.
                            Select Case taxTitle
                                Case "Listed Equity Share"
                                    intRegNo = 3 : intGIndex = 2 : intGrossIncome = 2 : dblExpences = 7 : DblNetIncome = 8 : dblTDS = 11 : OSDIVTitle = 9 : intDateIndex = 1
                                    applicableUnit = 12 : intCGTableId = 10 : intTermIndex = 6
                                Case "Unit of Equity Oriented Mutual Fund"
                                    If Trim(CGRow.ElementAt(5).ToString()).StartsWith("AMC") Then
                                        intRegNo = 3 : intGIndex = 4 : intGrossIncome = 4 : dblExpences = 8 : DblNetIncome = 9 : dblTDS = 14 : OSDIVTitle = 10 : intDateIndex = 2
                                        applicableUnit = 14 : intCGTableId = 12 : intTermIndex = 7
                                    Else
                                        intRegNo = 3 : intGIndex = 2 : intGrossIncome = 2 : dblExpences = 7 : DblNetIncome = 8 : dblTDS = 11 : OSDIVTitle = 9 : intDateIndex = 1
                                        applicableUnit = 12 : intCGTableId = 10 : intTermIndex = 6
                                    End If
                                Case "Other Units"
                                    If (IsDate(CGRow.ElementAt(1).ToString())) = True Then
                                        intRegNo = 3 : intGIndex = 2 : intGrossIncome = 2 : dblExpences = 7 : DblNetIncome = 8 : dblTDS = 14 : OSDIVTitle = 9 : intCGTableId = 10 : intDateIndex = 1
                                        applicableUnit = 13 : intTermIndex = 6

                                    Else
                                        intRegNo = 3 : intGIndex = 4 : intGrossIncome = 4 : dblExpences = 8 : DblNetIncome = 9 : dblTDS = 14 : OSDIVTitle = 10 : intCGTableId = 12 : intDateIndex = 2
                                        applicableUnit = 14 : intTermIndex = 7

                                    End If
                                Case Else
                                    intRegNo = 0
                            End Select

                            ' For a Short, Nothing means 0, so this passes only when a known type
                            ' above set intRegNo to 3.
                            If intRegNo <> Nothing Then
                                blnDividend = False
                                ' Picks the grid's income source text and the status field index.
                                ' "Other Units" is split into long or short term by whether the
                                ' term field contains "LONG", and blnDividend is set so the
                                ' long-term block below is skipped for those rows.
                                Select Case Trim(UCase(CGRow.ElementAt(3).ToString()))
                                    Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                        strIncomeSource = "Units of UTI or Equity Oriented Mutual Fund" : intLeaseTerm = 14
                                    Case "LISTED EQUITY SHARE"
                                        strIncomeSource = "Listed Shares and Securities" : intLeaseTerm = 14
                                    Case "OTHER UNITS"
                                        blnDividend = True
                                        If UCase(CGRow.ElementAt(intTermIndex).ToString()).Contains("LONG") Then
                                            strIncomeSource = "LTCG @ 20% (Specify)" : intLeaseTerm = 16
                                        Else
                                            strIncomeSource = "STCG @ Applicable Rate (Specify)" : intLeaseTerm = 14
                                        End If
                                    Case Else
                                        strIncomeSource = "Listed Shares and Securities" : intLeaseTerm = 16
                                End Select

                                If UCase(CGRow.ElementAt(intLeaseTerm).ToString()) <> "INACTIVE" Then

                                    sprCapitalGain_Sheet1.Cells(intCGRowCount, 0).Text = strIncomeSource
                                    sprCapitalGain_Sheet1.Cells(intCGRowCount, 1).Text = CGRow.ElementAt(intGIndex).ToString()

                                    ' Only a value longer than 15 characters is copied, taking the
                                    ' 12 characters that end one before the last. A 20-character
                                    ' value gives characters 8 to 19.
                                    If CGRow.ElementAt(intGrossIncome).ToString().Length > 15 Then sprCapitalGain_Sheet1.Cells(intCGRowCount, 3).Text = CGRow.ElementAt(intGrossIncome).ToString().Substring(Len(CGRow.ElementAt(intGrossIncome).ToString()) - 13, 12)
                                    ' Long-term rows fill columns 4, 5, 6 and 10. Column 6 is then
                                    ' replaced by the applicableUnit value divided by the dblTDS
                                    ' value, to four places, when both are positive; 5000 and 50
                                    ' give 100.
                                    If UCase(CGRow.ElementAt(intTermIndex).ToString()).Contains("LONG") And Not blnDividend Then
                                        sprCapitalGain_Sheet1.Cells(intCGRowCount, 4).Text = Val(CGRow.ElementAt(dblExpences).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(intCGRowCount, 5).Text = Val(CGRow.ElementAt(DblNetIncome).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(intCGRowCount, 6).Text = Val(CGRow.ElementAt(dblTDS).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(intCGRowCount, 10).Text = Val(CGRow.ElementAt(applicableUnit).ToString.Replace(",", ""))
                                        If Val(CGRow.ElementAt(dblTDS).ToString.Replace(",", "")) > 0 And Val(CGRow.ElementAt(applicableUnit).ToString.Replace(",", "")) > 0 Then
                                            sprCapitalGain_Sheet1.Cells(intCGRowCount, 6).Text = Math.Round((Val(CGRow.ElementAt(applicableUnit).ToString.Replace(",", "")) / Val(CGRow.ElementAt(dblTDS).ToString.Replace(",", ""))), 4)
                                        End If
                                    End If
                                    sprCapitalGain_Sheet1.Cells(intCGRowCount, 7).Text = Val(CGRow.ElementAt(OSDIVTitle).ToString.Replace(",", ""))
                                    ' Compares column 7 with column 4 times column 5. With 10 and
                                    ' 100 and a column 7 of 1500, the product of 1000 is smaller,
                                    ' so column 5 becomes 150. With a column 7 of 900, column 15
                                    ' receives 1000 minus 900, which is 100.
                                    If Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 7).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 5).Value) > 0 Then
                                        If Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 5).Value) < Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 7).Value) Then
                                            sprCapitalGain_Sheet1.Cells(intCGRowCount, 5).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 4).Value), 2)
                                        Else
                                            If Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 7).Value) < Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 5).Value) Then
                                                sprCapitalGain_Sheet1.Cells(intCGRowCount, 15).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 5).Value)) - Val(sprCapitalGain_Sheet1.Cells(intCGRowCount, 7).Value)
                                            End If
                                        End If

                                    End If
                                    ' A parseable date is rewritten as dd/MM/yyyy in column 9;
                                    ' otherwise the error display is called and the cell is left
                                    ' as it was.
                                    If IsDate(CGRow.ElementAt(intDateIndex).ToString()) Then
                                        sprCapitalGain_Sheet1.Cells(intCGRowCount, 9).Text = Format(CDate(CGRow.ElementAt(intDateIndex).ToString()), "dd/MM/yyyy")
                                    Else
                                        ShowErrorMessage("")
                                    End If

                                    sprCapitalGain_Sheet1.Cells(intCGRowCount, 12).Text = Val(CGRow.ElementAt(intCGTableId).ToString.Replace(",", ""))

                                    ' Short-term rows get the first of April of the year given by
                                    ' the first four characters of strFinancialYear. Other rows
                                    ' get one of two fixed dates, chosen by whether Val of the
                                    ' term text is positive; text such as "Long Term" gives 0.
                                    If UCase(CGRow.ElementAt(intTermIndex).ToString()).Contains("SHORT") Then
                                        sprCapitalGain_Sheet1.Cells(intCGRowCount, 13).Text = "01/04/" + Strings.Left(BriteRexMain.strFinancialYear, 4)
                                    Else
                                        If Val(CGRow.ElementAt(intTermIndex).ToString()) > 0 Then sprCapitalGain_Sheet1.Cells(intCGRowCount, 13).Text = "01/01/2018" Else sprCapitalGain_Sheet1.Cells(intCGRowCount, 13).Text = "30/03/2018"

                                    End If
                                    ' Field 23 exists only in longer rows, so the length test
                                    ' prevents an out-of-range read.
                                    If CGRow.Length > 23 Then sprCapitalGain_Sheet1.Cells(intCGRowCount, 16).Text = Val(CGRow(23).ToString().Replace(",", ""))
                                    ShowChkAndBtn(intCGRowCount, 0)
                                    ' The column 2 cell is set on only for the three listed income
                                    ' source headings.
                                    Select Case UCase(sprCapitalGain_Sheet1.Cells(intCGRowCount, 0).Text)
                                        Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                                            sprCapitalGain_Sheet1.Cells(intCGRowCount, 2).Value = -1
                                            sprCapitalGain_Sheet1.Cells(intCGRowCount, 2).Value = True
                                        Case Else
                                    End Select
                                    intCGRowCount += 1
                                End If
                            End If
                        Next
                        Label1.Text = "Data Importing....." & intCGRowCount.ToString
                    End If
                    ' Land rows use one fixed layout, with the description at field 2, the amount
                    ' at field 6 and the date at field 5. No term or status check is applied to
                    ' them.
                    If Form.title = "Sale of land or building" Then
                        For Each LandRow As String() In Form.l1.columnData
                            If intCGRowCount >= (sprCapitalGain_Sheet1.RowCount - 1) Then sprCapitalGain_Sheet1.RowCount += 1
                            sprCapitalGain_Sheet1.Cells(intCGRowCount, 0).Text = "Land"
                            sprCapitalGain_Sheet1.Cells(intCGRowCount, 1).Text = LandRow.ElementAt(2).ToString()
                            sprCapitalGain_Sheet1.Cells(intCGRowCount, 7).Text = Val(LandRow.ElementAt(6).ToString.Replace(",", ""))
                            If IsDate(LandRow.ElementAt(5).ToString()) Then
                                sprCapitalGain_Sheet1.Cells(intCGRowCount, 9).Text = Format(CDate(LandRow.ElementAt(5).ToString()), "dd/MM/yyyy")
                            Else
                                ShowErrorMessage("")
                            End If
                            ShowChkAndBtn(intCGRowCount, 0)
                            intCGRowCount += 1
                        Next
                    End If
                Next
            End If
        Next

        ' Rows are added only after the user accepted the dividend import, which is also the only
        ' path that sets strSql for this save.
        If DivDtlst.Rows.Count > 0 Then
            UpdateDataSet(strSql, DivDtlst)
            ' If a Dividend row already exists for this assessee and year, it is left untouched;
            ' otherwise one is inserted with all amounts zero.
            BriteRexMain.StrSql = "select count(*) from OthIncome where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "'  and AY='" & BriteRexMain.strAY.ToString & "' and MinorNo='0' and strOthIncomeSource='Dividend'"
            If Val(GetSqlvalue(BriteRexMain.StrSql, Nothing).ToString) > 0 Then
                'do nothing
            Else
                BriteRexMain.StrSql = "Insert Into OthIncome (AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,OthIncTDS)values(" & BriteRexMain.intAssesseeNo.ToString & ", '" & BriteRexMain.strAY.ToString & "', '0','0','Dividend',0,0,0,0) "
                Connect.RunSql(BriteRexMain.StrSql)
            End If
        End If

        ' Each non-empty row is recalculated one by one. DoEvents lets the progress label repaint
        ' between rows. The break-up, total and set-off passes run only after every row is done.
        For intRowIndex = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            System.Windows.Forms.Application.DoEvents()
            Label1.Text = "Data Importing....." & intRowIndex.ToString
            CapitalGainCalculation(intRowIndex, 12, False)
        Next

        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        blnImportExcel = False
        PicReferesh_Click(Nothing, Nothing)
        BriteRexMain.ShowMessage("File Imported Successful..")

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Lists every asset number recorded for this assessee and year in ascending order. Each number
    ''' is prefixed with ", ", so the message reads like "Asset No- , 1, 2".
    ''' </summary>
    Private Sub mnuInvestmentRowNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvestmentRowNo.Click
        Dim ds As DataTable
        Dim str As String = ""
        BriteRexMain.StrSql = "select AssetNo from CGInvestment where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & BriteRexMain.strAY & "'  order by AssetNo"

        ds = Connect.GetTable(BriteRexMain.StrSql)
        For i As Short = 0 To ds.Rows.Count - 1
            str = str & ", " & ds.Rows(i)("AssetNo").ToString
        Next
        ds.Dispose()
        If str <> "" Then
            ShowMessage("Asset No- " & str.ToString)
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        CGPYDetails.Show()
        CGPYDetails.BringToFront()
    End Sub

    Private Sub lblexempcalc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblexempcalc.LinkClicked
        ' Opens the exemption tool web page in the default browser.
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/Pages/tools/exemption-from-capital-gains-tool.aspx")
    End Sub

    ''' <summary>
    ''' Checking this box clears the multiple exemption box, but the reverse is not enforced here.
    ''' </summary>
    Private Sub chkLTCG20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLTCG20.CheckedChanged
        If chkLTCG20.Checked = True Then chkMultipalExemption.Checked = False
    End Sub

    Private Sub mnuRoundOffsalesValueShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoundOffsalesValueShare.Click
        ' RefreshAmt runs only after the user confirms the warning about the cleared share and
        ' price cells.
        Dim strMSG As String = "It will clear No. of share/Unit and sale-price per share/unit of share acquired after 31st January 2018 for LTCG and ALL STCG" & vbCrLf & "Do you sure wants to round off sale/transfer value ?"
        If BriteRexMain.ShowDialogMSG(strMSG) = Windows.Forms.DialogResult.Yes Then RefreshAmt()
    End Sub

    ''' <summary>
    ''' Rounds columns 6 and 10 of every non-empty row to whole numbers. Math.Round uses banker's
    ''' rounding by default, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private Sub RoundOffFairMarketValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoundOffFairMarketValueToolStripMenuItem.Click
        Dim i As Int16
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            sprCapitalGain_Sheet1.Cells(i, 6).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 6).Value))
        Next

        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            sprCapitalGain_Sheet1.Cells(i, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 10).Value))
        Next
    End Sub

    Private Sub sprCapitalGain_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCapitalGain.CellClick
    End Sub

    Private Sub btnImpAISJson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpAISJson.Click

        ' Only the two licensed e-filing types and an active demo may continue; any other licence
        ' type shows the message and returns.
        If LicenseType = BriteRexMain.License_Type.LIC_W_EFILING Or LicenseType = BriteRexMain.License_Type.LIC_WO_EFILING Or LicenseType = BriteRexMain.License_Type.DEMO_ACTIVE Then
        Else
            ShowMessage("This Feature available only in GalreRen IT Platinum Version. Please contact to GalreRen Support 0123-4567890 to get platinum version.")
            Exit Sub
        End If
        ' The grid is saved before this form closes, and the import form is brought to the front
        ' afterwards.
        frmImportAISFiles.Show()
        SaveCapitalGain()
        Me.Close()
        frmImportAISFiles.BringToFront()
    End Sub

    Private Sub btnImpAISExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpAISExcel.Click

        Dim ofdialog As New OpenFileDialog
        Dim strAISFile, strAISExcelFile As String
        ofdialog.DefaultExt = ".csv"
        ofdialog.Filter = "Text File (*.csv)|*.csv|All files (*.*)|*.*"
        If ofdialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        strAISFile = ofdialog.FileName
        'strAISNewExcelTextFile path find
        strAISExcelFile = System.IO.Directory.GetParent(strAISFile).FullName & "\" & System.IO.Path.GetFileNameWithoutExtension(strAISFile).ToString() & ".txt"

        ' The case-sensitive ".csv" test decides whether Excel converts the file. For any other
        ' extension the conversion is skipped, but the import below still reads the derived .txt
        ' path.
        If strAISFile.EndsWith(".csv") Then

            ' Deleting an existing text file first lets SaveAs write to that name.
            If System.IO.File.Exists(strAISExcelFile) = True Then System.IO.File.Delete(strAISExcelFile)

            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
            Dim xlApp As New Microsoft.Office.Interop.Excel.Application

            xlWorkBook = xlApp.Workbooks.Open(strAISFile)
            ' SaveAs writes the workbook as plain text in the current platform's text format.
            ' Close(False) then discards any changes to the open workbook.
            xlWorkBook.SaveAs(strAISExcelFile, Microsoft.Office.Interop.Excel.XlFileFormat.xlCurrentPlatformText, , , False, , Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange)
            xlWorkBook.Close(False)

        End If

        ImportAIScsvFileText(strAISExcelFile)

    End Sub
    Private Sub sprCGSetOff_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOff.Change

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Opens the capital gain reference page in the default browser.
        System.Diagnostics.Process.Start("https://www.incometaxindia.gov.in/w/capital-gain")
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        grbCGLink.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the link group at a fixed position 650 pixels from the left and 30 from the top, with
    ''' a size of 180 by 300.
    ''' </summary>
    Private Sub btnCGLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCGLinks.Click
        grbCGLink.Visible = True
        grbCGLink.Location = New Point((780 - 130), 30)
        grbCGLink.Size = New Point(180, 300)
    End Sub
End Class
