' Writes the capital-gains figures held on this form as XML through the shared textWriter, and
' puts strVar in front of every element name. One private routine reads fixed cell positions in
' several spread sheets, row-based DataTables and summary text boxes. It writes them as nested
' start, value and end elements in a fixed order. Per-property detail tables are joined to
' land-sheet columns by a sequence number, while most other sections read one fixed column. Totals
' are taken as already shown on the form and are not recalculated here, so the grids and text
' boxes must be filled before this runs. The caller owns the writer and any enclosing elements,
' and each element this routine opens is closed again before it returns normally.
Imports ElvaTec
Imports System.Runtime.InteropServices


Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the ScheduleCG element and, after it, the optional Schedule112A and Schedule115AD
    ''' siblings. Every WriteEndElement closes the most recently opened element, so start and end
    ''' calls must stay paired in the same order. Adding or removing one without its partner moves
    ''' every later closing tag into the wrong parent.
    ''' </summary>
    Private Sub GenerateScheduleCG()
        ' i indexes property columns of the land sheets. j first holds the fixed value column 4 of
        ' the single-column STCG and LTCG sheets. From the deduction section onward j is reused as
        ' a row counter, so a new Cells(row, j) read placed after that point would no longer hit
        ' column 4.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ' Opened here and closed only after the accrual date ranges, so everything from short-term
        ' gains to those ranges sits inside this element.
        textWriter.WriteStartElement(strVar & "ScheduleCG")
        '-------STCG--------------
        textWriter.WriteStartElement(strVar & "ShortTermCapGain")

        ' Column 4 of sprSTCG_Sheet1 and sprLTCG_Sheet1 holds the values, and every single-value
        ' cell read below uses Cells(row, j) with this column.
        j = 4

        ' The land block is written only when row 4 or row 9 is non-zero in at least one of
        ' columns 4 to 7. Only these four columns are tested here, so a column further right is
        ' exported only when one of these four also passes.
        If Val(sprSTCGLand_Sheet1.Cells(4, 4).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(9, 4).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(4, 5).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(9, 5).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(4, 6).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(9, 6).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(4, 7).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(9, 7).Value) <> 0 Then
            textWriter.WriteStartElement(strVar & "SaleofLandBuild")
            ' Each column from 4 to the last one is a separate property, and columns 0 to 3 are
            ' not read. The column's position also gives its link number i - 3 for the detail
            ' tables, so reordering or inserting columns changes which table rows attach to which
            ' property.
            For i = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
                ' A column is exported when row 4 or row 9 is non-zero. A column that has only a
                ' sale value in row 2 and zeros in rows 4 and 9 is skipped entirely.
                If sprSTCGLand_Sheet1.Cells(4, i).Value <> 0 Or sprSTCGLand_Sheet1.Cells(9, i).Value <> 0 Then
                    textWriter.WriteStartElement(strVar & "SaleofLandBuildDtls")
                    ' Rows 2 to 4 carry the consideration figures and rows 6 to 10 the cost,
                    ' deduction and balance figures; row 5 is not read. Val turns blank cells into
                    ' 0, so each of these elements is present even when the cell was left empty.
                    textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCGLand_Sheet1.Cells(2, i).Value))
                    textWriter.WriteElementString(strVar & "PropertyValuation", Val(sprSTCGLand_Sheet1.Cells(3, i).Value))
                    textWriter.WriteElementString(strVar & "FullConsideration50C", Val(sprSTCGLand_Sheet1.Cells(4, i).Value))
                    textWriter.WriteElementString(strVar & "AquisitCost", Val(sprSTCGLand_Sheet1.Cells(6, i).Value))
                    textWriter.WriteElementString(strVar & "ImproveCost", Val(sprSTCGLand_Sheet1.Cells(7, i).Value))
                    textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprSTCGLand_Sheet1.Cells(8, i).Value))
                    textWriter.WriteElementString(strVar & "TotalDedn", Val(sprSTCGLand_Sheet1.Cells(9, i).Value))
                    textWriter.WriteElementString(strVar & "Balance", Val(sprSTCGLand_Sheet1.Cells(10, i).Value))
                    ' The exemption wrapper holds the matching detail rows followed by
                    ' ExemptionGrandTotal, which is written inside the wrapper before it is
                    ' closed.
                    textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
                    For jj As Short = 0 To dtSTCG_LandDed.Rows.Count - 1

                        ' Rows are matched to the current column by their Col1 number. For column
                        ' i = 6 the target is 3, so only rows whose Col1 reads 3 go out here. Rows
                        ' numbered for a column that was skipped above are never written.
                        If Val(dtSTCG_LandDed.Rows(jj)("Col1").ToString) = i - 3 Then

                            textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
                            ' The section code goes out as the raw cell text, while the amount
                            ' passes through Val. A blank amount therefore becomes 0, but a blank
                            ' code becomes an empty element.
                            textWriter.WriteElementString(strVar & "ExemptionSecCode", dtSTCG_LandDed.Rows(jj)("Col2").ToString)
                            textWriter.WriteElementString(strVar & "ExemptionAmount", Val(dtSTCG_LandDed.Rows(jj)("Col3").ToString))
                            textWriter.WriteEndElement()
                        End If
                    Next


                    ' Row 11 supplies the grand total directly; it is not summed from the detail
                    ' rows written just above.
                    textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprSTCGLand_Sheet1.Cells(11, i).Value))
                    textWriter.WriteEndElement()
                    ' Row 12 is written after the exemption wrapper closes, so CapgainonAssets is
                    ' a sibling of ExemptionOrDednUs54 inside the property's detail element.
                    textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCGLand_Sheet1.Cells(12, i).Value))

                    ' The buyer wrapper is opened whenever the table has any rows at all. If none
                    ' of those rows belongs to this column, an empty TrnsfImmblPrprty element is
                    ' written.
                    If dtSTCG_Land.Rows.Count > 0 Then
                        textWriter.WriteStartElement(strVar & "TrnsfImmblPrprty")
                        For j1 As Int16 = 0 To dtSTCG_Land.Rows.Count - 1
                            ' Same link rule as the exemption rows: Col1 must equal i - 3 for the
                            ' buyer row to be attached to this property.
                            If Val(dtSTCG_Land.Rows(j1)("Col1").ToString) = i - 3 Then

                                textWriter.WriteStartElement(strVar & "TrnsfImmblPrprtyDtls")
                                textWriter.WriteElementString(strVar & "NameOfBuyer", dtSTCG_Land.Rows(j1)("Col2").ToString)
                                ' The buyer identifier is written only when its text is exactly 10
                                ' characters long. Any other length, including an empty cell,
                                ' drops this element while the other buyer fields are still
                                ' written.
                                If Len(dtSTCG_Land.Rows(j1)("Col3").ToString) = 10 Then
                                    textWriter.WriteElementString(strVar & "PANofBuyer", dtSTCG_Land.Rows(j1)("Col3").ToString)
                                End If
                                ' Share and amount go through Val, so an empty or null cell
                                ' becomes 0 instead of raising an error.
                                textWriter.WriteElementString(strVar & "PercentageShare", Val(dtSTCG_Land.Rows(j1)("Col4").ToString))
                                textWriter.WriteElementString(strVar & "Amount", Val(dtSTCG_Land.Rows(j1)("Col5").ToString))
                                ' Address and pin code are copied as text without trimming or
                                ' length checks.
                                textWriter.WriteElementString(strVar & "AddressOfProperty", dtSTCG_Land.Rows(j1)("Col6").ToString)
                                textWriter.WriteElementString(strVar & "PinCode", dtSTCG_Land.Rows(j1)("Col7").ToString)
                                textWriter.WriteEndElement()
                            End If
                        Next

                        textWriter.WriteEndElement()

                    End If

                    ' Closes the detail element for this column, and the loop then moves to the
                    ' next column.
                    textWriter.WriteEndElement() 'SaleofLandBuildDtls
                End If
            Next
            textWriter.WriteEndElement() 'SaleofLandBuild
        End If


        ' Written on every call regardless of content, reading rows 1 to 3 of the fixed column, so
        ' an untouched sheet produces three zero-valued elements.
        textWriter.WriteStartElement(strVar & "SlumpSaleInStcg")

        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(1, j).Value))
        textWriter.WriteElementString(strVar & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(2, j).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(3, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "EquityMFonSTT")

        ' The section code is chosen from the trimmed text of row 4. Text starting with "111A"
        ' gives "1A", text starting with "115AD" gives "5AD1biip", and anything else, including a
        ' blank cell, also gives "1A". StartsWith is case-sensitive here, so "115ad" falls through
        ' to "1A".
        If Trim(sprSTCG_Sheet1.Cells(4, j).Text).StartsWith("111A") Then
            textWriter.WriteElementString(strVar & "MFSectionCode", "1A")
        ElseIf Trim(sprSTCG_Sheet1.Cells(4, j).Text).StartsWith("115AD") Then
            textWriter.WriteElementString(strVar & "MFSectionCode", "5AD1biip")
        Else
            textWriter.WriteElementString(strVar & "MFSectionCode", "1A")
        End If


        ' The section code above and this detail element are siblings inside EquityMFonSTT. The
        ' detail's own DeductSec48 group holds rows 7 to 10, and row 6 is not read.
        textWriter.WriteStartElement(strVar & "EquityMFonSTTDtls")
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(5, j).Value))
        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprSTCG_Sheet1.Cells(7, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprSTCG_Sheet1.Cells(8, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(9, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprSTCG_Sheet1.Cells(10, j).Value))
        textWriter.WriteEndElement()
        ' Rows 11 to 13 are written after the deduction group is closed, so they sit directly in
        ' the detail element.
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprSTCG_Sheet1.Cells(11, j).Value))
        textWriter.WriteElementString(strVar & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(12, j).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(13, j).Value))

        ' This end call closes the detail element and the next one closes EquityMFonSTT. Both are
        ' needed before the next sibling section starts.
        textWriter.WriteEndElement()

        textWriter.WriteEndElement()

        ' Rows 15 and 16; row 14 is not read.
        textWriter.WriteStartElement(strVar & "NRITransacSec48Dtl")
        textWriter.WriteElementString(strVar & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(15, j).Value))
        textWriter.WriteElementString(strVar & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(16, j).Value))
        textWriter.WriteEndElement()

        ' Reads rows 19 to 31 in sequence with row 24 skipped, and rows 17 and 18 are not read.
        ' Row 23 is the total consideration and rows 25 to 28 form the nested deduction group.
        textWriter.WriteStartElement(strVar & "NRISecur115AD")
        textWriter.WriteElementString(strVar & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(19, j).Value))
        textWriter.WriteElementString(strVar & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(20, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(21, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(22, j).Value))
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(23, j).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprSTCG_Sheet1.Cells(25, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprSTCG_Sheet1.Cells(26, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(27, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprSTCG_Sheet1.Cells(28, j).Value))
        textWriter.WriteEndElement() 'DeductSec48
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprSTCG_Sheet1.Cells(29, j).Value))
        textWriter.WriteElementString(strVar & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(30, j).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(31, j).Value))
        textWriter.WriteEndElement()  'NRISecur115AD

        ' Same layout as the block above shifted by 15 rows (34 to 45, with 39 skipped). It adds a
        ' deemed figure in row 46 and an exemption list before the final gain in row 48.
        textWriter.WriteStartElement(strVar & "SaleOnOtherAssets")
        textWriter.WriteElementString(strVar & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(34, j).Value))
        textWriter.WriteElementString(strVar & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(35, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(36, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(37, j).Value))
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(38, j).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprSTCG_Sheet1.Cells(40, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprSTCG_Sheet1.Cells(41, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(42, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprSTCG_Sheet1.Cells(43, j).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprSTCG_Sheet1.Cells(44, j).Value))
        textWriter.WriteElementString(strVar & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(45, j).Value))
        ' DeemedSTCGDeprAsset from row 46 sits between the loss figure and the exemption list, a
        ' field the block above does not write.
        textWriter.WriteElementString(strVar & "DeemedSTCGDeprAsset", Val(sprSTCG_Sheet1.Cells(46, j).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        ' Unlike the land exemptions, these rows are not filtered by column. Every row of
        ' dtSTCG_6FDed is written, with the code in Col1 and the amount in Col2.
        For j1 As Integer = 0 To dtSTCG_6FDed.Rows.Count - 1

            textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(strVar & "ExemptionSecCode", dtSTCG_6FDed.Rows(j1)("Col1").ToString)
            textWriter.WriteElementString(strVar & "ExemptionAmount", Val(dtSTCG_6FDed.Rows(j1)("Col2").ToString))
            textWriter.WriteEndElement()

        Next

        ' The grand total comes from row 47 rather than being added up from the table rows.
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(47, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(48, j).Value))
        textWriter.WriteEndElement() 'SaleOnOtherAssets
        ' Row 49's displayed text selects the flag. Exactly "Yes" gives Y, exactly "No" gives N,
        ' and every other value, a blank cell included, gives X, so this element is always
        ' present.
        Select Case sprSTCG_Sheet1.Cells(49, j).Text
            Case "Yes"
                textWriter.WriteElementString(strVar & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(strVar & "UnutilizedStcgFlag", "N")
            Case Else
                textWriter.WriteElementString(strVar & "UnutilizedStcgFlag", "X")

        End Select

        ' The wrapper and its rows appear only when the table has rows. An empty table writes
        ' nothing at all, not an empty wrapper.
        If dtSTCG_DeemedCG.Rows.Count > 0 Then
            textWriter.WriteStartElement(strVar & "UnutilizedCg")
            For j1 As Integer = 0 To dtSTCG_DeemedCG.Rows.Count - 1
                textWriter.WriteStartElement(strVar & "UnutilizedCgPrvYrDtls")
                ' The previous-year and acquisition-year values go out as the raw text of col1 and
                ' col3, and the section code is trimmed. Only the two amounts pass through Val, so
                ' a blank amount becomes 0.
                textWriter.WriteElementString(strVar & "PrvYrInWhichAsstTrnsfrd", dtSTCG_DeemedCG.Rows(j1)("col1").ToString)
                textWriter.WriteElementString(strVar & "SectionClmd", Trim(dtSTCG_DeemedCG.Rows(j1)("col2").ToString))
                textWriter.WriteElementString(strVar & "YrInWhichAssetAcq", dtSTCG_DeemedCG.Rows(j1)("col3").ToString)
                textWriter.WriteElementString(strVar & "AmtUtilized", Val(dtSTCG_DeemedCG.Rows(j1)("col4").ToString))
                textWriter.WriteElementString(strVar & "AmtUnutilized", Val(dtSTCG_DeemedCG.Rows(j1)("col5").ToString))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' Rows 51 to 56 supply the deemed and pass-through figures; row 50 is not read.
        textWriter.WriteElementString(strVar & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(51, j).Value))
        textWriter.WriteElementString(strVar & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(52, j).Value))
        textWriter.WriteElementString(strVar & "PassThrIncNatureSTCG", Val(sprSTCG_Sheet1.Cells(53, j).Value))
        textWriter.WriteElementString(strVar & "PassThrIncNatureSTCG15Per", Val(sprSTCG_Sheet1.Cells(54, j).Value))
        textWriter.WriteElementString(strVar & "PassThrIncNatureSTCG30Per", Val(sprSTCG_Sheet1.Cells(55, j).Value))
        textWriter.WriteElementString(strVar & "PassThrIncNatureSTCGAppRate", Val(sprSTCG_Sheet1.Cells(56, j).Value))

        '-------STCG--DTAA---------

        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            ' One NRIDTAADtls is written per sheet row from row 0 up to NonEmptyRowCount - 1, so
            ' entries are read by position from the top of the sheet. Columns 0 to 9 map in order
            ' to amount, item, country name and code, article, treaty rate, certificate flag, Act
            ' section, Act rate and applicable rate.
            textWriter.WriteStartElement(strVar & "NRICgDTAA")
            For j1 As Integer = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1

                textWriter.WriteStartElement(strVar & "NRIDTAADtls")
                ' In this short-term list the amount is written as trimmed display text rather
                ' than through Val, so the cell's text is passed on as shown. The long-term list
                ' below sends Val of the value instead.
                textWriter.WriteElementString(strVar & "DTAAamt", Trim(sprSTCG4_Sheet1.Cells(j1, 0).Text))
                textWriter.WriteElementString(strVar & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(j1, 1).Text))
                textWriter.WriteElementString(strVar & "CountryName", sprSTCG4_Sheet1.Cells(j1, 2).Text)
                textWriter.WriteElementString(strVar & "CountryCode", sprSTCG4_Sheet1.Cells(j1, 3).Text)
                textWriter.WriteElementString(strVar & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(j1, 4).Text))
                ' Rates are rounded to two decimals with Math.Round, which by default rounds a
                ' midpoint to the even neighbour.
                textWriter.WriteElementString(strVar & "RateAsPerTreaty", Math.Round(Val(sprSTCG4_Sheet1.Cells(j1, 5).Value), 2))
                ' Only the first character of the flag text is kept: "Yes" becomes "Y", "No"
                ' becomes "N", and a blank cell gives an empty element.
                textWriter.WriteElementString(strVar & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprSTCG4_Sheet1.Cells(j1, 6).Text, 1))
                textWriter.WriteElementString(strVar & "SecITAct", Trim(sprSTCG4_Sheet1.Cells(j1, 7).Text))
                textWriter.WriteElementString(strVar & "RateAsPerITAct", Math.Round(Val(sprSTCG4_Sheet1.Cells(j1, 8).Value), 2))
                textWriter.WriteElementString(strVar & "ApplicableRate", Math.Round(Val(sprSTCG4_Sheet1.Cells(j1, 9).Value), 2))
                textWriter.WriteEndElement() 'NRIDTAADtls
            Next
            textWriter.WriteEndElement() 'NRICgDTAA
        End If

        ' The two DTAA totals are rounded to whole numbers with Math.Round's default
        ' midpoint-to-even rule, so 12.5 becomes 12 and 13.5 becomes 14. The long-term
        ' counterparts further down are not rounded.
        textWriter.WriteElementString(strVar & "TotalAmtNotTaxUsDTAAStcg", Math.Round(Val(txtSTCGNotChargeableToTaxDTAA.Text), 0))
        textWriter.WriteElementString(strVar & "TotalAmtTaxUsDTAAStcg", Math.Round(Val(txtSTCGSpecialRateIndiaDTAA.Text), 0))
        ' TotalSTCG comes straight from the form's total text box through Val, after all the
        ' detail sections.
        textWriter.WriteElementString(strVar & "TotalSTCG", Val(txtTotalCGSTCG.Text))
        textWriter.WriteEndElement() 'ShortTermCapGain

        ' j is set to 4 again just below, so the long-term single-value reads use the same value
        ' column as the short-term ones.
        textWriter.WriteStartElement(strVar & "LongTermCapGain")
        '-------LTCG----------------------------

        j = 4

        ' Unlike the short-term land block, this wrapper is written without a pre-check. It
        ' therefore appears even when no column qualifies, and then it has no children.
        textWriter.WriteStartElement(strVar & "SaleofLandBuild")

        For i = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
            ' Same qualification as in the short-term loop: row 4 or row 9 must be non-zero. Here
            ' the cell values are compared directly rather than through Val.
            If sprLTCGLand_Sheet1.Cells(4, i).Value <> 0 Or sprLTCGLand_Sheet1.Cells(9, i).Value <> 0 Then
                textWriter.WriteStartElement(strVar & "SaleofLandBuildDtls")

                ' Row layout matches the short-term land sheet: rows 2 to 4, then 6 to 10, then
                ' the exemptions with row 11 as grand total, then row 12 as the gain.
                textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCGLand_Sheet1.Cells(2, i).Value))
                textWriter.WriteElementString(strVar & "PropertyValuation", Val(sprLTCGLand_Sheet1.Cells(3, i).Value))
                textWriter.WriteElementString(strVar & "FullConsideration50C", Val(sprLTCGLand_Sheet1.Cells(4, i).Value))
                textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCGLand_Sheet1.Cells(6, i).Value))
                textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCGLand_Sheet1.Cells(7, i).Value))
                textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCGLand_Sheet1.Cells(8, i).Value))
                textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCGLand_Sheet1.Cells(9, i).Value))
                textWriter.WriteElementString(strVar & "Balance", Val(sprLTCGLand_Sheet1.Cells(10, i).Value))

                textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
                For jj As Short = 0 To dtLTCG_LandDed.Rows.Count - 1

                    ' Rows link to the column by col1 = i - 3, so column 4 takes rows numbered 1
                    ' and column 5 takes rows numbered 2.
                    If Val(dtLTCG_LandDed.Rows(jj)("col1").ToString) = i - 3 Then

                        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
                        textWriter.WriteElementString(strVar & "ExemptionSecCode", dtLTCG_LandDed.Rows(jj)("col2").ToString)
                        textWriter.WriteElementString(strVar & "ExemptionAmount", Val(dtLTCG_LandDed.Rows(jj)("col3").ToString))
                        textWriter.WriteEndElement() 'ExemptionOrDednUs54Dtls
                    End If

                Next

                textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCGLand_Sheet1.Cells(11, i).Value))
                textWriter.WriteEndElement() 'ExemptionOrDednUs54
                textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCGLand_Sheet1.Cells(12, i).Value))

                ' Opened whenever dtLTCG_Land has any rows, so a property with no matching buyer
                ' rows gets an empty buyer wrapper.
                If dtLTCG_Land.Rows.Count > 0 Then
                    textWriter.WriteStartElement(strVar & "TrnsfImmblPrprty")
                    For j1 As Int16 = 0 To dtLTCG_Land.Rows.Count - 1
                        If Val(dtLTCG_Land.Rows(j1)("col1").ToString) = i - 3 Then

                            textWriter.WriteStartElement(strVar & "TrnsfImmblPrprtyDtls")
                            textWriter.WriteElementString(strVar & "NameOfBuyer", dtLTCG_Land.Rows(j1)("col2").ToString)
                            ' As in the short-term block, the buyer identifier is included only
                            ' when it is exactly 10 characters long.
                            If Len(dtLTCG_Land.Rows(j1)("col3").ToString) = 10 Then
                                textWriter.WriteElementString(strVar & "PANofBuyer", dtLTCG_Land.Rows(j1)("col3").ToString)
                            End If
                            textWriter.WriteElementString(strVar & "PercentageShare", Val(dtLTCG_Land.Rows(j1)("col4").ToString))
                            textWriter.WriteElementString(strVar & "Amount", Val(dtLTCG_Land.Rows(j1)("col5").ToString))
                            textWriter.WriteElementString(strVar & "AddressOfProperty", dtLTCG_Land.Rows(j1)("col6").ToString)
                            textWriter.WriteElementString(strVar & "PinCode", dtLTCG_Land.Rows(j1)("col7").ToString)

                            textWriter.WriteEndElement() 'TrnsfImmblPrprtyDtls

                        End If
                    Next
                    textWriter.WriteEndElement() 'TrnsfImmblPrprty
                End If
                textWriter.WriteEndElement() 'SaleofLandBuildDtls
            End If
        Next

        textWriter.WriteEndElement() 'SaleofLandBuild

        ' Slump sale figures come from rows 1 to 3, then the exemption list from dtLTCG_2dDed,
        ' then row 4 as grand total and row 5 as the gain.
        textWriter.WriteStartElement(strVar & "SlumpSaleInLtcg")
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(1, j).Value))
        textWriter.WriteElementString(strVar & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(2, j).Value))
        textWriter.WriteElementString(strVar & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(3, j).Value))
        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        ' Every row of dtLTCG_2dDed is written, with no link to a column: the trimmed code comes
        ' from col1 and the amount from col2.
        For j1 As Int16 = 0 To dtLTCG_2dDed.Rows.Count - 1
            textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(strVar & "ExemptionSecCode", Trim(dtLTCG_2dDed.Rows(j1)("col1").ToString))
            textWriter.WriteElementString(strVar & "ExemptionAmount", Val(dtLTCG_2dDed.Rows(j1)("col2").ToString))
            textWriter.WriteEndElement() 'ExemptionOrDednUs54Dtls
        Next

        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(4, j).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(5, j).Value))
        textWriter.WriteEndElement() 'SlumpSaleInLtcg

        ' Reads rows 7 to 15 with row 8 skipped, and the deduction group is rows 9 to 12. The
        ' exemption here is a single value from row 14, not a detail list.
        textWriter.WriteStartElement(strVar & "SaleofBondsDebntr")
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(7, j).Value))
        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(9, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(10, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(11, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(12, j).Value))
        textWriter.WriteEndElement()  'DeductSec48
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(13, j).Value))
        textWriter.WriteElementString(strVar & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(14, j).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(15, j).Value))
        textWriter.WriteEndElement() 'SaleofBondsDebntr


        ' The section code is the fixed text "22" on every call and is not taken from the grid.
        textWriter.WriteStartElement(strVar & "Proviso112Applicable")
        textWriter.WriteElementString(strVar & "Proviso112SectionCode", "22")
        textWriter.WriteStartElement(strVar & "Proviso112Applicabledtls")
        ' Reads rows 17 to 25 with row 18 skipped, in the same shape as the bond block above.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(17, j).Value))
        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(19, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(20, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(21, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(22, j).Value))
        textWriter.WriteEndElement()  'DeductSec48
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(23, j).Value))
        textWriter.WriteElementString(strVar & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(24, j).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(25, j).Value))
        textWriter.WriteEndElement() 'Proviso112Applicabledtls
        textWriter.WriteEndElement() 'Proviso112Applicable

        ' Reads rows 27 to 40, and rows 28 and 38 are not read. The deduction group here is
        ' DeductSec48Sec112A with eight values from rows 29 to 36, covering both the unindexed
        ' cost and the fair-market-value inputs.
        textWriter.WriteStartElement(strVar & "SaleOfEquityShareUs112A")
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(27, j).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48Sec112A")
        textWriter.WriteElementString(strVar & "CostOfAquisitionWoInd", Val(sprLTCG_Sheet1.Cells(29, j).Value))
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(30, j).Value))
        textWriter.WriteElementString(strVar & "LTCAAcquiredBf", Val(sprLTCG_Sheet1.Cells(31, j).Value))
        textWriter.WriteElementString(strVar & "FairMarketValue", Val(sprLTCG_Sheet1.Cells(32, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdrtn", Val(sprLTCG_Sheet1.Cells(33, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(34, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(35, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(36, j).Value))
        textWriter.WriteEndElement() 'DeductSec48Sec112A
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(37, j).Value))
        textWriter.WriteElementString(strVar & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(39, j).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(40, j).Value))
        textWriter.WriteEndElement()

        ' Three single values from rows 42 to 44, with no nested groups.
        textWriter.WriteStartElement(strVar & "NRIProvisoSec48")
        textWriter.WriteElementString(strVar & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(42, j).Value))
        textWriter.WriteElementString(strVar & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(43, j).Value))
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(44, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "NRIOnSec112and115")

        textWriter.WriteStartElement(strVar & "NRIOnSec112and115Dtls")
        ' A blank row 45 falls back to the fixed code "21ciii"; otherwise the trimmed text is
        ' written as entered.
        If sprLTCG_Sheet1.Cells(45, j).Text = "" Then
            textWriter.WriteElementString(strVar & "SectionCode", "21ciii")
        Else
            textWriter.WriteElementString(strVar & "SectionCode", Trim(sprLTCG_Sheet1.Cells(45, j).Text))
        End If

        ' Reads rows 47 to 59 with rows 46 and 52 skipped, and the deduction group is rows 53 to
        ' 56. The first end call after the gain closes the detail element and the second closes
        ' NRIOnSec112and115.
        textWriter.WriteElementString(strVar & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(47, j).Value))
        textWriter.WriteElementString(strVar & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(48, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(49, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(50, j).Value))
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(51, j).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(53, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(54, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(55, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(56, j).Value))
        textWriter.WriteEndElement() 'DeductSec48
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(57, j).Value))
        textWriter.WriteElementString(strVar & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(58, j).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(59, j).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Same shape as SaleOfEquityShareUs112A shifted by 34 rows: rows 61 to 74, with rows 62
        ' and 72 not read.
        textWriter.WriteStartElement(strVar & "NRISaleOfEquityShareUs112A")
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(61, j).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48Sec112A")
        textWriter.WriteElementString(strVar & "CostOfAquisitionWoInd", Val(sprLTCG_Sheet1.Cells(63, j).Value))
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(64, j).Value))
        textWriter.WriteElementString(strVar & "LTCAAcquiredBf", Val(sprLTCG_Sheet1.Cells(65, j).Value))
        textWriter.WriteElementString(strVar & "FairMarketValue", Val(sprLTCG_Sheet1.Cells(66, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdrtn", Val(sprLTCG_Sheet1.Cells(67, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(68, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(69, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(70, j).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(71, j).Value))
        textWriter.WriteElementString(strVar & "DeductionUnderSec54", Val(sprLTCG_Sheet1.Cells(73, j).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(74, j).Value))
        textWriter.WriteEndElement()

        ' Reads rows 77 to 89 in this order: four consideration inputs and a total, then the
        ' deduction group in rows 83 to 86 (row 82 skipped). After that come the balance in row
        ' 87, the exemption list with row 88 as grand total, and the gain in row 89.
        textWriter.WriteStartElement(strVar & "SaleofAssetNA")
        textWriter.WriteElementString(strVar & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(77, j).Value))
        textWriter.WriteElementString(strVar & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(78, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(79, j).Value))
        textWriter.WriteElementString(strVar & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(80, j).Value))
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(81, j).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(83, j).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(84, j).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(85, j).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(86, j).Value))
        textWriter.WriteEndElement() 'DeductSec48
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(87, j).Value))
        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")

        ' Every row of dtLTCG_9dDed is written, with the code trimmed from Col1 and the amount
        ' taken from Col2.
        For j1 As Integer = 0 To dtLTCG_9dDed.Rows.Count - 1

            textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(strVar & "ExemptionSecCode", Trim(dtLTCG_9dDed.Rows(j1)("Col1").ToString))
            textWriter.WriteElementString(strVar & "ExemptionAmount", Val(dtLTCG_9dDed.Rows(j1)("Col2").ToString))
            textWriter.WriteEndElement()

        Next
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(88, j).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(89, j).Value))
        textWriter.WriteEndElement()


        ' Reads the displayed text of row 80: "Yes" gives Y, "NO" or "No" gives N, and "NA" gives
        ' X. Any other text, a blank cell included, matches no case, and the element is left out
        ' entirely. The short-term flag instead defaults to X.
        Select Case sprLTCG_Sheet1.Cells(80, j).Text
            Case "Yes"
                textWriter.WriteElementString(strVar & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(strVar & "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(strVar & "UnutilizedLtcgFlag", "X")

        End Select

        ' Written only when the table has rows; otherwise neither the wrapper nor its children
        ' appear.
        If dtLTCG_DeemedInc.Rows.Count > 0 Then
            textWriter.WriteStartElement(strVar & "UnutilizedCg")
            For j1 As Int16 = 0 To dtLTCG_DeemedInc.Rows.Count - 1
                textWriter.WriteStartElement(strVar & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(strVar & "PrvYrInWhichAsstTrnsfrd", dtLTCG_DeemedInc.Rows(j1)("col1").ToString)
                textWriter.WriteElementString(strVar & "SectionClmd", Trim(dtLTCG_DeemedInc.Rows(j1)("col2").ToString))
                textWriter.WriteElementString(strVar & "YrInWhichAssetAcq", dtLTCG_DeemedInc.Rows(j1)("col3").ToString)
                textWriter.WriteElementString(strVar & "AmtUtilized", Val(dtLTCG_DeemedInc.Rows(j1)("col4").ToString))
                textWriter.WriteElementString(strVar & "AmtUnutilized", Val(dtLTCG_DeemedInc.Rows(j1)("col5").ToString))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' Rows 92 to 96; rows 90 and 91 are not read.
        textWriter.WriteElementString(strVar & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(92, j).Value))
        textWriter.WriteElementString(strVar & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(93, j).Value))
        textWriter.WriteElementString(strVar & "PassThrIncNatureLTCG", Val(sprLTCG_Sheet1.Cells(94, j).Value))
        textWriter.WriteElementString(strVar & "PassThrIncNatureLTCG10Per", Val(sprLTCG_Sheet1.Cells(95, j).Value))
        textWriter.WriteElementString(strVar & "PassThrIncNatureLTCG20Per", Val(sprLTCG_Sheet1.Cells(96, j).Value))

        '-------LTCG--DTAA---------

        If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
            ' Same ten-column layout as the short-term DTAA list, read by position from row 0 to
            ' NonEmptyRowCount - 1, and written only when that count is above zero.
            textWriter.WriteStartElement(strVar & "NRICgDTAA")
            For j1 As Integer = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar & "NRIDTAADtls")
                ' Here the amount passes through Val, so a blank cell becomes 0. The text columns
                ' are written without trimming.
                textWriter.WriteElementString(strVar & "DTAAamt", Val(sprDeduct9_Sheet1.Cells(j1, 0).Value))
                textWriter.WriteElementString(strVar & "ItemNoincl", sprDeduct9_Sheet1.Cells(j1, 1).Text)
                textWriter.WriteElementString(strVar & "CountryName", sprDeduct9_Sheet1.Cells(j1, 2).Text)
                textWriter.WriteElementString(strVar & "CountryCode", sprDeduct9_Sheet1.Cells(j1, 3).Text)
                textWriter.WriteElementString(strVar & "DTAAarticle", sprDeduct9_Sheet1.Cells(j1, 4).Text)
                textWriter.WriteElementString(strVar & "RateAsPerTreaty", Math.Round(Val(sprDeduct9_Sheet1.Cells(j1, 5).Value), 2))
                textWriter.WriteElementString(strVar & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprDeduct9_Sheet1.Cells(j1, 6).Text, 1))
                textWriter.WriteElementString(strVar & "SecITAct", sprDeduct9_Sheet1.Cells(j1, 7).Text)
                textWriter.WriteElementString(strVar & "RateAsPerITAct", Math.Round(Val(sprDeduct9_Sheet1.Cells(j1, 8).Value), 2))
                textWriter.WriteElementString(strVar & "ApplicableRate", Math.Round(Val(sprDeduct9_Sheet1.Cells(j1, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' These two totals go through Val only, without rounding.
        textWriter.WriteElementString(strVar & "TotalAmtNotTaxUsDTAALtcg", Val(txtLTCGNotChargeableTaxDTAA.Text))
        textWriter.WriteElementString(strVar & "TotalAmtTaxUsDTAALtcg", Val(txtLTCGSpecialRateIndiaDTAA.Text))
        textWriter.WriteElementString(strVar & "TotalLTCG", Val(txtTotalLTCG.Text))
        textWriter.WriteEndElement()

        ' Written after LongTermCapGain closes, so it is a direct child of ScheduleCG placed
        ' between the long-term section and the deduction claims.
        textWriter.WriteElementString(strVar & "IncChargeableHeadCapGain", Val(txtTotalCG.Text))

        '---------Deduction Claimed Info----------------------------

        textWriter.WriteStartElement(strVar & "DeducClaimInfo")

        ' From here j no longer means column 4 and counts grid rows instead. Each deduction grid
        ' is exported from row 0 to NonEmptyRowCount - 1, one detail element per row, reading its
        ' columns in a fixed order.
        For j = 0 To Me.sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "DeducClaimDtlsUs54B")
            ' A cell that IsDate accepts is rewritten as a four-digit year, two-digit month and
            ' two-digit day joined by hyphens. A cell that is not a date writes an empty
            ' DateofTransfer element rather than leaving it out. IsDate and CDate read the text
            ' under the current culture.
            If IsDate(Me.sprCGDeduction54B_Sheet1.Cells(j, 0).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofTransfer", CDate(Me.sprCGDeduction54B_Sheet1.Cells(j, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(strVar & "DateofTransfer", "")
            End If
            ' Cost and deposit elements are left out when their value is zero or blank.
            ' AmtDeducted below is written for every row, as 0 if blank.
            If Val(Me.sprCGDeduction54B_Sheet1.Cells(j, 1).Value) <> 0 Then textWriter.WriteElementString(strVar & "CostofNewAgriLand", Val(Me.sprCGDeduction54B_Sheet1.Cells(j, 1).Value))
            ' Unlike the transfer date, the purchase date is left out altogether when the cell is
            ' not a date.
            If IsDate(Me.sprCGDeduction54B_Sheet1.Cells(j, 2).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofPurchase", CDate(Me.sprCGDeduction54B_Sheet1.Cells(j, 2).Text).ToString("yyyy-MM-dd"))
            End If

            If Val(Me.sprCGDeduction54B_Sheet1.Cells(j, 3).Value) <> 0 Then textWriter.WriteElementString(strVar & "AmtDeposited", Val(Me.sprCGDeduction54B_Sheet1.Cells(j, 3).Value))
            textWriter.WriteElementString(strVar & "AmtDeducted", Val(Me.sprCGDeduction54B_Sheet1.Cells(j, 4).Value))
            textWriter.WriteEndElement()
        Next

        ' Same pattern as the 54B grid, with the first date written as DateofAcquisition and the
        ' cost as CostofNewLandBuilding.
        For j = 0 To Me.sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "DeducClaimDtlsUs54D")
            If IsDate(Me.sprCGDeduction54D_Sheet1.Cells(j, 0).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofAcquisition", CDate(Me.sprCGDeduction54D_Sheet1.Cells(j, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(strVar & "DateofAcquisition", "")
            End If
            If Val(Me.sprCGDeduction54D_Sheet1.Cells(j, 1).Value) <> 0 Then textWriter.WriteElementString(strVar & "CostofNewLandBuilding", Val(Me.sprCGDeduction54D_Sheet1.Cells(j, 1).Value))
            If IsDate(Me.sprCGDeduction54D_Sheet1.Cells(j, 2).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofPurchase", CDate(Me.sprCGDeduction54D_Sheet1.Cells(j, 2).Text).ToString("yyyy-MM-dd"))
            End If
            If Val(Me.sprCGDeduction54D_Sheet1.Cells(j, 3).Value) <> 0 Then textWriter.WriteElementString(strVar & "AmtDeposited", Val(Me.sprCGDeduction54D_Sheet1.Cells(j, 3).Value))
            textWriter.WriteElementString(strVar & "AmtDeducted", Val(Me.sprCGDeduction54D_Sheet1.Cells(j, 4).Value))
            textWriter.WriteEndElement()
        Next

        ' This grid has four columns: transfer date, amount invested, investment date, and the
        ' deducted amount in column 3. It has no deposit column.
        For j = 0 To Me.sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "DeducClaimDtlsUs54EE")
            If IsDate(Me.sprCGDeduction54EE_Sheet1.Cells(j, 0).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofTransfer", CDate(Me.sprCGDeduction54EE_Sheet1.Cells(j, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(strVar & "DateofTransfer", "")
            End If

            If Val(Me.sprCGDeduction54EE_Sheet1.Cells(j, 1).Value) <> 0 Then textWriter.WriteElementString(strVar & "AmtInvested", Val(Me.sprCGDeduction54EE_Sheet1.Cells(j, 1).Value))
            If IsDate(Me.sprCGDeduction54EE_Sheet1.Cells(j, 2).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofInvestment", CDate(Me.sprCGDeduction54EE_Sheet1.Cells(j, 2).Text).ToString("yyyy-MM-dd"))
            End If
            textWriter.WriteElementString(strVar & "AmtDeducted", Val(Me.sprCGDeduction54EE_Sheet1.Cells(j, 3).Value))
            textWriter.WriteEndElement()
        Next

        ' Same five-column pattern as the 54B grid, with the cost written as CostofNewAsset.
        For j = 0 To Me.sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "DeducClaimDtlsUs54G")
            If IsDate(Me.sprCGDeduction54G_Sheet1.Cells(j, 0).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofTransfer", CDate(Me.sprCGDeduction54G_Sheet1.Cells(j, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(strVar & "DateofTransfer", "")
            End If

            If Val(Me.sprCGDeduction54G_Sheet1.Cells(j, 1).Value) <> 0 Then textWriter.WriteElementString(strVar & "CostofNewAsset", Val(Me.sprCGDeduction54G_Sheet1.Cells(j, 1).Value))
            If IsDate(Me.sprCGDeduction54G_Sheet1.Cells(j, 2).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofPurchase", CDate(Me.sprCGDeduction54G_Sheet1.Cells(j, 2).Text).ToString("yyyy-MM-dd"))
            End If
            If Val(Me.sprCGDeduction54G_Sheet1.Cells(j, 3).Value) <> 0 Then textWriter.WriteElementString(strVar & "AmtDeposited", Val(Me.sprCGDeduction54G_Sheet1.Cells(j, 3).Value))
            textWriter.WriteElementString(strVar & "AmtDeducted", Val(Me.sprCGDeduction54G_Sheet1.Cells(j, 4).Value))
            textWriter.WriteEndElement()
        Next

        ' Same shape as the 54G grid, reading sprCGDeduction54GA_Sheet1.
        For j = 0 To Me.sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "DeducClaimDtlsUs54GA")
            If IsDate(Me.sprCGDeduction54GA_Sheet1.Cells(j, 0).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofTransfer", CDate(Me.sprCGDeduction54GA_Sheet1.Cells(j, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(strVar & "DateofTransfer", "")
            End If

            If Val(Me.sprCGDeduction54GA_Sheet1.Cells(j, 1).Value) <> 0 Then textWriter.WriteElementString(strVar & "CostofNewAsset", Val(Me.sprCGDeduction54GA_Sheet1.Cells(j, 1).Value))
            If IsDate(Me.sprCGDeduction54GA_Sheet1.Cells(j, 2).Text) = True Then
                textWriter.WriteElementString(strVar & "DateofPurchase", CDate(Me.sprCGDeduction54GA_Sheet1.Cells(j, 2).Text).ToString("yyyy-MM-dd"))
            End If
            If Val(Me.sprCGDeduction54GA_Sheet1.Cells(j, 3).Value) <> 0 Then textWriter.WriteElementString(strVar & "AmtDeposited", Val(Me.sprCGDeduction54GA_Sheet1.Cells(j, 3).Value))
            textWriter.WriteElementString(strVar & "AmtDeducted", Val(Me.sprCGDeduction54GA_Sheet1.Cells(j, 4).Value))
            textWriter.WriteEndElement()
        Next

        ' The total is read from the form's text box and is not summed from the rows above.
        textWriter.WriteElementString(strVar & "TotDeductClaim", Val(Me.txtTotalDeductClaim.Text))

        textWriter.WriteEndElement()

        '---------Current Year Losses To Be Set Off----------------------------

        textWriter.WriteStartElement(strVar & "CurrYrLosses")

        ' sprCGSetOffLOsses_Sheet1 is read as a matrix. Rows 0 to 9 are: loss to set off, the
        ' seven gain categories, total set-off and remaining loss. Columns 2 to 10 are:
        ' current-year income, the four short-term loss rates, the three long-term loss rates, and
        ' current-year gain after set-off. This first row writes only the seven loss columns, 3 to
        ' 9.
        textWriter.WriteStartElement(strVar & "InLossSetOff")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 8).Value))
        textWriter.WriteElementString(strVar & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 9).Value))
        textWriter.WriteEndElement()

        ' Each gain row writes income from column 2 and gain from column 10, plus the set-off
        ' columns except its own category. This 15% row skips column 3, and the short-term rows
        ' write no long-term loss columns at all.
        textWriter.WriteStartElement(strVar & "InStcg15Per") ' In STCG @ 15% 
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 6).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "InStcg30Per") ' In STCG @ 30% 
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "InStcgAppRate") ' In STCg @ Applicable Rate
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "InStcgDTAARate") ' In STCg @ DTAA Rate
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "STCG_PER_DTAA_RATE")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 10).Value))
        textWriter.WriteEndElement()

        ' Long-term rows write all four short-term loss columns and the two long-term columns
        ' other than their own, so this 10% row leaves out column 7.
        textWriter.WriteStartElement(strVar & "InLtcg10Per") ' In LTCG @ 10% 
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteElementString(strVar & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 9).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "InLtcg20Per") ' In LTCG @ 20% 
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteElementString(strVar & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 9).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "InLtcgDTAARate") ' In LTCg @ DTAA Rate
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LTCG_PER_DTAA_RATE")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 8).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 10).Value))
        textWriter.WriteEndElement()

        ' Rows 8 and 9 carry only the seven loss columns, 3 to 9, with no income or gain.
        textWriter.WriteStartElement(strVar & "TotLossSetOff")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 5).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 7).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 8).Value))
        textWriter.WriteElementString(strVar & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(8, 9).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "LossRemainSetOff")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 5).Value))
        textWriter.WriteElementString(strVar & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 7).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 8).Value))
        textWriter.WriteElementString(strVar & "LtclSetOffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(9, 9).Value))
        textWriter.WriteEndElement()

        ' Closes CurrYrLosses; the accrual breakdown that follows is its sibling inside
        ' ScheduleCG.
        textWriter.WriteEndElement()

        ' sprSetOffCY_Sheet1 rows 0 to 6 are the seven gain categories, in the same order as
        ' set-off rows 1 to 7. Columns 1 to 5 are the five date ranges named by the elements, and
        ' column 0 is not read.
        textWriter.WriteStartElement(strVar & "AccruOrRecOfCG")

        textWriter.WriteStartElement(strVar & "ShortTermUnder15Per")
        textWriter.WriteStartElement(strVar & "DateRange")
        ' Each category is a wrapper holding a single DateRange element with its five values, and
        ' both are closed before the next category starts.
        textWriter.WriteElementString(strVar & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "ShortTermUnder30Per")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "ShortTermUnderAppRate")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "ShortTermUnderDTAARate")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "LongTermUnder10Per")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "LongTermUnder20Per")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(5, 1).Value))
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(5, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "LongTermUnderDTAARate")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(6, 1).Value))
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(6, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(6, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Closes AccruOrRecOfCG, the last section inside ScheduleCG.
        textWriter.WriteEndElement()


        ' Closes ScheduleCG. The two share schedules below are written after it as its siblings,
        ' not inside it.
        textWriter.WriteEndElement() 'ScheduleCG


        ' Schedule112A is written only when the sheet has at least one non-empty row. Each row j
        ' from 0 to NonEmptyRowCount - 1 becomes one detail element built from columns 0 to 14.
        If sprCG112A_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar & "Schedule112A")
            For j = 0 To sprCG112A_Sheet1.NonEmptyRowCount - 1

                textWriter.WriteStartElement(strVar & "Schedule112ADtls")
                ' The identifier and name go out as display text. The thirteen numeric columns, 2
                ' to 14, pass through Val, so blank cells become 0.
                textWriter.WriteElementString(strVar & "ISINCode", sprCG112A_Sheet1.Cells(j, 0).Text)
                textWriter.WriteElementString(strVar & "ShareUnitName", sprCG112A_Sheet1.Cells(j, 1).Text)
                textWriter.WriteElementString(strVar & "NumSharesUnits", Val(sprCG112A_Sheet1.Cells(j, 2).Value))
                textWriter.WriteElementString(strVar & "SalePricePerShareUnit", Val(sprCG112A_Sheet1.Cells(j, 3).Value))
                textWriter.WriteElementString(strVar & "TotSaleValue", Val(sprCG112A_Sheet1.Cells(j, 4).Value))
                textWriter.WriteElementString(strVar & "CostAcqWithoutIndx", Val(sprCG112A_Sheet1.Cells(j, 5).Value))
                textWriter.WriteElementString(strVar & "AcquisitionCost", Val(sprCG112A_Sheet1.Cells(j, 6).Value))
                textWriter.WriteElementString(strVar & "LTCGBeforelowerB1B2", Val(sprCG112A_Sheet1.Cells(j, 7).Value))
                textWriter.WriteElementString(strVar & "FairMktValuePerShareunit", Val(sprCG112A_Sheet1.Cells(j, 8).Value))
                textWriter.WriteElementString(strVar & "TotFairMktValueCapAst", Val(sprCG112A_Sheet1.Cells(j, 9).Value))
                textWriter.WriteElementString(strVar & "FullValueConsdr", Val(sprCG112A_Sheet1.Cells(j, 10).Value))
                textWriter.WriteElementString(strVar & "CostImprvWithoutIndx", Val(sprCG112A_Sheet1.Cells(j, 11).Value))
                textWriter.WriteElementString(strVar & "ExpExclCnctTransfer", Val(sprCG112A_Sheet1.Cells(j, 12).Value))
                textWriter.WriteElementString(strVar & "TotalDeductions", Val(sprCG112A_Sheet1.Cells(j, 13).Value))
                textWriter.WriteElementString(strVar & "Balance", Val(sprCG112A_Sheet1.Cells(j, 14).Value))
                textWriter.WriteEndElement()

            Next
            ' The ten summary totals follow the last detail row inside Schedule112A. They are read
            ' from text boxes, not computed from the grid rows.
            textWriter.WriteElementString(strVar & "SaleValue112A", Val(Me.txtSaleValue112A.Text))
            textWriter.WriteElementString(strVar & "CostAcqWithoutIndx112A", Val(Me.txtCostAcqWithoutIndx112A.Text))
            textWriter.WriteElementString(strVar & "AcquisitionCost112A", Val(Me.txtAcquisitionCost112A.Text))
            textWriter.WriteElementString(strVar & "LTCGBeforelowerB1B2112A", Val(Me.txtLTCGBeforelowerB1B2112A.Text))
            textWriter.WriteElementString(strVar & "FairMktValueCapAst112A", Val(Me.txtFairMktValueCapAst112A.Text))
            textWriter.WriteElementString(strVar & "FullValueConsdr112A", Val(Me.txtFullValueConsdr112A.Text))
            textWriter.WriteElementString(strVar & "CostImprvWithoutIndx112A", Val(Me.txtCostImprvWithoutIndx112A.Text))
            textWriter.WriteElementString(strVar & "ExpExclCnctTransfer112A", Val(Me.txtExpExclCnctTransfer112A.Text))
            textWriter.WriteElementString(strVar & "Deductions112A", Val(Me.txtDeductions112A.Text))
            textWriter.WriteElementString(strVar & "Balance112A", Val(Me.txtBalance112A.Text))
            textWriter.WriteEndElement()
        End If
        ' Same fifteen-column layout and same rule as Schedule112A, read from sprCG115AD_Sheet1,
        ' and written only when that sheet has non-empty rows.
        If sprCG115AD_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar & "Schedule115AD")
            For j = 0 To sprCG115AD_Sheet1.NonEmptyRowCount - 1

                textWriter.WriteStartElement(strVar & "Schedule115ADDtls")
                textWriter.WriteElementString(strVar & "ISINCode", sprCG115AD_Sheet1.Cells(j, 0).Text)
                textWriter.WriteElementString(strVar & "ShareUnitName", sprCG115AD_Sheet1.Cells(j, 1).Text)
                textWriter.WriteElementString(strVar & "NumSharesUnits", Val(sprCG115AD_Sheet1.Cells(j, 2).Value))
                textWriter.WriteElementString(strVar & "SalePricePerShareUnit", Val(sprCG115AD_Sheet1.Cells(j, 3).Value))
                textWriter.WriteElementString(strVar & "TotSaleValue", Val(sprCG115AD_Sheet1.Cells(j, 4).Value))
                textWriter.WriteElementString(strVar & "CostAcqWithoutIndx", Val(sprCG115AD_Sheet1.Cells(j, 5).Value))
                textWriter.WriteElementString(strVar & "AcquisitionCost", Val(sprCG115AD_Sheet1.Cells(j, 6).Value))
                textWriter.WriteElementString(strVar & "LTCGBeforelowerB1B2", Val(sprCG115AD_Sheet1.Cells(j, 7).Value))
                textWriter.WriteElementString(strVar & "FairMktValuePerShareunit", Val(sprCG115AD_Sheet1.Cells(j, 8).Value))
                textWriter.WriteElementString(strVar & "TotFairMktValueCapAst", Val(sprCG115AD_Sheet1.Cells(j, 9).Value))
                textWriter.WriteElementString(strVar & "FullValueConsdr", Val(sprCG115AD_Sheet1.Cells(j, 10).Value))
                textWriter.WriteElementString(strVar & "CostImprvWithoutIndx", Val(sprCG115AD_Sheet1.Cells(j, 11).Value))
                textWriter.WriteElementString(strVar & "ExpExclCnctTransfer", Val(sprCG115AD_Sheet1.Cells(j, 12).Value))
                textWriter.WriteElementString(strVar & "TotalDeductions", Val(sprCG115AD_Sheet1.Cells(j, 13).Value))
                textWriter.WriteElementString(strVar & "Balance", Val(sprCG115AD_Sheet1.Cells(j, 14).Value))
                textWriter.WriteEndElement()

            Next

            ' Summary totals for this schedule, again taken from text boxes, written after the
            ' detail rows and before Schedule115AD closes.
            textWriter.WriteElementString(strVar & "SaleValue115AD", Val(Me.txtSaleValue115AD.Text))
            textWriter.WriteElementString(strVar & "CostAcqWithoutIndx115AD", Val(Me.txtCostAcqWithoutIndx115AD.Text))
            textWriter.WriteElementString(strVar & "AcquisitionCost115AD", Val(Me.txtAcquisitionCost115AD.Text))
            textWriter.WriteElementString(strVar & "LTCGBeforelowerB1B2115AD", Val(Me.txtLTCGBeforelowerB1B2115AD.Text))
            textWriter.WriteElementString(strVar & "FairMktValueCapAst115AD", Val(Me.txtFairMktValueCapAst115AD.Text))
            textWriter.WriteElementString(strVar & "FullValueConsdr115AD", Val(Me.txtFullValueConsdr115AD.Text))
            textWriter.WriteElementString(strVar & "CostImprvWithoutIndx115AD", Val(Me.txtCostImprvWithoutIndx115AD.Text))
            textWriter.WriteElementString(strVar & "ExpExclCnctTransfer115AD", Val(Me.txtExpExclCnctTransfer115AD.Text))
            textWriter.WriteElementString(strVar & "Deductions115AD", Val(Me.txtDeductions115AD.Text))
            textWriter.WriteElementString(strVar & "Balance115AD", Val(Me.txtBalance115AD.Text))
            textWriter.WriteEndElement()
        End If
    End Sub
End Class
