' Turns the capital-gains figures held on this form into XML. It reads fixed cells of several grid
' sheets and a few text boxes and writes them through a caller-supplied XmlTextWriter. The single
' routine works through the sections in a fixed order: short-term gains, long-term gains,
' deduction claims, current-year loss set-off, and gains by date range. Each section opens an
' element, writes child values and closes it, so start and end calls must stay balanced for the
' output to nest correctly. Amounts pass through Val, so text without leading digits becomes 0
' instead of raising an error. Detail rows come from side grids read from row 0 up to each grid's
' non-empty row count.
Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Security.Cryptography
Imports System.IO

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one complete ScheduleCGFor23 element at the writer's current position. Every start
    ''' below is matched by an end before returning, so the writer is left at the same depth it was
    ''' given. STRVAR is concatenated in front of every local name, so whatever prefix the caller
    ''' passes appears literally on each element. The writer is only written to and never
    ''' reassigned, so passing it ByRef does not change the caller's reference.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        'SchdeleCG
        Dim K As Integer
        Dim NREDTAA_AmtTaxUsDTAA As Double
        Dim I, J, P As Integer

        ' Outermost element. It stays open through all five sections and is closed by the last
        ' WriteEndElement of the routine.
        textWriter.WriteStartElement(STRVAR & "ScheduleCGFor23")

        ' Short-term section. Nearly all values come from column J of the short-term grid, where
        ' each row index is a fixed field position. Indices that are skipped are rows this routine
        ' does not export.
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGainFor23")

        ' Column 4 holds the single-value figures. The equity loop below also starts at this
        ' column and, because its upper bound is 4, ends there too.
        J = 4
        ' Land and building block, read from rows 2 to 12 with row 5 not read. DeductSec48 nests
        ' inside it and is closed before BalanceCG is written.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        ' Val parses the leading number of the cell value and gives 0 when there is none; for
        ' example 12abc gives 12. The resulting Double is converted to text implicitly for
        ' WriteElementString.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, J).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, J).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, J).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, J).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, J).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, J).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, J).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, J).Value))

        ' The exemption container is written even with no detail rows. When the side grid is empty
        ' it holds only ExemptionGrandTotal.
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Reads rows 0 to NonEmptyRowCount - 1 of the side grid, so the filled rows must start at
        ' the top with no blank rows between them. Column 0 is the section code as trimmed text
        ' and column 1 the amount.
        If (sprSTCG1_Sheet1.NonEmptyRowCount <> 0) Then
            For I = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprSTCG1_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' The grand total is read from row 11 of the main grid rather than computed here from the
        ' detail rows written above.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, J).Value))
        ' Closes SaleofLandBuild. CapgainonAssets sits at the same level as BalanceCG, outside the
        ' exemption container.
        textWriter.WriteEndElement()

        ' Slump sale block reads rows 14 to 16 directly and has no deduction or exemption
        ' children.
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInStcg")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, J).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, J).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, J).Value))
        textWriter.WriteEndElement()

        ' With J = 4 the loop runs exactly once, for K = 4, so one EquityMFonSTT element is
        ' written. Raising the upper bound would add one element per extra grid column, each read
        ' from rows 17 to 26 of that column.
        For K = J To 4
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
            ' When row 17 is blank, no MFSectionCode element is written at all, but the details
            ' element below is still emitted.
            If Trim(sprSTCG_Sheet1.Cells(17, K).Text) <> "" Then
                ' Section code mapping on the trimmed text. A value beginning with 111A gives 1A,
                ' one beginning with 115AD gives 5AD1biip, and any other non-blank text also falls
                ' back to 1A; for example, text 115AD x maps to 5AD1biip.
                If Trim(sprSTCG_Sheet1.Cells(17, K).Text).StartsWith("111A") Then
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
                Else
                    If Trim(sprSTCG_Sheet1.Cells(17, K).Text).StartsWith("115AD") Then
                        textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
                    Else
                        textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
                    End If
                End If
            End If

            ' Details use the same deduction layout as the land block but on rows 18 to 26,
            ' skipping 19. They add LossSec94of7Or94of8 before the final gain.
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, K).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, K).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, K).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, K).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, K).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, K).Value))
            textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, K).Value))
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, K).Value))
            ' These two end calls close EquityMFonSTTDtls and then EquityMFonSTT; dropping either
            ' would push every later element one level deeper.
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next

        ' Reads rows 28 and 29 only; rows 30 and 31 are not read anywhere in this routine.
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(28, J).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(29, J).Value))
        textWriter.WriteEndElement()

        ' Rows 32 to 36 feed the five consideration fields, rows 38 to 41 the nested deductions,
        ' and rows 42 to 44 the balance, loss and gain. Row 37 is not read.
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(32, J).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(33, J).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(34, J).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(35, J).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(36, J).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(38, J).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(39, J).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(40, J).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(41, J).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(42, J).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(43, J).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(44, J).Value))
        textWriter.WriteEndElement()

        ' Same consideration and deduction layout as the block above, shifted to rows 47 to 56. It
        ' then writes balance, loss and DeemedStcgOnAssets from rows 57 to 59, an exemption
        ' container, and its own gain from row 61.
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(47, J).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(48, J).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(49, J).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(50, J).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(51, J).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(53, J).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(54, J).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(55, J).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(56, J).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(57, J).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(58, J).Value))
        textWriter.WriteElementString(STRVAR & "DeemedStcgOnAssets", Val(sprSTCG_Sheet1.Cells(59, J).Value))

        ' Exemptions for this block come from a second side grid, sprSTCG2, with the same
        ' two-column layout as sprSTCG1.
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If (sprSTCG2_Sheet1.NonEmptyRowCount <> 0) Then
            For I = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprSTCG2_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' The total comes from row 60 of the main grid, independent of the sprSTCG2 rows just
        ' written.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(60, J).Value))
        'ExemptionOrDednUs54EndElement
        textWriter.WriteEndElement()


        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(61, J).Value))
        ' Closes SaleOnOtherAssets.
        textWriter.WriteEndElement()

        ' Row 62 text is compared without trimming. Yes writes Y, No writes N, and anything
        ' matching neither case, including a blank cell, writes X.
        Select Case sprSTCG_Sheet1.Cells(62, J).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select
        Dim CGFlag As Boolean
        CGFlag = False

        ' UnutilizedCg is written only when the side grid has rows; unlike the exemption
        ' containers, it is omitted entirely when empty. Each counted row is written without
        ' checking its contents.
        If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For I = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(I, 1).Text))
                ' Strings.Left keeps the first four characters and returns the whole text when it
                ' is shorter. A seven-character entry yields its first four characters, and an
                ' empty cell yields an empty element.
                textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG3_Sheet1.Cells(I, 2).Text, 4))
                textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(I, 3).Value))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(I, 4).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Deemed gain figures come from rows 64 and 65 and are written whether or not the
        ' unutilised details were.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(64, J).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(65, J).Value))

        NREDTAA_AmtTaxUsDTAA = 0
        ' The DTAA container appears only when the treaty grid has rows. Each row's ten columns
        ' map in order to the children. Here DTAAamt is written as trimmed cell text, not through
        ' Val.
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For I = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "DTAAamt", Trim(sprSTCG4_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(I, 1).Text))
                textWriter.WriteElementString(STRVAR & "CountryName", sprSTCG4_Sheet1.Cells(I, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG4_Sheet1.Cells(I, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(I, 4).Text))
                ' Rates are rounded to two decimals; for example 12.3456 becomes 12.35.
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprSTCG4_Sheet1.Cells(I, 5).Value), 2))
                ' Only the first character of the flag cell is kept, so Yes becomes Y and an empty
                ' cell gives an empty element.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprSTCG4_Sheet1.Cells(I, 6).Text, 1))
                textWriter.WriteElementString(STRVAR & "SecITAct", Trim(sprSTCG4_Sheet1.Cells(I, 7).Text))
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprSTCG4_Sheet1.Cells(I, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprSTCG4_Sheet1.Cells(I, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Both text-box totals are rounded to whole numbers; for example 1234.6 becomes 1235. The
        ' matching long-term totals further down are not rounded.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAAStcg", Math.Round(Val(txtSTCGNotChargeableToTaxDTAA.Text), 0))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Math.Round(Val(txtSTCGSpecialRateIndiaDTAA.Text), 0))
        ' TotalSTCG from row 67 is the last child; the following end call closes
        ' ShortTermCapGainFor23.
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(67, J).Value))
        textWriter.WriteEndElement()

        ' The long-term section follows the same pattern as the short-term one. It reads sprLTCG
        ' rows up to 87 and takes each exemption list from its own sprDeduct grid.
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain23")
        ' J already holds 4 here, so this assignment does not change its value.
        J = 4
        ' Same row layout as the short-term land block, rows 2 to 12, with exemption rows from
        ' sprDeduct1.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, J).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, J).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, J).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, J).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, J).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, J).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, J).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, J).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If (sprDeduct1_Sheet1.NonEmptyRowCount <> 0) Then
            For I = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, J).Value))
        'ExemptionOrDednUs54EndElement
        textWriter.WriteEndElement()

        ' The gain comes from row 12, and the end call after it closes SaleofLandBuild.
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, J).Value))
        textWriter.WriteEndElement()

        ' Slump sale here writes SlumpBalance from row 16, an exemption container fed by
        ' sprDeduct2 with its total from row 17, and the gain from row 18.
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInLtcg")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, J).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, J).Value))
        textWriter.WriteElementString(STRVAR & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, J).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If (sprDeduct2_Sheet1.NonEmptyRowCount <> 0) Then
            For I = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, J).Value))
        'ExemptionOrDednUs54EndElement
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, J).Value))
        textWriter.WriteEndElement()

        ' Bonds block reads rows 20 to 28, skipping row 21, with exemptions from sprDeduct6.
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, J).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, J).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, J).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, J).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, J).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, J).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If (sprDeduct6_Sheet1.NonEmptyRowCount <> 0) Then
            For I = 0 To sprDeduct6_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct6_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct6_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, J).Value))
        'ExemptionOrDednUs54EndElement
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, J).Value))
        textWriter.WriteEndElement()

        ' Writes one Proviso112Applicable element per grid column from J to the last column. The
        ' check below drops only the last column, and only when its row-29 label is blank, so a
        ' blank column in the middle is still written with an empty section code. For example,
        ' with ColumnCount 6, columns 4 and 5 are visited and column 5 is dropped if its label is
        ' empty.
        For K = J To sprLTCG_Sheet1.ColumnCount - 1
            ' And does not short-circuit, so the row-29 cell is read on every pass, not only on
            ' the last column.
            If K = sprLTCG_Sheet1.ColumnCount - 1 And sprLTCG_Sheet1.Cells(29, K).Text = "" Then Exit For
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
            If sprLTCG_Sheet1.Cells(29, K).Text <> "" Then
                ' The label is matched without trimming. Text starting with Listed Securities maps
                ' to 22, text starting with GDR maps to 5ACA1b, and any other or blank label
                ' writes an empty section code element.
                If sprLTCG_Sheet1.Cells(29, K).Text.StartsWith("Listed Securities") Then
                    textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
                Else
                    If sprLTCG_Sheet1.Cells(29, K).Text.StartsWith("GDR") Then
                        textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b")
                    Else
                        textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "")
                    End If
                End If
            Else
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "")
            End If
            ' Details read rows 30 to 38 of column K, skipping row 31.
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, K).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, K).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, K).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, K).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, K).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, K).Value))

            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
            ' No emptiness guard is needed: with zero rows the upper bound is -1 and the body
            ' never runs. The sprDeduct31 grid is not indexed by K, so the same rows are repeated
            ' inside every column's element.
            For I = 0 To sprDeduct31_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct31_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct31_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, K).Value))
            'ExemptionOrDednUs54EndElement
            textWriter.WriteEndElement()

            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, K).Value))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next
        ' NRIProvisoSec48 has no DeductSec48 child. It writes the gain without benefit from row
        ' 41, an exemption list from sprDeduct4 with its total from row 42, and the balance from
        ' row 43.
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(41, J).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If (sprDeduct4_Sheet1.NonEmptyRowCount <> 0) Then
            For I = 0 To sprDeduct4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct4_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct4_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(42, J).Value))
        'ExemptionOrDednUs54EndElement
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(43, J).Value))
        textWriter.WriteEndElement()

        ' The whole NRIOnSec112and115 container depends on row 44 of column J alone. If that cell
        ' is blank nothing is written; if it is filled, every column from J onward is written,
        ' blank or not.
        If sprLTCG_Sheet1.Cells(44, J).Text <> "" Then
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")

            For K = J To sprLTCG_Sheet1.ColumnCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")

                ' The section code is the trimmed row-44 text as typed, with no mapping, unlike
                ' the proviso labels above.
                textWriter.WriteElementString(STRVAR & "SectionCode", Trim(sprLTCG_Sheet1.Cells(44, K).Text))

                ' Per-column rows 46 to 58 follow the five-consideration layout, skipping rows 45
                ' and 51.
                textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(46, K).Value))
                textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(47, K).Value))
                textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(48, K).Value))
                textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(49, K).Value))
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(50, K).Value))
                textWriter.WriteStartElement(STRVAR & "DeductSec48")
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(52, K).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(53, K).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(54, K).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(55, K).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(56, K).Value))

                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                ' As with sprDeduct31, the sprDeduct51 rows are repeated in each column's details.
                For I = 0 To sprDeduct51_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct51_Sheet1.Cells(I, 0).Text))
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct51_Sheet1.Cells(I, 1).Value))
                    textWriter.WriteEndElement()
                Next
                textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(57, K).Value))
                'ExemptionOrDednUs54EndElement
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(58, K).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Foreign asset block writes six flat values from rows 61 to 66 and has no nested
        ' children.
        textWriter.WriteStartElement(STRVAR & "NRISaleofForeignAsset")
        textWriter.WriteElementString(STRVAR & "SaleonSpecAsset", Val(sprLTCG_Sheet1.Cells(61, J).Value))
        textWriter.WriteElementString(STRVAR & "DednSpecAssetus115", Val(sprLTCG_Sheet1.Cells(62, J).Value))
        textWriter.WriteElementString(STRVAR & "BalonSpeciAsset", Val(sprLTCG_Sheet1.Cells(63, J).Value))
        textWriter.WriteElementString(STRVAR & "SaleOtherSpecAsset", Val(sprLTCG_Sheet1.Cells(64, J).Value))
        textWriter.WriteElementString(STRVAR & "DednOtherSpecAssetus115", Val(sprLTCG_Sheet1.Cells(65, J).Value))
        textWriter.WriteElementString(STRVAR & "BalOtherthanSpecAsset", Val(sprLTCG_Sheet1.Cells(66, J).Value))
        textWriter.WriteEndElement()

        ' Reads rows 69 to 81: five consideration fields, nested deductions from rows 75 to 78,
        ' the balance, an exemption list from sprDeduct7 with its total from row 80, and the gain.
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(69, J).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(70, J).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(71, J).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(72, J).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(73, J).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(75, J).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(76, J).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(77, J).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(78, J).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(79, J).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If (sprDeduct7_Sheet1.NonEmptyRowCount <> 0) Then
            For I = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct7_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct7_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(80, J).Value))
        'ExemptionOrDednUs54EndElement
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(81, J).Value))
        textWriter.WriteEndElement()

        ' Row 82 sets the flag. Yes gives Y, NO or No gives N, and anything else gives X.
        Select Case sprLTCG_Sheet1.Cells(82, J).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select
        CGFlag = False

        ' Details are written only when the row-82 text equals Yes and sprDeduct8 has rows. Rows
        ' with a blank section in column 1 are skipped, but the UnutilizedCg container is still
        ' opened and closed, so it can end up with no children.
        If sprLTCG_Sheet1.Cells(82, J).Text = "Yes" Then
            If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For I = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                    If sprDeduct8_Sheet1.Cells(I, 1).Text <> "" Then
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct8_Sheet1.Cells(I, 0).Text))
                        textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprDeduct8_Sheet1.Cells(I, 1).Text))
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct8_Sheet1.Cells(I, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(I, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(I, 4).Value))
                        textWriter.WriteEndElement()
                    End If
                Next
                textWriter.WriteEndElement()
            End If
        End If
        ' Deemed long-term figures come from rows 84 and 85 regardless of the flag.
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(84, J).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(85, J).Value))

        ' Uses the same ten-column mapping as the short-term DTAA list, but DTAAamt goes through
        ' Val and the text cells are written without trimming.
        If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For I = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprDeduct9_Sheet1.Cells(I, 0).Value))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct9_Sheet1.Cells(I, 1).Text)
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct9_Sheet1.Cells(I, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct9_Sheet1.Cells(I, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct9_Sheet1.Cells(I, 4).Text)
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprDeduct9_Sheet1.Cells(I, 5).Value), 2))
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprDeduct9_Sheet1.Cells(I, 6).Text, 1))
                textWriter.WriteElementString(STRVAR & "SecITAct", sprDeduct9_Sheet1.Cells(I, 7).Text)
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprDeduct9_Sheet1.Cells(I, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprDeduct9_Sheet1.Cells(I, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' These text-box totals pass through Val without rounding, so a fractional entry such as
        ' 1234.6 is written as 1234.6.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAALtcg", Val(txtLTCGNotChargeableTaxDTAA.Text))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(txtLTCGSpecialRateIndiaDTAA.Text))
        ' TotalLTCG comes from row 87; the end call after it closes LongTermCapGain23.
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(87, J).Value))
        textWriter.WriteEndElement()

        ' Written after both gain sections close, as their sibling, from the total text box.
        textWriter.WriteElementString(STRVAR & "TotScheduleCGFor23", Val(txtTotalCG.Text))

        ' DeducClaimInfo holds one child per row for each section grid, in a fixed order. A grid
        ' with no rows contributes nothing, while TotDeductClaim is written in every case.
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        If sprCGDeduction54_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction54_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54")
                ' DateofTransfer is emitted for every row and left empty when the cell is not a
                ' date. IsDate guards CDate, which would throw on unparseable text. Parsing
                ' follows the current culture, and the output is a four-digit year, two-digit
                ' month and two-digit day joined by hyphens.
                If IsDate(sprCGDeduction54_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                ' Cost and deposit fields are left out, not written as 0, when Val gives zero, so
                ' a blank or non-numeric cell drops the element.
                If Val(sprCGDeduction54_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewResHouse", Val(sprCGDeduction54_Sheet1.Cells(I, 1).Value))
                End If
                ' The purchase date, unlike the transfer date, is omitted entirely when the cell
                ' is not a date.
                If IsDate(sprCGDeduction54_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54_Sheet1.Cells(I, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54_Sheet1.Cells(I, 3).Value))
                End If
                ' AmtDeducted is written for every row, as 0 when the cell has no number.
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54_Sheet1.Cells(I, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' 54B rows follow the same five-column rules, with CostofNewAgriLand in column 1.
        If sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54B")
                If IsDate(sprCGDeduction54B_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54B_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54B_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewAgriLand", Val(sprCGDeduction54B_Sheet1.Cells(I, 1).Value))
                End If
                If IsDate(sprCGDeduction54B_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54B_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54B_Sheet1.Cells(I, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54B_Sheet1.Cells(I, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54B_Sheet1.Cells(I, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' 54D rows use DateofAcquisition instead of DateofTransfer but otherwise follow the
        ' five-column layout.
        If sprCGDeduction54D_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54D")
                If IsDate(sprCGDeduction54D_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofAcquisition", CDate(sprCGDeduction54D_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofAcquisition", "")
                End If
                If Val(sprCGDeduction54D_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewLandBuilding", Val(sprCGDeduction54D_Sheet1.Cells(I, 1).Value))
                End If
                If IsDate(sprCGDeduction54D_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54D_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54D_Sheet1.Cells(I, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54D_Sheet1.Cells(I, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54D_Sheet1.Cells(I, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' 54EC rows have four columns: transfer date, amount invested (omitted when zero),
        ' investment date (omitted when not a date), and AmtDeducted from column 3.
        If sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EC")
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EC_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54EC_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EC_Sheet1.Cells(I, 1).Value))
                End If
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EC_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EC_Sheet1.Cells(I, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' 54EE uses the same four-column layout as 54EC.
        If sprCGDeduction54EE_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EE")
                If IsDate(sprCGDeduction54EE_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EE_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54EE_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EE_Sheet1.Cells(I, 1).Value))
                End If
                If IsDate(sprCGDeduction54EE_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EE_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EE_Sheet1.Cells(I, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' 54F follows the five-column layout, with CostofNewResHouse in column 1.
        If sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54F")
                If IsDate(sprCGDeduction54F_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54F_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54F_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewResHouse", Val(sprCGDeduction54F_Sheet1.Cells(I, 1).Value))
                End If
                If IsDate(sprCGDeduction54F_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54F_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54F_Sheet1.Cells(I, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54F_Sheet1.Cells(I, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54F_Sheet1.Cells(I, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' 54G and the following 54GA grid write CostofNewAsset from column 1 under the same
        ' optional-field rules.
        If sprCGDeduction54G_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54G")
                If IsDate(sprCGDeduction54G_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54G_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54G_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewAsset", Val(sprCGDeduction54G_Sheet1.Cells(I, 1).Value))
                End If
                If IsDate(sprCGDeduction54G_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54G_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54G_Sheet1.Cells(I, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54G_Sheet1.Cells(I, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54G_Sheet1.Cells(I, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        If sprCGDeduction54GA_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54GA")
                If IsDate(sprCGDeduction54GA_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54GA_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction54GA_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewAsset", Val(sprCGDeduction54GA_Sheet1.Cells(I, 1).Value))
                End If
                If IsDate(sprCGDeduction54GA_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54GA_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54GA_Sheet1.Cells(I, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54GA_Sheet1.Cells(I, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54GA_Sheet1.Cells(I, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' 115F uses the four-column investment layout, with AmtDeducted from column 3.
        If sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs115F")
                If IsDate(sprCGDeduction115F_Sheet1.Cells(I, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction115F_Sheet1.Cells(I, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
                End If
                If Val(sprCGDeduction115F_Sheet1.Cells(I, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction115F_Sheet1.Cells(I, 1).Value))
                End If
                If IsDate(sprCGDeduction115F_Sheet1.Cells(I, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction115F_Sheet1.Cells(I, 2).Text).ToString("yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction115F_Sheet1.Cells(I, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' TotDeductClaim is the text-box value through Val, written even when no grid has rows.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' The check is on the untrimmed text, so a value made only of spaces still writes a
        ' DeductPAN element, empty after Trim.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "DeductPAN", Trim(txtDeductPAN.Text))
        End If

        ' Closes DeducClaimInfo.
        textWriter.WriteEndElement()


        ' CurrYrLosses copies the set-off grid. Rows 0 to 7 are fixed categories, column 2 is
        ' current-year income and column 8 the gain written as CurrYrCapGain. Columns 3 to 7 map
        ' to StclSetoff15Per, StclSetoff30Per, StclSetoffAppRate, LtclSetOff10Per and
        ' LtclSetOff20Per. TypeOfCapGain is a constant string for each category.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")

        ' Row 0 has no income or gain columns, only the five loss amounts in columns 3 to 7.
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()

        ' Short-term gain rows omit the column for their own bucket and both long-term columns, so
        ' row 1 writes columns 2, 4, 5 and 8.
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()

        ' Row 2 writes columns 2, 3, 5 and 8, skipping column 4, its own bucket.
        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement()

        ' Row 3 writes columns 2, 3, 4 and 8, skipping column 5.
        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement()

        ' Long-term rows write all three short-term columns plus the other long-term one; row 4
        ' skips column 6.
        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement()

        ' Row 5 skips column 7 and writes column 6.
        textWriter.WriteStartElement(STRVAR & "InLtcg20Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement()

        ' Rows 6 and 7 hold totals and remainders over columns 3 to 7, with no income or gain.
        textWriter.WriteStartElement(STRVAR & "TotLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LossRemainSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteEndElement()

        ' Closes CurrYrLosses.
        textWriter.WriteEndElement()


        ' AccruOrRecOfCG reads sprSetOffCY rows 0 to 4, one per category, and maps columns 1 to 5
        ' in order to the five DateRange children. Column 0 is not read.
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Row 1 of the date-range grid, same five-column mapping.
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

        ' Rows 3 and 4 feed the two long-term categories with the same column mapping.
        textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Closes AccruOrRecOfCG; the next end closes ScheduleCGFor23, opened at the start, which
        ' restores the writer's depth.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
    End Sub
End Class
