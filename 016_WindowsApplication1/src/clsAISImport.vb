' Imports an encrypted JSON report for the current assessee and assessment year into the AISReport
' table, then copies chosen heads from staged rows into the per-head tax tables. BrowseAISFile
' lets the user pick a .json file. ImportAISJsonData or ImportSFTAISJsonData then decrypts it with
' a password built from the assessee's PAN and DOB, deserializes it into AISJson.Rootobject and
' checks its AY and PAN. Each then flattens the partB sections into generic rows keyed by
' HeadName, with values in col1 to col15. FillToIncomeHead reads a table of such rows and, for
' each head named in a StringBuilder, clears and rewrites the matching tables such as
' SalaryForm16, OthIncome, capitalGain, AdvTaxDetails and GSTDetails. All methods lean on state
' held outside the class: dtAssessee, intAssesseeNo, strAY, strFinancialYear, StrSql and the
' shared database connections.
Imports BriteRex.API21
Imports System.Data.SqlClient
Imports Newtonsoft.Json

''' <summary>
''' The class has no fields of its own. Every method works through outside globals such as
''' dtAssessee, intAssesseeNo, strAY and StrSql, so those must describe the current assessee and
''' year before any call.
''' </summary>
Public Class clsAISImport

    ''' <summary>
    ''' Shows an open-file dialog filtered to .json files and returns the chosen full path. On
    ''' Cancel the function exits without assigning its result, so the caller receives Nothing and
    ''' must check for it before passing the path to an import method.
    ''' </summary>
    Public Function BrowseAISFile() As String
        Dim dlgOpen As New OpenFileDialog
        ' With the dialog's default AddExtension behaviour, a name typed without an extension gets
        ' .json appended.
        dlgOpen.DefaultExt = ".json"
        dlgOpen.Filter = "Json File (*.json)|*.json"

        If dlgOpen.ShowDialog = DialogResult.Cancel Then
            Exit Function
        Else
            BrowseAISFile = dlgOpen.FileName
        End If
    End Function

    ''' <summary>
    ''' Decrypts and parses the chosen file and rejects it if its AY or PAN differs from the current
    ''' selection. It then replaces the assessee's AISReport rows for strAY with one staged row per
    ''' recognised entry and returns True. It returns False on a decryption failure, on a mismatch,
    ''' or on any exception while rows are built; in the last case the exception is logged and its
    ''' message shown.
    ''' </summary>
    Public Function ImportAISJsonData(ByVal strFileName As String) As Boolean
        ' GetDecryptedJsonData receives the file path and the password built below and returns the
        ' plain JSON text.
        Dim jsonEncryptor As JsonEncrypter = New JsonEncrypter()
        Dim strPWD As String
        Dim strDecryptedJson As String = ""

        ' The password is the PAN in lower case followed by the DOB text with every slash removed.
        ' For example, PAN ABCDE1234F and DOB 01/02/1990 give abcde1234f01021990. It reads row 0
        ' of dtAssessee, so that table must already hold the current assessee, and the result
        ' depends on the exact text the DOB column converts to.
        strPWD = LCase(dtAssessee.Rows(0)("PAN").ToString) & Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        ' A decryption exception is logged and swallowed. strDecryptedJson then stays empty, and
        ' the check below reports the failure with the PAN/DOB message.
        Try
            strDecryptedJson = jsonEncryptor.GetDecryptedJsonData(strFileName, strPWD)
        Catch ex As Exception
            ClsError.LogException("ImportAISJsonData", ex)
        End Try
        ' An empty result, whether from an exception or returned by the decrypter, stops the
        ' import before any table is touched.
        If String.IsNullOrEmpty(strDecryptedJson) Then
            Call MessageBox.Show("AIS File not Imported. Make Sure PAN and DOB given in software must be same as present in TaxPayer Profile on Income Tax Portal.")
            Return False
        End If

        Dim drRow As DataRow
        ' dblTemp, strDate and strDeducterTAN carry per-dividend values from the outer loop into
        ' the inner one. i holds the index of the amount column read from each dividend l1 row.
        Dim dblTemp As Double = 0
        Dim strDate As String = ""
        Dim strDeducterTAN As String = ""
        Dim i As Short
        Dim strSection As String = ""

        Dim blnMultipleEntry As Boolean = False
        ' This is the index of the item column tested for INACTIVE in the securities branch. Each
        ' recognised security type overwrites it, so 16 is only the starting value.
        Dim intTotParColCG As Short = 16
        Try
            Dim rootObject As BriteRex.API21.AISJson.Rootobject = New BriteRex.API21.AISJson.Rootobject()
            ' A malformed or unexpected document throws here or on the first missing member. The
            ' Catch at the end handles it, logging the error and returning False.
            rootObject = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.AISJson.Rootobject)(strDecryptedJson)
            ' header.columnData(1) must equal strAY as text. A file for another year is refused
            ' before anything is deleted.
            If rootObject.header.columnData(1) <> strAY Then
                Call ShowErrorMessage("You have selected AY : " & strAY & " but AIS Report json file of AY : " & rootObject.header.columnData(1).ToString & " ,so plasee select proper AY in software.")
                Return False
            End If
            ' partA.columnData(0) must equal the PAN stored for the assessee. The error text also
            ' quotes partA.columnData(2) beside the file's PAN.
            If rootObject.partA.columnData(0) <> dtAssessee.Rows(0)("PAN").ToString Then
                Call ShowErrorMessage("ASSESSEE PAN - " & dtAssessee.Rows(0)("PAN").ToString & " IS DIFFERENT WITH AIS FILE NAME AND PAN - " & rootObject.partA.columnData(2).ToString & " - " & rootObject.partA.columnData(0).ToString)
                Return False
            End If
            ' Old staged rows for this assessee and AY are removed first, so a re-import replaces
            ' them rather than adding to them.
            StrSql = "Delete from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Call RunSql(StrSql)

            ' After the delete, this SELECT returns no rows. It is run to obtain an empty table
            ' with AISReport's columns. Nothing in the loop below reassigns StrSql, so
            ' UpdateDataSet at the end receives the same SELECT that shaped dtAIS.
            StrSql = "Select * from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim dtAIS As DataTable = GetTable(StrSql)
            ' Column positions for one row of the securities element. They are declared once for
            ' the whole method, so values set for one item stay until a later item's layout
            ' overwrites them.
            Dim intPANColSFT, intTotappColSFT, intISINColCG, intGrossSaleCG, intHOExpCG, intBuyBackGrossCG, intBuyBackTotAppCG, intAcqDateCG, intISINCodeCG, intTotNoSoldSharesCG, intSaleValueperShareCG, intCapitalGainColCG, intSFTISTTPaidCol As Short

            ' Each partB section is dispatched on sectionKey. Keys other than tdsTcs,
            ' paymentOfTaxes, other-info, sft and demandAndRefund produce nothing. Every row
            ' written carries AssesseeNo, AY and a HeadName that FillToIncomeHead later selects
            ' on.
            For Each objsection In rootObject.partB.sections
                Dim strKey As String = objsection.sectionKey

                ' Within tdsTcs, only elements titled exactly Salary, Rent received, Dividend or
                ' Sale of land or building produce rows.
                If strKey = "tdsTcs" Then
                    For Each objelement In objsection.elements
                        ' Each l2 entry becomes one Sal row. col7 keeps the amount from item(5) as
                        ' text with commas removed, so 1,25,000 is stored as 125000.
                        If objelement.title = "Salary" Then
                            For Each item In objelement.l2.columnData
                                drRow = dtAIS.NewRow
                                drRow("AssesseeNo") = intAssesseeNo.ToString
                                drRow("AY") = strAY
                                drRow("HeadName") = "Sal"

                                ' Text longer than 15 characters is split at fixed offsets from
                                ' its end. col1 takes all but the last 12 characters, and col2
                                ' takes the 10 characters that start 11 from the end. For XYZ LTD
                                ' (ABCD12345E), 20 characters long, col1 is XYZ LTD with a
                                ' trailing space and col2 is ABCD12345E. FillToIncomeHead looks
                                ' col2 up as a TAN. Shorter text goes whole into col1 and leaves
                                ' col2 empty.
                                If item(3).Length > 15 Then
                                    drRow("col1") = Mid(item(3).ToString, 1, Len(item(3).ToString) - 12)
                                    drRow("col2") = item(3).ToString.Substring(Len(item(3).ToString) - 11, 10)
                                Else

                                    drRow("col1") = item(3).ToString
                                End If
                                drRow("col7") = item(5).Replace(",", "")
                                dtAIS.Rows.Add(drRow)
                            Next
                        End If
                        ' Each l2 entry becomes an HP row with col1 fixed to RentReceived and the
                        ' comma-free amount from item(5). FillToIncomeHead copies col7 into
                        ' HPStandard.RentReceived.
                        If objelement.title = "Rent received" Then
                            For Each item In objelement.l2.columnData
                                drRow = dtAIS.NewRow
                                drRow("AssesseeNo") = intAssesseeNo.ToString
                                drRow("AY") = strAY
                                drRow("HeadName") = "HP"
                                drRow("col1") = "RentReceived"
                                drRow("col7") = item(5).Replace(",", "")
                                dtAIS.Rows.Add(drRow)
                            Next
                        End If
                        ' For each l2 entry, whose item(3) becomes col1, the inner loop walks
                        ' every l1 row of the element, not only rows linked to that entry. Two l2
                        ' entries and three l1 rows with a non-empty item(1) therefore give six
                        ' Div rows. Each l1 row supplies the date from item(2) and the amount from
                        ' item(3).
                        If objelement.title = "Dividend" Then
                            For Each item In objelement.l2.columnData
                                ' These are reset only once per l2 entry. An l1 row with no
                                ' parseable date or no amount keeps the value left by the previous
                                ' l1 row.
                                strDeducterTAN = ""
                                strDate = ""
                                dblTemp = 0
                                ' Visual Basic treats Nothing as an empty string in a String
                                ' comparison, so this test means item(3) is not empty.
                                If item(3).ToString <> Nothing Then
                                    strDeducterTAN = item(3).ToString
                                End If

                                i = 3
                                For Each itm1 In objelement.l1.columnData
                                    ' l1 rows whose item(1) is empty are skipped entirely and add
                                    ' no row.
                                    If itm1(1).ToString <> Nothing Then

                                        ' Dates are stored as dd/MM/yyyy text. IsDate and CDate
                                        ' interpret the source text by the current culture.
                                        If IsDate((itm1(2).ToString)) Then
                                            strDate = Format(CDate(itm1(2).ToString), "dd/MM/yyyy")
                                        End If
                                        If itm1(i).ToString <> Nothing Then
                                            dblTemp = Val(itm1(i).ToString.Replace(",", ""))

                                        End If
                                        drRow = dtAIS.NewRow
                                        drRow("AssesseeNo") = intAssesseeNo.ToString
                                        drRow("AY") = strAY
                                        drRow("HeadName") = "Div"
                                        drRow("col1") = strDeducterTAN
                                        drRow("col7") = dblTemp
                                        drRow("col3") = strDate
                                        dtAIS.Rows.Add(drRow)
                                    End If
                                Next

                            Next
                        End If

                        ' In tdsTcs, the land element takes the amount from item(3) and the date
                        ' from item(2) into col9, and sets no col2. The sft section's land element
                        ' reads other positions.
                        If objelement.title = "Sale of land or building" Then
                            For Each item In objelement.l1.columnData
                                drRow = dtAIS.NewRow
                                drRow("AssesseeNo") = intAssesseeNo.ToString
                                drRow("AY") = strAY
                                drRow("HeadName") = "CG"
                                drRow("col1") = "Land"
                                drRow("col7") = Val(item(3).ToString.Replace(",", ""))
                                If IsDate(item(2).ToString) Then
                                    drRow("col9") = Format(CDate(item(2).ToString), "dd/MM/yyyy")
                                End If
                                dtAIS.Rows.Add(drRow)
                            Next
                        End If
                    Next

                ElseIf strKey = "paymentOfTaxes" Then
                    ' Only payment rows whose trimmed item(0) equals strAY are kept. A row is
                    ' AdvTax when item(2) contains ADVANCE in any case, and SATax otherwise.
                    ' FillToIncomeHead later reads col2 (item 9) as the challan date, col3 (item
                    ' 8) as the BSR code, col5 (item 10) as the challan number and col7 as the
                    ' amount.
                    For Each objelement In objsection.elements
                        For Each item In objelement.columnData
                            If strAY = Trim(item(0)) Then
                                drRow = dtAIS.NewRow
                                drRow("AssesseeNo") = intAssesseeNo.ToString
                                drRow("AY") = Trim(item(0))
                                drRow("HeadName") = IIf(UCase(item(2)).Contains("ADVANCE"), "AdvTax", "SATax")
                                drRow("col7") = Trim(item(7).Replace(",", ""))
                                drRow("col2") = Trim(item(9))
                                drRow("col3") = Trim(item(8))
                                drRow("col5") = Trim(item(10))
                                Dim strm As String = Trim(item(11))

                                dtAIS.Rows.Add(drRow)

                            End If
                        Next
                    Next

                ElseIf strKey = "other-info" Then

                    'GSTR1 Data in other-Info in AIS

                    For Each objelement In objsection.elements
                        ' A GST turnover row is kept unless item(5) reads INACTIVE or the turnover
                        ' in item(3) evaluates to zero. Val returns 0 for blank or non-numeric
                        ' text, so such rows are dropped. FillToIncomeHead maps col2 to GSTINNo,
                        ' col3 to ReturnPeriod, col7 to GSTAmt and col4 to TaxableTurnover.
                        If objelement.title = "GST turnover" Then
                            For Each item In objelement.l1.columnData

                                If UCase(item(5).ToString) <> "INACTIVE" Then
                                    If Val(Trim(item(3).Replace(",", ""))) <> 0 Then
                                        drRow = dtAIS.NewRow
                                        drRow("AssesseeNo") = intAssesseeNo.ToString
                                        drRow("AY") = strAY
                                        drRow("HeadName") = "GSTT"
                                        drRow("col1") = "GSTTurnover"
                                        drRow("col2") = Trim(item(1))
                                        drRow("col3") = Trim(item(2))
                                        drRow("col7") = Trim(item(3).Replace(",", ""))
                                        drRow("col4") = Trim(item(4).Replace(",", ""))
                                        dtAIS.Rows.Add(drRow)
                                    End If
                                End If
                            Next
                        End If
                    Next

                ElseIf strKey = "sft" Then

                    For Each objelement In objsection.elements
                        ' Any element whose title starts with INTEREST, in any case, yields OS
                        ' rows from its l2 entries. Entries with an empty item(0) are skipped.
                        If UCase(objelement.title).StartsWith("INTEREST") Then
                            For Each item In objelement.l2.columnData
                                If item(0).ToString <> Nothing Then
                                    drRow = dtAIS.NewRow
                                    drRow("AssesseeNo") = intAssesseeNo.ToString
                                    drRow("AY") = strAY
                                    drRow("HeadName") = "OS"
                                    Dim strCol1 As String = UCase(item(0).ToString)
                                    ' The two recognised labels are renamed to Bank Saving A/c
                                    ' Interest and Bank FDR Interest, the same names that
                                    ' FillToIncomeHead's OthIncome delete filters on. Any other
                                    ' label is kept as given. col2 holds item(3), and the text
                                    ' before its first parenthesis later becomes OthIncOthInfo.
                                    Select Case strCol1
                                        Case "INTEREST FROM SAVINGS BANK"
                                            drRow("col1") = "Bank Saving A/c Interest"
                                        Case "INTEREST FROM DEPOSIT"
                                            drRow("col1") = "Bank FDR Interest"
                                        Case Else
                                            drRow("col1") = item(0).ToString
                                    End Select

                                    drRow("col2") = item(3).ToString
                                    drRow("col7") = item(5).ToString.Replace(",", "")

                                    dtAIS.Rows.Add(drRow)
                                End If
                            Next
                        End If
                        ' The upper-cased item(3) of each l1 row picks a column layout: LISTED
                        ' EQUITY SHARE, UNIT OF EQUITY ORIENTED MUTUAL FUND or OTHER UNITS. The
                        ' layout gives the positions of the description, the ISIN text, the
                        ' gain-type text and the date. It also gives the numeric fields copied
                        ' into col4 to col11 and the status column checked for INACTIVE. Any other
                        ' type sets intPANColSFT to 0 and produces no row.
                        If objelement.title = "Sale of securities and units of mutual fund" Then
                            For Each item In objelement.l1.columnData
                                Select Case UCase(item(3).ToString)
                                    Case "LISTED EQUITY SHARE"
                                        intPANColSFT = 3
                                        intTotappColSFT = 2
                                        intISINColCG = 2
                                        intGrossSaleCG = 7
                                        intHOExpCG = 8
                                        intBuyBackGrossCG = 11
                                        intBuyBackTotAppCG = 9
                                        intAcqDateCG = 1
                                        intISINCodeCG = 3
                                        intTotNoSoldSharesCG = 12
                                        intSaleValueperShareCG = 10
                                        intCapitalGainColCG = 6
                                        intSFTISTTPaidCol = 17
                                        strSection = "Listed Shares and Securities"
                                        intTotParColCG = 14
                                    Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                        ' Equity fund rows whose item(5) starts with AMC use a
                                        ' layout where most positions sit one or two places
                                        ' further right. For example, the gain-type text moves
                                        ' from index 6 to 7 and the sold-shares column from 12 to
                                        ' 14.
                                        If Trim(item(5).ToString).StartsWith("AMC") Then 'AMC-Equity
                                            intPANColSFT = 3
                                            intTotappColSFT = 4
                                            intISINColCG = 4
                                            intGrossSaleCG = 8
                                            intHOExpCG = 9
                                            intBuyBackGrossCG = 13
                                            intBuyBackTotAppCG = 10
                                            intAcqDateCG = 2
                                            intISINCodeCG = 3
                                            intTotNoSoldSharesCG = 14
                                            intSaleValueperShareCG = 12
                                            intCapitalGainColCG = 7
                                        Else
                                            intPANColSFT = 3
                                            intTotappColSFT = 2
                                            intISINColCG = 2
                                            intGrossSaleCG = 7
                                            intHOExpCG = 8
                                            intBuyBackGrossCG = 11
                                            intBuyBackTotAppCG = 9
                                            intAcqDateCG = 1
                                            intISINCodeCG = 3
                                            intTotNoSoldSharesCG = 12
                                            intSaleValueperShareCG = 10
                                            intCapitalGainColCG = 6
                                        End If

                                        strSection = "Units of UTI or Equity Oriented Mutual Fund"
                                        intTotParColCG = 14
                                    Case "OTHER UNITS"

                                        ' The layout depends on whether item(1) parses as a date.
                                        ' If it does, the shorter layout applies; otherwise
                                        ' positions shift right as in the AMC case. The section
                                        ' name then follows the gain-type text: text containing
                                        ' LONG gives LTCG @ 20% (Specify), and anything else gives
                                        ' STCG @ Applicable Rate (Specify).
                                        If IsDate((item(1).ToString)) Then
                                            intPANColSFT = 3
                                            intTotappColSFT = 2
                                            intISINColCG = 2
                                            intGrossSaleCG = 7
                                            intHOExpCG = 8
                                            intBuyBackGrossCG = 14
                                            intBuyBackTotAppCG = 9
                                            intSaleValueperShareCG = 10
                                            intAcqDateCG = 1
                                            intISINCodeCG = 3
                                            intTotNoSoldSharesCG = 13
                                            intCapitalGainColCG = 6
                                        Else
                                            intPANColSFT = 3
                                            intTotappColSFT = 4
                                            intISINColCG = 4
                                            intGrossSaleCG = 8
                                            intHOExpCG = 9
                                            intBuyBackGrossCG = 14
                                            intBuyBackTotAppCG = 10
                                            intSaleValueperShareCG = 12
                                            intAcqDateCG = 2
                                            intISINCodeCG = 3
                                            intCapitalGainColCG = 7
                                            intTotNoSoldSharesCG = 14
                                        End If
                                        blnMultipleEntry = True

                                        If UCase(item(intCapitalGainColCG).ToString).Contains("LONG") Then
                                            strSection = "LTCG @ 20% (Specify)"
                                            intTotParColCG = 14
                                        Else
                                            strSection = "STCG @ Applicable Rate (Specify)"
                                            intTotParColCG = 14
                                        End If

                                    Case Else
                                        intPANColSFT = 0
                                        strSection = "Listed Shares and Securities"
                                        intTotParColCG = 16
                                End Select

                                ' intPANColSFT acts only as a flag: each recognised type sets it
                                ' to 3, and 0 marks an unrecognised type. The item must have an
                                ' entry at intTotParColCG, or indexing throws and the whole import
                                ' fails through the Catch.
                                If intPANColSFT <> 0 Then
                                    blnMultipleEntry = False
                                    If UCase(item(intTotParColCG).ToString) <> "INACTIVE" Then
                                        drRow = dtAIS.NewRow
                                        drRow("AssesseeNo") = intAssesseeNo.ToString
                                        drRow("AY") = strAY
                                        drRow("HeadName") = "CG"

                                        ' col1 carries the section name, which FillToIncomeHead
                                        ' stores as AssetType. col2 carries the description
                                        ' column, stored as AssetDesc.
                                        drRow("col1") = strSection
                                        drRow("col2") = item(intTotappColSFT).ToString
                                        ' ISIN text longer than 15 characters yields the 12
                                        ' characters before its last one, so NAME (AB1234567890)
                                        ' gives AB1234567890. Shorter text leaves col3 empty.
                                        If item(intISINColCG).ToString.Length > 15 Then
                                            drRow("col3") = item(intISINColCG).ToString.Substring(Len(item(intISINColCG).ToString) - 13, 12)
                                        End If

                                        ' Only rows whose gain-type text contains LONG get col4,
                                        ' col5 and col6 from the gross-sale, HOExp and
                                        ' BuyBackGross columns. FillToIncomeHead stores those as
                                        ' NoofShare, SalePricePerShare and FMVPerShare. The col7
                                        ' set here is overwritten just below. And does not
                                        ' short-circuit, so both operands are evaluated.
                                        If UCase(item(intCapitalGainColCG).ToString).Contains("LONG") And blnMultipleEntry = False Then
                                            drRow("col4") = Val(item(intGrossSaleCG).ToString.Replace(",", ""))
                                            drRow("col5") = Val(item(intHOExpCG).ToString.Replace(",", ""))
                                            drRow("col6") = Val(item(intBuyBackGrossCG).ToString.Replace(",", ""))
                                            drRow("col7") = Val(item(intTotNoSoldSharesCG).ToString.Replace(",", ""))
                                            ' When both values are positive, col6 becomes the
                                            ' sold-shares column divided by the BuyBackGross
                                            ' column, rounded to 4 places; 50000 and 100 give 500.
                                            ' A zero or blank in either value leaves col6 as the
                                            ' raw BuyBackGross value.
                                            If Val(item(intBuyBackGrossCG).ToString.Replace(",", "")) > 0 And Val(item(intTotNoSoldSharesCG).ToString.Replace(",", "")) > 0 Then
                                                drRow("col6") = Math.Round(Val(item(intTotNoSoldSharesCG).ToString.Replace(",", "")) / Val(item(intBuyBackGrossCG).ToString.Replace(",", "")), 4)
                                            End If

                                        End If

                                        ' col7 always ends as the value of the BuyBackTotApp
                                        ' column, which FillToIncomeHead saves as SalePrice.
                                        drRow("col7") = Val(item(intBuyBackTotAppCG).ToString.Replace(",", "")) 'amount
                                        ' When col8, col4 and col5 are all positive, the product
                                        ' col4 × col5 is compared with col8. If the product is
                                        ' below col8, col5 becomes col7 / col4 rounded to 2
                                        ' places. If it is above, col10 becomes the rounded
                                        ' product minus col7. With col4 = 100, col5 = 12 and col8
                                        ' = 1500, the product 1200 is lower, so col5 is reset to
                                        ' col7 / 100.
                                        If Val(drRow("col8").ToString) > 0 And Val(drRow("col4").ToString) > 0 And Val(drRow("col5").ToString) > 0 Then
                                            If ((Val(drRow("col4").ToString) * Val(drRow("col5").ToString)) < Val(drRow("col8").ToString)) Then
                                                drRow("col5") = Math.Round(Val(drRow("col7").ToString) / Val(drRow("col4").ToString), 2)
                                            ElseIf ((Val(drRow("col8").ToString) < (Val(drRow("col4").ToString) * Val(drRow("col5").ToString)))) Then
                                                drRow("col10") = Math.Round(Val(drRow("col4").ToString) * Val(drRow("col5").ToString)) - Val(drRow("col7").ToString)

                                            End If
                                        End If
                                        ' The date at intAcqDateCG goes to col9, which
                                        ' FillToIncomeHead saves as SaleDate. When it does not
                                        ' parse, ShowErrorMessage is called and the row is still
                                        ' added without col9.
                                        If IsDate(item(intAcqDateCG).ToString) Then
                                            drRow("col9") = Format(CDate(item(intAcqDateCG).ToString), "dd/MM/yyyy")
                                        Else
                                            ShowErrorMessage("")
                                        End If
                                        ' col11 takes the column at intSaleValueperShareCG, and
                                        ' FillToIncomeHead stores it as PurchasePrice. col15 keeps
                                        ' the trimmed gain-type text.
                                        drRow("col11") = Val(item(intSaleValueperShareCG).ToString.Replace(",", ""))
                                        drRow("col15") = Trim(item(intCapitalGainColCG).ToString)
                                        ' col12, later saved as PurchaseDate, is set by rule.
                                        ' Short-term rows get 01/04 followed by the first four
                                        ' characters of strFinancialYear, so 2023-24 gives
                                        ' 01/04/2023. Other rows get 01/01/2018 when Val of the
                                        ' gain-type text is positive, and 30/03/2018 otherwise.
                                        ' Val stops at the first non-numeric character, so text
                                        ' such as Long Term gives 0 and takes 30/03/2018.
                                        If UCase(item(intCapitalGainColCG).ToString).Contains("SHORT") Then
                                            drRow("col12") = "01/04/" & Left(strFinancialYear, 4)
                                        Else
                                            If Val(item(intCapitalGainColCG).ToString) > 0 Then
                                                drRow("col12") = "01/01/2018"

                                            Else
                                                drRow("col12") = "30/03/2018"
                                            End If
                                        End If
                                        ' item(23) is read only when the row has at least 24
                                        ' entries; otherwise col13 stays empty.
                                        If item.Length > 23 Then
                                            drRow("col13") = Val(item(23).ToString.Replace(",", ""))
                                        End If
                                        ' Rows in one of these sections get col14 = -1, which
                                        ' FillToIncomeHead passes through Val into ISSTTPaid. Rows
                                        ' in other sections leave col14 blank, which Val reads as
                                        ' 0.
                                        Select Case UCase(strSection)
                                            Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                                                drRow("col14") = -1
                                        End Select
                                        dtAIS.Rows.Add(drRow)
                                    End If


                                End If

                            Next
                        End If

                        ' In the sft section, the land element takes the description from item(2),
                        ' the amount from item(6) and the date from item(5).
                        If objelement.title = "Sale of land or building" Then
                            For Each item In objelement.l1.columnData

                                drRow = dtAIS.NewRow
                                drRow("AssesseeNo") = intAssesseeNo.ToString
                                drRow("AY") = strAY
                                drRow("HeadName") = "CG"
                                drRow("col1") = "Land"
                                drRow("col2") = item(2).ToString
                                drRow("col7") = Val(item(6).ToString.Replace(",", ""))
                                If IsDate(item(5).ToString) Then
                                    drRow("col9") = Format(CDate(item(5).ToString), "dd/MM/yyyy")
                                End If
                                dtAIS.Rows.Add(drRow)

                            Next
                        End If
                    Next


                ElseIf strKey = "demandAndRefund" Then

                    ' Only the subsection keyed refund is read. Each entry gives a Refund row with
                    ' col2 from item(0) trimmed, col3 from item(1), col4 from item(2), col5 from
                    ' the comma-free amount in item(3) and col6 from item(4). FillToIncomeHead
                    ' passes col6 to CDate, so a col6 that is not a date makes that step throw.
                    For Each obj In objsection.subSections
                        If obj.sectionKey = "refund" Then
                            For Each obje In obj.elements
                                For Each item In obje.columnData
                                    drRow = dtAIS.NewRow
                                    drRow("AssesseeNo") = intAssesseeNo.ToString
                                    drRow("HeadName") = "Refund"
                                    drRow("AY") = strAY.ToString
                                    drRow("col2") = Trim(item(0))
                                    drRow("col3") = item(1).ToString
                                    drRow("col4") = item(2).ToString
                                    drRow("col5") = Val(item(3).ToString.Replace(",", ""))
                                    drRow("col6") = item(4).ToString

                                    dtAIS.Rows.Add(drRow)


                                Next
                            Next
                        End If
                    Next
                End If
            Next

            ' UpdateDataSet runs only when at least one row was built, together with the SELECT
            ' that produced dtAIS.
            If dtAIS.Rows.Count > 0 Then
                Call UpdateDataSet(StrSql, dtAIS)
            End If

            ' True is returned even when no section produced a row, leaving no AISReport rows for
            ' this assessee and AY.
            Return True
        Catch ex As Exception
            ' Any exception raised after decryption arrives here, including a missing column index
            ' in an item. It is logged under the method's name and its message shown, and the
            ' function returns False.
            ClsError.LogException("ImportAISJsonData", ex)
            MessageBox.Show(ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Performs the same decrypt, check and flatten steps as ImportAISJsonData, but returns no
    ''' result and has no Try block, so exceptions reach the caller. Its section handling differs:
    ''' tdsTcs also accepts INTEREST elements and the sft section reads Dividend elements.
    ''' Securities rows skip the col6 ratio and choose the long-term purchase date from another
    ''' column.
    ''' </summary>
    Public Sub ImportSFTAISJsonData(ByVal strFileName As String)

        Dim jsonEncryptor As JsonEncrypter = New JsonEncrypter()

        Dim strPWD As String
        ' The password is built the same way: the lower-case PAN followed by the DOB text with
        ' slashes removed.
        strPWD = LCase(dtAssessee.Rows(0)("PAN").ToString) & Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        ' A decryption failure is not caught here and propagates straight to the caller.
        Dim strDecryptedJson = jsonEncryptor.GetDecryptedJsonData(strFileName, strPWD)
        Dim rootObject As BriteRex.API21.AISJson.Rootobject = New BriteRex.API21.AISJson.Rootobject()
        rootObject = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.AISJson.Rootobject)(strDecryptedJson)
        Dim drRow As DataRow
        Dim dblTemp As Double = 0
        Dim strDate As String = ""
        Dim strDeducterTAN As String = ""
        Dim i As Short
        Dim strSection As String = ""

        Dim blnMultipleEntry As Boolean = False
        Dim intTotParColCG As Short = 16

        ' An AY or PAN mismatch shows a message and leaves the sub before AISReport is touched.
        If rootObject.header.columnData(1) <> strAY Then
            Call ShowErrorMessage("You have selected AY : " & strAY & " but AIS Report json file of AY : " & rootObject.header.columnData(1).ToString & " ,so plasee select proper AY in software.")
            Exit Sub
        End If
        If rootObject.partA.columnData(0) <> dtAssessee.Rows(0)("PAN").ToString Then
            Call ShowErrorMessage("ASSESSEE PAN - " & dtAssessee.Rows(0)("PAN").ToString & " IS DIFFERENT WITH AIS FILE NAME AND PAN - " & rootObject.partA.columnData(2).ToString & " - " & rootObject.partA.columnData(0).ToString)
            Exit Sub
        End If
        ' Existing staged rows are deleted, and the empty SELECT result supplies the columns.
        ' StrSql still holds that SELECT when UpdateDataSet runs at the end.
        StrSql = "Delete from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Call RunSql(StrSql)

        StrSql = "Select * from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtAIS As DataTable = GetTable(StrSql)
        Dim intPANColSFT, intTotappColSFT, intISINColCG, intGrossSaleCG, intHOExpCG, intBuyBackGrossCG, intBuyBackTotAppCG, intAcqDateCG, intISINCodeCG, intTotNoSoldSharesCG, intSaleValueperShareCG, intCapitalGainColCG, intSFTISTTPaidCol As Short

        ' Sections are dispatched on sectionKey as in ImportAISJsonData; unknown keys are ignored.
        For Each objsection In rootObject.partB.sections
            Dim strKey As String = objsection.sectionKey

            If strKey = "tdsTcs" Then
                For Each objelement In objsection.elements
                    ' Salary rows are split into employer text and TAN at the same fixed offsets
                    ' from the end, for text longer than 15 characters.
                    If objelement.title = "Salary" Then
                        For Each item In objelement.l2.columnData
                            drRow = dtAIS.NewRow
                            drRow("AssesseeNo") = intAssesseeNo.ToString
                            drRow("AY") = strAY
                            drRow("HeadName") = "Sal"

                            If item(3).Length > 15 Then
                                drRow("col1") = Mid(item(3).ToString, 1, Len(item(3).ToString) - 12)
                                drRow("col2") = item(3).ToString.Substring(Len(item(3).ToString) - 11, 10)
                            Else

                                drRow("col1") = item(3).ToString
                            End If
                            drRow("col7") = item(5).Replace(",", "")
                            dtAIS.Rows.Add(drRow)
                        Next
                    End If
                    If objelement.title = "Rent received" Then
                        For Each item In objelement.l2.columnData
                            drRow = dtAIS.NewRow
                            drRow("AssesseeNo") = intAssesseeNo.ToString
                            drRow("AY") = strAY
                            drRow("HeadName") = "HP"
                            drRow("col1") = "RentReceived"
                            drRow("col7") = item(5).Replace(",", "")
                            dtAIS.Rows.Add(drRow)
                        Next
                    End If
                    ' Dividend elements inside tdsTcs read the date from item(2) and the amount
                    ' from item(3) of each l1 row. Every l1 row with a non-empty item(1) gives a
                    ' row for each l2 entry.
                    If objelement.title = "Dividend" Then
                        For Each item In objelement.l2.columnData
                            strDeducterTAN = ""
                            strDate = ""
                            dblTemp = 0
                            If item(3).ToString <> Nothing Then
                                strDeducterTAN = item(3).ToString
                            End If

                            i = 3
                            For Each itm1 In objelement.l1.columnData
                                If itm1(1).ToString <> Nothing Then

                                    If IsDate((itm1(2).ToString)) Then
                                        strDate = Format(CDate(itm1(2).ToString), "dd/MM/yyyy")
                                    End If
                                    If itm1(i).ToString <> Nothing Then
                                        dblTemp = Val(itm1(i).ToString.Replace(",", ""))

                                    End If
                                    drRow = dtAIS.NewRow
                                    drRow("AssesseeNo") = intAssesseeNo.ToString
                                    drRow("AY") = strAY
                                    drRow("HeadName") = "Div"
                                    drRow("col1") = strDeducterTAN
                                    drRow("col7") = dblTemp
                                    drRow("col3") = strDate
                                    dtAIS.Rows.Add(drRow)
                                End If
                            Next

                        Next
                    End If

                    If objelement.title = "Sale of land or building" Then
                        For Each item In objelement.l1.columnData
                            drRow = dtAIS.NewRow
                            drRow("AssesseeNo") = intAssesseeNo.ToString
                            drRow("AY") = strAY
                            drRow("HeadName") = "CG"
                            drRow("col1") = "Land"
                            drRow("col7") = Val(item(3).ToString.Replace(",", ""))
                            If IsDate(item(2).ToString) Then
                                drRow("col9") = Format(CDate(item(2).ToString), "dd/MM/yyyy")
                            End If
                            dtAIS.Rows.Add(drRow)
                        Next
                    End If
                    ' INTEREST-titled elements inside tdsTcs also produce OS rows, with the same
                    ' renaming and columns as in the sft section. A report listing interest in
                    ' both sections yields a row from each.
                    If UCase(objelement.title).StartsWith("INTEREST") Then
                        For Each item In objelement.l2.columnData
                            If item(0).ToString <> Nothing Then
                                drRow = dtAIS.NewRow
                                drRow("AssesseeNo") = intAssesseeNo.ToString
                                drRow("AY") = strAY
                                drRow("HeadName") = "OS"
                                Dim strCol1 As String = UCase(item(0).ToString)
                                Select Case strCol1
                                    Case "INTEREST FROM SAVINGS BANK"
                                        drRow("col1") = "Bank Saving A/c Interest"
                                    Case "INTEREST FROM DEPOSIT"
                                        drRow("col1") = "Bank FDR Interest"
                                    Case Else
                                        drRow("col1") = item(0).ToString
                                End Select

                                drRow("col2") = item(3).ToString
                                drRow("col7") = item(5).ToString.Replace(",", "")

                                dtAIS.Rows.Add(drRow)
                            End If
                        Next
                    End If
                Next

            ElseIf strKey = "paymentOfTaxes" Then
                For Each objelement In objsection.elements
                    For Each item In objelement.columnData
                        ' Only payments for strAY are kept, split into AdvTax and SATax by whether
                        ' item(2) mentions ADVANCE.
                        If strAY = Trim(item(0)) Then
                            drRow = dtAIS.NewRow
                            drRow("AssesseeNo") = intAssesseeNo.ToString
                            drRow("AY") = Trim(item(0))
                            drRow("HeadName") = IIf(UCase(item(2)).Contains("ADVANCE"), "AdvTax", "SATax")
                            drRow("col7") = Trim(item(7).Replace(",", ""))
                            drRow("col2") = Trim(item(9))
                            drRow("col3") = Trim(item(8))
                            drRow("col5") = Trim(item(10))
                            Dim strm As String = Trim(item(11))

                            dtAIS.Rows.Add(drRow)

                        End If
                    Next
                Next

            ElseIf strKey = "other-info" Then

                'GSTR1 Data in other-Info in AIS

                For Each objelement In objsection.elements
                    If objelement.title = "GST turnover" Then
                        For Each item In objelement.l1.columnData

                            ' GST turnover rows marked INACTIVE in item(5), or with zero turnover,
                            ' are dropped.
                            If UCase(item(5).ToString) <> "INACTIVE" Then
                                If Val(Trim(item(3).Replace(",", ""))) <> 0 Then
                                    drRow = dtAIS.NewRow
                                    drRow("AssesseeNo") = intAssesseeNo.ToString
                                    drRow("AY") = strAY
                                    drRow("HeadName") = "GSTT"
                                    drRow("col1") = "GSTTurnover"
                                    drRow("col2") = Trim(item(1))
                                    drRow("col3") = Trim(item(2))
                                    drRow("col7") = Trim(item(3).Replace(",", ""))
                                    drRow("col4") = Trim(item(4).Replace(",", ""))
                                    dtAIS.Rows.Add(drRow)
                                End If
                            End If
                        Next
                    End If
                Next

            ElseIf strKey = "sft" Then

                For Each objelement In objsection.elements
                    ' In the sft section, Dividend elements choose the amount column per l2 entry:
                    ' index 4 when item(1) is exactly SFT-18(Div), and 2 otherwise. The date comes
                    ' from item(1) of each l1 row, not item(2). Every l1 row with a non-empty
                    ' item(1) still produces a row for each l2 entry.
                    If objelement.title = "Dividend" Then
                        For Each item In objelement.l2.columnData
                            strDeducterTAN = ""
                            strDate = ""
                            dblTemp = 0
                            If item(3).ToString <> Nothing Then
                                strDeducterTAN = item(3).ToString
                            End If
                            If item(1).ToString = "SFT-18(Div)" Then
                                i = 4
                            Else
                                i = 2
                            End If
                            For Each itm1 In objelement.l1.columnData
                                If itm1(1).ToString <> Nothing Then
                                    If IsDate((itm1(1).ToString)) Then
                                        strDate = Format(CDate(itm1(1).ToString), "dd/MM/yyyy")
                                    End If
                                    If itm1(i).ToString <> Nothing Then
                                        dblTemp = Val(itm1(i).ToString.Replace(",", ""))
                                    End If
                                    drRow = dtAIS.NewRow
                                    drRow("AssesseeNo") = intAssesseeNo.ToString
                                    drRow("AY") = strAY
                                    drRow("HeadName") = "Div"
                                    drRow("col1") = strDeducterTAN
                                    drRow("col7") = dblTemp
                                    drRow("col3") = strDate
                                    dtAIS.Rows.Add(drRow)
                                End If
                            Next
                        Next
                    End If
                    If UCase(objelement.title).StartsWith("INTEREST") Then
                        For Each item In objelement.l2.columnData
                            If item(0).ToString <> Nothing Then
                                drRow = dtAIS.NewRow
                                drRow("AssesseeNo") = intAssesseeNo.ToString
                                drRow("AY") = strAY
                                drRow("HeadName") = "OS"
                                Dim strCol1 As String = UCase(item(0).ToString)
                                Select Case strCol1
                                    Case "INTEREST FROM SAVINGS BANK"
                                        drRow("col1") = "Bank Saving A/c Interest"
                                    Case "INTEREST FROM DEPOSIT"
                                        drRow("col1") = "Bank FDR Interest"
                                    Case Else
                                        drRow("col1") = item(0).ToString
                                End Select

                                drRow("col2") = item(3).ToString
                                drRow("col7") = item(5).ToString.Replace(",", "")

                                dtAIS.Rows.Add(drRow)
                            End If
                        Next
                    End If
                    ' Uses the same layout selection by security type as ImportAISJsonData. Equity
                    ' fund rows here test INACTIVE at index 16, so those items need at least 17
                    ' entries.
                    If objelement.title = "Sale of securities and units of mutual fund" Then
                        For Each item In objelement.l1.columnData
                            Select Case UCase(item(3).ToString)
                                Case "LISTED EQUITY SHARE"
                                    intPANColSFT = 3
                                    intTotappColSFT = 2
                                    intISINColCG = 2
                                    intGrossSaleCG = 7
                                    intHOExpCG = 8
                                    intBuyBackGrossCG = 11
                                    intBuyBackTotAppCG = 9
                                    intAcqDateCG = 1
                                    intISINCodeCG = 3
                                    intTotNoSoldSharesCG = 12
                                    intSaleValueperShareCG = 10
                                    intCapitalGainColCG = 6
                                    intSFTISTTPaidCol = 17
                                    strSection = "Listed Shares and Securities"
                                    intTotParColCG = 14
                                Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                    If Trim(item(5).ToString).StartsWith("AMC") Then 'AMC-Equity
                                        intPANColSFT = 3
                                        intTotappColSFT = 4
                                        intISINColCG = 4
                                        intGrossSaleCG = 8
                                        intHOExpCG = 9
                                        intBuyBackGrossCG = 13
                                        intBuyBackTotAppCG = 10
                                        intAcqDateCG = 2
                                        intISINCodeCG = 3
                                        intTotNoSoldSharesCG = 14
                                        intSaleValueperShareCG = 12
                                        intCapitalGainColCG = 7
                                    Else
                                        intPANColSFT = 3
                                        intTotappColSFT = 2
                                        intISINColCG = 2
                                        intGrossSaleCG = 7
                                        intHOExpCG = 8
                                        intBuyBackGrossCG = 11
                                        intBuyBackTotAppCG = 9
                                        intAcqDateCG = 1
                                        intISINCodeCG = 3
                                        intTotNoSoldSharesCG = 12
                                        intSaleValueperShareCG = 10
                                        intCapitalGainColCG = 6
                                    End If

                                    strSection = "Units of UTI or Equity Oriented Mutual Fund"
                                    intTotParColCG = 16
                                Case "OTHER UNITS"

                                    If IsDate((item(1).ToString)) Then
                                        intPANColSFT = 3
                                        intTotappColSFT = 2
                                        intISINColCG = 2
                                        intGrossSaleCG = 7
                                        intHOExpCG = 8
                                        intBuyBackGrossCG = 14
                                        intBuyBackTotAppCG = 9
                                        intSaleValueperShareCG = 10
                                        intAcqDateCG = 1
                                        intISINCodeCG = 3
                                        intTotNoSoldSharesCG = 13
                                        intCapitalGainColCG = 6
                                    Else
                                        intPANColSFT = 3
                                        intTotappColSFT = 4
                                        intISINColCG = 4
                                        intGrossSaleCG = 8
                                        intHOExpCG = 9
                                        intBuyBackGrossCG = 14
                                        intBuyBackTotAppCG = 10
                                        intSaleValueperShareCG = 12
                                        intAcqDateCG = 2
                                        intISINCodeCG = 3
                                        intCapitalGainColCG = 7
                                        intTotNoSoldSharesCG = 14
                                    End If
                                    blnMultipleEntry = True

                                    If UCase(item(intCapitalGainColCG).ToString).Contains("LONG") Then
                                        strSection = "LTCG @ 20% (Specify)"
                                        intTotParColCG = 14
                                    Else
                                        strSection = "STCG @ Applicable Rate (Specify)"
                                        intTotParColCG = 14
                                    End If

                                Case Else
                                    intPANColSFT = 0
                                    strSection = "Listed Shares and Securities"
                                    intTotParColCG = 16
                            End Select

                            If intPANColSFT <> 0 Then
                                blnMultipleEntry = False
                                If UCase(item(intTotParColCG).ToString) <> "INACTIVE" Then
                                    drRow = dtAIS.NewRow
                                    drRow("AssesseeNo") = intAssesseeNo.ToString
                                    drRow("AY") = strAY
                                    drRow("HeadName") = "CG"

                                    drRow("col1") = strSection
                                    drRow("col2") = item(intTotappColSFT).ToString
                                    If item(intISINColCG).ToString.Length > 15 Then
                                        drRow("col3") = item(intISINColCG).ToString.Substring(Len(item(intISINColCG).ToString) - 13, 12)
                                    End If

                                    ' Long-term rows copy col4 to col7 without the ratio step, so
                                    ' col6 keeps the raw BuyBackGross value; col7 is then
                                    ' overwritten with the BuyBackTotApp amount.
                                    If UCase(item(intCapitalGainColCG).ToString).Contains("LONG") And blnMultipleEntry = False Then
                                        drRow("col4") = Val(item(intGrossSaleCG).ToString.Replace(",", ""))
                                        drRow("col5") = Val(item(intHOExpCG).ToString.Replace(",", ""))
                                        drRow("col6") = Val(item(intBuyBackGrossCG).ToString.Replace(",", ""))
                                        drRow("col7") = Val(item(intTotNoSoldSharesCG).ToString.Replace(",", ""))
                                    End If

                                    drRow("col7") = Val(item(intBuyBackTotAppCG).ToString.Replace(",", "")) 'amount
                                    If Val(drRow("col8").ToString) > 0 And Val(drRow("col4").ToString) > 0 And Val(drRow("col5").ToString) > 0 Then
                                        If ((Val(drRow("col4").ToString) * Val(drRow("col5").ToString)) < Val(drRow("col8").ToString)) Then
                                            drRow("col5") = Math.Round(Val(drRow("col7").ToString) / Val(drRow("col4").ToString), 2)
                                        ElseIf ((Val(drRow("col8").ToString) < (Val(drRow("col4").ToString) * Val(drRow("col5").ToString)))) Then
                                            drRow("col10") = Math.Round(Val(drRow("col4").ToString) * Val(drRow("col5").ToString)) - Val(drRow("col7").ToString)

                                        End If
                                    End If
                                    If IsDate(item(intAcqDateCG).ToString) Then
                                        drRow("col9") = Format(CDate(item(intAcqDateCG).ToString), "dd/MM/yyyy")
                                    Else
                                        ShowErrorMessage("")
                                    End If
                                    drRow("col11") = Val(item(intSaleValueperShareCG).ToString.Replace(",", ""))
                                    drRow("col15") = Trim(item(intCapitalGainColCG).ToString)
                                    If UCase(item(intCapitalGainColCG).ToString).Contains("SHORT") Then
                                        drRow("col12") = "01/04/" & Left(strFinancialYear, 4)
                                    Else
                                        ' Here the long-term purchase date depends on Val of the
                                        ' BuyBackGross column: a positive value gives 01/01/2018,
                                        ' and zero or blank gives 30/03/2018.
                                        If Val(item(intBuyBackGrossCG).ToString) > 0 Then
                                            drRow("col12") = "01/01/2018"

                                        Else
                                            drRow("col12") = "30/03/2018"
                                        End If
                                    End If
                                    If item.Length > 23 Then
                                        drRow("col13") = Val(item(23).ToString.Replace(",", ""))
                                    End If
                                    Select Case UCase(strSection)
                                        Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                                            drRow("col14") = -1
                                    End Select
                                    dtAIS.Rows.Add(drRow)
                                End If


                            End If

                        Next
                    End If

                    ' Land rows take the description from item(2), the amount from item(6) and the
                    ' date from item(5).
                    If objelement.title = "Sale of land or building" Then
                        For Each item In objelement.l1.columnData

                            drRow = dtAIS.NewRow
                            drRow("AssesseeNo") = intAssesseeNo.ToString
                            drRow("AY") = strAY
                            drRow("HeadName") = "CG"
                            drRow("col1") = "Land"
                            drRow("col2") = item(2).ToString
                            drRow("col7") = Val(item(6).ToString.Replace(",", ""))
                            If IsDate(item(5).ToString) Then
                                drRow("col9") = Format(CDate(item(5).ToString), "dd/MM/yyyy")
                            End If
                            dtAIS.Rows.Add(drRow)

                        Next
                    End If
                Next


            ElseIf strKey = "demandAndRefund" Then

                ' Refund entries become Refund rows with the same column mapping as the Boolean
                ' import.
                For Each obj In objsection.subSections
                    If obj.sectionKey = "refund" Then
                        For Each obje In obj.elements
                            For Each item In obje.columnData
                                drRow = dtAIS.NewRow
                                drRow("AssesseeNo") = intAssesseeNo.ToString
                                drRow("HeadName") = "Refund"
                                drRow("AY") = strAY.ToString
                                drRow("col2") = Trim(item(0))
                                drRow("col3") = item(1).ToString
                                drRow("col4") = item(2).ToString
                                drRow("col5") = Val(item(3).ToString.Replace(",", ""))
                                drRow("col6") = item(4).ToString

                                dtAIS.Rows.Add(drRow)


                            Next
                        Next
                    End If
                Next
            End If
        Next

        ' Rows are saved only when some were built; an AY and PAN match with nothing recognised
        ' leaves AISReport empty for this AY.
        If dtAIS.Rows.Count > 0 Then
            Call UpdateDataSet(StrSql, dtAIS)
        End If


    End Sub

    ''' <summary>
    ''' Copies staged rows from dtAIS into the income-head tables named in strbuilder. Each head
    ''' token found (sal, HP, OS, Div, CG, AdvTax, GSTT) clears that head's existing rows for the
    ''' assessee and strAY and writes new ones. Refund rows are sent to the refund register whatever
    ''' strbuilder holds. An empty dtAIS does nothing.
    ''' </summary>
    Public Sub FillToIncomeHead(ByVal dtAIS As DataTable, ByVal strbuilder As System.Text.StringBuilder)

        If dtAIS.Rows.Count > 0 Then
            Dim drAIS() As DataRow

            ' With an empty builder, no head is copied, but the Refund step below still runs.
            ' Tokens are found with String.Contains, which is case-sensitive, so the salary token
            ' must be lower-case sal.
            If strbuilder.Length > 0 Then
                ' i is shared across heads. Sal leaves it at its row count; OS resets it and
                ' leaves it at twice its row count. The Div branch uses whatever value remains as
                ' its summary row's SrNo.
                Dim i As Short = 0
                'Salary
                If strbuilder.ToString.Contains("sal") Then
                    ' DataTable.Select compares strings case-insensitively unless the table's
                    ' CaseSensitive is set, so HeadName='sal' matches the Sal rows written at
                    ' import.
                    drAIS = dtAIS.Select("HeadName='sal'")
                    If drAIS.Length > 0 Then
                        ' SalaryForm16 is cleared only when at least one Sal row exists.
                        StrSql = "Delete from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                        Call RunSql(StrSql)
                        StrSql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                        Dim dtSalaryForm16 As DataTable = GetTable(StrSql)
                        Dim drform16 As DataRow
                        For Each drr As DataRow In drAIS
                            drform16 = dtSalaryForm16.NewRow
                            drform16("AssesseeNo") = intAssesseeNo.ToString
                            drform16("AY") = strAY
                            drform16("EmployerName") = drr("col1")

                            Dim lngID As Long = 0
                            ' EmployerId is looked up in EmployerDetails by the TAN in col2, with
                            ' single quotes doubled for the SQL literal. An empty col2 leaves it
                            ' 0, and Val turns non-numeric returned text into 0.
                            If drr("col2").ToString <> "" Then
                                Dim strEmpSql As String = "select Empid from EmployerDetails where TAN='" & drr("col2").ToString.Replace("'", "''") & "'"
                                lngID = CLng(Val(GetSqlvalue(strEmpSql, Nothing).ToString))

                            End If
                            drform16("EmployerId") = lngID

                            drform16("SalaryProvision") = drr("col7")
                            drform16("SalFromForm16") = "Yes"
                            ' SrNo runs 1, 2, 3 in the order Select returned the rows.
                            drform16("SrNo") = (i + 1).ToString
                            i = i + 1
                            dtSalaryForm16.Rows.Add(drform16)
                        Next

                        ' The employer lookup used strEmpSql, so StrSql still holds the
                        ' SalaryForm16 SELECT when UpdateDataSet is called.
                        Call UpdateDataSet(StrSql, dtSalaryForm16)
                    End If
                End If

                'HP
                If strbuilder.ToString.Contains("HP") Then
                    ' HPStandard rows are deleted before the code checks for HP rows, so an HP
                    ' token with no HP rows empties the table for this AY. Each HP entry gives a
                    ' row holding only AY, AssesseeNo and RentReceived.
                    drAIS = dtAIS.Select("HeadName='HP'")
                    StrSql = "Delete from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    Call RunSql(StrSql)
                    StrSql = "select * from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'  order by SrNo"
                    Dim dtHpStandard As DataTable = GetTable(StrSql)
                    Dim drHpStandard As DataRow

                    For Each dr As DataRow In drAIS
                        drHpStandard = dtHpStandard.NewRow
                        drHpStandard("AY") = strAY
                        drHpStandard("AssesseeNo") = intAssesseeNo
                        drHpStandard("RentReceived") = dr("Col7").ToString

                        dtHpStandard.Rows.Add(drHpStandard)
                    Next
                    Call UpdateDataSet(StrSql, dtHpStandard)
                End If

                'OS
                If strbuilder.ToString.Contains("OS") Then
                    ' The delete removes only MinorNo 0 entries whose source name is Bank FDR
                    ' Interest, Dividend or Bank Saving A/c Interest; other sources stay. Rows are
                    ' then inserted one at a time with parameters, through SQL Server or MySQL
                    ' depending on blnIsMySql.
                    drAIS = dtAIS.Select("HeadName='OS'")
                    If drAIS.Length > 0 Then
                        StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo=0 and strOthIncomeSource in ('Bank FDR Interest','Dividend','Bank Saving A/c Interest')"
                        Call RunSql(StrSql)
                        i = 0
                        For Each drr As DataRow In drAIS
                            ' i rises before the insert, the SrNo parameter adds 1, and i rises
                            ' again afterwards. Three rows therefore get SrNo 2, 4 and 6, and i
                            ' ends at 6.
                            i = i + 1
                            If Not blnIsMySql Then
                                StrSql = "insert into OthIncome (AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncExpensesDesc,OthIncTaxable,OthIncOthInfo,SrNo) values(@AssesseeNo,@AY,@MinorNo,@OthIncomeSource,@strOthIncomeSource,@OthIncome,@OthIncExpenses,@OthIncExpensesDesc,@OthIncTaxable,@OthIncOthInfo,@SrNo)"
                                ' The shared SQL Server connection is opened if it is not already
                                ' open, and it stays open afterwards.
                                If cnTPIT.State = ConnectionState.Open Then
                                Else
                                    cnTPIT.Open()
                                End If

                                Dim cmd As SqlCommand = New SqlCommand(StrSql, cnTPIT)
                                cmd.CommandText = StrSql
                                cmd.CommandType = CommandType.Text
                                cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                                cmd.Parameters.AddWithValue("AY", strAY.ToString)
                                cmd.Parameters.AddWithValue("MinorNo", 0)
                                cmd.Parameters.AddWithValue("OthIncomeSource", 0)
                                ' OthIncomeSource is always 0, and the source name goes in
                                ' strOthIncomeSource. OthIncome and OthIncTaxable both take
                                ' Val(col7), and OthIncOthInfo keeps col2 up to its first
                                ' parenthesis.
                                cmd.Parameters.AddWithValue("strOthIncomeSource", drr("col1").ToString)
                                cmd.Parameters.AddWithValue("OthIncome", Val(drr("col7").ToString))
                                cmd.Parameters.AddWithValue("OthIncExpenses", 0)
                                cmd.Parameters.AddWithValue("OthIncExpensesDesc", "")
                                cmd.Parameters.AddWithValue("OthIncTaxable", Val(Val(drr("col7").ToString)))
                                cmd.Parameters.AddWithValue("OthIncOthInfo", drr("col2").ToString.Split("("c)(0))
                                cmd.Parameters.AddWithValue("SrNo", (i + 1).ToString)
                                cmd.ExecuteNonQuery()
                            Else
                                StrSql = "insert into OthIncome (AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncExpensesDesc,OthIncTaxable,OthIncOthInfo,SrNo) values(@AssesseeNo,@AY,@MinorNo,@OthIncomeSource,@strOthIncomeSource,@OthIncome,@OthIncExpenses,@OthIncExpensesDesc,@OthIncTaxable,@OthIncOthInfo,@SrNo)"
                                ' The MySQL path opens cnTPITMysql when needed and binds the same
                                ' parameters as the SQL Server path.
                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If

                                Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                                cmd.CommandText = StrSql
                                cmd.CommandType = CommandType.Text
                                cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                                cmd.Parameters.AddWithValue("AY", strAY.ToString)
                                cmd.Parameters.AddWithValue("MinorNo", 0)
                                cmd.Parameters.AddWithValue("OthIncomeSource", 0)
                                cmd.Parameters.AddWithValue("strOthIncomeSource", drr("col1").ToString)
                                cmd.Parameters.AddWithValue("OthIncome", Val(drr("col7").ToString))
                                cmd.Parameters.AddWithValue("OthIncExpenses", 0)
                                cmd.Parameters.AddWithValue("OthIncExpensesDesc", "")
                                cmd.Parameters.AddWithValue("OthIncTaxable", Val(Val(drr("col7").ToString)))
                                cmd.Parameters.AddWithValue("OthIncOthInfo", drr("col2").ToString.Split("("c)(0))
                                cmd.Parameters.AddWithValue("SrNo", (i + 1).ToString)
                                cmd.ExecuteNonQuery()
                            End If
                            i = i + 1
                        Next
                    End If
                End If

                ' Replaces the DIV10(34) dividend detail rows for MinorNo 0 with one row per Div
                ' entry, then inserts one OthIncome row named Dividend holding their total.
                ' Earlier Dividend rows in OthIncome are removed only by the OS branch's delete,
                ' which runs only when OS rows exist.
                If strbuilder.ToString.Contains("Div") Then
                    drAIS = dtAIS.Select("HeadName='Div'")
                    If drAIS.Length > 0 Then
                        StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                        Call RunSql(StrSql)
                        StrSql = "Select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                        Dim dtDivIncome As DataTable = GetTable(StrSql)
                        Dim drDividedD As DataRow
                        Dim dbTot As Double = 0
                        For Each dr In drAIS
                            drDividedD = dtDivIncome.NewRow
                            drDividedD("AssesseeNo") = intAssesseeNo.ToString
                            drDividedD("AY") = strAY
                            ' DividentFrom keeps col1 up to its first parenthesis, and RowNo is 0
                            ' for every row.
                            drDividedD("DividentFrom") = dr("col1").ToString.Split("("c)(0)
                            drDividedD("DividentInc") = dr("col7").ToString
                            drDividedD("DividentDate") = dr("col3").ToString
                            drDividedD("MinorNo") = 0
                            drDividedD("DivDesc") = "DIV10(34)"
                            drDividedD("RowNo") = 0
                            dtDivIncome.Rows.Add(drDividedD)
                            ' dbTot sums Val(col7), so entries of 1500 and 2000 give 3500.
                            dbTot = dbTot + Val(dr("col7").ToString)
                        Next
                        Call UpdateDataSet(StrSql, dtDivIncome)
                        ' The total is written into the SQL text as a number. SrNo takes whatever
                        ' i holds: twice the OS row count if that branch ran, otherwise the Sal
                        ' row count if that branch ran, otherwise 0.
                        StrSql = "Insert into OthIncome(AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncExpensesDesc,OthIncTaxable,OthIncOthInfo,SrNo) values(" & intAssesseeNo.ToString & ",'" & strAY.ToString & "',0,0,'Dividend'," & dbTot.ToString & ",0,''," & dbTot.ToString & ",''," & i.ToString & ")"
                        Call RunSql(StrSql)
                    End If

                End If
                'CG
                If strbuilder.ToString.Contains("CG") Then
                    ' Deletes all capitalGain rows for the assessee and AY, then writes one per CG
                    ' row. The mapping is col1 to AssetType, col2 to AssetDesc, col3 to ISINCode,
                    ' col4 to NoofShare, col5 to SalePricePerShare and col6 to FMVPerShare. It
                    ' continues with col7 to SalePrice, col9 to SaleDate, col11 to PurchasePrice,
                    ' col12 to PurchaseDate and col14 to ISSTTPaid.
                    drAIS = dtAIS.Select("HeadName='CG'")
                    If drAIS.Length > 0 Then
                        StrSql = "Delete from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                        Call RunSql(StrSql)

                        StrSql = "Select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                        Dim dtCapital As DataTable = GetTable(StrSql)
                        Dim drCapital As DataRow
                        i = 0
                        For Each dr In drAIS
                            drCapital = dtCapital.NewRow
                            drCapital("AY") = strAY
                            drCapital("AssesseeNo") = intAssesseeNo
                            drCapital("AssetType") = dr("col1").ToString
                            drCapital("AssetDesc") = dr("col2").ToString
                            drCapital("ValuationForStamp") = 0
                            ' Val reads the -1 written for listed sections and reads blank as 0.
                            drCapital("ISSTTPaid") = Val(dr("col14").ToString)
                            drCapital("ISINCode") = dr("col3").ToString
                            drCapital("NoofShare") = Val(dr("col4").ToString)
                            drCapital("SalePricePerShare") = Val(dr("col5").ToString)
                            drCapital("FMVPerShare") = Val(dr("col6").ToString)
                            drCapital("SalePrice") = Val(dr("col7").ToString)
                            drCapital("SaleDate") = dr("col9").ToString
                            drCapital("PurchasePrice") = Val(dr("col11").ToString)
                            drCapital("PurchaseDate") = dr("col12").ToString
                            ' Computed and optional amounts start at zero, and IndexCastRate
                            ' starts as empty text. RowID numbers the rows from 0.
                            drCapital("AdvMoneyRet") = 0
                            drCapital("TransferExpences") = 0
                            drCapital("IndexCast") = 0
                            drCapital("TotalImprovement") = 0
                            drCapital("CapitalGain") = 0
                            drCapital("ShareOfAsset") = 0
                            drCapital("CapitalGainShares") = 0

                            drCapital("TotalInvestment") = 0
                            drCapital("TotalLTCG") = 0
                            drCapital("TotalSTCG") = 0
                            drCapital("TaxRate") = 0
                            drCapital("IndexCastRate") = ""
                            drCapital("DTAAAmount") = 0
                            drCapital("FMV") = 0
                            drCapital("COA") = 0
                            drCapital("RowID") = i.ToString
                            i = i + 1
                            dtCapital.Rows.Add(drCapital)
                        Next
                        Call UpdateDataSet(StrSql, dtCapital)
                    End If
                End If
                'AdvTax
                If strbuilder.ToString.Contains("AdvTax") Then
                    ' Only AdvTax rows are copied here; SATax rows in dtAIS are not used by this
                    ' method.
                    drAIS = dtAIS.Select("HeadName='AdvTax'")
                    If drAIS.Length > 0 Then
                        StrSql = "Delete from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                        Call RunSql(StrSql)

                        StrSql = "Select * from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                        Dim drAdvTax As DataTable = GetTable(StrSql)
                        Dim drAdv As DataRow

                        For Each dr In drAIS
                            drAdv = drAdvTax.NewRow
                            drAdv("AY") = strAY
                            drAdv("AssesseeNo") = intAssesseeNo
                            ' InstallmentNo comes from GetInstallemtNo applied to the challan date
                            ' in col2. It is left unset when col2 does not parse as a date.
                            If IsDate(dr("col2").ToString) Then
                                drAdv("InstallmentNo") = GetInstallemtNo(CDate(dr("col2").ToString))
                            End If

                            Dim strBank As String = ""
                            ' The bank name is looked up in DicBank_BSR by the first three
                            ' characters of the BSR code in col3, and only when col3 is longer
                            ' than three characters. An unknown prefix leaves it empty.
                            If dr("col3").Length > 3 Then
                                If DicBank_BSR.ContainsKey(dr("col3").Substring(0, 3)) Then
                                    strBank = DicBank_BSR(dr("col3").Substring(0, 3))
                                End If
                            End If
                            drAdv("BankBranchName") = strBank
                            drAdv("ChallanDate") = dr("col2").ToString
                            drAdv("BSRCode") = dr("col3").ToString
                            ' ChallanNo and ChallanAmount pass through Val, so blank or
                            ' non-numeric text becomes 0.
                            drAdv("ChallanNo") = Val(dr("col5").ToString)
                            drAdv("ChallanAmount") = Val(dr("col7").ToString)
                            drAdvTax.Rows.Add(drAdv)
                        Next
                        Call UpdateDataSet(StrSql, drAdvTax)
                    End If
                End If
                'GSTT
                If strbuilder.ToString.Contains("GSTT") Then
                    drAIS = dtAIS.Select("HeadName='GSTT'")
                    If drAIS.Length > 0 Then
                        ' GSTDetails is cleared only when GSTT rows exist, then refilled with
                        ' RowNo counting from 0.
                        StrSql = "Delete from GSTDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                        Call RunSql(StrSql)

                        StrSql = "Select * from GSTDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                        Dim drGST As DataTable = GetTable(StrSql)
                        Dim drGstDetls As DataRow
                        i = 0
                        For Each dr In drAIS
                            drGstDetls = drGST.NewRow
                            drGstDetls("AY") = strAY
                            drGstDetls("AssesseeNo") = intAssesseeNo
                            drGstDetls("GSTINNo") = dr("col2").ToString
                            drGstDetls("GSTAmt") = Val(dr("col7").ToString)
                            drGstDetls("TaxableTurnover") = Val(dr("col4").ToString)
                            drGstDetls("ReturnPeriod") = dr("col3").ToString
                            drGstDetls("RowNo") = i.ToString
                            i = i + 1
                            drGST.Rows.Add(drGstDetls)
                        Next
                        Call UpdateDataSet(StrSql, drGST)
                    End If


                End If
            End If
            ' Runs whenever dtAIS has rows, regardless of strbuilder. Each Refund row calls
            ' FillTaxRefundRegister with col2, the amount from col5, 0, col6 reformatted as
            ' dd/MM/yyyy, and col3. CDate throws when col6 is not a date, stopping the loop at
            ' that row.
            drAIS = dtAIS.Select("HeadName='Refund'")
            If drAIS.Length > 0 Then
                Dim cls26AS As New cls26AStoIncHead
                For Each dr In drAIS
                    cls26AS.FillTaxRefundRegister(dr("col2").ToString, Val(dr("col5").ToString), 0, Format(CDate(dr("col6").ToString), "dd/MM/yyyy"), dr("col3").ToString)
                Next
            End If
        End If

    End Sub


End Class
