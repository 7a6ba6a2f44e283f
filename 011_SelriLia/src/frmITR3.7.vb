' Builds the capital-gains schedule of an XML return by reading grid cells and text boxes on
' frmITR3 and streaming them through an XmlTextWriter supplied by the caller.
' GenerateScheduleCGFor23 writes one root element and then, in a fixed order, short-term gains
' from sprSTCG_Sheet1 and its two side grids, long-term gains from sprLTCG_Sheet1 and the numbered
' sprDeduct sheets, deduction claims, current-year loss set-off and the accrual breakdown. Each
' element name is the STRVAR prefix joined to a literal. Numeric cells pass through Val, so blank
' or non-numeric text becomes 0. The method neither opens nor closes the document, so the caller
' must position the writer where the schedule belongs. Every start element it writes is closed
' again before it returns.
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the schedule as a single subtree under ScheduleCGFor23 by reading fixed row and
    ''' column positions, so moving a row in any grid silently shifts values into the wrong
    ''' elements. textWriter is passed ByRef but never reassigned, so all output goes to the
    ''' caller's writer. STRVAR is prepended to every element name, including those written by
    ''' GenerateCGDeduction.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' rowctr walks the deduction-claim grid, Coln is the column holding values in the two main
        ' grids, and EqCOLN walks value columns in the per-column blocks.
        Dim rowctr As Integer
        Dim Coln As Integer
        Dim EqCOLN As Integer
        ' strVal holds the text of a Yes/No cell before it is mapped to a one-letter flag.
        Dim strVal As String

        ' The six Short counters each drive one row loop over a side grid, so a grid with more
        ' than 32767 rows would overflow them.
        Dim strRow1 As Short
        Dim strRow2 As Short
        Dim strRow3 As Short
        Dim strRow4 As Short
        Dim strRow5 As Short
        Dim strRow6 As Short

        ' Root element of the schedule; it stays open until the final WriteEndElement at the end
        ' of the method.
        textWriter.WriteStartElement(STRVAR & "ScheduleCGFor23")

        ' Everything up to TotalSTCG nests inside this element, and the WriteEndElement after
        ' TotalSTCG closes it.
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGainFor23")

        ' Column index 4 holds the entered amounts; every fixed-row read in the short-term part
        ' uses it.
        Coln = 4


        ' Land and building block from rows 2 to 12 of the short-term grid; row 5 is not read. Val
        ' keeps only the leading numeric part of a cell, so "12abc" yields 12 and a blank cell
        ' yields 0.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, Coln).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, Coln).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, Coln).Value))
        ' Groups the four cost rows. TotalDedn is read from its own cell and not summed here, so
        ' the grid must already hold the total of rows 6 to 8.
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, Coln).Value))
        ' In the short-term land block the exemption wrapper carries only the grand total from row
        ' 11; no deduction grid is expanded here, unlike the long-term blocks.
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, Coln).Value))
        textWriter.WriteEndElement()

        ' Coln is 4, so the range 4 To 4 runs the body exactly once. EqCOLN indexes the column, so
        ' each extra column included in the range would emit one more EquityMFonSTT block.
        For EqCOLN = Coln To 4
            ' A blank section cell in row 13 drops the whole EquityMFonSTT block, together with
            ' its amounts in rows 14 to 22.
            If sprSTCG_Sheet1.Cells(13, EqCOLN).Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
                ' Exact, case-sensitive match on the full display text. Any other non-empty text
                ' falls through to the alternative code.
                If sprSTCG_Sheet1.Cells(13, EqCOLN).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)" Then
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
                Else
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
                End If

                ' The details element nests inside EquityMFonSTT, and the two WriteEndElement
                ' calls at the end of the block close the details and then the outer element.
                textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
                ' Rows 14 to 22 mirror the land block's layout shifted down by ten rows; row 15 is
                ' not read and no exemption wrapper is written for this block.
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, EqCOLN).Value))
                textWriter.WriteStartElement(STRVAR & "DeductSec48")
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(16, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(17, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(18, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(19, EqCOLN).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(20, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(21, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(22, EqCOLN).Value))
                textWriter.WriteEndElement()
                ' Closes EquityMFonSTT; dropping this call would nest the next NRI block inside
                ' it.
                textWriter.WriteEndElement()
            End If
        Next

        ' Written on every call, whatever the grid holds, with the two amounts from rows 25 and
        ' 26.
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(25, Coln).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(26, Coln).Value))
        textWriter.WriteEndElement()

        ' Same cost layout as the land block, from rows 28 to 36 (row 29 is not read), plus a
        ' LossSec94of7Or94of8 line before the final gain.
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(28, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(30, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(31, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(32, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(33, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(34, Coln).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(35, Coln).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(36, Coln).Value))
        textWriter.WriteEndElement()

        ' Other-asset block from rows 38 to 46, with the same shape as NRISecur115AD.
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(38, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(40, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(41, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(42, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(43, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(44, Coln).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(45, Coln).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(46, Coln).Value))
        textWriter.WriteEndElement()

        ' Row 47 holds the Yes/No answer for unutilized short-term gains; only its display text is
        ' checked.
        strVal = sprSTCG_Sheet1.Cells(47, Coln).Text
        ' Maps the answer to a flag. Only "Yes" gives Y and only "NO" or "No" give N. Every other
        ' text, including "yes", "NA" and a blank cell, gives X, so the element is always written.
        Select Case strVal
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select

        ' The side grid is consulted only when it has at least one non-empty row, so an empty grid
        ' writes neither unutilized block.
        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            ' The gate reads the fixed cell at row 0, column 3, and does not look at the rows that
            ' will match. If that first amount is 0 or blank, UnutilizedCg is left out even when
            ' later matching rows carry amounts.
            If Val(sprSTCG1_Sheet1.Cells(0, 3).Value) > 0 Then

                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")

                ' Scans rows 0 through NonEmptyRowCount - 1 and emits one UnutilizedCgPrvYrDtls
                ' for each row whose year label in column 0 equals the first literal. All matches
                ' share the single UnutilizedCg wrapper opened above.
                For strRow1 = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                    If sprSTCG1_Sheet1.Cells(strRow1, 0).Text = "2011-12" Then
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprSTCG1_Sheet1.Cells(strRow1, 0).Text)
                        textWriter.WriteElementString(STRVAR & "SectionClmd", sprSTCG1_Sheet1.Cells(strRow1, 1).Text)
                        ' Strings.Left keeps at most the first four characters, so a year-range
                        ' label is reduced to its leading year. Shorter text passes through whole.
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG1_Sheet1.Cells(strRow1, 2).Text, 4))
                        ' Column 3 is the utilized amount and column 4 the unutilized amount, both
                        ' converted with Val.
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG1_Sheet1.Cells(strRow1, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG1_Sheet1.Cells(strRow1, 4).Value))
                        textWriter.WriteEndElement()
                    End If
                Next

                textWriter.WriteEndElement()
            End If

            ' The second gate reads row 1, column 3, and is independent of the first. Either block
            ' can therefore appear without the other, as long as the grid has rows.
            If Val(sprSTCG1_Sheet1.Cells(1, 3).Value) > 0 Then

                For strRow2 = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                    If sprSTCG1_Sheet1.Cells(strRow2, 0).Text = "2012-13" Then
                        ' Unlike the first block, the UnutilizedCgConst wrapper is opened for each
                        ' matching row. Two rows with the second label produce two sibling
                        ' wrappers, each holding one details element.
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgConst")
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtlsConst")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprSTCG1_Sheet1.Cells(strRow2, 0).Text)
                        textWriter.WriteElementString(STRVAR & "SectionClmd", sprSTCG1_Sheet1.Cells(strRow2, 1).Text)
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG1_Sheet1.Cells(strRow2, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG1_Sheet1.Cells(strRow2, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG1_Sheet1.Cells(strRow2, 4).Value))
                        textWriter.WriteEndElement()
                        ' The two ends close the details element and then its own wrapper, so each
                        ' matching row leaves the nesting balanced.
                        textWriter.WriteEndElement()
                    End If
                Next

            End If
        End If

        ' Deemed short-term amounts from rows 49 and 50 are written on every call, after any
        ' unutilized blocks.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(49, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(50, Coln).Value))

        ' The DTAA wrapper appears only when sprSTCG2_Sheet1 has rows. Each row becomes one
        ' NRIDTAADtls entry, with text columns 0 to 4 copied verbatim and the amount in column 5
        ' passed through Val.
        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For strRow3 = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", sprSTCG2_Sheet1.Cells(strRow3, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG2_Sheet1.Cells(strRow3, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprSTCG2_Sheet1.Cells(strRow3, 2).Text)
                ' The certification flag is copied exactly as shown in the grid. The long-term
                ' DTAA block instead turns "Yes" into Y and any other text into N.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", sprSTCG2_Sheet1.Cells(strRow3, 3).Text)
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprSTCG2_Sheet1.Cells(strRow3, 4).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprSTCG2_Sheet1.Cells(strRow3, 5).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Rows 51 and 52 hold the DTAA total and the overall short-term total; the following
        ' WriteEndElement closes ShortTermCapGainFor23.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Val(sprSTCG_Sheet1.Cells(51, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(52, Coln).Value))
        textWriter.WriteEndElement()

        ' The long-term section reads sprLTCG_Sheet1 with the same value column and keeps the same
        ' nesting pattern as the short-term blocks.
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain23")

        Coln = 4

        ' Land block from rows 2 to 12 of the long-term grid. Unlike the short-term version, its
        ' exemption wrapper can also hold detail rows from sprDeduct1_Sheet1.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, Coln).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, Coln).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' GenerateCGDeduction runs while ExemptionOrDednUs54 is open, so whatever it writes lands
        ' inside that element ahead of ExemptionGrandTotal. It must leave the nesting balanced, or
        ' the following WriteEndElement calls would close the wrong elements. An empty deduction
        ' sheet skips the call.
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct1_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, Coln).Value))
        textWriter.WriteEndElement()

        ' Bonds and debentures block from rows 14 to 22, with optional deduction detail from
        ' sprDeduct2_Sheet1.
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(16, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(17, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(18, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(19, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(20, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct2_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(21, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(22, Coln).Value))
        textWriter.WriteEndElement()

        ' Runs once because Coln is 4. Unlike the short-term equity loop, there is no blank check,
        ' so Proviso112Applicable is written even when row 23 is empty.
        For EqCOLN = Coln To 4
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
            ' The cell text must match the literal character for character, including its
            ' spelling. Any other text, blank included, selects the alternative code.
            If sprLTCG_Sheet1.Cells(23, EqCOLN).Text = "GDR of an Indian company reffered in sec.115ACA" Then
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b")
            Else
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
            End If
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
            ' Rows 24 to 30 supply consideration, the four cost rows and the balance for the
            ' current column; row 25 is not read.
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(24, EqCOLN).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(26, EqCOLN).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(27, EqCOLN).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(28, EqCOLN).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(29, EqCOLN).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(30, EqCOLN).Value))
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
            ' The current column chooses the deduction sheet: column 4 uses sprDeduct31_Sheet1. A
            ' column value with no matching Case writes no deduction detail but still writes the
            ' grand total.
            Select Case EqCOLN
                Case 4
                    If sprDeduct31_Sheet1.NonEmptyRowCount <> 0 Then
                        GenerateCGDeduction(sprDeduct31_Sheet1, textWriter, STRVAR)
                    End If
                Case 5
                    If sprDeduct32_Sheet1.NonEmptyRowCount <> 0 Then
                        GenerateCGDeduction(sprDeduct32_Sheet1, textWriter, STRVAR)
                    End If
            End Select

            textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(31, Coln).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(32, Coln).Value))
            ' Closes the details element and then Proviso112Applicable; the exemption wrapper was
            ' closed just before CapgainonAssets.
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next

        ' Written on every call from rows 35 to 37. In this block BalanceCG comes after the
        ' exemption wrapper, not before it as in the other blocks.
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(35, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct4_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct4_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(36, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(37, Coln).Value))
        textWriter.WriteEndElement()

        ' The whole NRIOnSec112and115 group is skipped when the section cell in row 38 is blank.
        ' When present, the section code is written exactly as typed.
        If sprLTCG_Sheet1.Cells(38, Coln).Text <> "" Then
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
            ' One NRIOnSec112and115Dtls per value column. With Coln at 4 this produces a single
            ' entry that reads rows 38 to 47.
            For EqCOLN = Coln To 4
                textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
                textWriter.WriteElementString(STRVAR & "SectionCode", sprLTCG_Sheet1.Cells(38, EqCOLN).Text)
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(39, EqCOLN).Value))
                textWriter.WriteStartElement(STRVAR & "DeductSec48")
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(41, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(42, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(43, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(44, EqCOLN).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(45, EqCOLN).Value))
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                ' Coln is 4 at this point, so sprDeduct51_Sheet1 supplies the deduction detail for
                ' this block.
                Select Case Coln
                    Case 4
                        If sprDeduct51_Sheet1.NonEmptyRowCount <> 0 Then
                            GenerateCGDeduction(sprDeduct51_Sheet1, textWriter, STRVAR)
                        End If
                    Case 5
                        If sprDeduct52_Sheet1.NonEmptyRowCount <> 0 Then
                            GenerateCGDeduction(sprDeduct52_Sheet1, textWriter, STRVAR)
                        End If
                End Select

                textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(46, EqCOLN).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(47, EqCOLN).Value))
                textWriter.WriteEndElement()
            Next

            textWriter.WriteEndElement()
        End If

        ' The foreign-asset block has no deduction grid. It writes three amount pairs from rows 50
        ' to 55 as read, without checking that each balance equals sale minus deduction.
        textWriter.WriteStartElement(STRVAR & "NRISaleofForeignAsset")
        textWriter.WriteElementString(STRVAR & "SaleonSpecAsset", Val(sprLTCG_Sheet1.Cells(50, Coln).Value))
        textWriter.WriteElementString(STRVAR & "DednSpecAssetus115", Val(sprLTCG_Sheet1.Cells(51, Coln).Value))
        textWriter.WriteElementString(STRVAR & "BalonSpeciAsset", Val(sprLTCG_Sheet1.Cells(52, Coln).Value))
        textWriter.WriteElementString(STRVAR & "SaleOtherSpecAsset", Val(sprLTCG_Sheet1.Cells(53, Coln).Value))
        textWriter.WriteElementString(STRVAR & "DednOtherSpecAssetus115", Val(sprLTCG_Sheet1.Cells(54, Coln).Value))
        textWriter.WriteElementString(STRVAR & "BalOtherthanSpecAsset", Val(sprLTCG_Sheet1.Cells(55, Coln).Value))
        textWriter.WriteEndElement()

        ' Block from rows 57 to 65 with the usual cost layout (row 58 is not read) and optional
        ' deduction detail from sprDeduct6_Sheet1.
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(57, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(59, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(60, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(61, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(62, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(63, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        If sprDeduct6_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct6_Sheet1, textWriter, STRVAR)
        End If

        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(64, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(65, Coln).Value))
        textWriter.WriteEndElement()

        ' Row 66 holds the long-term Yes/No answer, mapped with the same case-sensitive rules as
        ' the short-term flag.
        strVal = sprLTCG_Sheet1.Cells(66, Coln).Text
        Select Case strVal
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select

        ' The long-term unutilized details live in sprDeduct7_Sheet1. The first gate again reads
        ' the fixed cell at row 0, column 3, and matching rows are collected under one
        ' UnutilizedCg wrapper.
        If Val(sprDeduct7_Sheet1.Cells(0, 3).Value) > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")

            For strRow4 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                If sprDeduct7_Sheet1.Cells(strRow4, 0).Text = "2011-12" Then

                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprDeduct7_Sheet1.Cells(strRow4, 0).Text)
                    textWriter.WriteElementString(STRVAR & "SectionClmd", sprDeduct7_Sheet1.Cells(strRow4, 1).Text)
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct7_Sheet1.Cells(strRow4, 2).Text, 4))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct7_Sheet1.Cells(strRow4, 3).Value))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct7_Sheet1.Cells(strRow4, 4).Value))
                    textWriter.WriteEndElement()
                End If
            Next

            textWriter.WriteEndElement()

            ' This second gate sits inside the first one, so the UnutilizedCgConst entries appear
            ' only when the row 0 amount is also positive. On the short-term side the two gates
            ' are independent.
            If Val(sprDeduct7_Sheet1.Cells(1, 3).Value) > 0 Then

                For strRow5 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                    If sprDeduct7_Sheet1.Cells(strRow5, 0).Text = "2012-13" Then
                        ' As on the short-term side, each matching row gets its own
                        ' UnutilizedCgConst wrapper around one details element.
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgConst")
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtlsConst")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprDeduct7_Sheet1.Cells(strRow5, 0).Text)
                        textWriter.WriteElementString(STRVAR & "SectionClmd", sprDeduct7_Sheet1.Cells(strRow5, 1).Text)
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct7_Sheet1.Cells(strRow5, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct7_Sheet1.Cells(strRow5, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct7_Sheet1.Cells(strRow5, 4).Value))
                        textWriter.WriteEndElement()
                        textWriter.WriteEndElement()
                    End If
                Next

            End If
        End If

        ' Deemed long-term amounts from rows 68 and 69 are written on every call.
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(68, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(69, Coln).Value))

        ' The long-term DTAA rows come from sprDeduct8_Sheet1, and the wrapper is skipped when
        ' that sheet is empty.
        If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For strRow6 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct8_Sheet1.Cells(strRow6, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct8_Sheet1.Cells(strRow6, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct8_Sheet1.Cells(strRow6, 2).Text)
                ' Only the exact text "Yes" becomes Y. A blank cell, "yes" or any other text
                ' becomes N, so this element is never empty.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", If(sprDeduct8_Sheet1.Cells(strRow6, 3).Text = "Yes", "Y", "N"))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct8_Sheet1.Cells(strRow6, 4).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprDeduct8_Sheet1.Cells(strRow6, 5).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Rows 70 and 71 hold the long-term DTAA total and the overall total; the next
        ' WriteEndElement closes LongTermCapGain23.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(70, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(71, Coln).Value))
        textWriter.WriteEndElement()

        ' The schedule total comes from the txtTotalCG text box, not from the grids, so it is not
        ' checked against the short- and long-term totals.
        textWriter.WriteElementString(STRVAR & "TotScheduleCGFor23", Val(txtTotalCG.Text))


        ' DeducClaimInfo and its TotDeductClaim are always written. Only the DeducClaimDtls
        ' entries depend on the claim grid having rows.
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then
            For rowctr = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtls")
                textWriter.WriteElementString(STRVAR & "DeductedSecCode", sprCGDeduct_Sheet1.Cells(rowctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(rowctr, 1).Value))
                textWriter.WriteElementString(STRVAR & "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(rowctr, 2).Value))
                ' The acquisition date is omitted for a blank cell. Otherwise CDate parses the
                ' text using the current culture and throws InvalidCastException on text it cannot
                ' read, which stops the method with elements still open. Format then gives a
                ' four-digit year and a two-digit month and day.
                If sprCGDeduct_Sheet1.Cells(rowctr, 3).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", Format(CDate(sprCGDeduct_Sheet1.Cells(rowctr, 3).Text), "yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(rowctr, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' DeductPAN is written only when the text box holds something, and then exactly as typed.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "DeductPAN", txtDeductPAN.Text)
        End If
        textWriter.WriteEndElement()


        ' The loss set-off table is read from fixed rows 0 to 7 of sprCGSetOffLOsses_Sheet1.
        ' Column 2 is current-year income, columns 3 to 5 the three short-term loss kinds, columns
        ' 6 and 7 the two long-term loss kinds, and column 8 the resulting gain.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        ' Row 0 lists the losses available for set-off, so only columns 3 to 7 are written, with
        ' no income or gain.
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()
        ' Row 1 skips column 3, its own loss kind, and both long-term columns. It takes set-off
        ' only from columns 4 and 5.
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()
        ' Row 2 likewise skips its own column 4 and the long-term columns.
        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement()
        ' Row 3 skips its own column 5 and the long-term columns.
        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement()
        ' Row 4 takes all three short-term columns but only column 7 of the long-term pair,
        ' skipping its own column 6.
        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement()
        ' Row 5 mirrors row 4: it skips its own column 7 and takes column 6.
        textWriter.WriteStartElement(STRVAR & "InLtcg20Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement()
        ' Rows 6 and 7 hold the totals set off and the losses left over, each across columns 3 to
        ' 7 only.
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
        textWriter.WriteEndElement()


        ' strAY is compared as a string, character by character. This orders assessment-year
        ' labels correctly only while they keep the same fixed-width format; for example, a label
        ' whose four-digit leading year is greater sorts after the threshold. The result chooses
        ' both the grid and the number of date buckets.
        Select Case strAY
            Case Is >= "2017-18"
                ' For the later years, rows 0 to 4 of sprSetOffCY17_Sheet1 map in turn to the five
                ' gain categories. Columns 1 to 5 fill five date-range buckets, starting with
                ' Upto15Of6.
                textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
                textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(0, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(0, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(0, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(0, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(0, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(1, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(1, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(1, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(1, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(1, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(2, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(2, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(2, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(2, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(2, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(3, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(3, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(3, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(3, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(3, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(4, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(4, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(4, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(4, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(4, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            ' For earlier years, sprSetOffCY_Sheet1 has no Upto15Of6 bucket, so its column 1 feeds
            ' Upto15Of9. The two grids are therefore offset by one column, and their positions
            ' cannot be swapped between branches.
            Case Else
                textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
                textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                ' Closes AccruOrRecOfCG; each category above closed its DateRange and its own
                ' element first.
                textWriter.WriteEndElement()
        End Select

        ' Closes ScheduleCGFor23, returning the writer to the caller's parent element.
        textWriter.WriteEndElement()


    End Sub

End Class
