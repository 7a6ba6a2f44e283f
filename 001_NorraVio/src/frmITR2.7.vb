' Serializes the capital-gains schedule of an income-tax return into XML. It reads amounts and
' labels from the form's spreadsheet grids and text boxes and pushes them through one
' XmlTextWriter in a fixed element order. The single method writes short-term gains, long-term
' gains, the schedule total, deduction claims by section, current-year loss set-off and the
' accrual-by-period table, all wrapped in one ScheduleCGFor23 element. Every element name is the
' caller's prefix joined to a literal tag, and the nesting depends on each WriteStartElement being
' matched by a later WriteEndElement. Numeric cells pass through Val, and totals are copied from
' the grids as they stand rather than recalculated.
Imports System.Xml

Partial Public Class frmITR2
    Inherits Form

    ''' <summary>
    ''' Appends one complete ScheduleCGFor23 element at the writer's current position and never
    ''' flushes or closes the writer. STRVAR is prepended verbatim to every tag, so a prefix "p:"
    ''' yields "p:ScheduleCGFor23" and an empty prefix yields bare tag names. Most reads use column
    ''' 4 of the STCG and LTCG grids, and the row number selects the field. Inserting or removing a
    ''' grid row therefore shifts every later field and must be mirrored here.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Col is the value column for sprSTCG_Sheet1 and sprLTCG_Sheet1; every section below reads
        ' index 4 through it or through a literal 4.
        Dim Col As Int32
        Col = 4

        ' Opened here and closed only by the last WriteEndElement of the method. Every block in
        ' between must leave the nesting balanced, or later elements land under the wrong parent.
        textWriter.WriteStartElement(STRVAR & "ScheduleCGFor23")

        ' Everything up to TotalSTCG belongs to this element; it is closed just before
        ' LongTermCapGain23 opens, so the two gain blocks are siblings.
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGainFor23")

        ' Set again although it already holds 4; all short-term reads up to the EquityMFonSTT loop
        ' use this column.
        Col = 4
        ' STCG rows 2 to 12 feed this block. Row 5 is not read, and rows 6 to 9 become the
        ' DeductSec48 children.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        ' Val returns a Double from the leading number in the cell, so an empty cell writes 0 and
        ' text like 1500abc writes 1500. The Double is then converted to the string the element
        ' needs.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, Col).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, Col).Value))

        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, Col).Value))
        ' TotalDedn is copied from row 9 as entered, not summed from rows 6 to 8 here, so the
        ' grid's own total must already be current when this runs.
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, Col).Value))
        textWriter.WriteEndElement()
        ' Written after DeductSec48 closes, so BalanceCG is a sibling of DeductSec48 rather than
        ' its child.
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, Col).Value))

        ' For short-term land and building only the grand total is written here; no itemised
        ' deduction grid is passed in, unlike the long-term blocks.
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, Col).Value))

        ' The EquityMFonSTT element that follows is a sibling of SaleofLandBuild, not nested in
        ' it.
        textWriter.WriteEndElement() 'End for SaleofLandBuild

        ' Col is already 4, so this loop runs exactly once with Col = 4. On exit Col holds 5,
        ' which is why the next block sets it back to 4 before reading.
        For Col = Col To 4
            ' The whole EquityMFonSTT element is skipped when row 13 shows no text, so a blank
            ' selector suppresses rows 14 to 22 even when they hold amounts.
            If sprSTCG_Sheet1.Cells(13, Col).Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")

                'FIIs can declare the capital gains arising from transfer of shares/debentures of an Indian company or units of securities under section 115AD(1)(b)(ii) in Schedule FSI under Profits and Gains of Business or Profession for AY 2017-18 and onwards and the share of income shall be reported in the column applicable for all countries in "Schedule FSI"
                'as this gain is right now being shown in EquityMFOnSTT in schedule 23 as per instructions from E-Filling Portal so need to change it as above
                '20 Feb 2017 CHANGES FOR SPEC AND TECHNICAL TEAM REQUIREMENT
                ' 12023-12024 ->it will be 1A only

                If sprSTCG_Sheet1.Cells(13, Col).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)" Then
                    ' Chosen only when row 13 holds exactly the foreign institutional investor
                    ' label tested above; the comparison is on the full display text.
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
                Else
                    ' Any other non-empty label, including a variant spelling of the text tested
                    ' above, produces this code.
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
                End If

                ' Rows 14 to 22 supply the details element; row 15 is not read, and rows 16 to 19
                ' form DeductSec48.
                textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, Col).Value))

                textWriter.WriteStartElement(STRVAR & "DeductSec48")
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(16, Col).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(17, Col).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(18, Col).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(19, Col).Value))
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(20, Col).Value))

                ' LossSec94of7Or94of8 sits between BalanceCG and CapgainonAssets here and in the
                ' non-resident blocks below, but not in SaleofLandBuild; the element order must be
                ' kept when editing.
                textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(21, Col).Value))
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(22, Col).Value))
                ' Closes EquityMFonSTTDtls; the following close ends EquityMFonSTT, so both are
                ' needed to return to ShortTermCapGainFor23.
                textWriter.WriteEndElement()


                textWriter.WriteEndElement() 'End for EquityMFonSTT
            End If
        Next

        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        ' The reset is required because the loop above leaves Col at 5; without it rows 24 and 25
        ' would be read from column 5. Row 23 is not read.
        Col = 4
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(24, Col).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(25, Col).Value))
        textWriter.WriteEndElement() 'End for NRITransacSec48Dtl

        ' Rows 28 to 40 feed this block, with row 33 unread and rows 34 to 37 forming DeductSec48;
        ' rows 26 and 27 are not read.
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        Col = 4
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(28, Col).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(29, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(30, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(31, Col).Value))
        ' FullConsideration comes from its own row 32 rather than being derived from rows 28 to
        ' 31.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(32, Col).Value))

        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(34, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(35, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(36, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(37, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(38, Col).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(39, Col).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(40, Col).Value))
        textWriter.WriteEndElement() 'End for NRISecur115AD

        ' Same layout as NRISecur115AD shifted to rows 43 to 55, with row 48 unread and rows 49 to
        ' 52 forming DeductSec48.
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        Col = 4
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(43, Col).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(44, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(45, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(46, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(47, Col).Value))

        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(49, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(50, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(51, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(52, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(53, Col).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(54, Col).Value))

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(55, Col).Value))
        textWriter.WriteEndElement() 'end for SaleOnOtherAssets

        ' Row 56 holds a text answer mapped to a one-letter flag. Exactly Yes gives Y, and NO or
        ' No gives N. NA, an empty cell or any other text gives X. Col is still 4 from the reset
        ' above.
        Select Case sprSTCG_Sheet1.Cells(56, Col).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X") ' to change as per Schema December 18- ITR CHanges

            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X") ' to change as per Schema December 18- ITR CHanges

        End Select


        ' Siter is a 16-bit counter, so each row loop that uses it is limited to 32767 rows. The
        ' short-term and long-term unutilized and DTAA loops all share it.
        Dim Siter As Int16
        ' UnutilizedCg is emitted only when the grid has rows and the first row's column 3 amount
        ' is positive. Once that holds, every row from 0 to NonEmptyRowCount - 1 is written,
        ' including rows whose utilized amount is zero.
        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            If Val(sprSTCG1_Sheet1.Cells(0, 3).Value) > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For Siter = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    ' Year and section are written as display text without conversion, so whatever
                    ' the cell shows goes into the XML unchanged.
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprSTCG1_Sheet1.Cells(Siter, 0).Text)
                    textWriter.WriteElementString(STRVAR & "SectionClmd", sprSTCG1_Sheet1.Cells(Siter, 1).Text)
                    ' Left keeps the first four characters of the acquisition-year text; shorter
                    ' text, including an empty cell, is written whole.
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprSTCG1_Sheet1.Cells(Siter, 2).Text, 4))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG1_Sheet1.Cells(Siter, 3).Value))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG1_Sheet1.Cells(Siter, 4).Value))
                    textWriter.WriteEndElement()
                Next
                textWriter.WriteEndElement()
            End If
        End If

        ' Deemed gain amounts come from rows 58 and 59 using a literal 4 instead of Col, so both
        ' must change together if the column layout changes; row 57 is not read.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(58, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(59, 4).Value))

        ' Both conditions must hold: rows in sprSTCG2_Sheet1 alone are not enough without a
        ' positive txtTotalSTCGDTAA, and a positive total alone writes nothing.
        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 And Val(txtTotalSTCGDTAA.Text) > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            ' Unlike the long-term DTAA loop further down, every row is written here, including
            ' rows whose DTAAamt is 0.
            For Siter = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprSTCG2_Sheet1.Cells(Siter, 0).Value))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprSTCG2_Sheet1.Cells(Siter, 1).Text)
                textWriter.WriteElementString(STRVAR & "CountryName", sprSTCG2_Sheet1.Cells(Siter, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG2_Sheet1.Cells(Siter, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprSTCG2_Sheet1.Cells(Siter, 4).Text)
                ' Rates are rounded to two decimals before writing, so 27.456 is written as 27.46;
                ' DTAAamt above is passed through Val without rounding.
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprSTCG2_Sheet1.Cells(Siter, 5).Value), 2))

                ' The certificate flag is the first character of column 6, so Yes gives Y, but
                ' only when column 3 has a country code. Otherwise the element is still written,
                ' empty.
                If sprSTCG2_Sheet1.Cells(Siter, 3).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprSTCG2_Sheet1.Cells(Siter, 6).Text, 1))
                Else
                    textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", "")
                End If


                textWriter.WriteElementString(STRVAR & "SecITAct", sprSTCG2_Sheet1.Cells(Siter, 7).Text)
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprSTCG2_Sheet1.Cells(Siter, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprSTCG2_Sheet1.Cells(Siter, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Both DTAA totals come from text boxes, not the grid, and are written even when no
        ' NRICgDTAA element was produced.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAAStcg", Val(txtSTCGNotChargeableToTaxDTAA.Text))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Val(txtSTCGSpecialRateIndiaDTAA.Text))

        ' TotalSTCG is row 61 as the grid computed it; nothing here checks it against the blocks
        ' written above.
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(61, 4).Value))

        textWriter.WriteEndElement() 'End for ShortTermCapGainFor23

        '03-07-2013:001 - start
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain23")

        ' Col already holds 4 here; the reset keeps the long-term reads on column 4 even if the
        ' short-term code above is edited.
        Col = 4
        ' Long-term land and building uses LTCG rows 2 to 12 in the same positions as the
        ' short-term block. Its exemption element can also carry itemised deductions.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, Col).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, Col).Value))

        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, Col).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' GenerateCGDeduction runs only when sprDeduct1_Sheet1 has rows and writes into the
        ' already-open ExemptionOrDednUs54, so anything it emits comes before ExemptionGrandTotal.
        ' Each long-term block pairs with its own grid: sprDeduct1, 2, 31, 4, 51 and 6, in that
        ' order.
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct1_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, Col).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, Col).Value))
        ' Closes SaleofLandBuild; DeductSec48 and ExemptionOrDednUs54 inside it were closed
        ' earlier.
        textWriter.WriteEndElement()


        ' Bonds and debentures use rows 14 to 22 with row 15 unread, mirroring the land block
        ' without the valuation rows.
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")

        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(16, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(17, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(18, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(19, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(20, Col).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct2_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(21, Col).Value))
        textWriter.WriteEndElement()


        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(22, Col).Value))
        ' Closes SaleofBondsDebntr after its exemption element and CapgainonAssets.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
        ' The section code is chosen by exact match on row 23's label: the GDR text gives one
        ' code, and any other text, including an empty cell, gives the other. Unlike
        ' EquityMFonSTT, this element is written even when row 23 is blank.
        If sprLTCG_Sheet1.Cells(23, Col).Text = "GDR of an Indian company reffered in sec.115ACA" Then
            textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b")
        Else
            textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
        End If

        ' Rows 24 to 32 supply the details, with row 25 unread and sprDeduct31_Sheet1 feeding the
        ' itemised exemptions.
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(24, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(26, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(27, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(28, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(29, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(30, Col).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct31_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct31_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(31, Col).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(32, Col).Value))
        textWriter.WriteEndElement()

        ' Ends Proviso112Applicable itself; the close just before ended Proviso112Applicabledtls.
        textWriter.WriteEndElement()

        ' Rows 34 to 36 feed this element. It has no DeductSec48, and BalanceCG follows the
        ' exemption element instead of preceding it.
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(34, Col).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct4_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct4_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(35, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, Col).Value))
        textWriter.WriteEndElement()


        textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
        textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
        ' Row 37 supplies the section code as free text; when it is empty a fixed code is written
        ' instead, so SectionCode is never empty.
        If sprLTCG_Sheet1.Cells(37, Col).Text = "" Then
            textWriter.WriteElementString(STRVAR & "SectionCode", "21ciii")
        Else
            textWriter.WriteElementString(STRVAR & "SectionCode", sprLTCG_Sheet1.Cells(37, Col).Text)
        End If

        ' Rows 39 to 51 follow the short-term non-resident layout, with row 44 unread and rows 45
        ' to 48 forming DeductSec48, but here an exemption element replaces LossSec94of7Or94of8.
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(39, Col).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(40, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(41, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(42, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(43, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(45, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(46, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(47, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(48, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(49, Col).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct51_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct51_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(50, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(51, Col).Value))
        ' Two closes are needed: the first ends NRIOnSec112and115Dtls and the second
        ' NRIOnSec112and115. Only one details entry is ever written.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Rows 53 to 58 are copied as two amount, deduction and balance triples; each balance is
        ' read from the grid, not computed from its pair.
        textWriter.WriteStartElement(STRVAR & "NRISaleofForeignAsset")
        textWriter.WriteElementString(STRVAR & "SaleonSpecAsset", Val(sprLTCG_Sheet1.Cells(53, Col).Value))
        textWriter.WriteElementString(STRVAR & "DednSpecAssetus115", Val(sprLTCG_Sheet1.Cells(54, Col).Value))
        textWriter.WriteElementString(STRVAR & "BalonSpeciAsset", Val(sprLTCG_Sheet1.Cells(55, Col).Value))
        textWriter.WriteElementString(STRVAR & "SaleOtherSpecAsset", Val(sprLTCG_Sheet1.Cells(56, Col).Value))
        textWriter.WriteElementString(STRVAR & "DednOtherSpecAssetus115", Val(sprLTCG_Sheet1.Cells(57, Col).Value))
        textWriter.WriteElementString(STRVAR & "BalOtherthanSpecAsset", Val(sprLTCG_Sheet1.Cells(58, Col).Value))

        textWriter.WriteEndElement()


        ' Rows 61 to 73 use the non-resident layout without LossSec94of7Or94of8, with row 66
        ' unread and sprDeduct6_Sheet1 supplying itemised exemptions.
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        Col = 4
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(61, Col).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(62, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(63, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(64, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(65, Col).Value))

        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(67, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(68, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(69, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(70, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(71, Col).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct6_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct6_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(72, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(73, Col).Value))
        textWriter.WriteEndElement()

        ' Same Yes, No and NA mapping as the short-term flag, read from row 74; an empty cell also
        ' gives X.
        Select Case sprLTCG_Sheet1.Cells(74, Col).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select

        ' Unlike the short-term version, this reads row 0 of sprDeduct7_Sheet1 without first
        ' testing NonEmptyRowCount. A blank first row gives Val 0 and skips the whole element;
        ' when the amount is positive, every row up to NonEmptyRowCount - 1 is written.
        If Val(sprDeduct7_Sheet1.Cells(0, 3).Value) > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For Siter = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprDeduct7_Sheet1.Cells(Siter, 0).Text)
                textWriter.WriteElementString(STRVAR & "SectionClmd", sprDeduct7_Sheet1.Cells(Siter, 1).Text)
                textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprDeduct7_Sheet1.Cells(Siter, 2).Text, 4))
                textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct7_Sheet1.Cells(Siter, 3).Value))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct7_Sheet1.Cells(Siter, 4).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Deemed long-term amounts come from rows 76 and 77; row 75 is not read.
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(76, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(77, Col).Value))


        ' Needs both rows in sprDeduct8_Sheet1 and a positive txtTotalLTCGDTAA. If every row then
        ' fails the per-row test below, an empty NRICgDTAA element is still written.
        If sprDeduct8_Sheet1.NonEmptyRowCount > 0 And Val(txtTotalLTCGDTAA.Text) > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For Siter = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                ' Rows whose column 0 amount is zero, negative or non-numeric are skipped here,
                ' unlike the short-term loop which writes them all.
                If Val(sprDeduct8_Sheet1.Cells(Siter, 0).Value) > 0 Then
                    textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                    ' DTAAamt is written from the cell's display text, so any formatting the grid
                    ' shows is carried into the XML; the short-term loop writes Val of the value
                    ' instead.
                    textWriter.WriteElementString(STRVAR & "DTAAamt", sprDeduct8_Sheet1.Cells(Siter, 0).Text)
                    textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct8_Sheet1.Cells(Siter, 1).Text)
                    textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct8_Sheet1.Cells(Siter, 2).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct8_Sheet1.Cells(Siter, 3).Text)
                    textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct8_Sheet1.Cells(Siter, 4).Text)
                    textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprDeduct8_Sheet1.Cells(Siter, 5).Value), 2))
                    ' The flag is Y only when column 6 reads exactly Yes; any other text,
                    ' including empty, gives N, and it is written whether or not a country code is
                    ' present.
                    textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", IIf(sprDeduct8_Sheet1.Cells(Siter, 6).Text = "Yes", "Y", "N"))
                    textWriter.WriteElementString(STRVAR & "SecITAct", sprDeduct8_Sheet1.Cells(Siter, 7).Text)
                    textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprDeduct8_Sheet1.Cells(Siter, 8).Value), 2))
                    textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprDeduct8_Sheet1.Cells(Siter, 9).Value), 2))
                    textWriter.WriteEndElement()
                End If
            Next
            textWriter.WriteEndElement()
        End If

        ' Both long-term DTAA totals are taken from text boxes and written even when no NRICgDTAA
        ' element was produced.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAALtcg", Val(txtLTCGNotChargeableTaxDTAA.Text))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(txtLTCGSpecialRateIndiaDTAA.Text))

        ' TotalLTCG is row 79 as computed by the grid; row 78 is not read.
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(79, Col).Value))

        '03-07-2013:001 - end


        textWriter.WriteEndElement()

        ' Written after LongTermCapGain23 closes, so the schedule total is a direct child of
        ' ScheduleCGFor23. It comes from txtTotalCG, not from adding TotalSTCG and TotalLTCG.
        textWriter.WriteElementString(STRVAR & "TotScheduleCGFor23", Val(txtTotalCG.Text))


        ' DeducClaimInfo lists claims section by section in a fixed order, 54, 54B, 54EC, 54EE,
        ' 54F, 54GB and 115F, followed by TotDeductClaim. Each section grid contributes one
        ' element per row from 0 to NonEmptyRowCount - 1, and an empty grid contributes nothing.
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")

        ' Diter is shared by all the section loops below and reset by each For statement.
        Dim Diter As Integer
        If sprCGDeduction54_Sheet1.NonEmptyRowCount > 0 Then

            For Diter = 0 To sprCGDeduction54_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54")
                ' IsDate decides whether the cell text parses as a date under the current culture.
                ' Parseable text is rewritten as a four-digit year, month and day joined by
                ' hyphens; anything else, including an empty cell, is written unchanged, so
                ' DateofTransfer always appears.
                If IsDate(sprCGDeduction54_Sheet1.Cells(Diter, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54_Sheet1.Cells(Diter, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", sprCGDeduction54_Sheet1.Cells(Diter, 0).Text)
                End If
                ' Amount elements are left out entirely when Val gives 0, so an empty or zero cell
                ' leaves no CostofNewResHouse; AmtDeducted below is always written, even at 0.
                If Val(sprCGDeduction54_Sheet1.Cells(Diter, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewResHouse", Val(sprCGDeduction54_Sheet1.Cells(Diter, 1).Value))
                End If
                ' DateofPurchase has no fallback: unparseable or empty text drops the element
                ' rather than writing the raw text.
                If IsDate(sprCGDeduction54_Sheet1.Cells(Diter, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54_Sheet1.Cells(Diter, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54_Sheet1.Cells(Diter, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54_Sheet1.Cells(Diter, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54_Sheet1.Cells(Diter, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' Section 54B rows share the section 54 five-column layout, with CostofNewAgriLand in
        ' column 1.
        If sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0 Then
            For Diter = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54B")
                If IsDate(sprCGDeduction54B_Sheet1.Cells(Diter, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54B_Sheet1.Cells(Diter, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", sprCGDeduction54B_Sheet1.Cells(Diter, 0).Text)
                End If
                If Val(sprCGDeduction54B_Sheet1.Cells(Diter, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewAgriLand", Val(sprCGDeduction54B_Sheet1.Cells(Diter, 1).Value))
                End If
                If IsDate(sprCGDeduction54B_Sheet1.Cells(Diter, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54B_Sheet1.Cells(Diter, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54B_Sheet1.Cells(Diter, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54B_Sheet1.Cells(Diter, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54B_Sheet1.Cells(Diter, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' Section 54EC rows have four columns: transfer date, amount invested, investment date,
        ' and the amount deducted in column 3.
        If sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 Then
            For Diter = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EC")
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(Diter, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EC_Sheet1.Cells(Diter, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", sprCGDeduction54EC_Sheet1.Cells(Diter, 0).Text)
                End If
                If Val(sprCGDeduction54EC_Sheet1.Cells(Diter, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EC_Sheet1.Cells(Diter, 1).Value))
                End If
                ' DateofInvestment is left out when the text is not a date, unlike the 115F loop,
                ' which writes the raw text.
                If IsDate(sprCGDeduction54EC_Sheet1.Cells(Diter, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EC_Sheet1.Cells(Diter, 2).Text).ToString("yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EC_Sheet1.Cells(Diter, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' Section 54EE repeats the 54EC layout and element names under its own grid.
        If sprCGDeduction54EE_Sheet1.NonEmptyRowCount > 0 Then
            For Diter = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EE")
                If IsDate(sprCGDeduction54EE_Sheet1.Cells(Diter, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EE_Sheet1.Cells(Diter, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", sprCGDeduction54EE_Sheet1.Cells(Diter, 0).Text)
                End If
                If Val(sprCGDeduction54EE_Sheet1.Cells(Diter, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EE_Sheet1.Cells(Diter, 1).Value))
                End If
                If IsDate(sprCGDeduction54EE_Sheet1.Cells(Diter, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EE_Sheet1.Cells(Diter, 2).Text).ToString("yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EE_Sheet1.Cells(Diter, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' Section 54F uses the same five columns and element names as section 54.
        If sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0 Then
            For Diter = 0 To sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54F")
                If IsDate(sprCGDeduction54F_Sheet1.Cells(Diter, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54F_Sheet1.Cells(Diter, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", sprCGDeduction54F_Sheet1.Cells(Diter, 0).Text)
                End If
                If Val(sprCGDeduction54F_Sheet1.Cells(Diter, 1).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewResHouse", Val(sprCGDeduction54F_Sheet1.Cells(Diter, 1).Value))
                End If
                If IsDate(sprCGDeduction54F_Sheet1.Cells(Diter, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54F_Sheet1.Cells(Diter, 2).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54F_Sheet1.Cells(Diter, 3).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54F_Sheet1.Cells(Diter, 3).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54F_Sheet1.Cells(Diter, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' Section 54GB rows span columns 0 to 7. EligibleCompPAN and AmtUtlzdEqShares are always
        ' written, and DateofSubscription falls back to raw text like DateofTransfer.
        If sprCGDeduction54GB_Sheet1.NonEmptyRowCount > 0 Then
            For Diter = 0 To sprCGDeduction54GB_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54GB")
                If IsDate(sprCGDeduction54GB_Sheet1.Cells(Diter, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54GB_Sheet1.Cells(Diter, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", sprCGDeduction54GB_Sheet1.Cells(Diter, 0).Text)
                End If
                textWriter.WriteElementString(STRVAR & "EligibleCompPAN", sprCGDeduction54GB_Sheet1.Cells(Diter, 1).Text)
                textWriter.WriteElementString(STRVAR & "AmtUtlzdEqShares", Val(sprCGDeduction54GB_Sheet1.Cells(Diter, 2).Value))
                If IsDate(sprCGDeduction54GB_Sheet1.Cells(Diter, 3).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofSubscription", CDate(sprCGDeduction54GB_Sheet1.Cells(Diter, 3).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofSubscription", sprCGDeduction54GB_Sheet1.Cells(Diter, 3).Text)
                End If
                ' The remaining 54GB fields follow the omit-when-zero and omit-when-not-a-date
                ' rules of the other sections.
                If Val(sprCGDeduction54GB_Sheet1.Cells(Diter, 4).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "CostofNewPlantMach", Val(sprCGDeduction54GB_Sheet1.Cells(Diter, 4).Value))
                End If
                If IsDate(sprCGDeduction54GB_Sheet1.Cells(Diter, 5).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54GB_Sheet1.Cells(Diter, 5).Text).ToString("yyyy-MM-dd"))
                End If
                If Val(sprCGDeduction54GB_Sheet1.Cells(Diter, 6).Value) <> 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54GB_Sheet1.Cells(Diter, 6).Value))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54GB_Sheet1.Cells(Diter, 7).Value))
                textWriter.WriteEndElement()
            Next
        End If

        'For Section 115F
        If sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0 Then
            ' Section 115F writes AmtInvested even at 0 and gives DateofInvestment a raw-text
            ' fallback, so both elements always appear, in contrast to 54EC and 54EE.
            For Diter = 0 To sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs115F")
                If IsDate(sprCGDeduction115F_Sheet1.Cells(Diter, 0).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction115F_Sheet1.Cells(Diter, 0).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofTransfer", sprCGDeduction115F_Sheet1.Cells(Diter, 0).Text)
                End If
                textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction115F_Sheet1.Cells(Diter, 1).Value))

                If IsDate(sprCGDeduction115F_Sheet1.Cells(Diter, 2).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction115F_Sheet1.Cells(Diter, 2).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofInvestment", sprCGDeduction115F_Sheet1.Cells(Diter, 2).Text)
                End If

                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction115F_Sheet1.Cells(Diter, 3).Value))
                textWriter.WriteEndElement()
            Next
        End If


        ' TotDeductClaim is taken from txtTotalDeductClaim, not summed from the AmtDeducted values
        ' written above.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        textWriter.WriteEndElement()



        ' CurrYrLosses reads rows 0 to 7 of sprCGSetOffLOsses_Sheet1 into eight child elements.
        ' Columns 3 to 5 feed the short-term set-off elements, 6 and 7 the long-term ones, column
        ' 2 CurrYearIncome and column 8 CurrYrCapGain; columns 0 and 1 are not read.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        ' Each child starts with a fixed TypeOfCapGain string naming its row, written before the
        ' amounts.
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()

        ' Each gain row skips the set-off column of its own category: the 15 percent row omits
        ' column 3, the 30 percent row column 4, and the applicable-rate row column 5. Short-term
        ' rows also omit both long-term columns.
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement()

        ' The 10 percent long-term row omits column 6 and the 20 percent row below omits column 7,
        ' but both carry all three short-term set-off columns.
        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "InLtcg20Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement()

        ' The total and remaining-loss rows carry only the five set-off columns, without income or
        ' gain, and are copied rather than computed from the rows above.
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
        ' Ends CurrYrLosses; the close before it ended LossRemainSetOff.
        textWriter.WriteEndElement()

        ' Rows 0 to 4 of sprSetOffCY17_Sheet1 map to five rate categories, each wrapping one
        ' DateRange whose five children come from columns 1 to 5; column 0 is not read.
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")  'As per new schema Aug-2013
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        ' Each category opens two elements, the category and its DateRange, so each needs two
        ' closes before the next category starts.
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
        ' Ends AccruOrRecOfCG; the two closes before it ended the last DateRange and
        ' LongTermUnder20Per.
        textWriter.WriteEndElement()

        ' After this close the writer is back at the level where the method started, with the
        ' caller's element still open.
        textWriter.WriteEndElement() 'End for ScheduleCGFor23

    End Sub
End Class
