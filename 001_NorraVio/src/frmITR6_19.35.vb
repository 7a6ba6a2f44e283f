' Writes capital-gain data as XML by copying values from the form's grids, DataTables and text
' boxes into a writer supplied by the caller. Apart from rounding a few figures, it does no
' arithmetic: every amount, total and balance is read as already held on the form. It first writes
' ScheduleCG, holding short-term gains, long-term gains, deduction claims, current-year loss
' set-off and per-period accruals in that order. It then closes ScheduleCG and writes Schedule112A
' and Schedule115AD as siblings whenever their grids hold rows. Start and end calls are balanced,
' so the caller needs an open parent element and gets the writer back at that depth.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits Form

    ''' <summary>
    ''' The writer is passed ByRef but never reassigned, so the caller sees only the content
    ''' appended to it. STRVAR is joined unchanged in front of every local name, including the
    ''' detail and total elements, so any separator the caller wants must already be inside it.
    ''' Integer loop variable i is reused for grid columns, grid rows and table rows throughout the
    ''' method.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ''''''''CAP GAIN DTLS'''''''''''
        textWriter.WriteStartElement(STRVAR & "ScheduleCG")
        '''''''''Short Term CapGain""""""""""""""""""""
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGain")
        'STCG Land
        Dim i As Integer
        ' Rindex is the single column read from sprSTCG_Sheet1 and sprLTCG_Sheet1. Cells takes
        ' (row, column), so Cells(5, Rindex) means row 5 of column 4. The land grids differ: they
        ' use one column per property and are walked with i.
        Dim Rindex As Short = 4
        ' The land wrapper opens only when row 4 or row 9 of column 4, the first property column,
        ' parses to a non-zero number. Val turns blank or non-numeric cells into 0, so an
        ' untouched grid writes no SaleofLandBuild element at all.
        If Val(sprSTCGLand_Sheet1.Cells(4, 4).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(9, 4).Value) <> 0 Then
            textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
            ' Each column from 4 to ColumnCount - 1 describes one property, with rows 2 to 12
            ' holding its figures; row 5 is never read. Every column that passes the next test
            ' becomes one SaleofLandBuildDtls entry, in column order.
            For i = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
                If sprSTCGLand_Sheet1.Cells(4, i).Value <> 0 Or sprSTCGLand_Sheet1.Cells(9, i).Value <> 0 Then
                    textWriter.WriteStartElement(STRVAR & "SaleofLandBuildDtls")
                    ' Amounts pass through Val, which keeps only the leading numeric part of its
                    ' input. A value held as the string "1,500" gives 1 because Val stops at the
                    ' comma, and an empty cell gives 0.
                    textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCGLand_Sheet1.Cells(2, i).Value))
                    textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCGLand_Sheet1.Cells(3, i).Value))
                    textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCGLand_Sheet1.Cells(4, i).Value))
                    textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCGLand_Sheet1.Cells(6, i).Value))
                    textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCGLand_Sheet1.Cells(7, i).Value))
                    textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCGLand_Sheet1.Cells(8, i).Value))
                    textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCGLand_Sheet1.Cells(9, i).Value))
                    textWriter.WriteElementString(STRVAR & "Balance", Val(sprSTCGLand_Sheet1.Cells(10, i).Value))
                    ' This wrapper is opened for every property that is written. It therefore
                    ' always holds at least ExemptionGrandTotal, even when no detail rows match.
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                    ' Detail rows are listed only when the row 11 total is positive; a zero or
                    ' negative total writes just the grand total. The long-term land block tests
                    ' for non-zero instead.
                    If Val(sprSTCGLand_Sheet1.Cells(11, i).Value) > 0 Then
                        ' The inner loop uses its own Short variable J, so i still holds the
                        ' property column while the deduction table is scanned.
                        For J As Short = 0 To dtSTCG_LandDed.Rows.Count - 1
                            ' dtSTCG_LandDed keeps the deduction rows of all properties together.
                            ' Col1 carries the 1-based property number, and column i maps to
                            ' number i - 3: column 4 matches Col1 = 1 and column 6 matches Col1 =
                            ' 3. The whole table is rescanned for each property.
                            If Val(dtSTCG_LandDed.Rows(J).Item("Col1").ToString) = i - 3 Then
                                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                                ' The section code is copied as text, while the Col3 amount goes
                                ' through Val, so a blank amount is written as 0.
                                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtSTCG_LandDed.Rows(J).Item("Col2").ToString)
                                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtSTCG_LandDed.Rows(J).Item("Col3").ToString))
                                textWriter.WriteEndElement()
                            End If
                        Next
                    End If
                    ' The grand total is read from row 11 of the grid, not added up from the
                    ' detail entries written above. It sits after those entries inside the same
                    ' wrapper.
                    textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCGLand_Sheet1.Cells(11, i).Value)) 'Exemption US54'
                    textWriter.WriteEndElement()
                    ' This is written after the exemption wrapper closes, so CapgainonAssets from
                    ' row 12 is a child of SaleofLandBuildDtls, not of ExemptionOrDednUs54.
                    textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCGLand_Sheet1.Cells(12, i).Value))
                    ' The buyer wrapper opens whenever dtSTCG_Land has any rows at all, even if
                    ' none belong to this column. A property can therefore get a TrnsfImmblPrprty
                    ' element with no details.
                    If dtSTCG_Land.Rows.Count > 0 Then
                        textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprty")
                        ' Buyer rows are matched like the deduction rows: Col1 is the property
                        ' number, compared with i - 3. A property with two matching rows gets two
                        ' TrnsfImmblPrprtyDtls entries, in table order.
                        For j As Short = 0 To dtSTCG_Land.Rows.Count - 1
                            If Val(dtSTCG_Land.Rows(j).Item("Col1").ToString) = i - 3 Then
                                textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprtyDtls")
                                textWriter.WriteElementString(STRVAR & "NameOfBuyer", dtSTCG_Land.Rows(j).Item("Col2").ToString)
                                ' PANofBuyer is written only when the text is exactly 10
                                ' characters long. Any other length, a blank included, leaves the
                                ' element out rather than writing it empty.
                                If Len(dtSTCG_Land.Rows(j).Item("Col3").ToString) = 10 Then
                                    textWriter.WriteElementString(STRVAR & "PANofBuyer", dtSTCG_Land.Rows(j).Item("Col3").ToString)
                                End If
                                ' Share and amount are parsed with Val, while buyer name, address
                                ' and pin code are copied as raw text. The writer escapes markup
                                ' characters in text, so an ampersand in an address comes out as
                                ' &amp;.
                                textWriter.WriteElementString(STRVAR & "PercentageShare", Val(dtSTCG_Land.Rows(j).Item("Col4").ToString))
                                textWriter.WriteElementString(STRVAR & "Amount", Val(dtSTCG_Land.Rows(j).Item("Col5").ToString))
                                textWriter.WriteElementString(STRVAR & "AddressOfProperty", dtSTCG_Land.Rows(j).Item("Col6").ToString)
                                textWriter.WriteElementString(STRVAR & "PinCode", dtSTCG_Land.Rows(j).Item("Col7").ToString)
                                textWriter.WriteEndElement()
                            End If
                        Next
                        ' Closes TrnsfImmblPrprty inside the current property entry, before the
                        ' entry itself is closed just below.
                        textWriter.WriteEndElement()
                    End If
                    ' Closes this column's SaleofLandBuildDtls. The wrapper opened before the loop
                    ' stays open until every column has been visited.
                    textWriter.WriteEndElement()
                End If
            Next
            ' Ends SaleofLandBuild. This runs only inside the same condition that opened it, which
            ' keeps the start and end calls balanced.
            textWriter.WriteEndElement()
        End If

        'SLUMP SALE StCG
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInStcg")
        ' The slump-sale block is written unconditionally from rows 1 to 3, so it appears with
        ' zeros when those cells are empty.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(1, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(2, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(3, Rindex).Value))
        textWriter.WriteEndElement()

        'Equity MF on STT
        textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
        ' MFSectionCode depends on the trimmed text of row 4. Text starting with 111A gives 1A,
        ' text starting with 115AD gives 5AD1biip, and anything else, blank included, falls to 1A.
        ' StartsWith is case-sensitive, so a lower-case prefix also falls to the default.
        If Trim(sprSTCG_Sheet1.Cells(4, Rindex).Text).StartsWith("111A") Then
            textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
        ElseIf Trim(sprSTCG_Sheet1.Cells(4, Rindex).Text).StartsWith("115AD") Then
            textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
        Else
            textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A") 'Default'
        End If
        ' EquityMFonSTTDtls nests inside EquityMFonSTT, and DeductSec48 nests inside the details.
        ' The two closes after CapgainonAssets end first the details and then the outer element.
        textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(5, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        ' DeductSec48 takes rows 7 to 10; row 6 is not read. Row 10 is written as TotalDedn as it
        ' stands, without being compared with rows 7 to 9.
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(7, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(8, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(9, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(10, Rindex).Value))
        textWriter.WriteEndElement()
        ' Balance, loss and gain come from rows 11 to 13 in that order, all as children of
        ' EquityMFonSTTDtls.
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(11, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(12, Rindex).Value)) 'loss 94 of 7 '
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(13, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        'NRI Sec 115AC(1)
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        ' Rows 15 and 16 go into NRITransacSec48Dtl as two plain amounts with no nested structure.
        ' Row 14 is not read.
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(15, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(16, Rindex).Value))
        textWriter.WriteEndElement()

        ''''' NRI Sec 115AD'
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        ' The 115AD block covers rows 19 to 31: four consideration figures, a full-consideration
        ' total, four DeductSec48 rows after skipping row 24, and then balance, loss and gain. The
        ' other-assets block below follows the same layout 15 rows lower, from row 34.
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(19, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(20, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(21, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(22, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(23, Rindex).Value))
        ' This DeductSec48 is a separate element from the one in the equity block, opened and
        ' closed within NRISecur115AD.
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(25, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(26, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(27, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(28, Rindex).Value))
        textWriter.WriteEndElement()
        ' Rows 29 to 31 follow the deduction group and close out NRISecur115AD with balance, loss
        ' and gain.
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(29, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(30, Rindex).Value)) 'loss 94 of 7 '
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(31, Rindex).Value))
        textWriter.WriteEndElement()
        'sale on other assets
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        ' Rows 34 to 38 mirror rows 19 to 23 of the 115AD block, and row 39 is skipped just as row
        ' 24 was.
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(34, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(35, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(36, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(37, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(38, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(40, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(41, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(42, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(43, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(44, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(45, Rindex).Value)) 'loss 94 of 7 '
        ' SaleOnOtherAssets adds two things not found in the 115AD block before its
        ' CapgainonAssets from row 48: DeemedSTCGDeprAsset from row 46 and an exemption list.
        textWriter.WriteElementString(STRVAR & "DeemedSTCGDeprAsset", Val(sprSTCG_Sheet1.Cells(46, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Every row of dtSTCG_6FDed is written, with no property-number filter and no test of the
        ' row 47 total. In this table Col1 is the section code and Col2 the amount, one column
        ' earlier than in the land deduction table.
        For i = 0 To dtSTCG_6FDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtSTCG_6FDed.Rows(i).Item("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtSTCG_6FDed.Rows(i).Item("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        ' Row 47 supplies the grand total. When the table is empty it still appears, so the
        ' wrapper is never empty.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(47, Rindex).Value)) 'Exemption US54'
        textWriter.WriteEndElement()
        ' Written after the exemption wrapper closes, so the row 48 gain is a child of
        ' SaleOnOtherAssets. The close that follows ends SaleOnOtherAssets.
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(48, Rindex).Value))
        textWriter.WriteEndElement()

        ' Row 49 text is matched in full: Yes writes Y, No writes N, and any other value, a blank
        ' included, writes X. An element is therefore always written.
        Select Case sprSTCG_Sheet1.Cells(49, Rindex).Text 'STcg 50 b'
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select
        ' UnutilizedCg appears only when dtSTCG_DeemedCG has rows. Each row becomes one
        ' UnutilizedCgPrvYrDtls entry with col1 to col5 mapped in order, and only col4 and col5 go
        ' through Val.
        If dtSTCG_DeemedCG.Rows.Count > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For i = 0 To dtSTCG_DeemedCG.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", dtSTCG_DeemedCG.Rows(i).Item("col1").ToString)
                ' Only the section column is trimmed; the two year columns are copied exactly as
                ' stored.
                textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(dtSTCG_DeemedCG.Rows(i).Item("col2").ToString))
                textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", dtSTCG_DeemedCG.Rows(i).Item("col3").ToString)
                textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(dtSTCG_DeemedCG.Rows(i).Item("col4").ToString))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(dtSTCG_DeemedCG.Rows(i).Item("col5").ToString))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' Rows 51 to 56 are copied straight through as direct children of ShortTermCapGain; row 50
        ' is not read.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(51, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(52, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG", Val(sprSTCG_Sheet1.Cells(53, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG15Per", Val(sprSTCG_Sheet1.Cells(54, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG30Per", Val(sprSTCG_Sheet1.Cells(55, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCGAppRate", Val(sprSTCG_Sheet1.Cells(56, Rindex).Value))
        ' The treaty wrapper is written only when the grid reports filled rows. The loop then
        ' reads rows 0 to NonEmptyRowCount - 1, ten columns each.
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For i = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                ' DTAAamt is written as trimmed cell text rather than through Val, so it appears
                ' exactly as displayed in the grid. The long-term treaty grid parses the same
                ' element with Val.
                textWriter.WriteElementString(STRVAR & "DTAAamt", Trim(sprSTCG4_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(i, 1).Text))
                textWriter.WriteElementString(STRVAR & "CountryName", sprSTCG4_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG4_Sheet1.Cells(i, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(i, 4).Text))
                ' Rates are rounded to two decimals with Math.Round, which by default sends a half
                ' to the even neighbour: 0.125 becomes 0.12 and 0.375 becomes 0.38.
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 5).Value), 2))
                ' Only the first character of the cell text is kept, so Yes becomes Y and No
                ' becomes N. An empty cell gives an element with no text.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprSTCG4_Sheet1.Cells(i, 6).Text, 1))
                textWriter.WriteElementString(STRVAR & "SecITAct", Trim(sprSTCG4_Sheet1.Cells(i, 7).Text))
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' These two totals are rounded to whole numbers with halves going to even, so 1234.5
        ' becomes 1234 and 1235.5 becomes 1236. The TotalSTCG that follows is written without
        ' rounding.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAAStcg", Math.Round(Val(txtSTCGNotChargeableToTaxDTAA.Text), 0))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Math.Round(Val(txtSTCGSpecialRateIndiaDTAA.Text), 0))

        ' TotalSTCG is taken from a text box rather than added up from the figures written above.
        ' Nothing in this method compares the parts with the total.
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(txtTotalCGSTCG.Text))
        textWriter.WriteEndElement() ''''ShorT- Term cap gain set=================='''''''''''''

        ''''''''''''''''''''LONGG TERM CAP GAIN'''''''''''''''''''' '
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain")
        ' Rindex is set to 4, the value it already holds, so the long-term single-column reads use
        ' the same column as the short-term ones.
        Rindex = 4
        ''''LONG TERM TRANSFER OF LAND AND BUILDING'''''''''
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        For i = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
            ' A column qualifies when Val of row 4 or row 9 is non-zero. With row 4 at 0 and row 9
            ' at 250000, the property is still written.
            If Val(sprLTCGLand_Sheet1.Cells(4, i).Value) <> 0 Or Val(sprLTCGLand_Sheet1.Cells(9, i).Value) <> 0 Then
                textWriter.WriteStartElement(STRVAR & "SaleofLandBuildDtls")
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCGLand_Sheet1.Cells(2, i).Value))
                textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCGLand_Sheet1.Cells(3, i).Value))
                textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCGLand_Sheet1.Cells(4, i).Value))
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCGLand_Sheet1.Cells(6, i).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCGLand_Sheet1.Cells(7, i).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCGLand_Sheet1.Cells(8, i).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCGLand_Sheet1.Cells(9, i).Value))
                textWriter.WriteElementString(STRVAR & "Balance", Val(sprLTCGLand_Sheet1.Cells(10, i).Value))
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                ' Long-term deduction details are listed whenever the row 11 total is non-zero,
                ' negatives included. They are matched to the property through col1 = i - 3 as in
                ' the short-term case.
                If Val(sprLTCGLand_Sheet1.Cells(11, i).Value) <> 0 Then
                    If dtLTCG_LandDed.Rows.Count > 0 Then
                        For J As Short = 0 To dtLTCG_LandDed.Rows.Count - 1
                            If Val(dtLTCG_LandDed.Rows(J).Item("col1").ToString) = i - 3 Then
                                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_LandDed.Rows(J).Item("col2").ToString)
                                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_LandDed.Rows(J).Item("col3").ToString))
                                textWriter.WriteEndElement()
                            End If
                        Next
                    End If
                End If
                ' As in the short-term block, the grand total is read from row 11 and follows the
                ' detail entries inside the wrapper.
                textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCGLand_Sheet1.Cells(11, i).Value)) 'Exemption US54'
                textWriter.WriteEndElement() 'Exemption US54'
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCGLand_Sheet1.Cells(12, i).Value))
                ' Buyers come from dtLTCG_Land using the same matching. The wrapper again opens
                ' whenever the table has any rows, and PANofBuyer is dropped unless its value is
                ' exactly 10 characters.
                If dtLTCG_Land.Rows.Count > 0 Then
                    textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprty")
                    For j As Short = 0 To dtLTCG_Land.Rows.Count - 1
                        If Val(dtLTCG_Land.Rows(j).Item("col1").ToString) = i - 3 Then
                            textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprtyDtls")
                            textWriter.WriteElementString(STRVAR & "NameOfBuyer", dtLTCG_Land.Rows(j).Item("col2").ToString)
                            If Len(dtLTCG_Land.Rows(j).Item("col3").ToString) = 10 Then
                                textWriter.WriteElementString(STRVAR & "PANofBuyer", dtLTCG_Land.Rows(j).Item("col3").ToString)
                            End If
                            textWriter.WriteElementString(STRVAR & "PercentageShare", Val(dtLTCG_Land.Rows(j).Item("col4").ToString))
                            textWriter.WriteElementString(STRVAR & "Amount", Val(dtLTCG_Land.Rows(j).Item("col5").ToString))
                            textWriter.WriteElementString(STRVAR & "AddressOfProperty", dtLTCG_Land.Rows(j).Item("col6").ToString)
                            textWriter.WriteElementString(STRVAR & "PinCode", dtLTCG_Land.Rows(j).Item("col7").ToString)
                            textWriter.WriteEndElement()
                        End If
                    Next
                    textWriter.WriteEndElement()
                End If
                textWriter.WriteEndElement()
            End If
        Next
        ' Ends the long-term SaleofLandBuild, which was opened without a condition, so this close
        ' also runs unconditionally.
        textWriter.WriteEndElement()


        ''''slump sale LTCG '''''
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInLtcg")
        ' The slump sale uses rows 1 to 5. Row 3 is written as SlumpBalance, and row 4 serves both
        ' as the test for listing details and as the grand total.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(1, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(2, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(3, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' When row 4 is non-zero, every row of dtLTCG_2dDed is written with no property filter,
        ' trimmed code first and then the amount.
        If sprLTCG_Sheet1.Cells(4, Rindex).Value <> 0 Then
            For i = 0 To dtLTCG_2dDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_2dDed.Rows(i).Item("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_2dDed.Rows(i).Item("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(4, Rindex).Value)) 'Exemption US54'
        textWriter.WriteEndElement() 'Exemption US54'
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(5, Rindex).Value))
        textWriter.WriteEndElement()

        ''''''''''''''LONG TERM SALES OF bonds DEBENTURE ''''''''''''''
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        ' Bonds and debentures use rows 7 to 15, skipping row 8. Here the exemption is a single
        ' DeductionUnderSec54 amount from row 14, with no detail list.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(7, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(9, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(10, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(11, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(12, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(13, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(14, Rindex).Value)) 'Exemption US54'
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(15, Rindex).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
        ' Row 16 text picks Proviso112SectionCode. A blank writes an empty element, text starting
        ' with Listed Securities writes 22, text starting with GDR writes 5ACA1b, and other text
        ' writes 22. The test runs on untrimmed text, so a leading space sends a value to the
        ' default.
        If sprLTCG_Sheet1.Cells(16, Rindex).Text <> "" Then
            If sprLTCG_Sheet1.Cells(16, Rindex).Text.StartsWith("Listed Securities") Then
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
            ElseIf sprLTCG_Sheet1.Cells(16, Rindex).Text.StartsWith("GDR") Then
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b")
            Else
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22") 'Default'
            End If
        Else
            textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "")

        End If
        ' The details element follows the section code inside Proviso112Applicable. Its rows 17 to
        ' 25 skip row 18, and the two final closes end the details and then the outer element.
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(17, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(19, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(20, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(21, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(22, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(23, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(24, Rindex).Value)) 'Exemption US54'
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(25, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ''''''''''''''''''''''''''''''Sale of Equity share under section 112A '''''''''''''''''''''''''''''''''''
        textWriter.WriteStartElement(STRVAR & "SaleOfEquityShareUs112A")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(27, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48Sec112A")
        textWriter.WriteElementString(STRVAR & "CostOfAquisitionWoInd", Val(sprLTCG_Sheet1.Cells(29, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(30, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "LTCAAcquiredBf", Val(sprLTCG_Sheet1.Cells(31, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FairMarketValue", Val(sprLTCG_Sheet1.Cells(32, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdrtn", Val(sprLTCG_Sheet1.Cells(33, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(34, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(35, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(36, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(37, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(39, Rindex).Value)) 'Exemption US54'
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(40, Rindex).Value))
        textWriter.WriteEndElement()
        '''''(NRI) PROVISO TO SEC 48'
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        ' Rows 42 to 44 are written in the order gain, exemption, balance. This differs from the
        ' balance-before-exemption order of the other blocks and follows the row order of the
        ' grid.
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(42, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(43, Rindex).Value)) 'Exemption US54'
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(44, Rindex).Value))
        textWriter.WriteEndElement()
        '''''''Secur 115AD and Sec 115AC(1)''''''''
        textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
        textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
        ' An empty row 45 writes the fixed code 21ciii. Any other text is trimmed and written as
        ' it stands, with no check against a list of codes.
        If sprLTCG_Sheet1.Cells(45, Rindex).Text = "" Then
            textWriter.WriteElementString(STRVAR & "SectionCode", "21ciii")
        Else
            textWriter.WriteElementString(STRVAR & "SectionCode", Trim(sprLTCG_Sheet1.Cells(45, Rindex).Text))
        End If
        ' The details read rows 47 to 59 with rows 46 and 52 skipped. The two closes after
        ' CapgainonAssets end NRIOnSec112and115Dtls and then NRIOnSec112and115.
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(47, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(48, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(49, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(50, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(51, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(53, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(54, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(55, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(56, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(57, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(58, Rindex).Value)) 'Exemption US54'
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(59, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        '''''''''''115AC(1) nri'''''''''''''
        textWriter.WriteStartElement(STRVAR & "NRISaleOfEquityShareUs112A")
        ' This block repeats the layout of the resident equity block 34 rows lower: rows 61 to 74,
        ' with rows 62 and 72 skipped.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(61, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48Sec112A")
        textWriter.WriteElementString(STRVAR & "CostOfAquisitionWoInd", Val(sprLTCG_Sheet1.Cells(63, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(64, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "LTCAAcquiredBf", Val(sprLTCG_Sheet1.Cells(65, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FairMarketValue", Val(sprLTCG_Sheet1.Cells(66, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdrtn", Val(sprLTCG_Sheet1.Cells(67, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(68, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(69, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(70, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(71, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(73, Rindex).Value)) 'Exemption US54'
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(74, Rindex).Value))
        textWriter.WriteEndElement()
        '''''''''''''''other  assets'''''''''''''''
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        ' Other long-term assets use rows 77 to 89. Row 82 is skipped, and row 88 both decides
        ' whether dtLTCG_9dDed rows are listed and supplies the grand total.
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(77, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(78, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(79, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(80, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(81, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(83, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(84, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(85, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(86, Rindex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(87, Rindex).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' When Val of row 88 is non-zero, every row of dtLTCG_9dDed is written, trimmed code first
        ' and then the amount. A zero total writes only ExemptionGrandTotal.
        If Val(sprLTCG_Sheet1.Cells(88, Rindex).Value) <> 0 Then
            For i = 0 To dtLTCG_9dDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_9dDed.Rows(i).Item("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_9dDed.Rows(i).Item("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(88, Rindex).Value)) 'Exemption US54'
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(89, Rindex).Value))
        textWriter.WriteEndElement()
        ' Row 90 maps Yes to Y, No or NO to N, and anything else to X. The short-term flag lists
        ' only No among its choices.
        Select Case sprLTCG_Sheet1.Cells(90, Rindex).Text 'LTCG 50 b'
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select
        ' Follows the same layout as the short-term unutilized table, read from dtLTCG_DeemedInc
        ' with its own Short loop variable k.
        If dtLTCG_DeemedInc.Rows.Count > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For k As Short = 0 To dtLTCG_DeemedInc.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", dtLTCG_DeemedInc.Rows(k).Item("col1").ToString)
                textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(dtLTCG_DeemedInc.Rows(k).Item("col2").ToString))
                textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", dtLTCG_DeemedInc.Rows(k).Item("col3").ToString)
                textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(dtLTCG_DeemedInc.Rows(k).Item("col4").ToString))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(dtLTCG_DeemedInc.Rows(k).Item("col5").ToString))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' Rows 92 to 96 are copied straight through; row 91 is not read.
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(92, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(93, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG", Val(sprLTCG_Sheet1.Cells(94, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG10Per", Val(sprLTCG_Sheet1.Cells(95, Rindex).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG20Per", Val(sprLTCG_Sheet1.Cells(96, Rindex).Value))
        ' Long-term treaty rows come from sprDeduct9_Sheet1 with the same ten columns as the
        ' short-term grid. Here DTAAamt is parsed with Val and the text columns are not trimmed.
        If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For i = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprDeduct9_Sheet1.Cells(i, 0).Value))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct9_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct9_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct9_Sheet1.Cells(i, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct9_Sheet1.Cells(i, 4).Text)
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprDeduct9_Sheet1.Cells(i, 5).Value), 2))
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprDeduct9_Sheet1.Cells(i, 6).Text, 1))
                textWriter.WriteElementString(STRVAR & "SecITAct", sprDeduct9_Sheet1.Cells(i, 7).Text)
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprDeduct9_Sheet1.Cells(i, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprDeduct9_Sheet1.Cells(i, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' The long-term treaty totals and TotalLTCG are written as parsed, without rounding,
        ' whereas the short-term treaty totals are rounded.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAALtcg", Val(txtTotalAmtNotTaxUsDTAALtcg.Text))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(txtTotalAmtTaxUsDTAALtcg.Text))
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(txtTotalLTCG.Text))
        textWriter.WriteEndElement() 'longterm capgain''''''
        ' Written after LongTermCapGain closes, so the overall total is a direct child of
        ' ScheduleCG.
        textWriter.WriteElementString(STRVAR & "IncChargeableHeadCapGain", Val(txtTotalCG.Text))
        ' DeducClaimInfo holds one entry per filled row of four deduction grids, in the fixed
        ' order 54D, 54EC, 54G, 54GA, followed by a single total from a text box.
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        If sprCGDeduction54D_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54D")
                ' A blank or unparsable first cell still writes DateofAcquisition, only empty,
                ' whereas the purchase date below is left out instead. IsDate and CDate parse with
                ' the current culture, and the result is rewritten as a four-digit year, month and
                ' day joined by dashes.
                If IsDate(sprCGDeduction54D_Sheet1.Cells(i, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofAcquisition", CDate(sprCGDeduction54D_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofAcquisition", "")
                End If
                ' Cost and deposit amounts are left out when Val gives 0, while AmtDeducted is
                ' always written, even as 0.
                If Val(sprCGDeduction54D_Sheet1.Cells(i, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewLandBuilding", Val(sprCGDeduction54D_Sheet1.Cells(i, 1).Value))
                End If
                If IsDate(sprCGDeduction54D_Sheet1.Cells(i, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54D_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54D_Sheet1.Cells(i, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54D_Sheet1.Cells(i, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54D_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' The 54EC grid has four columns instead of five: transfer date, amount invested,
        ' investment date and amount deducted. It follows the same rules of leaving out zero
        ' amounts and dates that are not dates.
        If sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EC")
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(i, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EC_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54EC_Sheet1.Cells(i, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EC_Sheet1.Cells(i, 1).Value))
                End If
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(i, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EC_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EC_Sheet1.Cells(i, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' The 54G and 54GA grids share the five-column layout of 54D but begin with a transfer
        ' date. Only that first date is written empty when it is not valid.
        If sprCGDeduction54G_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54G")
                If IsDate(sprCGDeduction54G_Sheet1.Cells(i, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54G_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54G_Sheet1.Cells(i, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewAsset", Val(sprCGDeduction54G_Sheet1.Cells(i, 1).Value))
                End If
                If IsDate(sprCGDeduction54G_Sheet1.Cells(i, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54G_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54G_Sheet1.Cells(i, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54G_Sheet1.Cells(i, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54G_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If
        If sprCGDeduction54GA_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54GA")
                If IsDate(sprCGDeduction54GA_Sheet1.Cells(i, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54GA_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54GA_Sheet1.Cells(i, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewAsset", Val(sprCGDeduction54GA_Sheet1.Cells(i, 1).Value))
                End If
                If IsDate(sprCGDeduction54GA_Sheet1.Cells(i, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54GA_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54GA_Sheet1.Cells(i, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54GA_Sheet1.Cells(i, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54GA_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' The total is read from a text box and placed after all detail entries, then
        ' DeducClaimInfo is closed.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        textWriter.WriteEndElement()
        ' CurrYrLosses reads a fixed block of rows 0 to 9 in sprCGSetOffLOsses_Sheet1. Column 2 is
        ' current-year income, columns 3 to 6 short-term set-offs, 7 to 9 long-term set-offs, and
        ' 10 the resulting gain; columns 0 and 1 are never read.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        ' Row 0 writes all seven set-off columns, 3 to 9, with no income or gain. Each block
        ' labels itself with a fixed TypeOfCapGain string.
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 8).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 9).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        ' Each short-term income row skips the set-off column of its own category and writes no
        ' long-term columns. Row 1 writes columns 4, 5 and 6 but not 3.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        ' Row 2 skips column 4, its own category, and keeps 3, 5 and 6.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        ' Row 3 skips column 5 and keeps 3, 4 and 6.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcgDTAARate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_DTAA_RATE")
        ' Row 4 skips column 6 and keeps 3, 4 and 5.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 10).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        ' Long-term rows write all four short-term columns plus the two other long-term columns.
        ' Row 5 skips column 7, row 6 skips 8, and row 7 skips 9.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 9).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InLtcg20Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 9).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InLtcgDTAARate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_DTAA_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 8).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 10).Value))
        textWriter.WriteEndElement()
        ' Rows 8 and 9 carry only the seven set-off columns 3 to 9, like row 0, under fixed type
        ' labels.
        textWriter.WriteStartElement(STRVAR & "TotLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 7).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 8).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 9).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LossRemainSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 7).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 8).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 9).Value))
        textWriter.WriteEndElement()
        ' Ends CurrYrLosses after its ten child blocks.
        textWriter.WriteEndElement()

        ' AccruOrRecOfCG maps rows 0 to 6 of sprSetOffCY_Sheet1 to seven categories in a fixed
        ' order. Columns 1 to 5 of each row fill the five DateRange elements in order, and column
        ' 0 is not read.
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        ' Each category wraps its DateRange, so every pair of closes ends DateRange first and then
        ' the category element.
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ShortTermUnderDTAARate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(5, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(5, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LongTermUnderDTAARate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(6, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(6, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(6, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' The first close ends AccruOrRecOfCG and the second ends ScheduleCG. The two schedules
        ' below are therefore siblings of ScheduleCG, not children.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ''''Schedule 112A SaleOfEquityShareUs112A'''''''
        If sprCG112A_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule112A is written only when the grid reports filled rows. Each row from 0 to
            ' NonEmptyRowCount - 1 becomes one entry, with columns 0 and 1 copied as text and
            ' columns 2 to 14 parsed with Val.
            textWriter.WriteStartElement(STRVAR & "Schedule112A")
            For i = 0 To sprCG112A_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "Schedule112ADtls")
                textWriter.WriteElementString(STRVAR & "ISINCode", sprCG112A_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "ShareUnitName", sprCG112A_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "NumSharesUnits", Val(sprCG112A_Sheet1.Cells(i, 2).Value))
                textWriter.WriteElementString(STRVAR & "SalePricePerShareUnit", Val(sprCG112A_Sheet1.Cells(i, 3).Value))
                textWriter.WriteElementString(STRVAR & "TotSaleValue", Val(sprCG112A_Sheet1.Cells(i, 4).Value))
                textWriter.WriteElementString(STRVAR & "CostAcqWithoutIndx", Val(sprCG112A_Sheet1.Cells(i, 5).Value))
                textWriter.WriteElementString(STRVAR & "AcquisitionCost", Val(sprCG112A_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "LTCGBeforelowerB1B2", Val(sprCG112A_Sheet1.Cells(i, 7).Value))
                textWriter.WriteElementString(STRVAR & "FairMktValuePerShareunit", Val(sprCG112A_Sheet1.Cells(i, 8).Value))
                textWriter.WriteElementString(STRVAR & "TotFairMktValueCapAst", Val(sprCG112A_Sheet1.Cells(i, 9).Value))
                textWriter.WriteElementString(STRVAR & "FullValueConsdr", Val(sprCG112A_Sheet1.Cells(i, 10).Value))
                textWriter.WriteElementString(STRVAR & "CostImprvWithoutIndx", Val(sprCG112A_Sheet1.Cells(i, 11).Value))
                textWriter.WriteElementString(STRVAR & "ExpExclCnctTransfer", Val(sprCG112A_Sheet1.Cells(i, 12).Value))
                textWriter.WriteElementString(STRVAR & "TotalDeductions", Val(sprCG112A_Sheet1.Cells(i, 13).Value))
                textWriter.WriteElementString(STRVAR & "Balance", Val(sprCG112A_Sheet1.Cells(i, 14).Value))
                textWriter.WriteEndElement()
            Next
            ' Totals come from text boxes and follow the detail entries inside the same element.
            ' They are skipped along with the schedule when the grid is empty.
            textWriter.WriteElementString(STRVAR & "SaleValue112A", Val(txtSaleValue112A.Text))
            textWriter.WriteElementString(STRVAR & "CostAcqWithoutIndx112A", Val(txtCostAcqWithoutIndx112A.Text))
            textWriter.WriteElementString(STRVAR & "AcquisitionCost112A", Val(txtAcquisitionCost112A.Text))
            textWriter.WriteElementString(STRVAR & "LTCGBeforelowerB1B2112A", Val(txtLTCGBeforelowerB1B2112A.Text))
            textWriter.WriteElementString(STRVAR & "FairMktValueCapAst112A", Val(txtFairMktValueCapAst112A.Text))
            textWriter.WriteElementString(STRVAR & "FullValueConsdr112A", Val(txtFullValueConsdr112A.Text))
            textWriter.WriteElementString(STRVAR & "CostImprvWithoutIndx112A", Val(txtCostImprvWithoutIndx112A.Text))
            textWriter.WriteElementString(STRVAR & "ExpExclCnctTransfer112A", Val(txtExpExclCnctTransfer112A.Text))
            textWriter.WriteElementString(STRVAR & "Deductions112A", Val(txtDeductions112A.Text))
            textWriter.WriteElementString(STRVAR & "Balance112A", Val(txtBalance112A.Text))
            textWriter.WriteEndElement()
        End If
        'Schedule 115AD SaleOfEquityShareUs115AD'
        If sprCG115AD_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule115AD repeats the Schedule112A layout column for column, read from
            ' sprCG115AD_Sheet1, with totals from the 115AD text boxes.
            textWriter.WriteStartElement(STRVAR & "Schedule115AD")
            For i = 0 To sprCG115AD_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "Schedule115ADDtls")
                textWriter.WriteElementString(STRVAR & "ISINCode", sprCG115AD_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "ShareUnitName", sprCG115AD_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "NumSharesUnits", Val(sprCG115AD_Sheet1.Cells(i, 2).Value))
                textWriter.WriteElementString(STRVAR & "SalePricePerShareUnit", Val(sprCG115AD_Sheet1.Cells(i, 3).Value))
                textWriter.WriteElementString(STRVAR & "TotSaleValue", Val(sprCG115AD_Sheet1.Cells(i, 4).Value))
                textWriter.WriteElementString(STRVAR & "CostAcqWithoutIndx", Val(sprCG115AD_Sheet1.Cells(i, 5).Value))
                textWriter.WriteElementString(STRVAR & "AcquisitionCost", Val(sprCG115AD_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "LTCGBeforelowerB1B2", Val(sprCG115AD_Sheet1.Cells(i, 7).Value))
                textWriter.WriteElementString(STRVAR & "FairMktValuePerShareunit", Val(sprCG115AD_Sheet1.Cells(i, 8).Value))
                textWriter.WriteElementString(STRVAR & "TotFairMktValueCapAst", Val(sprCG115AD_Sheet1.Cells(i, 9).Value))
                textWriter.WriteElementString(STRVAR & "FullValueConsdr", Val(sprCG115AD_Sheet1.Cells(i, 10).Value))
                textWriter.WriteElementString(STRVAR & "CostImprvWithoutIndx", Val(sprCG115AD_Sheet1.Cells(i, 11).Value))
                textWriter.WriteElementString(STRVAR & "ExpExclCnctTransfer", Val(sprCG115AD_Sheet1.Cells(i, 12).Value))
                textWriter.WriteElementString(STRVAR & "TotalDeductions", Val(sprCG115AD_Sheet1.Cells(i, 13).Value))
                textWriter.WriteElementString(STRVAR & "Balance", Val(sprCG115AD_Sheet1.Cells(i, 14).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "SaleValue115AD", Val(txtSaleValue115AD.Text))
            textWriter.WriteElementString(STRVAR & "CostAcqWithoutIndx115AD", Val(txtCostAcqWithoutIndx115AD.Text))
            textWriter.WriteElementString(STRVAR & "AcquisitionCost115AD", Val(txtAcquisitionCost115AD.Text))
            textWriter.WriteElementString(STRVAR & "LTCGBeforelowerB1B2115AD", Val(txtLTCGBeforelowerB1B2115AD.Text))
            textWriter.WriteElementString(STRVAR & "FairMktValueCapAst115AD", Val(txtFairMktValueCapAst115AD.Text))
            textWriter.WriteElementString(STRVAR & "FullValueConsdr115AD", Val(txtFullValueConsdr115AD.Text))
            textWriter.WriteElementString(STRVAR & "CostImprvWithoutIndx115AD", Val(txtCostImprvWithoutIndx115AD.Text))
            textWriter.WriteElementString(STRVAR & "ExpExclCnctTransfer115AD", Val(txtExpExclCnctTransfer115AD.Text))
            textWriter.WriteElementString(STRVAR & "Deductions115AD", Val(txtDeductions115AD.Text))
            textWriter.WriteElementString(STRVAR & "Balance115AD", Val(txtBalance115AD.Text))
            ' Ends Schedule115AD, which leaves the writer at the depth the caller had when the
            ' method began.
            textWriter.WriteEndElement()
        End If
    End Sub 'GenerateScheduleCGFor23
End Class
