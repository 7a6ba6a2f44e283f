' Turns the capital-gains figures held on this form into XML. One method reads the form's
' spreadsheet sheets, DataTables and text boxes in a fixed order and writes each value as an
' element through the XmlTextWriter the caller passes in. The order is: short-term gains,
' long-term gains, the schedule total, deduction claims, current-year loss set-off, and gains
' split by period. All of these sit inside ScheduleCGFor23. The per-security 112A and 115AD
' schedules come next, written as siblings after that element closes. Numbers pass through Val, so
' text that does not start with a number becomes 0 rather than raising an error.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves the writer at the depth where it found it. Each WriteStartElement below is matched by
    ''' a WriteEndElement inside the same If or loop body, so the caller can keep writing after this
    ''' returns. STRVAR is put verbatim in front of every element name: with a prefix of p: the
    ''' first element is p:ScheduleCGFor23. The writer is only advanced, never reassigned, even
    ''' though it is passed ByRef.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' One loop index shared by several column and row loops below. Each For statement resets
        ' it, so no value carries from one section to the next.
        Dim i As Integer
        ' Passed as the second index of Cells on sprSTCG_Sheet1 and sprLTCG_Sheet1. The land loops
        ' use that same position for their column, so every single-value field below reads column
        ' 4, and the first index chooses the row.
        Dim RowNo As Integer = 4
        ' Stays open through the short-term, long-term, deduction, loss and period blocks. It is
        ' closed just before Schedule112A and Schedule115AD are written, so those two are not
        ' inside it.
        textWriter.WriteStartElement(STRVAR & "ScheduleCGFor23")
        ' Holds every short-term element, from the property block down to TotalSTCG. It is closed
        ' before LongTermCapGain23 opens.
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGainFor23")
        ' The whole short-term SaleofLandBuild block is written only when the first data column,
        ' column 4, has a nonzero value in row 4 or row 9. Val turns blank cells into 0, so if
        ' both cells in that column are empty, this element is not written at all.
        If Val(sprSTCGLand_Sheet1.Cells(4, 4).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(9, 4).Value) <> 0 Then
            textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
            ' Each sheet column from index 4 up to the last column is one property. Rows 2 to 12
            ' of that column hold its figures, read below by fixed row number.
            For i = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
                ' A property column is exported only when row 4 or row 9 is nonzero. Columns with
                ' neither value produce no SaleofLandBuildDtls element.
                If sprSTCGLand_Sheet1.Cells(4, i).Value <> 0 Or sprSTCGLand_Sheet1.Cells(9, i).Value <> 0 Then
                    textWriter.WriteStartElement(STRVAR & "SaleofLandBuildDtls")
                    ' Val returns a Double, and the implicit conversion to String writes it with
                    ' the current culture's number formatting. A cell holding 250000 becomes the
                    ' text 250000, and a blank cell becomes 0.
                    textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCGLand_Sheet1.Cells(2, i).Value))
                    textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCGLand_Sheet1.Cells(3, i).Value))
                    textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCGLand_Sheet1.Cells(4, i).Value))
                    textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCGLand_Sheet1.Cells(6, i).Value))
                    textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCGLand_Sheet1.Cells(7, i).Value))
                    textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCGLand_Sheet1.Cells(8, i).Value))
                    textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCGLand_Sheet1.Cells(9, i).Value))
                    textWriter.WriteElementString(STRVAR & "Balance", Val(sprSTCGLand_Sheet1.Cells(10, i).Value))

                    ' For every exported property this wrapper is written, even when it gets no
                    ' detail rows. It always ends with ExemptionGrandTotal taken from row 11.
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                    ' The deduction table is searched only when the row 11 total is above zero. A
                    ' zero or negative total leaves the wrapper holding only the grand total.
                    If Val(sprSTCGLand_Sheet1.Cells(11, i).Value) > 0 Then
                        ' j is an Int16, so it can count at most 32767 table rows before the loop
                        ' counter overflows.
                        For j As Int16 = 0 To dtSTCG_LandDed.Rows.Count - 1
                            ' Col1 holds a property number that starts at 1. Sheet column i
                            ' matches table rows whose Col1 equals i - 3: column 4 pairs with rows
                            ' numbered 1, and column 5 with rows numbered 2. Rows with any other
                            ' number are skipped for this column.
                            If Val(dtSTCG_LandDed.Rows(j)("Col1").ToString) = i - 3 Then
                                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                                ' The section code is copied as text without Val, so its letters
                                ' are kept. Only the amount is converted to a number.
                                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtSTCG_LandDed.Rows(j)("Col2").ToString)
                                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtSTCG_LandDed.Rows(j)("Col3").ToString))
                                textWriter.WriteEndElement()
                            End If
                        Next
                    End If
                    textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCGLand_Sheet1.Cells(11, i).Value))

                    textWriter.WriteEndElement()

                    ' Written after the exemption wrapper closes. CapgainonAssets is therefore a
                    ' sibling of ExemptionOrDednUs54 inside SaleofLandBuildDtls, not a child of
                    ' it.
                    textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCGLand_Sheet1.Cells(12, i).Value))

                    ' The TrnsfImmblPrprty wrapper is written for every exported property whenever
                    ' dtSTCG_Land has any rows, even if none match this column. Matching uses the
                    ' same Col1 = i - 3 rule as the deductions.
                    If dtSTCG_Land.Rows.Count > 0 Then
                        textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprty")
                        For j As Int16 = 0 To dtSTCG_Land.Rows.Count - 1
                            If Val(dtSTCG_Land.Rows(j)("Col1").ToString) = i - 3 Then
                                textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprtyDtls")
                                textWriter.WriteElementString(STRVAR & "NameOfBuyer", dtSTCG_Land.Rows(j)("Col2").ToString)
                                ' PANofBuyer is written only when the stored text is exactly 10
                                ' characters long. A value of 9 or 11 characters, or an empty one,
                                ' leaves out just this element; the rest of the buyer record is
                                ' still written.
                                If Len(dtSTCG_Land.Rows(j)("Col3").ToString) = 10 Then
                                    textWriter.WriteElementString(STRVAR & "PANofBuyer", dtSTCG_Land.Rows(j)("Col3").ToString)
                                End If
                                ' Share percentage and amount pass through Val. Buyer name,
                                ' address and pin code are copied as raw text, untrimmed.
                                textWriter.WriteElementString(STRVAR & "PercentageShare", Val(dtSTCG_Land.Rows(j)("Col4").ToString))
                                textWriter.WriteElementString(STRVAR & "Amount", Val(dtSTCG_Land.Rows(j)("Col5").ToString))
                                textWriter.WriteElementString(STRVAR & "AddressOfProperty", dtSTCG_Land.Rows(j)("Col6").ToString)
                                textWriter.WriteElementString(STRVAR & "PinCode", dtSTCG_Land.Rows(j)("Col7").ToString)
                                textWriter.WriteEndElement()
                            End If
                        Next
                        textWriter.WriteEndElement()
                    End If


                    ' Closes SaleofLandBuildDtls for this property column. SaleofLandBuild itself
                    ' is closed once, after the loop has visited every column.
                    textWriter.WriteEndElement()
                End If
            Next
            textWriter.WriteEndElement()
        End If
        ' From here on, each figure is one cell of sprSTCG_Sheet1 in column RowNo. The first index
        ' walks down the rows in rising order, and some rows in between are not read.
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInStcg")

        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(1, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(2, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(3, RowNo).Value))

        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
        ' The section code depends on the trimmed text of row 4. Text starting with 111A gives 1A,
        ' and text starting with 115AD gives 5AD1biip. Any other text, including a blank cell,
        ' also gives 1A.
        If Trim(sprSTCG_Sheet1.Cells(4, RowNo).Text).StartsWith("111A") = True Then
            textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
        ElseIf Trim(sprSTCG_Sheet1.Cells(4, RowNo).Text).StartsWith("115AD") = True Then
            textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
        Else
            textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
        End If
        ' The details nest two levels deep. EquityMFonSTTDtls holds DeductSec48, which closes
        ' before BalanceCG, so the balance, loss and gain fields sit next to the deduction group,
        ' not inside it.
        textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(5, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(7, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(8, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(9, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(10, RowNo).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(11, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(12, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(13, RowNo).Value))
        ' The first close ends EquityMFonSTTDtls and the second ends EquityMFonSTT. Dropping
        ' either one would push every later element one level deeper.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Only rows 15 and 16 of the column are read for this element.
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(15, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(16, RowNo).Value))
        textWriter.WriteEndElement()

        ' Follows the shape of the other DeductSec48 blocks. Rows 19 to 23 give four consideration
        ' figures and the full consideration, rows 25 to 28 the deduction group, and rows 29 to 31
        ' the balance, loss and gain.
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(19, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(20, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(21, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(22, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(23, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(25, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(26, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(27, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(28, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(29, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(30, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(31, RowNo).Value))
        textWriter.WriteEndElement()

        ' Same layout as NRISecur115AD, moved to rows 34 to 48. It adds DeemedStcgOnAssets and an
        ' exemption wrapper before the final gain.
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(34, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(35, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(36, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(37, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(38, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(40, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(41, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(42, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(43, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(44, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(45, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "DeemedStcgOnAssets", Val(sprSTCG_Sheet1.Cells(46, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Unlike the property deductions, every row of dtSTCG_6FDed is written. No column number
        ' is matched and the grand total is not checked first. Here Col1 is the section code and
        ' Col2 the amount.
        For i = 0 To dtSTCG_6FDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtSTCG_6FDed.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtSTCG_6FDed.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(47, RowNo).Value))
        textWriter.WriteEndElement()
        ' Comes after the exemption wrapper closes, so it is the last child of SaleOnOtherAssets.
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(48, RowNo).Value))
        textWriter.WriteEndElement()

        ' Only the exact texts Yes and No become Y and N. Any other text, including a blank cell,
        ' writes X. The comparison follows the project's Option Compare setting, which is binary
        ' unless changed, and then lower-case yes also gives X.
        Select Case sprSTCG_Sheet1.Cells(49, RowNo).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select

        ' The UnutilizedCg wrapper is written only when dtSTCG_DeemedCG has rows. Each row becomes
        ' one UnutilizedCgPrvYrDtls, with col1 to col5 mapped in order.
        If dtSTCG_DeemedCG.Rows.Count > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For i = 0 To dtSTCG_DeemedCG.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                ' The year fields are copied as raw text and the section code is trimmed. Only the
                ' utilized and unutilized amounts go through Val.
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", dtSTCG_DeemedCG.Rows(i)("col1").ToString)
                textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(dtSTCG_DeemedCG.Rows(i)("col2").ToString))
                textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", dtSTCG_DeemedCG.Rows(i)("col3").ToString)
                textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(dtSTCG_DeemedCG.Rows(i)("col4").ToString))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(dtSTCG_DeemedCG.Rows(i)("col5").ToString))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Rows 51 to 56 are written one after another as plain elements directly under
        ' ShortTermCapGainFor23.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(51, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(52, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG", Val(sprSTCG_Sheet1.Cells(53, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG15Per", Val(sprSTCG_Sheet1.Cells(54, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG30Per", Val(sprSTCG_Sheet1.Cells(55, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCGAppRate", Val(sprSTCG_Sheet1.Cells(56, RowNo).Value))

        ' One NRIDTAADtls is written for each row index from 0 to NonEmptyRowCount - 1 of
        ' sprSTCG4_Sheet1, so entries are read from the top row downward. On this grid the first
        ' index is the row and columns 0 to 9 are the fields.
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For i = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                ' DTAAamt is written as the cell's trimmed Text, not through Val. Whatever text
                ' the cell gives back goes into the XML as it is.
                textWriter.WriteElementString(STRVAR & "DTAAamt", Trim(sprSTCG4_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(i, 1).Text))
                textWriter.WriteElementString(STRVAR & "CountryName", sprSTCG4_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG4_Sheet1.Cells(i, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(i, 4).Text))
                ' Rates are rounded to two decimals with Math.Round, so 12.3456 becomes 12.35. A
                ' blank cell gives 0.
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 5).Value), 2))
                ' Only the first character of the flag text is kept: Yes becomes Y and No becomes
                ' N. An empty cell writes an empty element.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprSTCG4_Sheet1.Cells(i, 6).Text, 1))
                textWriter.WriteElementString(STRVAR & "SecITAct", Trim(sprSTCG4_Sheet1.Cells(i, 7).Text))
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Both short-term DTAA totals are rounded to whole numbers. Math.Round on a Double sends
        ' halves to the even neighbour, so 1234.5 gives 1234 and 1235.5 gives 1236.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAAStcg", Math.Round(Val(txtSTCGNotChargeableToTaxDTAA.Text), 0))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Math.Round(Val(txtSTCGSpecialRateIndiaDTAA.Text), 0))
        ' TotalSTCG is read from the text box, not added up from the elements above. It matches
        ' them only if the form has already recalculated that box.
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(txtTotalCGSTCG.Text))

        ' Closes ShortTermCapGainFor23.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LongTermCapGain23")
        ' Reset to 4, the same column the short-term part used. The long-term single-value fields
        ' read sprLTCG_Sheet1 in that column.
        RowNo = 4
        ' Unlike the short-term part, this wrapper is written every time. With no property columns
        ' filled, it appears as an empty element.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        For i = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
            ' Same per-column test as the short-term loop: the property is exported only when row
            ' 4 or row 9 of that column is nonzero after Val.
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
                ' Long-term deductions are listed for any nonzero row 11 total, negative ones
                ' included. The table is scanned only when it has rows, and it matches with col1 =
                ' i - 3.
                If Val(sprLTCGLand_Sheet1.Cells(11, i).Value) <> 0 Then
                    If dtLTCG_LandDed.Rows.Count > 0 Then
                        For j As Int16 = 0 To dtLTCG_LandDed.Rows.Count - 1
                            If Val(dtLTCG_LandDed.Rows(j)("col1").ToString) = i - 3 Then
                                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_LandDed.Rows(j)("col2").ToString)
                                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_LandDed.Rows(j)("col3").ToString))
                                textWriter.WriteEndElement()
                            End If
                        Next
                    End If
                End If
                textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCGLand_Sheet1.Cells(11, i).Value))

                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCGLand_Sheet1.Cells(12, i).Value))

                If dtLTCG_Land.Rows.Count > 0 Then
                    textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprty")
                    For j As Int16 = 0 To dtLTCG_Land.Rows.Count - 1
                        ' Buyer rows follow the short-term rules: matched to this column through
                        ' col1 = i - 3, with PANofBuyer written only when exactly 10 characters
                        ' long.
                        If Val(dtLTCG_Land.Rows(j)("col1").ToString) = i - 3 Then
                            textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprtyDtls")
                            textWriter.WriteElementString(STRVAR & "NameOfBuyer", dtLTCG_Land.Rows(j)("col2").ToString)
                            If Len(dtLTCG_Land.Rows(j)("col3").ToString) = 10 Then
                                textWriter.WriteElementString(STRVAR & "PANofBuyer", dtLTCG_Land.Rows(j)("col3").ToString)
                            End If
                            textWriter.WriteElementString(STRVAR & "PercentageShare", Val(dtLTCG_Land.Rows(j)("col4").ToString))
                            textWriter.WriteElementString(STRVAR & "Amount", Val(dtLTCG_Land.Rows(j)("col5").ToString))
                            textWriter.WriteElementString(STRVAR & "AddressOfProperty", dtLTCG_Land.Rows(j)("col6").ToString)
                            textWriter.WriteElementString(STRVAR & "PinCode", dtLTCG_Land.Rows(j)("col7").ToString)
                            textWriter.WriteEndElement()
                        End If
                    Next
                    textWriter.WriteEndElement()
                End If


                ' Closes this column's SaleofLandBuildDtls. The loop then moves on to the next
                ' sheet column.
                textWriter.WriteEndElement()
            End If
        Next
        ' Closes the long-term SaleofLandBuild wrapper after all columns have been visited.
        textWriter.WriteEndElement()

        ' Slump sale block. Rows 1 to 3 give consideration, net worth and balance, row 4 the
        ' exemption total and row 5 the resulting gain.
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInLtcg")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(1, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(2, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(3, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' When the row 4 total is nonzero, every row of dtLTCG_2dDed is listed without filtering,
        ' with trimmed col1 as the section code and col2 as the amount. The 3d, 4d, 5e, 6b, 7d, 8e
        ' and 10d tables below follow the same pattern, each tied to its own total row.
        If sprLTCG_Sheet1.Cells(4, RowNo).Value <> 0 Then
            For j As Int16 = 0 To dtLTCG_2dDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_2dDed.Rows(j)("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_2dDed.Rows(j)("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(4, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(5, RowNo).Value))
        textWriter.WriteEndElement()

        ' Bonds and debentures block. Row 7 is the consideration, rows 9 to 12 the deductions, row
        ' 13 the balance, row 14 the exemption total and row 15 the gain.
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(7, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(9, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(10, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(11, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(12, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(13, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprLTCG_Sheet1.Cells(14, RowNo).Value <> 0 Then
            For j As Int16 = 0 To dtLTCG_3dDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_3dDed.Rows(j)("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_3dDed.Rows(j)("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(14, RowNo).Value))

        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(15, RowNo).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
        ' An empty cell writes an empty Proviso112SectionCode. Text starting with GDR gives
        ' 5ACA1b, and all other non-empty text gives 22. The text is not trimmed first, so a
        ' leading space before GDR leads to 22.
        If sprLTCG_Sheet1.Cells(16, RowNo).Text <> "" Then
            If sprLTCG_Sheet1.Cells(16, RowNo).Text.StartsWith("Listed Securities") = True Then
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
            ElseIf sprLTCG_Sheet1.Cells(16, RowNo).Text.StartsWith("GDR") = True Then
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b")
            Else
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
            End If
        Else
            textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "")
        End If
        ' Proviso112Applicabledtls sits inside Proviso112Applicable, after the section code. It
        ' reads rows 17 to 25, and row 18 is not read.
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(17, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(19, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(20, RowNo).Value))

        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(21, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(22, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(23, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprLTCG_Sheet1.Cells(24, RowNo).Value <> 0 Then
            For j As Int16 = 0 To dtLTCG_4dDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_4dDed.Rows(j)("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_4dDed.Rows(j)("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(24, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(25, RowNo).Value))
        textWriter.WriteEndElement()
        ' Two closes: the first ends Proviso112Applicabledtls and the second ends
        ' Proviso112Applicable.
        textWriter.WriteEndElement()

        ' Uses DeductSec48Sec112A, which puts CostOfAquisitionWoInd, AquisitCost, LTCAAcquiredBf,
        ' FairMarketValue and FullValueConsdrtn ahead of the improvement and transfer costs. Row
        ' 38 is not read, and the exemption total comes from row 39.
        textWriter.WriteStartElement(STRVAR & "SaleOfEquityShareUs112A")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(27, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48Sec112A")
        textWriter.WriteElementString(STRVAR & "CostOfAquisitionWoInd", Val(sprLTCG_Sheet1.Cells(29, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(30, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "LTCAAcquiredBf", Val(sprLTCG_Sheet1.Cells(31, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FairMarketValue", Val(sprLTCG_Sheet1.Cells(32, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdrtn", Val(sprLTCG_Sheet1.Cells(33, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(34, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(35, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(36, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(37, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Detail rows come from dtLTCG_5eDed when row 39 is nonzero. The table is listed in full,
        ' whatever its contents.
        If sprLTCG_Sheet1.Cells(39, RowNo).Value <> 0 Then
            For j As Int16 = 0 To dtLTCG_5eDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_5eDed.Rows(j)("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_5eDed.Rows(j)("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(39, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(40, RowNo).Value))
        textWriter.WriteEndElement()

        ' NRIProvisoSec48 has no DeductSec48 group. Row 42 is the gain before benefit, row 43 the
        ' exemption total, and row 44 is written as BalanceCG after the exemption wrapper.
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(42, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprLTCG_Sheet1.Cells(43, RowNo).Value <> 0 Then
            For j As Int16 = 0 To dtLTCG_6bDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_6bDed.Rows(j)("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_6bDed.Rows(j)("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(43, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(44, RowNo).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
        textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
        ' A blank section cell defaults to 21ciii. Otherwise the trimmed cell text is written as
        ' it is, so whatever code was entered passes straight through.
        If sprLTCG_Sheet1.Cells(45, RowNo).Text = "" Then
            textWriter.WriteElementString(STRVAR & "SectionCode", "21ciii")
        Else
            textWriter.WriteElementString(STRVAR & "SectionCode", Trim(sprLTCG_Sheet1.Cells(45, RowNo).Text))
        End If
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(47, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(48, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(49, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(50, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(51, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(53, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(54, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(55, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(56, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(57, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprLTCG_Sheet1.Cells(58, RowNo).Value <> 0 Then
            For j As Int16 = 0 To dtLTCG_7dDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_7dDed.Rows(j)("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_7dDed.Rows(j)("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(58, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(59, RowNo).Value))
        textWriter.WriteEndElement()
        ' The first close ends NRIOnSec112and115Dtls and the second ends NRIOnSec112and115.
        textWriter.WriteEndElement()

        ' Copies the layout of SaleOfEquityShareUs112A with every row moved down by 34.
        ' FullConsideration comes from row 61 instead of 27, and the exemption total from row 73
        ' instead of 39.
        textWriter.WriteStartElement(STRVAR & "NRISaleOfEquityShareUs112A")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(61, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48Sec112A")
        textWriter.WriteElementString(STRVAR & "CostOfAquisitionWoInd", Val(sprLTCG_Sheet1.Cells(63, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(64, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "LTCAAcquiredBf", Val(sprLTCG_Sheet1.Cells(65, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FairMarketValue", Val(sprLTCG_Sheet1.Cells(66, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdrtn", Val(sprLTCG_Sheet1.Cells(67, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(68, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(69, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(70, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(71, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprLTCG_Sheet1.Cells(73, RowNo).Value <> 0 Then
            For j As Int16 = 0 To dtLTCG_8eDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_8eDed.Rows(j)("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_8eDed.Rows(j)("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(73, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(74, RowNo).Value))
        textWriter.WriteEndElement()

        ' Six flat figures from rows 76 to 81, with no nested groups and no exemption wrapper.
        textWriter.WriteStartElement(STRVAR & "NRISaleofForeignAsset")
        textWriter.WriteElementString(STRVAR & "SaleonSpecAsset", Val(sprLTCG_Sheet1.Cells(76, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "DednSpecAssetus115", Val(sprLTCG_Sheet1.Cells(77, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "BalonSpeciAsset", Val(sprLTCG_Sheet1.Cells(78, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "SaleOtherSpecAsset", Val(sprLTCG_Sheet1.Cells(79, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "DednOtherSpecAssetus115", Val(sprLTCG_Sheet1.Cells(80, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "BalOtherthanSpecAsset", Val(sprLTCG_Sheet1.Cells(81, RowNo).Value))
        textWriter.WriteEndElement()

        ' Same layout as the short-term SaleOnOtherAssets block without the deemed-gain field,
        ' reading rows 84 to 96.
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(84, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(85, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(86, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(87, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(88, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(90, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(91, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(92, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(93, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(94, RowNo).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Here the total goes through Val before the comparison, so a blank or non-numeric cell
        ' counts as zero and no dtLTCG_10dDed rows are written.
        If Val(sprLTCG_Sheet1.Cells(95, RowNo).Value) <> 0 Then
            For j As Int16 = 0 To dtLTCG_10dDed.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(dtLTCG_10dDed.Rows(j)("col1").ToString))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(dtLTCG_10dDed.Rows(j)("col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(95, RowNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(96, RowNo).Value))
        textWriter.WriteEndElement()

        ' Same mapping as the short-term flag, except that NO in capitals is also accepted as N.
        ' Yes must still match exactly, and anything else writes X.
        Select Case sprLTCG_Sheet1.Cells(97, RowNo).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case "NO"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select

        If dtLTCG_DeemedInc.Rows.Count > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For j As Int16 = 0 To dtLTCG_DeemedInc.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", dtLTCG_DeemedInc.Rows(j)("col1").ToString)
                textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(dtLTCG_DeemedInc.Rows(j)("col2").ToString))
                ' The acquisition year is cut to its first four characters when it is longer, so a
                ' seven-character value ABCD-EF becomes ABCD. A value of four characters or fewer,
                ' including an empty one, is written unchanged.
                If Len(dtLTCG_DeemedInc.Rows(j)("col3").ToString) > 4 Then
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", dtLTCG_DeemedInc.Rows(j)("col3").ToString.Substring(0, 4))
                Else
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", dtLTCG_DeemedInc.Rows(j)("col3").ToString)
                End If
                textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(dtLTCG_DeemedInc.Rows(j)("col4").ToString))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(dtLTCG_DeemedInc.Rows(j)("col5").ToString))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Rows 99 to 103 are written one after another as plain elements directly under
        ' LongTermCapGain23.
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(99, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(100, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG", Val(sprLTCG_Sheet1.Cells(101, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG10Per", Val(sprLTCG_Sheet1.Cells(102, RowNo).Value))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG20Per", Val(sprLTCG_Sheet1.Cells(103, RowNo).Value))

        ' The long-term DTAA grid is sprDeduct9_Sheet1. Compared with the short-term grid, DTAAamt
        ' goes through Val, and the country, item and section texts are not trimmed.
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
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprDeduct9_Sheet1.Cells(i, 6).Text, 1))
                textWriter.WriteElementString(STRVAR & "SecITAct", sprDeduct9_Sheet1.Cells(i, 7).Text)
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprDeduct9_Sheet1.Cells(i, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprDeduct9_Sheet1.Cells(i, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' The long-term DTAA totals and TotalLTCG are not rounded. Val stops at the first
        ' character it cannot read, so box text such as 1,200 is written as 1.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAALtcg", Val(txtLTCGNotChargeableTaxDTAA.Text))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(txtLTCGSpecialRateIndiaDTAA.Text))
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(txtTotalLTCG.Text))

        ' Closes LongTermCapGain23.
        textWriter.WriteEndElement()

        ' Written straight into ScheduleCGFor23 from the total box, after both gain blocks and
        ' before DeducClaimInfo.
        textWriter.WriteElementString(STRVAR & "TotScheduleCGFor23", Val(txtTotalCG.Text))

        'Deduction Claim Info
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        ' Each deduction grid is exported the same way. There is one element per row from 0 to
        ' NonEmptyRowCount - 1, and a grid with no filled rows writes nothing. This grid reads
        ' columns 0 to 4, with AmtDeducted in column 4.
        If sprCGDeduction54_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54")
                ' A first-column value that IsDate accepts goes through CDate and is written as
                ' four-digit year, month and day joined by hyphens. Anything else writes an empty
                ' DateofTransfer, so that element is always there. Parsing follows the current
                ' culture's date order.
                If IsDate(sprCGDeduction54_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                ' Cost and deposit elements are left out completely when Val gives 0. AmtDeducted
                ' is always written, even when it is 0.
                If Val(sprCGDeduction54_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewResHouse", Val(sprCGDeduction54_Sheet1.Cells(i, 1).Value))
                ' Unlike the transfer date, a purchase date that IsDate rejects leaves the element
                ' out instead of writing it empty.
                If IsDate(sprCGDeduction54_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54_Sheet1.Cells(i, 3).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54_Sheet1.Cells(i, 3).Value))

                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' Same row layout as the 54 grid, with CostofNewAgriLand in column 1.
        If sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54B")
                If IsDate(sprCGDeduction54B_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54B_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54B_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewAgriLand", Val(sprCGDeduction54B_Sheet1.Cells(i, 1).Value))
                If IsDate(sprCGDeduction54B_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54B_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54B_Sheet1.Cells(i, 3).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54B_Sheet1.Cells(i, 3).Value))

                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54B_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' The first date column is written as DateofAcquisition and the cost as
        ' CostofNewLandBuilding. Otherwise this grid is handled like the 54 grid.
        If sprCGDeduction54D_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54D")
                If IsDate(sprCGDeduction54D_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofAcquisition", CDate(sprCGDeduction54D_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofAcquisition", "")
                End If
                If Val(sprCGDeduction54D_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewLandBuilding", Val(sprCGDeduction54D_Sheet1.Cells(i, 1).Value))
                If IsDate(sprCGDeduction54D_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54D_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54D_Sheet1.Cells(i, 3).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54D_Sheet1.Cells(i, 3).Value))

                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54D_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' These rows have four columns: transfer date, amount invested (left out when zero),
        ' investment date (left out when not a date) and AmtDeducted in column 3. There is no
        ' deposit field.
        If sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EC")
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EC_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54EC_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EC_Sheet1.Cells(i, 1).Value))
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EC_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EC_Sheet1.Cells(i, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' Same four-column layout as the 54EC grid, written under DeducClaimDtlsUs54EE.
        If sprCGDeduction54EE_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EE")
                If IsDate(sprCGDeduction54EE_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EE_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54EE_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EE_Sheet1.Cells(i, 1).Value))
                If IsDate(sprCGDeduction54EE_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EE_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If

                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EE_Sheet1.Cells(i, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' Same five-column layout as the 54 grid, with CostofNewResHouse in column 1 and
        ' AmtDeducted in column 4.
        If sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54F")
                If IsDate(sprCGDeduction54F_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54F_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54F_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewResHouse", Val(sprCGDeduction54F_Sheet1.Cells(i, 1).Value))
                If IsDate(sprCGDeduction54F_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54F_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54F_Sheet1.Cells(i, 3).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54F_Sheet1.Cells(i, 3).Value))
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54F_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' Same five-column layout, with CostofNewAsset in column 1.
        If sprCGDeduction54G_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54G")
                If IsDate(sprCGDeduction54G_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54G_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54G_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewAsset", Val(sprCGDeduction54G_Sheet1.Cells(i, 1).Value))
                If IsDate(sprCGDeduction54G_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54G_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54G_Sheet1.Cells(i, 3).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54G_Sheet1.Cells(i, 3).Value))

                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54G_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' Identical to the 54G handling, written under DeducClaimDtlsUs54GA.
        If sprCGDeduction54GA_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54GA")
                If IsDate(sprCGDeduction54GA_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54GA_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54GA_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewAsset", Val(sprCGDeduction54GA_Sheet1.Cells(i, 1).Value))
                If IsDate(sprCGDeduction54GA_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54GA_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54GA_Sheet1.Cells(i, 3).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54GA_Sheet1.Cells(i, 3).Value))

                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54GA_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' Uses the four-column layout of the 54EC grid: amount invested, investment date and
        ' AmtDeducted in column 3.
        If sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs115F")
                If IsDate(sprCGDeduction115F_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction115F_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction115F_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction115F_Sheet1.Cells(i, 1).Value))
                If IsDate(sprCGDeduction115F_Sheet1.Cells(i, 2).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction115F_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                End If

                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction115F_Sheet1.Cells(i, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' TotDeductClaim comes from the total box, not from adding up the rows written above.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' DeductPAN is written trimmed, and only when the box is not empty. A box holding only
        ' spaces passes this check and writes an empty element.
        If txtDeductPAN.Text <> "" Then textWriter.WriteElementString(STRVAR & "DeductPAN", Trim(txtDeductPAN.Text))

        ' Closes DeducClaimInfo, which holds every grid's rows followed by the total and the
        ' optional PAN.
        textWriter.WriteEndElement()

        ' Reads sprCGSetOffLOsses_Sheet1 as a table. Row 0 feeds InLossSetOff, rows 1 to 7 one
        ' gain category each, row 8 TotLossSetOff and row 9 LossRemainSetOff. Columns 3 to 6 are
        ' the Stcl set-off kinds, 7 to 9 the Ltcl kinds, column 2 CurrYearIncome and column 10
        ' CurrYrCapGain.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        ' TypeOfCapGain is a fixed text for each block, not read from the sheet. Each of the ten
        ' blocks carries a different literal.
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
        ' Each category row skips the column of its own kind. This row, written as STCG_PER_15,
        ' leaves out column 3, and none of the short-term rows 1 to 4 write the Ltcl columns 7 to
        ' 9.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        ' Row 2 skips column 4, its own StclSetoff30Per, and writes the other three short-term
        ' columns.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        ' Row 3 skips column 5, its own StclSetoffAppRate.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "InStcgDTAARate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_DTAA_RATE")
        ' Row 4 skips column 6, its own StclSetoffDTAARate.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 10).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        ' The long-term rows write all four short-term columns plus the two Ltcl columns other
        ' than their own. This row skips column 7.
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
        ' Row 6 writes columns 3 to 7 and 9, skipping column 8, its own LtclSetOff20Per.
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
        ' Row 7 skips column 9, its own LtclSetOffDTAARate, and writes columns 7 and 8.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 8).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 10).Value))
        textWriter.WriteEndElement()

        ' The totals row and the remaining row both write columns 3 to 9 only, with no income or
        ' gain columns.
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
        ' Closes CurrYrLosses after LossRemainSetOff has been closed on the line above.
        textWriter.WriteEndElement()

        ' Maps sprSetOffCY_Sheet1 rows 0 to 6 to the seven categories in the same order as the
        ' loss blocks: four short-term, then three long-term. Columns 1 to 5 feed the five
        ' DateRange elements in order, and column 0 is not read.
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")

        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        ' Every category wraps its five figures in its own DateRange element, so each category
        ' block ends with two closes.
        textWriter.WriteStartElement(STRVAR & "DateRange")

        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ShortTermUnderDTAARate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(5, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(5, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LongTermUnderDTAARate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(6, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(6, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(6, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()


        ' The first close ends AccruOrRecOfCG and the second ends ScheduleCGFor23. Everything
        ' written after this sits outside that element, at the caller's level.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Schedule112A is written only when the grid has filled rows. Each row maps columns 0 to
        ' 14 in order, with ISIN and name as text and the other thirteen through Val.
        If sprCG112A_Sheet1.NonEmptyRowCount > 0 Then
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
            ' The totals come from the form's text boxes and are written inside Schedule112A after
            ' all detail rows. They are not recalculated from the rows.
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


        ' Repeats the 112A layout column for column, reading sprCG115AD_Sheet1 and the 115AD total
        ' boxes, and is written only when that grid has filled rows.
        If sprCG115AD_Sheet1.NonEmptyRowCount > 0 Then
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


            ' Closes Schedule115AD. The writer is now back at the depth it had when the method was
            ' called.
            textWriter.WriteEndElement()
        End If
    End Sub


End Class
