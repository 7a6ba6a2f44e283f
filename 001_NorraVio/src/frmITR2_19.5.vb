' Builds the capital-gains part of the return as XML, reading every figure from the form's grids,
' data tables and text boxes and writing it through a caller-supplied XmlTextWriter in a fixed
' element order. One method covers short-term gains, long-term gains, deduction claims,
' current-year set-off and per-period accrual figures inside a single ScheduleCGFor23 element.
' After closing that element, it adds Schedule112A and Schedule115AD as sibling elements when
' their grids hold rows. Nothing is calculated here: balances, totals and grand totals are copied
' from cells and text boxes, so those controls must already hold the final figures when the export
' starts. Option Strict Off is what lets the late-bound comparisons on cell values compile.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form
#Region "Generate XML Schedule CG"
    ''' <summary>
    ''' Writes one ScheduleCGFor23 element and up to two sibling schedules at the writer's current
    ''' position. Every element name is STRVAR followed by a fixed name, so the caller decides the
    ''' prefix for all of them at once. The writer is only written to and never replaced, so passing
    ''' it ByRef changes nothing for the caller. Start and end calls are balanced, which leaves the
    ''' writer at the same depth it arrived at.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)

        ' Opened here and closed near the end of the method. The 112A and 115AD schedules are
        ' written only after this element has been closed.
        textWriter.WriteStartElement(STRVAR & "ScheduleCGFor23")
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGainFor23")
        ' Column 4 of sprSTCG and sprLTCG holds every single-value figure read below. The same
        ' index is set again before the long-term part.
        Dim Col23 As Integer
        Col23 = 4
        ' Capital Base 1.A
        If Val(sprSTCGLand_Sheet1.Cells(4, 4).Value) <> 0 Or Val(sprSTCGLand_Sheet1.Cells(9, 4).Value) <> 0 Then
            textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
            Dim col1, row1 As Short
            ' Each column from 4 to the last one is one property; columns 0 to 3 are not read.
            For col1 = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
                ' Unlike the gate above, this test runs on the raw cell values through late
                ' binding rather than through Val. A property is exported when its row-4 or row-9
                ' value is nonzero.
                If sprSTCGLand_Sheet1.Cells(4, col1).Value <> 0 Or sprSTCGLand_Sheet1.Cells(9, col1).Value <> 0 Then
                    textWriter.WriteStartElement(STRVAR & "SaleofLandBuildDtls")
                    ' Rows 2, 3 and 4 feed the three consideration elements. Row 5 is skipped, and
                    ' rows 6 to 12 follow in order below.
                    textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprSTCGLand_Sheet1.Cells(2, col1).Value)))
                    textWriter.WriteElementString(STRVAR & "PropertyValuation", CStr(Val(sprSTCGLand_Sheet1.Cells(3, col1).Value)))
                    textWriter.WriteElementString(STRVAR & "FullConsideration50C", CStr(Val(sprSTCGLand_Sheet1.Cells(4, col1).Value)))
                    textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprSTCGLand_Sheet1.Cells(6, col1).Value)))
                    textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprSTCGLand_Sheet1.Cells(7, col1).Value)))
                    textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprSTCGLand_Sheet1.Cells(8, col1).Value)))
                    ' TotalDedn and Balance are copied from rows 9 and 10 as the grid holds them.
                    ' Rows 6 to 8 are not added up here, so the grid must already carry consistent
                    ' totals.
                    textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprSTCGLand_Sheet1.Cells(9, col1).Value)))
                    textWriter.WriteElementString(STRVAR & "Balance", CStr(Val(sprSTCGLand_Sheet1.Cells(10, col1).Value)))
                    textWriter.WriteElementString(STRVAR & "DeductionUs54B", CStr(Val(sprSTCGLand_Sheet1.Cells(11, col1).Value)))
                    textWriter.WriteElementString(STRVAR & "STCGonImmvblPrprty", CStr(Val(sprSTCGLand_Sheet1.Cells(12, col1).Value)))
                    ' Buyer rows live in a separate grid and are linked to a property by number.
                    ' The TrnsfImmblPrprty wrapper opens for every exported property once that
                    ' grid has any rows, so a property with no matching buyer gets an empty
                    ' wrapper.
                    If sprSTCGBuyer_Sheet1.NonEmptyRowCount > 0 Then
                        textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprty")
                        For row1 = 0 To sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1
                            ' Column 0 of a buyer row holds the property number counted from 1,
                            ' and col1 - 3 turns the grid column into that number. For example,
                            ' column 4 matches property 1 and column 6 matches property 3. The
                            ' comparison is late-bound on the raw value, whereas the long-term
                            ' version passes it through Val first.
                            If sprSTCGBuyer_Sheet1.Cells(row1, 0).Value = col1 - 3 Then
                                textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprtyDtls")
                                textWriter.WriteElementString(STRVAR & "NameOfBuyer", CStr(sprSTCGBuyer_Sheet1.Cells(row1, 1).Text))
                                ' The buyer identifier is written only when its text is exactly 10
                                ' characters long. A 9- or 11-character entry drops the element
                                ' altogether instead of sending it.
                                If Len(sprSTCGBuyer_Sheet1.Cells(row1, 2).Text) = 10 Then
                                    textWriter.WriteElementString(STRVAR & "PANofBuyer", CStr(sprSTCGBuyer_Sheet1.Cells(row1, 2).Text))
                                End If
                                ' PercentageShare and Amount go through Val, so a blank cell gives
                                ' 0. Name, address and PIN code go out as the displayed text, so
                                ' an empty cell yields an empty element.
                                textWriter.WriteElementString(STRVAR & "PercentageShare", CStr(Val(sprSTCGBuyer_Sheet1.Cells(row1, 3).Value)))
                                textWriter.WriteElementString(STRVAR & "Amount", CStr(Val(sprSTCGBuyer_Sheet1.Cells(row1, 4).Value)))
                                textWriter.WriteElementString(STRVAR & "AddressOfProperty", CStr(sprSTCGBuyer_Sheet1.Cells(row1, 5).Text))
                                textWriter.WriteElementString(STRVAR & "PinCode", CStr(sprSTCGBuyer_Sheet1.Cells(row1, 6).Text))
                                textWriter.WriteEndElement()
                            End If
                        Next
                        ' Closes the buyer wrapper. The next close ends this property's details,
                        ' and the close after the column loop ends SaleofLandBuild, so the three
                        ' must stay in this order.
                        textWriter.WriteEndElement()
                    End If
                    textWriter.WriteEndElement()
                End If
            Next
            textWriter.WriteEndElement()
        End If
        ' Capital Base 1.B
        textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
        ' The section code depends on an exact, case-sensitive match against the row-0 dropdown
        ' text, and any other text, blank included, gives the default code. Renaming the dropdown
        ' item without changing this literal changes the exported code without any error.
        If sprSTCG_Sheet1.Cells(0, Col23).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)" Then
            textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
        Else
            textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
        End If
        ' Rows 1 and 3 to 9 of column 4 feed this group in order; row 2 is not exported.
        textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprSTCG_Sheet1.Cells(1, Col23).Value)))
        ' DeductSec48 nests inside the details element and holds the cost lines. BalanceCG, the
        ' loss figure and the gain are written after it closes, back at the details level.
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprSTCG_Sheet1.Cells(3, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprSTCG_Sheet1.Cells(4, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprSTCG_Sheet1.Cells(5, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprSTCG_Sheet1.Cells(6, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprSTCG_Sheet1.Cells(7, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", CStr(Val(sprSTCG_Sheet1.Cells(8, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprSTCG_Sheet1.Cells(9, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        'Capital Base 1D
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", CStr(Val(sprSTCG_Sheet1.Cells(11, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", CStr(Val(sprSTCG_Sheet1.Cells(12, Col23).Value)))
        textWriter.WriteEndElement()
        ' Rows 15 to 27 feed this group: four consideration inputs, the consideration, a nested
        ' DeductSec48, then balance, loss and gain. Row 20 is not exported.
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", CStr(Val(sprSTCG_Sheet1.Cells(15, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", CStr(Val(sprSTCG_Sheet1.Cells(16, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", CStr(Val(sprSTCG_Sheet1.Cells(17, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", CStr(Val(sprSTCG_Sheet1.Cells(18, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprSTCG_Sheet1.Cells(19, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprSTCG_Sheet1.Cells(21, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprSTCG_Sheet1.Cells(22, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprSTCG_Sheet1.Cells(23, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprSTCG_Sheet1.Cells(24, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprSTCG_Sheet1.Cells(25, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", CStr(Val(sprSTCG_Sheet1.Cells(26, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprSTCG_Sheet1.Cells(27, Col23).Value)))
        textWriter.WriteEndElement()
        'Capital Base 1F
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", CStr(Val(sprSTCG_Sheet1.Cells(30, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", CStr(Val(sprSTCG_Sheet1.Cells(31, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", CStr(Val(sprSTCG_Sheet1.Cells(32, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", CStr(Val(sprSTCG_Sheet1.Cells(33, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprSTCG_Sheet1.Cells(34, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprSTCG_Sheet1.Cells(36, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprSTCG_Sheet1.Cells(37, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprSTCG_Sheet1.Cells(38, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprSTCG_Sheet1.Cells(39, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprSTCG_Sheet1.Cells(40, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", CStr(Val(sprSTCG_Sheet1.Cells(41, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprSTCG_Sheet1.Cells(42, Col23).Value)))
        textWriter.WriteEndElement()
        ' Maps the row-43 dropdown to a one-letter flag, and the match is case-sensitive. 'Yes'
        ' gives Y, and 'No' or 'NO' gives N. Everything else, including 'yes', 'NA' and blank,
        ' gives X, so the NA case and Case Else produce the same output.
        Select Case sprSTCG_Sheet1.Cells(43, Col23).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
            ' Any text not listed above, an empty cell included, ends here.
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select
        ' Shared by the short-term unutilized loop here and the long-term unutilized loop further
        ' down.
        Dim row As Short
        ' The unutilized-gain list is exported only when the grid has rows and the first row's
        ' amount in column 3 is positive. If that first amount is zero, every row is skipped even
        ' when later rows hold amounts. When it is positive, all rows up to NonEmptyRowCount are
        ' written without any per-row check.
        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            If Val(sprSTCG1_Sheet1.Cells(0, 3).Value) > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                ' Rows are read by position from index 0, so entries must sit in consecutive rows
                ' starting at the top of the grid.
                For row = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", CStr(sprSTCG1_Sheet1.Cells(row, 0).Text))
                    textWriter.WriteElementString(STRVAR & "SectionClmd", CStr(sprSTCG1_Sheet1.Cells(row, 1).Text))
                    ' Only the first four characters of the acquisition-year text are kept. A
                    ' seven-character entry loses its last three, and a shorter entry is sent
                    ' whole.
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", CStr(Strings.Left(sprSTCG1_Sheet1.Cells(row, 2).Text, 4)))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", CStr(Val(sprSTCG1_Sheet1.Cells(row, 3).Value)))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", CStr(Val(sprSTCG1_Sheet1.Cells(row, 4).Value)))
                    textWriter.WriteEndElement()
                Next
                textWriter.WriteEndElement()
            End If
        End If
        ' Rows 45 to 50 are single figures written directly under ShortTermCapGainFor23; row 44 is
        ' not read.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", CStr(Val(sprSTCG_Sheet1.Cells(45, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", CStr(Val(sprSTCG_Sheet1.Cells(46, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG", CStr(Val(sprSTCG_Sheet1.Cells(47, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG15Per", CStr(Val(sprSTCG_Sheet1.Cells(48, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCG30Per", CStr(Val(sprSTCG_Sheet1.Cells(49, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureSTCGAppRate", CStr(Val(sprSTCG_Sheet1.Cells(50, Col23).Value)))
        ' The DTAA list needs both grid rows and a positive value in txtTotalSTCGDTAA. And
        ' evaluates both sides, which does no harm here because both are plain reads. Every row up
        ' to NonEmptyRowCount is then exported without a per-row amount check.
        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 And Val(txtTotalSTCGDTAA.Text) > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            Dim j As Short
            For j = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                ' The amount goes through Val here, so a blank or non-numeric cell is sent as 0.
                textWriter.WriteElementString(STRVAR & "DTAAamt", CStr(Val(sprSTCG2_Sheet1.Cells(j, 0).Value)))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", CStr(sprSTCG2_Sheet1.Cells(j, 1).Text))
                textWriter.WriteElementString(STRVAR & "CountryName", CStr(sprSTCG2_Sheet1.Cells(j, 2).Text))
                textWriter.WriteElementString(STRVAR & "CountryCode", CStr(sprSTCG2_Sheet1.Cells(j, 3).Text))
                textWriter.WriteElementString(STRVAR & "DTAAarticle", CStr(sprSTCG2_Sheet1.Cells(j, 4).Text))
                ' Rates are rounded to two decimals with Math.Round, which sends exact midpoints
                ' to the even digit; for example, 10.456 becomes 10.46.
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", CStr(Math.Round(Val(sprSTCG2_Sheet1.Cells(j, 5).Value), 2)))
                ' When a country code is present in column 3, the certificate flag is the first
                ' character of column 6, so Yes gives Y. Otherwise an empty element is written, so
                ' the element is still present.
                If sprSTCG2_Sheet1.Cells(j, 3).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprSTCG2_Sheet1.Cells(j, 6).Text, 1))
                Else
                    textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", "")
                End If
                ' Section text is sent as displayed. The two rates after it are rounded to two
                ' decimals like the treaty rate.
                textWriter.WriteElementString(STRVAR & "SecITAct", CStr(sprSTCG2_Sheet1.Cells(j, 7).Text))
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", CStr(Math.Round(Val(sprSTCG2_Sheet1.Cells(j, 8).Value), 2)))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", CStr(Math.Round(Val(sprSTCG2_Sheet1.Cells(j, 9).Value), 2)))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' These closing totals are read from text boxes via Val, so the boxes must hold the final
        ' figures as plain numbers. Val stops at the first character it cannot read, so a grouping
        ' separator would cut the value short.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAAStcg", CStr(Val(txtSTCGNotChargeableToTaxDTAA.Text)))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", CStr(Val(txtSTCGSpecialRateIndiaDTAA.Text)))
        textWriter.WriteElementString(STRVAR & "TotalSTCG", CStr(Val(txtTotalCGSTCG.Text)))
        ' Ends the short-term element; the long-term figures start in a new sibling element.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain23")
        ' Reset to the same column; long-term single figures are read from column 4 of sprLTCG.
        Col23 = 4
        ' Capital Base 2.A
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        Dim colLand, rowLand, rowBuyer As Short
        ' Each column from 4 onward is one property, numbered colLand - 3 when buyer and exemption
        ' rows are matched to it.
        For colLand = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
            ' A property column is exported when its row-4 or row-9 value is nonzero, compared
            ' late-bound on the raw cell values.
            If sprLTCGLand_Sheet1.Cells(4, colLand).Value <> 0 Or sprLTCGLand_Sheet1.Cells(9, colLand).Value <> 0 Then
                textWriter.WriteStartElement(STRVAR & "SaleofLandBuildDtls")
                textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprLTCGLand_Sheet1.Cells(2, colLand).Value)))
                textWriter.WriteElementString(STRVAR & "PropertyValuation", CStr(Val(sprLTCGLand_Sheet1.Cells(3, colLand).Value)))

                textWriter.WriteElementString(STRVAR & "FullConsideration50C", CStr(Val(sprLTCGLand_Sheet1.Cells(4, colLand).Value)))
                textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprLTCGLand_Sheet1.Cells(6, colLand).Value)))
                textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprLTCGLand_Sheet1.Cells(7, colLand).Value)))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprLTCGLand_Sheet1.Cells(8, colLand).Value)))
                textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprLTCGLand_Sheet1.Cells(9, colLand).Value)))
                textWriter.WriteElementString(STRVAR & "Balance", CStr(Val(sprLTCGLand_Sheet1.Cells(10, colLand).Value)))

                ' Exemption rows for this property come from sprLTCGDeduct1 and are matched on
                ' column 0. The match uses Val, so a property number stored as text still matches.
                ' The wrapper is opened even when no row matches.
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                For rowLand = 0 To sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1

                    If Val(sprLTCGDeduct1_Sheet1.Cells(rowLand, 0).Value) = colLand - 3 Then
                        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                        textWriter.WriteElementString(STRVAR & "ExemptionSecCode", CStr(sprLTCGDeduct1_Sheet1.Cells(rowLand, 1).Text))
                        textWriter.WriteElementString(STRVAR & "ExemptionAmount", CStr(Val(sprLTCGDeduct1_Sheet1.Cells(rowLand, 2).Value)))
                        textWriter.WriteEndElement()
                    End If

                Next
                ' The grand total is copied from row 11 of the property column, not added up from
                ' the detail rows. It is written after those rows, inside the same wrapper.
                textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", CStr(Val(sprLTCGLand_Sheet1.Cells(11, colLand).Value)))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "LTCGonImmvblPrprty", CStr(Val(sprLTCGLand_Sheet1.Cells(12, colLand).Value)))
                ' This buyer export follows the short-term one but reads sprLTCGBuyer and uses Val
                ' on the property number. Once the grid has any rows, the wrapper again appears
                ' for every exported property.
                If sprLTCGBuyer_Sheet1.NonEmptyRowCount > 0 Then
                    textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprty")
                    For rowBuyer = 0 To sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1
                        If Val(sprLTCGBuyer_Sheet1.Cells(rowBuyer, 0).Value) = colLand - 3 Then
                            textWriter.WriteStartElement(STRVAR & "TrnsfImmblPrprtyDtls")
                            textWriter.WriteElementString(STRVAR & "NameOfBuyer", CStr(sprLTCGBuyer_Sheet1.Cells(rowBuyer, 1).Text))
                            If Len(sprLTCGBuyer_Sheet1.Cells(rowBuyer, 2).Text) = 10 Then
                                textWriter.WriteElementString(STRVAR & "PANofBuyer", CStr(sprLTCGBuyer_Sheet1.Cells(rowBuyer, 2).Text))
                            End If
                            textWriter.WriteElementString(STRVAR & "PercentageShare", CStr(Val(sprLTCGBuyer_Sheet1.Cells(rowBuyer, 3).Value)))
                            textWriter.WriteElementString(STRVAR & "Amount", CStr(Val(sprLTCGBuyer_Sheet1.Cells(rowBuyer, 4).Value)))
                            textWriter.WriteElementString(STRVAR & "AddressOfProperty", CStr(sprLTCGBuyer_Sheet1.Cells(rowBuyer, 5).Text))
                            textWriter.WriteElementString(STRVAR & "PinCode", CStr(sprLTCGBuyer_Sheet1.Cells(rowBuyer, 6).Text))
                            textWriter.WriteEndElement()
                        End If
                    Next
                    textWriter.WriteEndElement()
                End If
                textWriter.WriteEndElement()
            End If
        Next
        ' Closes SaleofLandBuild after all property columns have been checked.
        textWriter.WriteEndElement()
        ' Capital Base 2.B
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprLTCG_Sheet1.Cells(1, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprLTCG_Sheet1.Cells(3, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprLTCG_Sheet1.Cells(4, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprLTCG_Sheet1.Cells(5, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprLTCG_Sheet1.Cells(6, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprLTCG_Sheet1.Cells(7, Col23).Value)))
        Dim rowDed As Short
        ' Each exemption list is drawn from its own DataTable. A table with no rows still yields
        ' the wrapper, holding only the grand total.
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        For rowDed = 0 To dtLTCG_2dDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            ' Columns are looked up by the names Col1 and Col2, so a table without them raises an
            ' error here. A DBNull cell becomes an empty string through ToString, which Val then
            ' reads as 0.
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_2dDed.Rows(rowDed).Item("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", CStr(Val(dtLTCG_2dDed.Rows(rowDed).Item("Col2").ToString())))
            textWriter.WriteEndElement()
        Next
        ' Row 8 supplies the grand total as is; it is not summed from the table rows written
        ' above.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", CStr(Val(sprLTCG_Sheet1.Cells(8, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprLTCG_Sheet1.Cells(9, Col23).Value)))
        ' Closes SaleofBondsDebntr; the exemption wrapper was closed just before the gain figure.
        textWriter.WriteEndElement()


        ' Proviso112Applicable wraps a details element, and its section code is written before the
        ' details open.
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
        ' The code depends on an exact match with the row-10 dropdown text, spelling included. Any
        ' other text, blank too, yields the default code.
        Select Case sprLTCG_Sheet1.Cells(10, Col23).Text
            Case "GDR of an Indian company reffered in sec.115ACA"
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b")
            Case Else : textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
        End Select
        ' Rows 11 to 19 use the layout of the bonds group shifted by 10 rows, with row 12 skipped.
        ' Exemptions come from dtLTCG_3dDed.
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprLTCG_Sheet1.Cells(11, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprLTCG_Sheet1.Cells(13, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprLTCG_Sheet1.Cells(14, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprLTCG_Sheet1.Cells(15, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprLTCG_Sheet1.Cells(16, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprLTCG_Sheet1.Cells(17, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        For rowDed = 0 To dtLTCG_3dDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_3dDed.Rows(rowDed).Item("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", CStr(Val(dtLTCG_3dDed.Rows(rowDed).Item("Col2").ToString())))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", CStr(Val(sprLTCG_Sheet1.Cells(18, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprLTCG_Sheet1.Cells(19, Col23).Value)))
        textWriter.WriteEndElement()
        ' Two closes in a row: the first ends the details element, the second ends
        ' Proviso112Applicable.
        textWriter.WriteEndElement()
        ' Capital Base 2.F 1
        textWriter.WriteStartElement(STRVAR & "SaleOfEquityShareUs112A")
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprLTCG_Sheet1.Cells(21, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "DeductSec48Sec112A")
        textWriter.WriteElementString(STRVAR & "CostOfAquisitionWoInd", CStr(Val(sprLTCG_Sheet1.Cells(23, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprLTCG_Sheet1.Cells(24, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "LTCAAcquiredBf", CStr(Val(sprLTCG_Sheet1.Cells(25, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FairMarketValue", CStr(Val(sprLTCG_Sheet1.Cells(26, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdrtn", CStr(Val(sprLTCG_Sheet1.Cells(27, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprLTCG_Sheet1.Cells(28, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprLTCG_Sheet1.Cells(29, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprLTCG_Sheet1.Cells(30, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprLTCG_Sheet1.Cells(31, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        For rowDed = 0 To dtLTCG_4eDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_4eDed.Rows(rowDed).Item("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", CStr(Val(dtLTCG_4eDed.Rows(rowDed).Item("Col2").ToString())))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", CStr(Val(sprLTCG_Sheet1.Cells(33, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprLTCG_Sheet1.Cells(34, Col23).Value)))
        textWriter.WriteEndElement()
        ' Capital Base 2.F 1(c)
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", CStr(Val(sprLTCG_Sheet1.Cells(36, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        For rowDed = 0 To dtLTCG_5bDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_5bDed.Rows(rowDed).Item("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", CStr(Val(dtLTCG_5bDed.Rows(rowDed).Item("Col2").ToString())))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", CStr(Val(sprLTCG_Sheet1.Cells(37, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprLTCG_Sheet1.Cells(38, Col23).Value)))
        textWriter.WriteEndElement()
        ' Capital Base 2.F 1(d)
        textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
        textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
        ' A blank row-39 cell gives a fixed default code. Any other text is written unchanged, so
        ' the dropdown must already hold the exact code to be sent.
        Select Case sprLTCG_Sheet1.Cells(39, Col23).Text
            Case "" : textWriter.WriteElementString(STRVAR & "SectionCode", "21ciii")
            Case Else : textWriter.WriteElementString(STRVAR & "SectionCode", sprLTCG_Sheet1.Cells(39, Col23).Text)
        End Select

        ' Rows 41 to 53 follow the pattern of consideration, deductions, balance, exemptions and
        ' gain. Rows 40 and 46 are not read, and exemptions come from dtLTCG_6dDed.
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", CStr(Val(sprLTCG_Sheet1.Cells(41, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", CStr(Val(sprLTCG_Sheet1.Cells(42, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", CStr(Val(sprLTCG_Sheet1.Cells(43, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", CStr(Val(sprLTCG_Sheet1.Cells(44, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprLTCG_Sheet1.Cells(45, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprLTCG_Sheet1.Cells(47, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprLTCG_Sheet1.Cells(48, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprLTCG_Sheet1.Cells(49, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprLTCG_Sheet1.Cells(50, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprLTCG_Sheet1.Cells(51, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        For rowDed = 0 To dtLTCG_6dDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_6dDed.Rows(rowDed).Item("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", CStr(Val(dtLTCG_6dDed.Rows(rowDed).Item("Col2").ToString())))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", CStr(Val(sprLTCG_Sheet1.Cells(52, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprLTCG_Sheet1.Cells(53, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' Capital Base 2.F 2
        textWriter.WriteStartElement(STRVAR & "NRISaleOfEquityShareUs112A")
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprLTCG_Sheet1.Cells(55, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "DeductSec48Sec112A")
        textWriter.WriteElementString(STRVAR & "CostOfAquisitionWoInd", CStr(Val(sprLTCG_Sheet1.Cells(57, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprLTCG_Sheet1.Cells(58, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "LTCAAcquiredBf", CStr(Val(sprLTCG_Sheet1.Cells(59, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FairMarketValue", CStr(Val(sprLTCG_Sheet1.Cells(60, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdrtn", CStr(Val(sprLTCG_Sheet1.Cells(61, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprLTCG_Sheet1.Cells(62, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprLTCG_Sheet1.Cells(63, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprLTCG_Sheet1.Cells(64, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprLTCG_Sheet1.Cells(65, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        For rowDed = 0 To dtLTCG_7eDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_7eDed.Rows(rowDed).Item("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", CStr(Val(dtLTCG_7eDed.Rows(rowDed).Item("Col2").ToString())))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", CStr(Val(sprLTCG_Sheet1.Cells(67, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprLTCG_Sheet1.Cells(68, Col23).Value)))
        textWriter.WriteEndElement()
        ' Capital Base 2.F 4
        textWriter.WriteStartElement(STRVAR & "NRISaleofForeignAsset")
        textWriter.WriteElementString(STRVAR & "SaleonSpecAsset", CStr(Val(sprLTCG_Sheet1.Cells(70, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "DednSpecAssetus115", CStr(Val(sprLTCG_Sheet1.Cells(71, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "BalonSpeciAsset", CStr(Val(sprLTCG_Sheet1.Cells(72, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "SaleOtherSpecAsset", CStr(Val(sprLTCG_Sheet1.Cells(73, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "DednOtherSpecAssetus115", CStr(Val(sprLTCG_Sheet1.Cells(74, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "BalOtherthanSpecAsset", CStr(Val(sprLTCG_Sheet1.Cells(75, Col23).Value)))
        textWriter.WriteEndElement()
        ' Capital Base 2.F 5
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", CStr(Val(sprLTCG_Sheet1.Cells(78, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", CStr(Val(sprLTCG_Sheet1.Cells(79, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", CStr(Val(sprLTCG_Sheet1.Cells(80, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", CStr(Val(sprLTCG_Sheet1.Cells(81, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "FullConsideration", CStr(Val(sprLTCG_Sheet1.Cells(82, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", CStr(Val(sprLTCG_Sheet1.Cells(84, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ImproveCost", CStr(Val(sprLTCG_Sheet1.Cells(85, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", CStr(Val(sprLTCG_Sheet1.Cells(86, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalDedn", CStr(Val(sprLTCG_Sheet1.Cells(87, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", CStr(Val(sprLTCG_Sheet1.Cells(88, Col23).Value)))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        For rowDed = 0 To dtLTCG_9dDed.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", dtLTCG_9dDed.Rows(rowDed).Item("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", CStr(Val(dtLTCG_9dDed.Rows(rowDed).Item("Col2").ToString())))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", CStr(Val(sprLTCG_Sheet1.Cells(89, Col23).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", CStr(Val(sprLTCG_Sheet1.Cells(90, Col23).Value)))
        textWriter.WriteEndElement()
        ' Uses the same case-sensitive mapping as the short-term flag, read from row 91. Only
        ' 'Yes', 'No' and 'NO' give Y or N; everything else gives X.
        Select Case sprLTCG_Sheet1.Cells(91, Col23).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select
        ' Unlike the short-term list, there is no row-count check first. On an empty grid the
        ' row-0 amount reads as 0 through Val, so nothing is written. The gate again looks only at
        ' row 0, column 3.
        If Val(sprDeduct7_Sheet1.Cells(0, 3).Value) > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For row = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", CStr(sprDeduct7_Sheet1.Cells(row, 0).Text))
                textWriter.WriteElementString(STRVAR & "SectionClmd", CStr(sprDeduct7_Sheet1.Cells(row, 1).Text))
                ' Only the first four characters are kept, the same as in the short-term list.
                textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", CStr(Strings.Left(sprDeduct7_Sheet1.Cells(row, 2).Text, 4)))
                textWriter.WriteElementString(STRVAR & "AmtUtilized", CStr(Val(sprDeduct7_Sheet1.Cells(row, 3).Value)))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", CStr(Val(sprDeduct7_Sheet1.Cells(row, 4).Value)))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' Rows 93 to 97 are single figures written directly under LongTermCapGain23; row 92 is not
        ' read.
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", CStr(Val(sprLTCG_Sheet1.Cells(93, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", CStr(Val(sprLTCG_Sheet1.Cells(94, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG", CStr(Val(sprLTCG_Sheet1.Cells(95, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG10Per", CStr(Val(sprLTCG_Sheet1.Cells(96, Col23).Value)))
        textWriter.WriteElementString(STRVAR & "PassThrIncNatureLTCG20Per", CStr(Val(sprLTCG_Sheet1.Cells(97, Col23).Value)))
        ' Written only when the grid has rows and txtTotalLTCGDTAA holds a positive value. Each
        ' row is also filtered here, so rows whose column-0 amount is zero or blank are left out.
        If sprDeduct8_Sheet1.NonEmptyRowCount > 0 And Val(txtTotalLTCGDTAA.Text) > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For j As Short = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                If Val(sprDeduct8_Sheet1.Cells(j, 0).Value) > 0 Then
                    textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                    ' The amount is sent as the cell's displayed text rather than through Val as
                    ' in the short-term list. Whatever formatting the cell shows therefore goes
                    ' into the XML.
                    textWriter.WriteElementString(STRVAR & "DTAAamt", CStr(sprDeduct8_Sheet1.Cells(j, 0).Text))
                    textWriter.WriteElementString(STRVAR & "ItemNoincl", CStr(sprDeduct8_Sheet1.Cells(j, 1).Text))
                    textWriter.WriteElementString(STRVAR & "CountryName", CStr(sprDeduct8_Sheet1.Cells(j, 2).Text))
                    textWriter.WriteElementString(STRVAR & "CountryCode", CStr(sprDeduct8_Sheet1.Cells(j, 3).Text))
                    textWriter.WriteElementString(STRVAR & "DTAAarticle", CStr(sprDeduct8_Sheet1.Cells(j, 4).Text))
                    textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", CStr(Math.Round(Val(sprDeduct8_Sheet1.Cells(j, 5).Value), 2)))
                    ' The flag is Y only when column 6 reads exactly Yes; any other text, blank
                    ' included, gives N. It is written whether or not a country code is present,
                    ' unlike the short-term rule.
                    textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", CStr(IIf(sprDeduct8_Sheet1.Cells(j, 6).Text = "Yes", "Y", "N")))
                    textWriter.WriteElementString(STRVAR & "SecITAct", CStr(sprDeduct8_Sheet1.Cells(j, 7).Text))
                    textWriter.WriteElementString(STRVAR & "RateAsPerITAct", CStr(Math.Round(Val(sprDeduct8_Sheet1.Cells(j, 8).Value), 2)))
                    textWriter.WriteElementString(STRVAR & "ApplicableRate", CStr(Math.Round(Val(sprDeduct8_Sheet1.Cells(j, 9).Value), 2)))
                    textWriter.WriteEndElement()
                End If
            Next
            textWriter.WriteEndElement()
        End If
        ' Long-term totals are read from text boxes that must already hold the final figures; Val
        ' reads a blank as 0.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAALtcg", CStr(Val(txtLTCGNotChargeableTaxDTAA.Text)))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", CStr(Val(txtLTCGSpecialRateIndiaDTAA.Text)))
        textWriter.WriteElementString(STRVAR & "TotalLTCG", CStr(Val(txtTotalLTCG.Text)))
        textWriter.WriteEndElement()
        ' The overall total sits directly under ScheduleCGFor23, after both gain elements and
        ' before the deduction claims.
        textWriter.WriteElementString(STRVAR & "TotScheduleCGFor23", CStr(Val(txtTotalCG.Text)))
        ' Deduction claims come from six grids, each written only when it has rows. The wrapper
        ' and the closing TotDeductClaim total are always written, so with no claims only the
        ' total appears.
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        If sprCGDeduction54_Sheet1.NonEmptyRowCount > 0 Then
            For i As Integer = 0 To sprCGDeduction54_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54")
                ' IsDate and CDate parse the text using the current culture settings, so the same
                ' text can give a different day, or fail, under other regional settings. A parsed
                ' date is sent as yyyy-MM-dd. Text that does not parse, blank included, is sent
                ' unchanged, so DateofTransfer is always present.
                If IsDate(sprCGDeduction54_Sheet1.Cells(i, 0).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CStr(sprCGDeduction54_Sheet1.Cells(i, 0).Text))
                End If
                ' Optional amounts are left out when they are zero or blank. DateofPurchase is
                ' also left out when its text is not a date, unlike DateofTransfer.
                If Val(sprCGDeduction54_Sheet1.Cells(i, 1).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewResHouse", CStr(Val(sprCGDeduction54_Sheet1.Cells(i, 1).Value)))
                If IsDate(sprCGDeduction54_Sheet1.Cells(i, 2).Text) = True Then textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
                If Val(sprCGDeduction54_Sheet1.Cells(i, 3).Value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", CStr(Val(sprCGDeduction54_Sheet1.Cells(i, 3).Value)))
                ' AmtDeducted is always written, as 0 when the cell is blank.
                textWriter.WriteElementString(STRVAR & "AmtDeducted", CStr(Val(sprCGDeduction54_Sheet1.Cells(i, 4).Value)))
                textWriter.WriteEndElement()
            Next
        End If
        If sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0 Then
            For i As Integer = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
                ' Follows the same pattern as the previous grid. The lowercase .text and .value
                ' resolve to the same members, because Visual Basic names are case-insensitive.
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54B")
                If IsDate(sprCGDeduction54B_Sheet1.Cells(i, 0).text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54B_Sheet1.Cells(i, 0).text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CStr(sprCGDeduction54B_Sheet1.Cells(i, 0).text))
                End If
                If Val(sprCGDeduction54B_Sheet1.Cells(i, 1).value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewAgriLand", CStr(Val(sprCGDeduction54B_Sheet1.Cells(i, 1).value)))
                If IsDate(sprCGDeduction54B_Sheet1.Cells(i, 2).text) = True Then textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54B_Sheet1.Cells(i, 2).text).ToString("yyyy-MM-dd"))
                If Val(sprCGDeduction54B_Sheet1.Cells(i, 3).value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", CStr(Val(sprCGDeduction54B_Sheet1.Cells(i, 3).value)))
                textWriter.WriteElementString(STRVAR & "AmtDeducted", CStr(Val(sprCGDeduction54B_Sheet1.Cells(i, 4).value)))
                textWriter.WriteEndElement()
            Next
        End If
        If sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 Then
            For i As Integer = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
                ' This grid has four columns: transfer date, invested amount, investment date and
                ' deducted amount.
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EC")
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(i, 0).text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EC_Sheet1.Cells(i, 0).text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CStr(sprCGDeduction54EC_Sheet1.Cells(i, 0).text))
                End If
                ' The invested amount is left out when it is zero, and the investment date is left
                ' out when its text is not a date.
                If Val(sprCGDeduction54EC_Sheet1.Cells(i, 1).value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtInvested", CStr(Val(sprCGDeduction54EC_Sheet1.Cells(i, 1).value)))
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(i, 2).text) = True Then textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EC_Sheet1.Cells(i, 2).text).ToString("yyyy-MM-dd"))
                textWriter.WriteElementString(STRVAR & "AmtDeducted", CStr(Val(sprCGDeduction54EC_Sheet1.Cells(i, 3).value)))
                textWriter.WriteEndElement()
            Next
        End If
        If sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0 Then
            For i As Integer = 0 To sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1
                ' Uses the same five-column layout as the first deduction grid, including the
                ' house-cost element name.
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54F")
                If IsDate(sprCGDeduction54F_Sheet1.Cells(i, 0).text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54F_Sheet1.Cells(i, 0).text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CStr(sprCGDeduction54F_Sheet1.Cells(i, 0).text))
                End If
                If Val(sprCGDeduction54F_Sheet1.Cells(i, 1).value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewResHouse", CStr(Val(sprCGDeduction54F_Sheet1.Cells(i, 1).value)))
                If IsDate(sprCGDeduction54F_Sheet1.Cells(i, 2).text) = True Then textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54F_Sheet1.Cells(i, 2).text).ToString("yyyy-MM-dd"))
                If Val(sprCGDeduction54F_Sheet1.Cells(i, 3).value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", CStr(Val(sprCGDeduction54F_Sheet1.Cells(i, 3).value)))
                textWriter.WriteElementString(STRVAR & "AmtDeducted", CStr(Val(sprCGDeduction54F_Sheet1.Cells(i, 4).value)))
                textWriter.WriteEndElement()
            Next
        End If
        If sprCGDeduction54GB_Sheet1.NonEmptyRowCount > 0 Then
            For i As Integer = 0 To sprCGDeduction54GB_Sheet1.NonEmptyRowCount - 1
                ' This grid has eight columns. A company identifier and the share-subscription
                ' figures come ahead of the plant-and-machinery ones.
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54GB")
                If IsDate(sprCGDeduction54GB_Sheet1.Cells(i, 0).text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54GB_Sheet1.Cells(i, 0).text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CStr(sprCGDeduction54GB_Sheet1.Cells(i, 0).text))
                End If
                ' The identifier is sent as typed, without the 10-character check applied to
                ' buyers.
                textWriter.WriteElementString(STRVAR & "EligibleCompPAN", CStr(sprCGDeduction54GB_Sheet1.Cells(i, 1).text))
                textWriter.WriteElementString(STRVAR & "AmtUtlzdEqShares", CStr(Val(sprCGDeduction54GB_Sheet1.Cells(i, 2).value)))
                ' Like DateofTransfer, DateofSubscription is always written: formatted when it
                ' parses, raw text otherwise.
                If IsDate(sprCGDeduction54GB_Sheet1.Cells(i, 3).text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofSubscription", CDate(sprCGDeduction54GB_Sheet1.Cells(i, 3).text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofSubscription", sprCGDeduction54GB_Sheet1.Cells(i, 3).Text)
                End If

                If Val(sprCGDeduction54GB_Sheet1.Cells(i, 4).value) <> 0 Then textWriter.WriteElementString(STRVAR & "CostofNewPlantMach", CStr(Val(sprCGDeduction54GB_Sheet1.Cells(i, 4).value)))
                If IsDate(sprCGDeduction54GB_Sheet1.Cells(i, 5).text) = True Then textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54GB_Sheet1.Cells(i, 5).text).ToString("yyyy-MM-dd"))
                If Val(sprCGDeduction54GB_Sheet1.Cells(i, 6).value) <> 0 Then textWriter.WriteElementString(STRVAR & "AmtDeposited", CStr(Val(sprCGDeduction54GB_Sheet1.Cells(i, 6).value)))
                textWriter.WriteElementString(STRVAR & "AmtDeducted", CStr(Val(sprCGDeduction54GB_Sheet1.Cells(i, 7).value)))
                textWriter.WriteEndElement()
            Next
        End If

        ' In this grid the invested amount and the investment date are both always written. An
        ' investment entry that is not a date is sent as raw text.
        If sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0 Then
            For i As Integer = 0 To sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs115F")
                If IsDate(sprCGDeduction115F_Sheet1.Cells(i, 0).text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction115F_Sheet1.Cells(i, 0).text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CStr(sprCGDeduction115F_Sheet1.Cells(i, 0).text))
                End If

                textWriter.WriteElementString(STRVAR & "AmtInvested", CStr(Val(sprCGDeduction115F_Sheet1.Cells(i, 1).value)))
                If IsDate(sprCGDeduction115F_Sheet1.Cells(i, 2).text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction115F_Sheet1.Cells(i, 2).text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CStr(sprCGDeduction115F_Sheet1.Cells(i, 2).text))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", CStr(Val(sprCGDeduction115F_Sheet1.Cells(i, 3).value)))
                textWriter.WriteEndElement()
            Next
        End If
        ' The total claim is copied from a text box, not summed from the grid rows written above.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", CStr(Val(txtTotalDeductClaim.Text)))
        textWriter.WriteEndElement()
        ' Set-off figures come from sprCGSetOffLOsses, one row per category in rows 0 to 9.
        ' Columns 3 to 6 hold the four short-term loss kinds, columns 7 to 9 the three long-term
        ' loss kinds, column 2 the current-year income and column 10 the resulting gain. Each
        ' category lists only the columns that apply to it.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        ' Row 0 holds the losses available, so it writes only columns 3 to 9, with no income and
        ' no resulting gain.
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(0, 8).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(0, 9).value)))
        textWriter.WriteEndElement()
        ' Short-term rows 1 to 4 leave out columns 7 to 9 and also the column for their own kind.
        ' Row 1 skips column 3, row 2 skips column 4, row 3 skips column 5 and row 4 skips column
        ' 6.
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(1, 6).value)))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).value)))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(2, 6).value)))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).value)))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(3, 6).value)))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).value)))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcgDTAARate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_DTAA_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).value)))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(4, 10).value)))
        textWriter.WriteEndElement()
        ' Long-term rows 5 to 7 list all four short-term columns plus the long-term ones except
        ' their own. Row 5 skips column 7, row 6 skips column 8 and row 7 skips column 9.
        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 9).value)))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).value)))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InLtcg20Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 2).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 9).value)))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).value)))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InLtcgDTAARate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_DTAA_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 2).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 8).value)))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(7, 10).value)))
        textWriter.WriteEndElement()
        ' Rows 8 and 9 are totals and carry columns 3 to 9 only.
        textWriter.WriteStartElement(STRVAR & "TotLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(8, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(8, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(8, 5).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(8, 6).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(8, 7).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(8, 8).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(8, 9).value)))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LossRemainSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(9, 3).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(9, 4).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(9, 5).value)))
        textWriter.WriteElementString(STRVAR & "StclSetoffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(9, 6).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(9, 7).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(9, 8).value)))
        textWriter.WriteElementString(STRVAR & "LtclSetOffDTAARate", CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(9, 9).value)))
        textWriter.WriteEndElement()
        ' Closes CurrYrLosses after the ten category elements.
        textWriter.WriteEndElement()
        ' Accrual figures come from sprSetOffCY rows 0 to 6, one per category in the same order as
        ' set-off rows 1 to 7. Each category is wrapped in a DateRange element. Columns 1 to 5
        ' fill the five period elements in order, and column 0 is not read.
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        ' Every period value goes through Val, so a blank cell is written as 0 and all five
        ' elements are always present.
        textWriter.WriteElementString(STRVAR & "Upto15Of6", CStr(Val(sprSetOffCY_Sheet1.Cells(0, 1).value)))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", CStr(Val(sprSetOffCY_Sheet1.Cells(0, 2).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", CStr(Val(sprSetOffCY_Sheet1.Cells(0, 3).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(0, 4).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(0, 5).value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", CStr(Val(sprSetOffCY_Sheet1.Cells(1, 1).value)))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", CStr(Val(sprSetOffCY_Sheet1.Cells(1, 2).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", CStr(Val(sprSetOffCY_Sheet1.Cells(1, 3).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(1, 4).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(1, 5).value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", CStr(Val(sprSetOffCY_Sheet1.Cells(2, 1).value)))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", CStr(Val(sprSetOffCY_Sheet1.Cells(2, 2).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", CStr(Val(sprSetOffCY_Sheet1.Cells(2, 3).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(2, 4).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(2, 5).value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ShortTermUnderDTAARate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", CStr(Val(sprSetOffCY_Sheet1.Cells(3, 1).value)))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", CStr(Val(sprSetOffCY_Sheet1.Cells(3, 2).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", CStr(Val(sprSetOffCY_Sheet1.Cells(3, 3).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(3, 4).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(3, 5).value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", CStr(Val(sprSetOffCY_Sheet1.Cells(4, 1).value)))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", CStr(Val(sprSetOffCY_Sheet1.Cells(4, 2).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", CStr(Val(sprSetOffCY_Sheet1.Cells(4, 3).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(4, 4).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(4, 5).value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", CStr(Val(sprSetOffCY_Sheet1.Cells(5, 1).value)))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", CStr(Val(sprSetOffCY_Sheet1.Cells(5, 2).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", CStr(Val(sprSetOffCY_Sheet1.Cells(5, 3).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(5, 4).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(5, 5).value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LongTermUnderDTAARate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", CStr(Val(sprSetOffCY_Sheet1.Cells(6, 1).value)))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", CStr(Val(sprSetOffCY_Sheet1.Cells(6, 2).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", CStr(Val(sprSetOffCY_Sheet1.Cells(6, 3).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(6, 4).value)))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", CStr(Val(sprSetOffCY_Sheet1.Cells(6, 5).value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' The line before closes AccruOrRecOfCG and this one closes ScheduleCGFor23. The two
        ' schedules that follow are therefore written as its siblings, not its children.
        textWriter.WriteEndElement()
        ' The per-share schedule is written only when its grid has rows. Otherwise the element is
        ' left out entirely, together with its totals.
        If sprCG112A_Sheet1.NonEmptyRowCount > 0 Then
            Dim row112A As Short
            textWriter.WriteStartElement(STRVAR & "Schedule112A")
            ' Each row maps columns 0 to 14 straight to elements. The ISIN code and name are sent
            ' as text, and every other column goes through Val.
            For row112A = 0 To sprCG112A_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "Schedule112ADtls")
                textWriter.WriteElementString(STRVAR & "ISINCode", CStr(sprCG112A_Sheet1.Cells(row112A, 0).text))
                textWriter.WriteElementString(STRVAR & "ShareUnitName", CStr(sprCG112A_Sheet1.Cells(row112A, 1).text))
                textWriter.WriteElementString(STRVAR & "NumSharesUnits", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 2).value)))
                textWriter.WriteElementString(STRVAR & "SalePricePerShareUnit", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 3).value)))
                textWriter.WriteElementString(STRVAR & "TotSaleValue", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 4).value)))
                textWriter.WriteElementString(STRVAR & "CostAcqWithoutIndx", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 5).value)))
                textWriter.WriteElementString(STRVAR & "AcquisitionCost", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 6).value)))
                textWriter.WriteElementString(STRVAR & "LTCGBeforelowerB1B2", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 7).value)))
                textWriter.WriteElementString(STRVAR & "FairMktValuePerShareunit", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 8).value)))
                textWriter.WriteElementString(STRVAR & "TotFairMktValueCapAst", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 9).value)))
                textWriter.WriteElementString(STRVAR & "FullValueConsdr", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 10).value)))
                textWriter.WriteElementString(STRVAR & "CostImprvWithoutIndx", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 11).value)))
                textWriter.WriteElementString(STRVAR & "ExpExclCnctTransfer", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 12).value)))
                textWriter.WriteElementString(STRVAR & "TotalDeductions", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 13).value)))
                textWriter.WriteElementString(STRVAR & "Balance", CStr(Val(sprCG112A_Sheet1.Cells(row112A, 14).value)))
                textWriter.WriteEndElement()
            Next
            ' The totals come after all detail rows and are read from text boxes, not added up
            ' from the rows written here.
            textWriter.WriteElementString(STRVAR & "SaleValue112A", CStr(Val(txtSaleValue112A.Text)))
            textWriter.WriteElementString(STRVAR & "CostAcqWithoutIndx112A", CStr(Val(txtCostAcqWithoutIndx112A.Text)))
            textWriter.WriteElementString(STRVAR & "AcquisitionCost112A", CStr(Val(txtAcquisitionCost112A.Text)))
            textWriter.WriteElementString(STRVAR & "LTCGBeforelowerB1B2112A", CStr(Val(txtLTCGBeforelowerB1B2112A.Text)))
            textWriter.WriteElementString(STRVAR & "FairMktValueCapAst112A", CStr(Val(txtFairMktValueCapAst112A.Text)))
            textWriter.WriteElementString(STRVAR & "FullValueConsdr112A", CStr(Val(txtFullValueConsdr112A.Text)))
            textWriter.WriteElementString(STRVAR & "CostImprvWithoutIndx112A", CStr(Val(txtCostImprvWithoutIndx112A.Text)))
            textWriter.WriteElementString(STRVAR & "ExpExclCnctTransfer112A", CStr(Val(txtExpExclCnctTransfer112A.Text)))
            textWriter.WriteElementString(STRVAR & "Deductions112A", CStr(Val(txtDeductions112A.Text)))
            textWriter.WriteElementString(STRVAR & "Balance112A", CStr(Val(txtBalance112A.Text)))
            textWriter.WriteEndElement()
        End If
        ' This schedule has the same structure and column layout as the 112A one, but reads
        ' sprCG115AD and its own set of total text boxes.
        If sprCG115AD_Sheet1.NonEmptyRowCount > 0 Then
            ' Declared again inside this If block, so it is a separate local from the one in the
            ' 112A block.
            Dim row112A As Short
            textWriter.WriteStartElement(STRVAR & "Schedule115AD")
            For row112A = 0 To sprCG115AD_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "Schedule115ADDtls")
                textWriter.WriteElementString(STRVAR & "ISINCode", CStr(sprCG115AD_Sheet1.Cells(row112A, 0).text))
                textWriter.WriteElementString(STRVAR & "ShareUnitName", CStr(sprCG115AD_Sheet1.Cells(row112A, 1).text))
                textWriter.WriteElementString(STRVAR & "NumSharesUnits", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 2).value)))
                textWriter.WriteElementString(STRVAR & "SalePricePerShareUnit", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 3).value)))
                textWriter.WriteElementString(STRVAR & "TotSaleValue", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 4).value)))
                textWriter.WriteElementString(STRVAR & "CostAcqWithoutIndx", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 5).value)))
                textWriter.WriteElementString(STRVAR & "AcquisitionCost", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 6).value)))
                textWriter.WriteElementString(STRVAR & "LTCGBeforelowerB1B2", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 7).value)))
                textWriter.WriteElementString(STRVAR & "FairMktValuePerShareunit", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 8).value)))
                textWriter.WriteElementString(STRVAR & "TotFairMktValueCapAst", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 9).value)))
                textWriter.WriteElementString(STRVAR & "FullValueConsdr", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 10).value)))
                textWriter.WriteElementString(STRVAR & "CostImprvWithoutIndx", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 11).value)))
                textWriter.WriteElementString(STRVAR & "ExpExclCnctTransfer", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 12).value)))
                textWriter.WriteElementString(STRVAR & "TotalDeductions", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 13).value)))
                textWriter.WriteElementString(STRVAR & "Balance", CStr(Val(sprCG115AD_Sheet1.Cells(row112A, 14).value)))
                textWriter.WriteEndElement()
            Next
            ' As with the 112A schedule, these totals must already be in the text boxes; a blank
            ' box is written as 0.
            textWriter.WriteElementString(STRVAR & "SaleValue115AD", CStr(Val(txtSaleValue115AD.Text)))
            textWriter.WriteElementString(STRVAR & "CostAcqWithoutIndx115AD", CStr(Val(txtCostAcqWithoutIndx115AD.Text)))
            textWriter.WriteElementString(STRVAR & "AcquisitionCost115AD", CStr(Val(txtAcquisitionCost115AD.Text)))
            textWriter.WriteElementString(STRVAR & "LTCGBeforelowerB1B2115AD", CStr(Val(txtLTCGBeforelowerB1B2115AD.Text)))
            textWriter.WriteElementString(STRVAR & "FairMktValueCapAst115AD", CStr(Val(txtFairMktValueCapAst115AD.Text)))
            textWriter.WriteElementString(STRVAR & "FullValueConsdr115AD", CStr(Val(txtFullValueConsdr115AD.Text)))
            textWriter.WriteElementString(STRVAR & "CostImprvWithoutIndx115AD", CStr(Val(txtCostImprvWithoutIndx115AD.Text)))
            textWriter.WriteElementString(STRVAR & "ExpExclCnctTransfer115AD", CStr(Val(txtExpExclCnctTransfer115AD.Text)))
            textWriter.WriteElementString(STRVAR & "Deductions115AD", CStr(Val(txtDeductions115AD.Text)))
            textWriter.WriteElementString(STRVAR & "Balance115AD", CStr(Val(txtBalance115AD.Text)))
            textWriter.WriteEndElement()
        End If
    End Sub
#End Region
End Class
