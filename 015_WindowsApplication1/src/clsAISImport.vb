' Reads an encrypted AIS JSON download, decrypts it with a password built from the assessee's PAN
' and date of birth, and turns its sections into staging rows of the AISReport table. Each staging
' row is one reported item, tagged with a HeadName such as Sal-TDSTCS, OS-SFT, Div-SFT, CG,
' AdvTax, GSTT or Refund, and carries its values in generic col1–col15 fields. FillToIncomeHead
' then takes a DataTable of such rows and rewrites the income-head tables for the current assessee
' and year from them: salary, house property, business, other sources, dividends, capital gains,
' advance tax, GST and refunds. Both methods use shared state held outside this class:
' intAssesseeNo, strAY, StrSql, dtAssessee, the frmImportAISFiles check boxes and the open
' connections. So the assessee and assessment year must be set before either method is called, and
' the head names and column positions FillToIncomeHead reads are the ones ImportAISJsonData
' writes.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports Newtonsoft.Json
Imports BriteRex.API21.AISJson
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

''' <summary>
''' Holds no fields of its own; the import and fill methods work on shared assessee and year values,
''' so an instance carries nothing from one call to the next.
''' </summary>
Public Class clsAISImport


    ''' <summary>
    ''' Shows a file picker limited to .json files and returns the chosen full path, which the
    ''' caller then hands to ImportAISJsonData.
    ''' </summary>
    Public Function BrowseAISFile() As String
        Dim objOpndlg As New OpenFileDialog()
        objOpndlg.DefaultExt = ".json"
        objOpndlg.Filter = "Json File (*.json)|*.json"
        ' Exit Function leaves the String result unassigned, so a cancelled dialog returns Nothing
        ' rather than a path; callers need to test for that before importing.
        If objOpndlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Function
        Else
            BrowseAISFile = objOpndlg.FileName
        End If
    End Function

    ''' <summary>
    ''' Decrypts and parses the AIS file, clears this assessee's AISReport rows for strAY, builds
    ''' new rows in a table shaped like AISReport and saves them in one call at the end. Returns
    ''' False only when decryption yields no text; once the JSON is read it returns True, even if no
    ''' rows were produced. Column positions in each JSON row differ by section and element, so each
    ''' branch below reads its own fixed indices, and a row shorter than an index it reads raises an
    ''' exception that this method does not catch.
    ''' </summary>
    Public Function ImportAISJsonData(ByVal strFileName As String) As Boolean
        Dim objJsonEncrypter As New BriteRex.API21.JsonEncrypter()


        ' The password is the lower-cased PAN, then a fixed text, then the DOB with its slashes
        ' removed, so a DOB held as dd/MM/yyyy contributes ddMMyyyy. Both values come from the
        ' first row of dtAssessee, which must already be loaded. A PAN or DOB that does not open
        ' the file leaves strJson empty, whether through the caught exception or an empty result,
        ' and leads to the warning below.
        Dim strpwd As String = LCase(dtAssessee.Rows(0)("PAN").ToString) + "YOUR_AIS_KEY_PLACEHOLDER" + Replace(dtAssessee.Rows(0)("DOB").ToString(), "/", "")


        Dim strJson As String = ""
        ' Any decryption error is logged and swallowed so that the empty-text check below handles
        ' every failure the same way.
        Try
            strJson = objJsonEncrypter.GetDecryptedJsonData(strFileName, strpwd)
        Catch ex As Exception
            ClsError.LogException("ImportAISJsonData", ex)
        End Try

        ' Stops before the delete further down, so AISReport keeps whatever rows it already held
        ' for this assessee and year when the file cannot be opened.
        If String.IsNullOrEmpty(strJson) Then
            MessageBox.Show("AIS File not Imported. Make Sure PAN and DOB given in software must be same as present in TaxPayer Profile on Income Tax Portal.")

            ImportAISJsonData = False
            Exit Function
        End If

        Dim objAISJsonRoot As New Rootobject()
        Dim row As DataRow
        ' Deserializes into the Rootobject tree: partA carries identity fields, and partB.sections
        ' carries the reported items that the main loop walks.
        objAISJsonRoot = JsonConvert.DeserializeObject(Of Rootobject)(strJson)
        Dim blnSTCG_NotApprisible As Boolean = False
        ' n is the index of the status column tested for INACTIVE in the securities branch; each
        ' matched asset type sets it before use.
        Dim n As Int16 = 16
        Dim strAssetType As String = ""
        ' These index variables are set per asset type in the sft securities branch and are
        ' declared outside the loops, so a value set for one JSON row stays in place until a later
        ' row's case overwrites it.
        Dim intTransactNo As Int16, intPurchDt As Int16, intUnitPurchasedNo, intPurchaseAmt As Int16, intSaleDateCol As Int16, intSaleAmt As Int16, intSaleCuryCol As Int16, intSaleRateCol As Int16, intPurchaseAmtColFIFO As Int16
        Dim intPOinAMt As Int16, intAdjAmt As Int16, intCGinAMt As Int16, intLTgSTG As Int16

        ' Compares the PAN in the first partA column with the assessee's PAN. A mismatch only
        ' shows a message naming both PANs and the value at partA column 2; the import still
        ' continues under this assessee's number and year.
        If Not objAISJsonRoot.partA.columnData(0) = dtAssessee.Rows(0)("PAN").ToString Then
            ShowErrorMessage("ASSESSEE PAN - " & dtAssessee.Rows(0)("PAN").ToString & " IS DIFFERENT WITH AIS FILE NAME AND PAN - " & objAISJsonRoot.partA.columnData(2).ToString() & " - " & objAISJsonRoot.partA.columnData(0).ToString())

        End If


        ' Existing staging rows for this assessee and year are deleted first, so importing the
        ' same file again replaces its rows rather than appending. The select that follows returns
        ' no rows after the delete and gives dtAIS the AISReport column layout for NewRow. StrSql
        ' keeps this select text until it is passed to UpdateDataSet at the end.
        StrSql = "Delete from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtAIS As DataTable = GetTable(StrSql)


        ' Each section is routed by sectionKey, and sections with any other key are ignored. Head
        ' names are built from the key in upper case, so tdsTcs gives TDSTCS and other-info gives
        ' OTHER-INFO; FillToIncomeHead selects on exactly these spellings.
        For Each objSection As Section In objAISJsonRoot.partB.sections
            Select Case objSection.sectionKey
                Case "tdsTcs"
                    ' Elements are matched by exact title text, so an element whose title matches
                    ' none of the tests below adds no row.
                    For Each objElement As Element In objSection.elements
                        ' Salary rows are read from l2: arr(3) holds the employer text and arr(5)
                        ' the amount.
                        If objElement.title = "Salary" Then
                            For Each arr In objElement.l2.columnData
                                row = dtAIS.NewRow()
                                row("AssesseeNo") = intAssesseeNo.ToString()
                                row("AY") = strAY
                                row("HeadName") = "Sal-" + objSection.sectionKey.ToUpper
                                ' Text longer than 15 characters is split into a name and a
                                ' 10-character code near its end. For EMPLOYER NAME (ABCD12345E),
                                ' length 26, col1 takes the first 14 characters and col2 takes 10
                                ' characters from index 15, giving ABCD12345E. FillToIncomeHead
                                ' groups salary rows by this col2 value and looks it up in
                                ' EmployerDetails.TAN. Shorter text goes whole into col1 and
                                ' leaves col2 empty.
                                If arr(3).Length > 15 Then
                                    row("col1") = Mid(arr(3).ToString(), 1, Len(arr(3).ToString()) - 12)
                                    row("col2") = arr(3).ToString.Substring(Len(arr(3).ToString()) - 11, 10)
                                Else
                                    row("col1") = arr(3).ToString()

                                End If

                                ' Commas are removed before the amount is stored because Val stops
                                ' at the first character it cannot read as part of a number: Val
                                ' of 1,25,000 gives 1, while Val of 125000 gives 125000.
                                row("col7") = arr(5).Replace(",", "")
                                dtAIS.Rows.Add(row)
                            Next
                        End If
                        ' Every Rent received item becomes an HP row with the fixed col1
                        ' RentReceived and the amount in col7. FillToIncomeHead copies col7 into
                        ' HPStandard.RentReceived, one record per row.
                        If objElement.title = "Rent received" Then
                            For Each arr In objElement.l2.columnData
                                row = dtAIS.NewRow()
                                row("AssesseeNo") = intAssesseeNo.ToString()
                                row("AY") = strAY
                                row("HeadName") = "HP"
                                row("col1") = "RentReceived"
                                row("col7") = arr(5).Replace(",", "")
                                dtAIS.Rows.Add(row)
                            Next

                        End If
                        ' Each l2 row supplies a payer name. For that payer, every l1 row that has
                        ' a value in column 1 and is not INACTIVE in column 6 adds a Div row. The
                        ' loops are nested, so 2 l2 rows and 3 active l1 rows produce 6 Div-TDSTCS
                        ' rows, with each l1 amount repeated under each payer name.
                        If objElement.title = "Dividend" Then
                            For Each arr In objElement.l2.columnData
                                Dim strOrgName As String = "", strCredit As String = ""
                                Dim dblAMT As Double = 0

                                ' Single quotes are stripped from the name here, and ampersands
                                ' become AND when it is stored.
                                If arr(3).ToString <> vbNullString Then strOrgName = arr(3).ToString.Replace("'", "")
                                Dim intPosningAMt As Int16 = 3
                                ' strCredit and dblAMT are declared per l2 row, not per l1 row.
                                ' When an l1 row has no parsable date or a blank amount, the value
                                ' from the previous l1 row of the same payer is stored again.
                                For Each arrdiv In objElement.l1.columnData
                                    If arrdiv(1).ToString <> vbNullString Then
                                        If UCase(arrdiv(6).ToString) <> "INACTIVE" Then
                                            If IsDate(arrdiv(2).ToString) Then
                                                ' The credit date is stored as dd/MM/yyyy text;
                                                ' FillToIncomeHead later caps it at 31 March of the
                                                ' assessment year's first year.
                                                strCredit = Format(CDate(arrdiv(2).ToString), "dd/MM/yyyy")
                                            End If
                                            If arrdiv(intPosningAMt).ToString <> vbNullString Then
                                                dblAMT = Val(arrdiv(intPosningAMt).ToString.Replace(",", ""))
                                            End If
                                            row = dtAIS.NewRow()
                                            row("AssesseeNo") = intAssesseeNo.ToString()
                                            row("AY") = strAY
                                            row("HeadName") = "Div-" + objSection.sectionKey.ToUpper
                                            row("col1") = strOrgName.ToUpper.Replace("&", "AND")
                                            row("col7") = dblAMT
                                            row("col3") = strCredit
                                            dtAIS.Rows.Add(row)
                                        End If
                                    End If
                                Next
                            Next


                        End If
                        ' Any element whose title starts with INTEREST, in any letter case, is
                        ' read here; rows with a blank first column are skipped.
                        If UCase(objElement.title).StartsWith("INTEREST") Then
                            For Each arr In objElement.l2.columnData
                                If arr(0).ToString <> vbNullString Then
                                    row = dtAIS.NewRow()
                                    row("AssesseeNo") = intAssesseeNo.ToString()
                                    row("AY") = strAY
                                    row("HeadName") = "OS-" & objSection.sectionKey.ToUpper
                                    ' The two common interest kinds are renamed to the exact
                                    ' source names that FillToIncomeHead deletes from OthIncome
                                    ' before it reinserts. Any other description is kept as given,
                                    ' so that delete does not cover it.
                                    Select Case UCase(arr(0).ToString)
                                        Case "INTEREST FROM SAVINGS BANK"
                                            row("col1") = "Bank Saving A/c Interest"
                                        Case "INTEREST FROM DEPOSIT"
                                            row("col1") = "Bank FDR Interest"
                                        Case Else
                                            row("col1") = arr(0).ToString
                                    End Select
                                    ' col2 holds the payer text with & turned into AND;
                                    ' FillToIncomeHead keeps only the part before the first ( as
                                    ' OthIncOthInfo.
                                    row("col2") = arr(3).ToString.ToUpper.Replace("&", "AND")
                                    row("col7") = arr(5).ToString.Replace(",", "")
                                    dtAIS.Rows.Add(row)
                                End If

                            Next


                        End If
                        'Life Insurance Policy Receipt
                        If objElement.title = "Receipts from life insurance policy" Then
                            ' Life insurance receipts are filed under other sources with a fixed
                            ' col1 that also appears in the OthIncome delete list, so running the
                            ' fill again replaces them.
                            For Each arr In objElement.l2.columnData
                                row = dtAIS.NewRow()
                                row("AssesseeNo") = intAssesseeNo
                                row("AY") = strAY
                                row("HeadName") = "OS-" & objSection.sectionKey.ToUpper
                                row("col1") = "Life Insurance Policy Receipt"
                                row("col2") = arr(3).ToString
                                row("col7") = arr(5).Replace(",", "")
                                dtAIS.Rows.Add(row)
                            Next
                        End If
                        ' Land sales in this section have no status filter. Every l1 row becomes a
                        ' CG row with the sale value in col7 and, when column 2 parses as a date,
                        ' a dd/MM/yyyy date in col9.
                        If objElement.title = "Sale of land or building" Then
                            For Each arr In objElement.l1.columnData
                                row = dtAIS.NewRow()
                                row("AssesseeNo") = intAssesseeNo.ToString()
                                row("AY") = strAY
                                row("HeadName") = "CG"
                                row("col1") = "Land"
                                ' MidpointRounding.AwayFromZero turns 1234.5 into 1235, where the
                                ' default banker's rounding would give 1234.
                                row("col7") = Math.Round(Val(arr(3).ToString.Replace(",", "")), 0, MidpointRounding.AwayFromZero)
                                If IsDate(arr(2).ToString) Then
                                    row("col9") = Format(CDate(arr(2).ToString), "dd/MM/yyyy")

                                End If
                                dtAIS.Rows.Add(row)
                            Next


                        End If
                        ' Insurance commission and business receipts both become BP rows. col2
                        ' carries the payer text, which FillToIncomeHead stores as BusinessName,
                        ' with col7 as NetProfitLoss.
                        If objElement.title = "Insurance commission" Then
                            For Each arr In objElement.l2.columnData
                                row = dtAIS.NewRow()
                                row("AssesseeNo") = intAssesseeNo.ToString()
                                row("AY") = strAY
                                row("HeadName") = "BP"
                                row("col1") = "Insurance Commission"
                                row("col2") = arr(3).ToString
                                row("col7") = arr(5).Replace(",", "")
                                dtAIS.Rows.Add(row)
                            Next
                        End If
                        If objElement.title = "Business receipts" Then
                            For Each arr In objElement.l2.columnData
                                row = dtAIS.NewRow()
                                row("AssesseeNo") = intAssesseeNo.ToString()
                                row("AY") = strAY
                                row("HeadName") = "BP"
                                row("col1") = "Business receipts"
                                row("col2") = arr(3).ToString
                                row("col7") = arr(5).Replace(",", "")
                                dtAIS.Rows.Add(row)

                            Next
                        End If
                    Next
                ' Tax payment rows are filtered by the assessment year they belong to, and that
                ' year is derived from each row rather than taken from strAY.
                Case "paymentOfTaxes"
                    Dim strQtr As String = ""
                    Dim strTrans As String = ""
                    Dim strAY1 As String = ""

                    For Each objElement As Element In objSection.elements
                        ' Elements without columnData and rows with fewer than 12 columns are
                        ' skipped, since the reads below go up to index 11.
                        If objElement.columnData Is Nothing Then
                            Continue For
                        End If

                        For Each arr As String() In objElement.columnData
                            If arr Is Nothing OrElse arr.Length < 12 Then
                                Continue For
                            End If
                            strTrans = Trim(arr(0))
                            ' The first four characters of column 0 are read as a year, and the
                            ' assessment year is the pair after it: a row starting 2030 gives
                            ' 2031-32. CInt raises an error when those characters are not digits.
                            Dim intYear As Integer = CInt(strTrans.Substring(0, 4))
                            strAY1 = (intYear + 1).ToString() & "-" & (intYear + 2).ToString().Substring(2, 2)


                            ' With strAY empty, every payment is kept under its own derived AY;
                            ' otherwise only payments whose derived AY equals strAY are kept.
                            If String.IsNullOrEmpty(strAY) OrElse strAY = strAY1 Then


                                row = dtAIS.NewRow()
                                row("AssesseeNo") = intAssesseeNo.ToString()
                                row("AY") = strAY1
                                ' Type text containing ADVANCE becomes AdvTax and anything else
                                ' SATax; FillToIncomeHead writes only the AdvTax rows to
                                ' AdvTaxDetails.
                                If UCase(arr(2)).Contains("ADVANCE") Then
                                    row("HeadName") = "AdvTax"
                                Else
                                    row("HeadName") = "SATax"
                                End If
                                ' Amount, BSR code, challan date and challan number land in col7,
                                ' col3, col2 and col5, the positions the AdvTax block reads back.
                                row("col7") = Trim(arr(7).Replace(",", ""))
                                row("col3") = Trim(arr(8)) 'BSR Code
                                row("col2") = Trim(arr(9)) 'Challan Date
                                row("col5") = Trim(arr(10)) 'Challan No
                                strQtr = Trim(arr(11)) 'Quarter
                                dtAIS.Rows.Add(row)
                            End If
                        Next
                    Next
                Case "other-info"
                    For Each objElement As Element In objSection.elements
                        If objElement.title = "GST turnover" Then

                            ' GST turnover l1 rows are kept when column 5 is not INACTIVE and the
                            ' column 3 amount is non-zero.
                            For Each arr In objElement.l1.columnData
                                If UCase(arr(5).ToString) <> "INACTIVE" Then
                                    ' Val of blank text is 0, so rows with an empty column 3 are
                                    ' skipped along with zero amounts.
                                    If Val(Trim(arr(3).Replace(",", ""))) = 0 Then
                                        Continue For
                                    End If
                                    row = dtAIS.NewRow()
                                    row("AssesseeNo") = intAssesseeNo.ToString()
                                    row("AY") = strAY
                                    row("HeadName") = "GSTT"
                                    row("col1") = "GSTTurnover"
                                    ' col2, col3, col7 and col4 become GSTINNo, ReturnPeriod,
                                    ' GSTAmt and TaxableTurnover in GSTDetails.
                                    row("col2") = Trim(arr(1))
                                    row("col3") = Trim(arr(2))
                                    row("col7") = Trim(arr(3).Replace(",", ""))
                                    row("col4") = Trim(arr(4).Replace(",", ""))
                                    dtAIS.Rows.Add(row)
                                End If
                            Next

                        End If
                        ' Salary here produces Sal-OTHER-INFO rows with the same name and code
                        ' split as the tdsTcs salary rows, so FillToIncomeHead can match both
                        ' heads by col2.
                        If objElement.title = "Salary" Then
                            For Each arr In objElement.l2.columnData
                                row = dtAIS.NewRow()
                                row("AssesseeNo") = intAssesseeNo.ToString()
                                row("AY") = strAY
                                row("HeadName") = "Sal-" + objSection.sectionKey.ToUpper
                                If arr(3).Length > 15 Then
                                    row("col1") = Mid(arr(3).ToString(), 1, Len(arr(3).ToString()) - 12)
                                    row("col2") = arr(3).ToString.Substring(Len(arr(3).ToString()) - 11, 10)
                                Else
                                    row("col1") = arr(3).ToString()
                                End If

                                row("col7") = arr(5).Replace(",", "")
                                dtAIS.Rows.Add(row)
                            Next

                        End If

                    Next
                Case "sft"
                    For Each objElement As Element In objSection.elements
                        ' Follows the same nested payer-by-item pattern as the tdsTcs dividends,
                        ' but with a different l1 layout: status is in column 3, the date in
                        ' column 1, and the amount column depends on the l2 row type.
                        If objElement.title = "Dividend" Then
                            For Each arr In objElement.l2.columnData
                                Dim strOrgName As String = "", strCredit As String = ""
                                Dim dblAMT As Double = 0

                                If arr(3).ToString <> vbNullString Then strOrgName = arr(3).ToString.Replace("'", "")
                                Dim intPosingAMt As Int16
                                ' For an l2 row whose column 1 reads SFT-18(Div), the amount is
                                ' read from l1 column 4; otherwise it is read from column 2.
                                If arr(1).ToString = "SFT-18(Div)" Then
                                    intPosingAMt = 4
                                Else
                                    intPosingAMt = 2
                                End If

                                For Each arrdiv In objElement.l1.columnData
                                    If arrdiv(1).ToString <> vbNullString Then
                                        If UCase(arrdiv(3).ToString) <> "INACTIVE" Then
                                            If IsDate(arrdiv(1).ToString) Then
                                                strCredit = Format(CDate(arrdiv(1).ToString), "dd/MM/yyyy")
                                            End If
                                            If arrdiv(intPosingAMt).ToString <> vbNullString Then
                                                dblAMT = Val(arrdiv(intPosingAMt).ToString.Replace(",", ""))
                                            End If
                                            row = dtAIS.NewRow()
                                            row("AssesseeNo") = intAssesseeNo.ToString()
                                            row("AY") = strAY
                                            row("HeadName") = "Div-" + objSection.sectionKey.ToUpper
                                            row("col1") = strOrgName.ToUpper.Replace("&", "AND")
                                            row("col7") = dblAMT
                                            row("col3") = strCredit
                                            dtAIS.Rows.Add(row)
                                        End If
                                    End If
                                Next
                            Next


                        End If
                        ' Uses the same interest mapping as tdsTcs but tags rows OS-SFT, so the
                        ' two sources stay apart in AISReport while FillToIncomeHead selects both
                        ' with OS-%.
                        If UCase(objElement.title).StartsWith("INTEREST") Then
                            For Each arr In objElement.l2.columnData
                                If arr(0).ToString <> vbNullString Then
                                    row = dtAIS.NewRow()
                                    row("AssesseeNo") = intAssesseeNo.ToString()
                                    row("AY") = strAY
                                    row("HeadName") = "OS-" & objSection.sectionKey.ToUpper
                                    Select Case UCase(arr(0).ToString)
                                        Case "INTEREST FROM SAVINGS BANK"
                                            row("col1") = "Bank Saving A/c Interest"
                                        Case "INTEREST FROM DEPOSIT"
                                            row("col1") = "Bank FDR Interest"
                                        Case Else
                                            row("col1") = arr(0).ToString

                                    End Select
                                    row("col2") = arr(3).ToString.ToUpper.Replace("&", "AND")
                                    row("col7") = arr(5).ToString.Replace(",", "")
                                    dtAIS.Rows.Add(row)
                                End If

                            Next


                        End If

                        ' Each l1 row of securities sales becomes at most one CG row. The Select
                        ' Case chooses which JSON columns hold the description, amounts, sale
                        ' date, adjustment value and term text for that asset type, and the reads
                        ' further down use only those variables.
                        If objElement.title = "Sale of securities and units of mutual fund" Then
                            For Each arr As String() In objElement.l1.columnData

                                ' Matching is on the upper-cased text in column 3, so letter case
                                ' in the file does not matter but the wording must match exactly.
                                Select Case UCase(arr(3).ToString)
                                    Case "LISTED EQUITY SHARE"
                                        intTransactNo = 3
                                        intPurchDt = 2
                                        intUnitPurchasedNo = 2
                                        intPurchaseAmt = 7
                                        intPurchaseAmtColFIFO = 8
                                        intSaleAmt = 11
                                        intSaleCuryCol = 9
                                        intSaleDateCol = 1
                                        intSaleRateCol = 3
                                        intPOinAMt = 12
                                        intAdjAmt = 10
                                        intLTgSTG = 6
                                        intCGinAMt = 17
                                        strAssetType = "Listed Shares and Securities"
                                        n = 14
                                    Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                        ' Mutual fund rows whose column 5 starts with AMC use a
                                        ' layout shifted one or two columns to the right; other
                                        ' mutual fund rows share the listed equity positions.
                                        If Trim(arr(5).ToString).StartsWith("AMC") = True Then
                                            intTransactNo = 3
                                            intPurchDt = 4
                                            intUnitPurchasedNo = 4
                                            intPurchaseAmt = 8
                                            intPurchaseAmtColFIFO = 9
                                            intSaleAmt = 13
                                            intSaleCuryCol = 10
                                            intSaleDateCol = 2
                                            intSaleRateCol = 3
                                            intPOinAMt = 14
                                            intAdjAmt = 12
                                            intLTgSTG = 7
                                        Else
                                            intTransactNo = 3
                                            intPurchDt = 2
                                            intUnitPurchasedNo = 2
                                            intPurchaseAmt = 7
                                            intPurchaseAmtColFIFO = 8
                                            intSaleAmt = 11
                                            intSaleCuryCol = 9
                                            intSaleDateCol = 1
                                            intSaleRateCol = 3
                                            intPOinAMt = 12
                                            intAdjAmt = 10
                                            intLTgSTG = 6

                                        End If
                                        strAssetType = "Units of UTI or Equity Oriented Mutual Fund"
                                        n = 14
                                    Case "OTHER UNITS"
                                        ' For OTHER UNITS the layout depends on column 1: a
                                        ' parsable date there selects the first layout, and
                                        ' anything else the shifted one.
                                        If IsDate(arr(1).ToString) Then
                                            intTransactNo = 3
                                            intPurchDt = 2
                                            intUnitPurchasedNo = 2
                                            intPurchaseAmt = 7
                                            intPurchaseAmtColFIFO = 8
                                            intSaleAmt = 14
                                            intSaleCuryCol = 9
                                            intAdjAmt = 10 'Securities Transaction Tax amount
                                            intSaleDateCol = 1
                                            intSaleRateCol = 3
                                            intPOinAMt = 13
                                            intLTgSTG = 6
                                        Else
                                            intTransactNo = 3
                                            intPurchDt = 4
                                            intUnitPurchasedNo = 4
                                            intPurchaseAmt = 8
                                            intPurchaseAmtColFIFO = 9
                                            intSaleAmt = 14
                                            intSaleCuryCol = 10
                                            intAdjAmt = 12
                                            intSaleDateCol = 2
                                            intSaleRateCol = 3
                                            intPOinAMt = 14
                                            intLTgSTG = 7

                                        End If

                                        blnSTCG_NotApprisible = True
                                        ' The term text at intLTgSTG sets the asset type label:
                                        ' text containing LONG gets the long-term label, and
                                        ' anything else the short-term label.
                                        If UCase(arr(intLTgSTG).ToString).Contains("LONG") Then
                                            strAssetType = "LTCG @ 12.5% (Specify)"
                                            n = 14
                                        Else
                                            strAssetType = "STCG @ Applicable Rate (Specify)"
                                            n = 14
                                        End If
                                    ' Any other asset type sets intTransactNo to 0, which the
                                    ' check below uses to skip the row entirely.
                                    Case Else
                                        intTransactNo = 0
                                        strAssetType = "Listed Shares and Securities"
                                        n = 16


                                End Select
                                ' Only rows whose asset type matched a case above are written.
                                If intTransactNo <> 0 Then


                                    blnSTCG_NotApprisible = False
                                    ' Column n, which is 14 for every matched type, holds the
                                    ' status, and INACTIVE rows are dropped.
                                    If UCase(arr(n).ToString) <> "INACTIVE" Then
                                        row = dtAIS.NewRow()
                                        row("AssesseeNo") = intAssesseeNo.ToString()
                                        row("AY") = strAY
                                        row("HeadName") = "CG"
                                        row("col1") = strAssetType
                                        row("col2") = arr(intPurchDt).ToString
                                        ' intPurchDt and intUnitPurchasedNo hold the same index in
                                        ' every case, so col2 keeps the full text and col3 a code
                                        ' cut from it. When the text is longer than 15, the code
                                        ' is the 12 characters just before the last one: for SOME
                                        ' SHARE (AB1234567890), length 25, Substring(12, 12) gives
                                        ' AB1234567890. FillToIncomeHead stores col3 as ISINCode;
                                        ' shorter text leaves col3 empty.
                                        If arr(intUnitPurchasedNo).ToString.Length > 15 Then
                                            row("col3") = arr(intUnitPurchasedNo).ToString.Substring(Len(arr(intUnitPurchasedNo).ToString()) - 13, 12)
                                        End If

                                        ' col4, col5 and col6 start as the numeric values at
                                        ' intPurchaseAmt, intPurchaseAmtColFIFO and intSaleAmt;
                                        ' FillToIncomeHead maps them to NoofShare,
                                        ' SalePricePerShare and FMVPerShare.
                                        row("col4") = Val(arr(intPurchaseAmt).ToString.Replace(",", ""))
                                        row("col5") = Val(arr(intPurchaseAmtColFIFO).ToString.Replace(",", ""))
                                        row("col6") = Val(arr(intSaleAmt).ToString.Replace(",", ""))
                                        ' With ChkRoundUp ticked, amounts are rounded away from
                                        ' zero. col7 ends up holding the value at intSaleCuryCol,
                                        ' which becomes SalePrice. When both the intPOinAMt and
                                        ' intSaleAmt values are positive, col6 becomes their
                                        ' quotient to four places: 15000 and 100 give 150.
                                        If frmImportAISFiles.ChkRoundUp.Checked = True Then
                                            row("col7") = Math.Round(Val(arr(intPOinAMt).ToString.Replace(",", "")), MidpointRounding.AwayFromZero)
                                            If Val(arr(intSaleAmt).ToString.Replace(",", "")) > 0 And Val(arr(intPOinAMt).ToString.Replace(",", "")) > 0 Then
                                                row("col6") = Math.Round(Val(arr(intPOinAMt).ToString.Replace(",", "")) / Val(arr(intSaleAmt).ToString.Replace(",", "")), 4)
                                            End If
                                            row("col7") = Math.Round(Val(arr(intSaleCuryCol).ToString.Replace(",", "")), MidpointRounding.AwayFromZero)
                                            If Val(row("col8").ToString) > 0 And Val(row("col4").ToString) > 0 And Val(row("col5").ToString) > 0 Then
                                                If Val(row("col4").ToString) * Val(row("col5").ToString) < Val(row("col8").ToString) Then
                                                    row("col5") = Math.Round(Val(row("col7").ToString()) / Val(row("col4").ToString()), 2)
                                                Else
                                                    If Val(row("col8").ToString) < Val(row("col4").ToString()) * Val(row("col5").ToString()) Then
                                                        row("col10") = Math.Round(Val(row("col4").ToString) * Val(row("col5").ToString) - Val(row("col7").ToString), MidpointRounding.AwayFromZero)
                                                    End If


                                                End If
                                            End If
                                        Else
                                            ' Runs the same steps without rounding: col7 takes the
                                            ' intSaleCuryCol value as read, and col6 the unrounded
                                            ' quotient when both values are positive.
                                            row("col7") = Val(arr(intPOinAMt).ToString.Replace(",", ""))
                                            If Val(arr(intSaleAmt).ToString.Replace(",", "")) > 0 And Val(arr(intPOinAMt).ToString.Replace(",", "")) > 0 Then
                                                row("col6") = Math.Round(Val(arr(intPOinAMt).ToString.Replace(",", "")) / Val(arr(intSaleAmt).ToString.Replace(",", "")), 4)
                                            End If
                                            row("col7") = Val(arr(intSaleCuryCol).ToString.Replace(",", ""))

                                            If Val(row("col8").ToString) > 0 And Val(row("col4").ToString) > 0 And Val(row("col5").ToString) > 0 Then
                                                If Val(row("col4").ToString) * Val(row("col5").ToString) < Val(row("col8").ToString) Then
                                                    row("col5") = Math.Round((Val(row("col7").ToString()) / Val(row("col4").ToString())), 2)
                                                Else
                                                    If Val(row("col8").ToString) < Val(row("col4").ToString()) * Val(row("col5").ToString()) Then
                                                        row("col10") = Math.Round(Val(row("col4").ToString) * Val(row("col5").ToString)) - Val(row("col7").ToString)
                                                    End If


                                                End If
                                            End If

                                        End If
                                        ' col9 becomes SaleDate and is filled only when the sale
                                        ' date column parses as a date.
                                        If IsDate(arr(intSaleDateCol).ToString) Then
                                            row("col9") = Format(CDate(arr(intSaleDateCol).ToString), "dd/MM/yyyy")
                                        Else
                                            ShowErrorMessage("")
                                        End If
                                        ' The value at intAdjAmt goes into col11, which
                                        ' FillToIncomeHead stores as PurchasePrice.
                                        If frmImportAISFiles.ChkRoundUp.Checked = True Then
                                            row("col11") = Math.Round(Val(arr(intAdjAmt).ToString.Replace(",", "")), MidpointRounding.AwayFromZero)
                                        Else
                                            row("col11") = Val(arr(intAdjAmt).ToString.Replace(",", ""))
                                        End If

                                        ' col15 keeps the trimmed term text, and col12, which
                                        ' becomes PurchaseDate, is derived from it.
                                        row("col15") = Trim(arr(intLTgSTG).ToString)
                                        ' Short-term rows get 1 April of the year that opens
                                        ' strFinancialYear: with strFinancialYear beginning 2030,
                                        ' col12 is 01/04/2030.
                                        If UCase(arr(intLTgSTG).ToString).Contains("SHORT") Then
                                            row("col12") = "01/04/" & Left(strFinancialYear, 4)
                                        Else
                                            ' Other rows get one of two fixed dates in col12,
                                            ' chosen by whether the term text reads as a positive
                                            ' number.
                                            If Val(arr(intLTgSTG).ToString) > 0 Then
                                                row("col12") = "01/01/2018"
                                            Else
                                                row("col12") = "30/03/2018"

                                            End If
                                            ' This string comparison is true for any sale amount
                                            ' text that is not blank after Trim. Such rows get the
                                            ' first fixed date in col12, and col6 is set back to
                                            ' the plain intSaleAmt value, replacing the quotient
                                            ' computed above.
                                            If Trim(arr(intSaleAmt).ToString) > "" Then
                                                row("col12") = "01/01/2018"
                                                row("col6") = Val(arr(intSaleAmt).ToString.Replace(",", ""))
                                            End If
                                        End If

                                        ' When chkImportSharesAndUnitPrice is not ticked, col4 to
                                        ' col6 are cleared for rows whose col12 parses as a date
                                        ' later than a fixed cutoff, or else whose col15 does;
                                        ' other rows keep those values.
                                        If Not frmImportAISFiles.chkImportSharesAndUnitPrice.Checked Then
                                            Dim dtLTCG As New DateTime(2018, 1, 31)
                                            If IsDate(row("col12")) AndAlso CDate(row("col12")) > dtLTCG Then
                                                row("col4") = 0
                                                row("col5") = 0
                                                row("col6") = 0
                                            ElseIf IsDate(row("col15")) AndAlso CDate(row("col15")) > dtLTCG Then
                                                row("col4") = 0
                                                row("col5") = 0
                                                row("col6") = 0
                                            End If
                                        End If
                                        ' col13 takes column 23 only when the row has more than 23
                                        ' columns. For listed shares and equity fund labels, col14
                                        ' is set to -1, the numeric value of True, which
                                        ' FillToIncomeHead stores as ISSTTPaid.
                                        If frmImportAISFiles.ChkRoundUp.Checked Then
                                            If arr.Length > 23 Then
                                                row("col13") = Math.Round(Val(arr(23).ToString.Replace(",", "")), MidpointRounding.AwayFromZero)
                                            End If
                                            Select Case UCase(strAssetType)
                                                Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                                                    row("col14") = -1

                                            End Select

                                            dtAIS.Rows.Add(row)

                                        Else
                                            If arr.Length > 23 Then
                                                row("col13") = Val(arr(23).ToString.Replace(",", ""))
                                            End If
                                            Select Case UCase(strAssetType)
                                                Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                                                    row("col14") = -1
                                            End Select

                                            dtAIS.Rows.Add(row)

                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' Land sales in this section skip rows with INACTIVE in column 10. They
                        ' keep the column 2 text, the column 6 value (rounded away from zero when
                        ' ChkRoundUp is ticked) and the column 5 date.
                        If objElement.title = "Sale of land or building" Then
                            For Each arr In objElement.l1.columnData
                                If UCase(arr(10).ToString) <> "INACTIVE" Then
                                    row = dtAIS.NewRow()
                                    row("AssesseeNo") = intAssesseeNo.ToString()
                                    row("AY") = strAY
                                    row("HeadName") = "CG"
                                    row("col1") = "Land"
                                    row("col2") = arr(2).ToString


                                    If frmImportAISFiles.ChkRoundUp.Checked Then
                                        row("col7") = Math.Round(Val(arr(6).ToString.Replace(",", "")), MidpointRounding.AwayFromZero)

                                    Else
                                        row("col7") = Val(arr(6).ToString.Replace(",", ""))

                                    End If
                                    If IsDate(arr(5).ToString) Then
                                        row("col9") = Format(CDate(arr(5).ToString), "dd/MM/yyyy")

                                    End If

                                    dtAIS.Rows.Add(row)
                                End If

                            Next
                        End If

                    Next
                ' Only subsections keyed refund are read, and each columnData row in them becomes
                ' one Refund row.
                Case "demandAndRefund"

                    For Each objSubSection As Subsection In objSection.subSections
                        If objSubSection.sectionKey = "refund" Then
                            For Each objRefundElement As Element1 In objSubSection.elements
                                ' All five columns are read, so each refund row must have at least
                                ' five entries. col5 is stored as a number, and col6 must parse as
                                ' a date when FillToIncomeHead passes it on.
                                For Each c As String() In objRefundElement.columnData
                                    row = dtAIS.NewRow()
                                    row("AssesseeNo") = intAssesseeNo.ToString()
                                    row("HeadName") = "Refund"
                                    row("AY") = strAY.ToString()
                                    row("col2") = Trim(c(0)) 'Financial Year
                                    row("col3") = c(1).ToString() 'Tax Type
                                    row("col4") = c(2).ToString() 'Type of Payment-Refund
                                    row("col5") = Val(c(3).ToString().Replace(",", "")) 'Refund
                                    row("col6") = c(4).ToString() 'Date of Payment
                                    dtAIS.Rows.Add(row)
                                Next

                            Next
                        End If
                    Next
            End Select
        Next


        ' Rows are saved in one call, with the select text still held in StrSql. Nothing is
        ' written when the file produced no rows, which leaves AISReport empty for this assessee
        ' and year after the delete above.
        If dtAIS.Rows.Count > 0 Then
            UpdateDataSet(StrSql, dtAIS)


        End If


        ' True means the file was read, not that any row was stored.
        Return True
    End Function
    ''' <summary>
    ''' Copies staged AIS rows into the income-head tables. strbuilder names the heads to fill. For
    ''' each selected head that has staged rows (house property even when it has none), this
    ''' assessee's records for strAY in the target table are deleted, for some heads only the
    ''' records this method writes, and one record is added per matching staged row. Refund rows are
    ''' handed on after the heads whenever the table has rows, even when strbuilder is empty.
    ''' </summary>
    Public Sub FillToIncomeHead(dtAIS As DataTable, strbuilder As Text.StringBuilder)

        ' An empty table returns at once, so the refund step is skipped too.
        If dtAIS.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow
        Dim drr() As DataRow
        Dim intSrNo As Int16 = 0
        ' The head tests are case-sensitive substring checks on strbuilder's text for sal, HP, BP,
        ' OS, Div, CG, AdvTax and GSTT.
        If strbuilder.Length > 0 Then
            If strbuilder.ToString.Contains("sal") Then
                If dtAIS.Select("HeadName like 'Sal-%'").Length > 0 Then
                    ' All SalaryForm16 records for the year are removed before the staged salary
                    ' rows are added back.
                    StrSql = "Delete from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)
                    StrSql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    Dim dtAISsal As DataTable = GetTable(StrSql)
                    ' l records each code already written, so an employer with both Sal-TDSTCS and
                    ' Sal-OTHER-INFO rows, or with several TDSTCS rows, yields a single
                    ' SalaryForm16 record.
                    Dim l As New List(Of String)
                    For Each dr As DataRow In dtAIS.Select("HeadName like 'Sal-%'")
                        ' A null col2 is treated as an empty code, so all salary rows without a
                        ' code are grouped together.
                        Dim strEMPTAN As String = IIf(IsDBNull(dr("Col2")), "", dr("Col2"))
                        Dim dblTotalSalProv As Double = 0
                        Dim tdstcs As Double = 0
                        ' dblTotalSalProv is the first Sal-OTHER-INFO amount for this code, and
                        ' tdstcs is the sum of every Sal-TDSTCS amount for it.
                        If dtAIS.Select("HeadName='Sal-OTHER-INFO' And Col2='" & strEMPTAN & "'").Length > 0 Then
                            dblTotalSalProv = Convert.ToDouble(dtAIS.Select("HeadName='Sal-OTHER-INFO' And Col2='" & strEMPTAN & "'")(0)("Col7"))
                        End If
                        If dtAIS.Select("HeadName='Sal-TDSTCS' And Col2='" & strEMPTAN & "'").Length > 0 Then
                            tdstcs = Convert.ToDouble(dtAIS.Compute("sum(col7)", "HeadName ='Sal-TDSTCS' And Col2='" & strEMPTAN & "'"))
                        End If
                        ' When both kinds exist, the larger figure is used. OTHER-INFO 500000
                        ' against TDSTCS rows of 200000 and 250000 (sum 450000) takes 500000 here.
                        ' OTHER-INFO 400000 fails this test, and the next branch takes 450000. A
                        ' tie also falls to the TDSTCS sum.
                        If dtAIS.Select("HeadName='Sal-OTHER-INFO' And Col2='" & strEMPTAN & "'").Length > 0 And dtAIS.Select("HeadName='Sal-TDSTCS' And Col2='" & strEMPTAN & "'").Length > 0 And Not l.Contains(strEMPTAN) And dblTotalSalProv > tdstcs Then
                            row = dtAISsal.NewRow()
                            row("AssesseeNo") = intAssesseeNo.ToString
                            row("AY") = strAY
                            row("EmployerName") = dr("col1")
                            Dim lngEmpId As Long = 0
                            If dr("col2").ToString <> "" Then
                                Dim stremp As String = "select Empid from EmployerDetails where TAN='" & dr("col2").ToString.Replace("'", "''") & "'"
                                ' EmployerId is found by matching col2 against
                                ' EmployerDetails.TAN, with single quotes doubled for the SQL
                                ' text, and Val turns the result into a number.
                                lngEmpId = Val(GetSqlvalue(stremp, Nothing).ToString)
                            End If
                            row("EmployerId") = lngEmpId
                            row("SalaryProvision") = Math.Round(dblTotalSalProv)
                            row("SalFromForm16") = "Yes"
                            ' SrNo counts 1, 2, 3 across the employers written in this call.
                            row("SrNo") = (intSrNo + 1).ToString
                            intSrNo += 1
                            dtAISsal.Rows.Add(row)
                            ' The table is saved after each record is added, using the
                            ' SalaryForm16 select still held in StrSql.
                            UpdateDataSet(StrSql, dtAISsal)
                            l.Add(strEMPTAN)
                        Else
                            ' Only TDSTCS data exists for this code, so its summed amount becomes
                            ' SalaryProvision.
                            If dtAIS.Select("HeadName='Sal-TDSTCS' And Col2='" & strEMPTAN & "'").Length > 0 And Not l.Contains(strEMPTAN) Then
                                row = dtAISsal.NewRow()
                                row("AssesseeNo") = intAssesseeNo.ToString
                                row("AY") = strAY
                                row("EmployerName") = dr("col1")
                                Dim lngEmpId As Long = 0
                                If dr("col2").ToString <> "" Then
                                    Dim stremp As String = "select Empid from EmployerDetails where TAN='" & dr("col2").ToString.Replace("'", "''") & "'"
                                    lngEmpId = Val(GetSqlvalue(stremp, Nothing).ToString)
                                End If
                                row("EmployerId") = lngEmpId
                                row("SalaryProvision") = Math.Round(tdstcs)
                                row("SalFromForm16") = "Yes"
                                row("SrNo") = (intSrNo + 1).ToString
                                intSrNo += 1
                                dtAISsal.Rows.Add(row)
                                UpdateDataSet(StrSql, dtAISsal)
                                l.Add(strEMPTAN)
                            Else
                                ' Only OTHER-INFO data exists for this code, so its first amount
                                ' is used.
                                If dtAIS.Select("HeadName='Sal-OTHER-INFO' And Col2='" & strEMPTAN & "'").Length > 0 And Not l.Contains(strEMPTAN) Then
                                    row = dtAISsal.NewRow()
                                    row("AssesseeNo") = intAssesseeNo.ToString
                                    row("AY") = strAY
                                    row("EmployerName") = dr("col1")
                                    Dim lngEmpId As Long = 0
                                    If dr("col2").ToString <> "" Then
                                        Dim stremp As String = "select Empid from EmployerDetails where TAN='" & dr("col2").ToString.Replace("'", "''") & "'"
                                        lngEmpId = Val(GetSqlvalue(stremp, Nothing).ToString)
                                    End If
                                    row("EmployerId") = lngEmpId
                                    row("SalaryProvision") = Math.Round(dblTotalSalProv)
                                    row("SalFromForm16") = "Yes"
                                    row("SrNo") = (intSrNo + 1).ToString
                                    intSrNo += 1
                                    dtAISsal.Rows.Add(row)
                                    UpdateDataSet(StrSql, dtAISsal)
                                    l.Add(strEMPTAN)
                                End If
                            End If
                        End If
                    Next
                End If
            End If

            ' HPStandard is cleared for the year whenever HP is selected, even when no HP rows are
            ' staged, and then receives one record per HP row.
            If strbuilder.ToString.Contains("HP") Then
                drr = dtAIS.Select("HeadName='HP'")
                StrSql = "Delete from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                RunSql(StrSql)


                StrSql = "select * from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dtHP As DataTable = GetTable(StrSql)
                For Each rw As DataRow In drr
                    Dim drHP As DataRow = dtHP.NewRow()
                    drHP("AY") = strAY
                    drHP("AssesseeNo") = intAssesseeNo
                    drHP("RentReceived") = rw("Col7").ToString


                    dtHP.Rows.Add(drHP)
                Next

                UpdateDataSet(StrSql, dtHP)
            End If
            ' BP records get fixed nature and books text, and SrNo restarts at 1 for this head.
            If strbuilder.ToString.Contains("BP") Then
                drr = dtAIS.Select("HeadName='BP'")
                intSrNo = 0
                If drr.Length > 0 Then
                    StrSql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
                    RunSql(StrSql)
                    StrSql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Dim dtBP As DataTable = GetTable(StrSql)
                    Dim dblIntInsCom As Double = 0
                    For Each dr1 As DataRow In drr
                        row = dtBP.NewRow()
                        row("AY") = strAY
                        row("AssesseeNo") = intAssesseeNo
                        row("BusinessName") = dr1("col2").ToString
                        row("BusOrProfNature") = "Other Business (Specify)"
                        row("BookOfAccount") = "Maintained (Not-Audited)"
                        row("NetProfitLoss") = dr1("Col7").ToString
                        row("SrNo") = (intSrNo + 1).ToString
                        intSrNo += 1
                        dtBP.Rows.Add(row)

                    Next
                    UpdateDataSet(StrSql, dtBP)
                End If


            End If
            ' Other-source rows from both OS-TDSTCS and OS-SFT are taken; head names ending in
            ' -Duplicate are left out.
            If strbuilder.ToString.Contains("OS") Then
                drr = dtAIS.Select("HeadName like 'OS-%' And HeadName not like '%-Duplicate'")

                If drr.Length > 0 Then
                    ' Only OthIncome records with MinorNo 0 and one of the four fixed source names
                    ' are removed, so entries under other names are kept. Dividend is in the list,
                    ' and the Div block below rebuilds its single Dividend record.
                    StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo=0 and strOthIncomeSource in ('Bank FDR Interest','Dividend','Bank Saving A/c Interest','Life Insurance Policy Receipt')"
                    RunSql(StrSql)
                    Dim l As New List(Of String)
                    intSrNo = 0

                    For Each dr As DataRow In dtAIS.Select("HeadName like 'OS-%' And HeadName not like '%-Duplicate'")
                        intSrNo += 1
                        ' blnIsMySql selects the SQL Server or MySQL connection and command type.
                        ' The SQL text and parameters are the same for both, and the connection is
                        ' opened only when it is not already open.
                        If Not blnIsMySql Then
                            StrSql = "insert into OthIncome (AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncExpensesDesc,OthIncTaxable,OthIncOthInfo,SrNo) values(@AssesseeNo,@AY,@MinorNo,@OthIncomeSource,@strOthIncomeSource,@OthIncome,@OthIncExpenses,@OthIncExpensesDesc,@OthIncTaxable,@OthIncOthInfo,@SrNo)"
                            If cnTPIT.State = ConnectionState.Open Then
                            Else
                                cnTPIT.Open()
                            End If

                            Dim cmdSql As New SqlCommand(StrSql, cnTPIT)

                            cmdSql.CommandText = StrSql
                            cmdSql.CommandType = CommandType.Text
                            cmdSql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                            cmdSql.Parameters.AddWithValue("AY", strAY.ToString)
                            cmdSql.Parameters.AddWithValue("MinorNo", 0)
                            cmdSql.Parameters.AddWithValue("OthIncomeSource", 0)
                            ' col1 becomes strOthIncomeSource, and col7 becomes both OthIncome and
                            ' OthIncTaxable, with no expenses.
                            cmdSql.Parameters.AddWithValue("strOthIncomeSource", dr("col1").ToString)
                            cmdSql.Parameters.AddWithValue("OthIncome", Val(dr("col7").ToString))
                            cmdSql.Parameters.AddWithValue("OthIncExpenses", 0)
                            cmdSql.Parameters.AddWithValue("OthIncExpensesDesc", "")
                            cmdSql.Parameters.AddWithValue("OthIncTaxable", Val(Val(dr("col7").ToString)))
                            ' OthIncOthInfo keeps the text before the first (, so BANK NAME (XYZ)
                            ' gives BANK NAME with its trailing space.
                            cmdSql.Parameters.AddWithValue("OthIncOthInfo", dr("col2").ToString.Split("(")(0))
                            cmdSql.Parameters.AddWithValue("SrNo", (intSrNo + 1).ToString)
                            cmdSql.ExecuteNonQuery()

                        Else
                            StrSql = "insert into OthIncome (AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncExpensesDesc,OthIncTaxable,OthIncOthInfo,SrNo) values(@AssesseeNo,@AY,@MinorNo,@OthIncomeSource,@strOthIncomeSource,@OthIncome,@OthIncExpenses,@OthIncExpensesDesc,@OthIncTaxable,@OthIncOthInfo,@SrNo)"
                            If cnTPITMysql.State = ConnectionState.Open Then
                            Else
                                cnTPITMysql.Open()
                            End If

                            Dim cmdSql As New MySqlCommand(StrSql, cnTPITMysql)

                            cmdSql.CommandText = StrSql
                            cmdSql.CommandType = CommandType.Text
                            cmdSql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                            cmdSql.Parameters.AddWithValue("AY", strAY.ToString)
                            cmdSql.Parameters.AddWithValue("MinorNo", 0)
                            cmdSql.Parameters.AddWithValue("OthIncomeSource", 0)
                            cmdSql.Parameters.AddWithValue("strOthIncomeSource", dr("col1").ToString)
                            cmdSql.Parameters.AddWithValue("OthIncome", Val(dr("col7").ToString))
                            cmdSql.Parameters.AddWithValue("OthIncExpenses", 0)
                            cmdSql.Parameters.AddWithValue("OthIncExpensesDesc", "")
                            cmdSql.Parameters.AddWithValue("OthIncTaxable", Val(Val(dr("col7").ToString)))
                            cmdSql.Parameters.AddWithValue("OthIncOthInfo", dr("col2").ToString.Split("(")(0))
                            cmdSql.Parameters.AddWithValue("SrNo", (intSrNo + 1).ToString)
                            cmdSql.ExecuteNonQuery()

                        End If
                        intSrNo += 1
                    Next

                End If
            End If
            If strbuilder.ToString.Contains("Div") Then
                drr = dtAIS.Select("HeadName like 'Div-%' And HeadName not like '%-Duplicate'")
                If drr.Length > 0 Then
                    ' Only dividend detail records tagged DIV10(34) with MinorNo 0 are replaced.
                    StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                    RunSql(StrSql)
                    StrSql = "Select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                    Dim dtNew As DataTable = GetTable(StrSql)
                    Dim dblOth As Double = 0
                    Dim l As New List(Of String)
                    For Each dr As DataRow In dtAIS.Select("HeadName like 'Div-%' And HeadName not like '%-Duplicate'")
                        row = dtNew.NewRow()
                        row("AssesseeNo") = intAssesseeNo.ToString()
                        row("AY") = strAY
                        ' The payer name is cut at its first (, as for the other-source info.
                        row("DividentFrom") = dr("col1").ToString.Split("(")(0)
                        row("DividentInc") = dr("col7").ToString
                        If IsDate(dr("col3").ToString) Then
                            ' A credit date after 31 March of the assessment year's first year, or
                            ' a missing date, becomes that 31 March: for strAY 2031-32 the cap is
                            ' 31/03/2031. CDate reads these dd/MM/yyyy strings with the current
                            ' culture.
                            If CDate(dr("col3").ToString) > CDate("31/03/" & strAY.Substring(0, 4)) Then
                                row("DividentDate") = "31/03/" & strAY.Substring(0, 4)
                            Else
                                row("DividentDate") = dr("col3").ToString
                            End If
                        Else
                            row("DividentDate") = "31/03/" & strAY.Substring(0, 4)
                        End If

                        row("MinorNo") = 0
                        row("DivDesc") = "DIV10(34)"
                        row("RowNo") = 0
                        dtNew.Rows.Add(row)
                        ' dblOth totals all staged dividend amounts for the single summary record
                        ' below.
                        dblOth = dblOth + Val(dr("col7").ToString)
                    Next
                    UpdateDataSet(StrSql, dtNew)
                    ' The Dividend record in OthIncome is replaced by one record holding the total
                    ' as both income and taxable amount. Its SrNo is whatever intSrNo holds after
                    ' the earlier selected heads.
                    StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo=0 and strOthIncomeSource ='Dividend'"
                    RunSql(StrSql)
                    StrSql = "Insert into OthIncome(AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncExpensesDesc,OthIncTaxable,OthIncOthInfo,SrNo) values(" & intAssesseeNo.ToString & ",'" & strAY.ToString & "',0,0,'Dividend'," & dblOth.ToString & ",0,''," & dblOth.ToString & ",''," & intSrNo.ToString & ")"
                    RunSql(StrSql)
                End If
            End If
            ' capitalGain is cleared for the year and rebuilt from the CG rows. The col fields map
            ' to the named columns below, and every computed total is set to 0 here.
            If strbuilder.ToString.Contains("CG") Then
                drr = dtAIS.Select("HeadName='CG'")
                If drr.Length > 0 Then
                    StrSql = "Delete from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                    RunSql(StrSql)
                    StrSql = "Select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                    Dim dtCG As DataTable = GetTable(StrSql)
                    intSrNo = 0
                    For Each dr1 As DataRow In drr
                        row = dtCG.NewRow()
                        row("AY") = strAY
                        row("AssesseeNo") = intAssesseeNo
                        row("AssetType") = dr1("col1").ToString
                        row("AssetDesc") = dr1("col2").ToString
                        row("ValuationForStamp") = 0
                        ' col14 holds -1 for listed labels and is empty otherwise, and Val turns
                        ' empty into 0.
                        row("ISSTTPaid") = Val(dr1("col14").ToString)
                        row("ISINCode") = dr1("col3").ToString
                        row("NoofShare") = Val(dr1("col4").ToString)
                        row("SalePricePerShare") = Val(dr1("col5").ToString)
                        row("FMVPerShare") = Val(dr1("col6").ToString)
                        row("SalePrice") = Val(dr1("col7").ToString)
                        row("SaleDate") = dr1("col9").ToString
                        row("PurchasePrice") = Val(dr1("col11").ToString)
                        row("PurchaseDate") = dr1("col12").ToString
                        row("AdvMoneyRet") = 0
                        row("TransferExpences") = 0
                        row("IndexCast") = 0
                        row("TotalImprovement") = 0
                        row("CapitalGain") = 0
                        row("ShareOfAsset") = 0
                        row("CapitalGainShares") = 0
                        row("TotalInvestment") = 0
                        row("TotalLTCG") = 0
                        row("TotalSTCG") = 0
                        row("TaxRate") = 0
                        row("IndexCastRate") = ""
                        row("DTAAAmount") = 0
                        row("FMV") = 0
                        row("COA") = 0
                        ' RowID counts from 0, unlike SrNo in the salary and business heads.
                        row("RowID") = intSrNo.ToString
                        intSrNo += 1
                        dtCG.Rows.Add(row)
                    Next
                    UpdateDataSet(StrSql, dtCG)
                End If
            End If
            ' Only AdvTax rows are written; SATax rows staged by the import are not used in this
            ' method.
            If strbuilder.ToString.Contains("AdvTax") Then
                drr = dtAIS.Select("HeadName='AdvTax'")
                If drr.Length > 0 Then
                    StrSql = "Delete from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                    RunSql(StrSql)
                    StrSql = "Select * from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                    Dim dtadv As DataTable = GetTable(StrSql)
                    For Each dr As DataRow In drr
                        row = dtadv.NewRow()
                        row("AY") = strAY
                        row("AssesseeNo") = intAssesseeNo
                        If IsDate(dr("col2").ToString) Then
                            ' InstallmentNo is set only when the challan date in col2 parses, and
                            ' GetInstallemtNo works it out from that date.
                            row("InstallmentNo") = GetInstallemtNo(CDate(dr("col2").ToString))
                        End If
                        Dim strBank As String = ""
                        ' The bank name comes from DicBank_BSR, keyed by the first three
                        ' characters of the BSR code in col3. It stays empty for codes of three
                        ' characters or fewer, or when the dictionary has no entry.
                        If dr("col3").Length > 3 Then
                            If DicBank_BSR.ContainsKey(dr("col3").Substring(0, 3)) = True Then
                                strBank = DicBank_BSR(dr("col3").Substring(0, 3))
                            End If
                        End If
                        row("BankBranchName") = strBank
                        row("ChallanDate") = dr("col2").ToString
                        row("BSRCode") = dr("col3").ToString
                        ' ChallanNo and ChallanAmount pass through Val, so a blank value stores 0.
                        row("ChallanNo") = Val(dr("col5").ToString)
                        row("ChallanAmount") = Val(dr("col7").ToString)
                        dtadv.Rows.Add(row)
                    Next
                    UpdateDataSet(StrSql, dtadv)
                End If
            End If
            If strbuilder.ToString.Contains("GSTT") Then
                drr = dtAIS.Select("HeadName='GSTT'")
                If drr.Length > 0 Then
                    StrSql = "Delete from GSTDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                    RunSql(StrSql)
                    StrSql = "Select * from GSTDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                    Dim dtMF As DataTable = GetTable(StrSql)
                    intSrNo = 0
                    For Each dr1 As DataRow In drr
                        row = dtMF.NewRow()
                        row("AY") = strAY
                        row("AssesseeNo") = intAssesseeNo

                        row("GSTINNo") = dr1("col2").ToString
                        row("GSTAmt") = Val(dr1("col7").ToString)

                        row("TaxableTurnover") = Val(dr1("col4").ToString)
                        row("ReturnPeriod") = dr1("col3").ToString
                        ' RowNo counts from 0 across the GST records.
                        row("RowNo") = intSrNo.ToString
                        intSrNo += 1
                        dtMF.Rows.Add(row)
                    Next
                    UpdateDataSet(StrSql, dtMF)
                End If

            End If

        End If
        ' Refund rows are handled outside the strbuilder checks, so they are registered on every
        ' call with a non-empty table.
        drr = dtAIS.Select("HeadName='Refund'")
        If drr.Length > 0 Then
            Dim obj As New cls26AStoIncHead
            For Each dr1 As DataRow In drr
                ' Each refund goes to cls26AStoIncHead.FillTaxRefundRegister with the financial
                ' year, the amount, a 0, the payment date reformatted as dd/MM/yyyy and the tax
                ' type. A col6 value that is not a date makes CDate raise an error.
                obj.FillTaxRefundRegister(dr1("col2").ToString, Val(dr1("col5").ToString), 0, Format(CDate(dr1("col6").ToString), "dd/MM/yyyy"), dr1("col3").ToString)
            Next
        End If

    End Sub

End Class
