' Writes the capital-gains schedule of an XML document through the form-level textWriter, taking
' every value from FarPoint Spread sheets and text boxes on the form. Short-term gains come first,
' then long-term gains, the total and deduction claims, current-year loss set-off, and finally
' amounts split by date range. Most figures sit at fixed row numbers in column 4 of sprSTCG_Sheet1
' and sprLTCG_Sheet1, while the repeating details come from smaller sheets whose rows run from 0
' to NonEmptyRowCount - 1. The caller must already have an open writer positioned where ScheduleCG
' belongs, and the form-level strVar is prefixed to every element name. With Option Strict Off,
' the Double that Val returns is turned into text implicitly when it is passed to
' WriteElementString.
Option Strict Off
Option Explicit On

Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Xml
Imports System.Data.OleDb
Imports System.IO.File
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form
#Region "Function used to generate Schedule CG in XML"

    Private Sub GenerateScheduleCGITR5()
        ' Any runtime error jumps to Err_Renamed, which logs it and leaves the method. Whatever
        ' was already written stays in the writer, and elements opened before the failure are not
        ' closed here.
        On Error GoTo Err_Renamed

        Dim I As Integer
        Dim J As Integer
        Dim intCapRow As Integer
        Dim intartCap As Integer
        Dim rowIndex As Integer
        Dim IntCount As Integer
        Dim IntCount2 As Integer
        ' Holds the running total of the short-term DTAA amounts, which is written as
        ' TotalAmtTaxUsDTAAStcg. It is a Double despite its prefix, so fractional amounts add up
        ' without truncation.
        Dim lngSubTotal As Double

        ' ScheduleCG stays open until the last WriteEndElement of the method, and ShortTermCapGain
        ' stays open until just before LongTermCapGain starts. Every start below must be matched
        ' by an end in the same order, or the nesting of every later element shifts.
        textWriter.WriteStartElement(strVar & "ScheduleCG")
        textWriter.WriteStartElement(strVar & "ShortTermCapGain")
        '*******************************For STCG
        'Sale_of_Assets
        J = 4

        ' J fixes the value column at index 4 of the short-term sheet, and each field reads a
        ' hard-coded row of that column. Inserting or moving a row in the sheet layout therefore
        ' means renumbering every later Cells(row, J) call in this section.
        textWriter.WriteStartElement(strVar & "SaleofLandBuild")

        ' Val reads the leading numeric part of the cell and returns a Double, so an empty or
        ' non-numeric cell is written as 0. Text such as "1,500" yields 1 because Val stops at the
        ' comma.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, J).Value))
        textWriter.WriteElementString(strVar & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, J).Value))
        textWriter.WriteElementString(strVar & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, J).Value))

        ' The four deduction figures are copied as they stand. TotalDedn is read from row 9 and is
        ' not added up from rows 6 to 8, so the sheet is responsible for keeping them consistent.
        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, J).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, J).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, J).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, J).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        ' Each filled row of sprSTCG1 becomes one ExemptionOrDednUs54Dtls, with the section code
        ' in column 0 and the amount in column 1. When the sheet is empty, the wrapper element is
        ' still written, holding only the grand total.
        If sprSTCG1_Sheet1.NonEmptyRowCount <> 0 Then
            For rowIndex = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(strVar & "ExemptionSecCode", Trim(sprSTCG1_Sheet1.Cells(rowIndex, 0).Text))
                textWriter.WriteElementString(strVar & "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(rowIndex, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' The grand total comes from row 11 of the main sheet, not from the detail rows just
        ' written. A mismatch between the two would pass through unchanged.
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, J).Value))

        ' Closes SaleofLandBuild, so the slump-sale block that follows is a sibling inside
        ' ShortTermCapGain.
        textWriter.WriteEndElement()


        'Sale of Business

        textWriter.WriteStartElement(strVar & "SlumpSaleInStcg")
        ' Slump sale reads rows 14 to 16. It has no deduction or exemption children, only
        ' consideration, net worth and resulting gain.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, J).Value))
        textWriter.WriteElementString(strVar & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, J).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, J).Value))
        textWriter.WriteEndElement()


        'Equiyt Mf
        For intartCap = J To 4
            ' Since J is 4, the range J To 4 runs exactly once, with intartCap = 4. Each pass
            ' emits one EquityMFonSTT wrapper around a single details element.
            textWriter.WriteStartElement(strVar & "EquityMFonSTT")

            ' The section code is picked by the prefix of the trimmed text in row 17. "111A..."
            ' gives "1A", "115AD..." gives "5AD1biip", and any other text, including an empty
            ' cell, also gives "1A".
            If Trim(sprSTCG_Sheet1.Cells(17, intartCap).Text).StartsWith("111A") = True Then
                textWriter.WriteElementString(strVar & "MFSectionCode", "1A")
            ElseIf Trim(sprSTCG_Sheet1.Cells(17, intartCap).Text).StartsWith("115AD") = True Then
                textWriter.WriteElementString(strVar & "MFSectionCode", "5AD1biip")
            Else
                textWriter.WriteElementString(strVar & "MFSectionCode", "1A")
            End If

            textWriter.WriteStartElement(strVar & "EquityMFonSTTDtls")
            ' Equity details use rows 18 and 20 to 26 of the current column. Row 19 is not read,
            ' and the deduction block again copies its total from row 23 instead of summing.
            textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, intartCap).Value))
            textWriter.WriteStartElement(strVar & "DeductSec48")
            textWriter.WriteElementString(strVar & "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, intartCap).Value))
            textWriter.WriteElementString(strVar & "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, intartCap).Value))
            textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, intartCap).Value))
            textWriter.WriteElementString(strVar & "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, intartCap).Value))
            textWriter.WriteEndElement()

            textWriter.WriteElementString(strVar & "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, intartCap).Value))
            textWriter.WriteElementString(strVar & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, intartCap).Value))
            textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, intartCap).Value))
            ' Two ends are needed here: the first closes EquityMFonSTTDtls and the second closes
            ' the EquityMFonSTT wrapper opened at the top of the loop body.
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next


        'NRI
        textWriter.WriteStartElement(strVar & "NRITransacSec48Dtl")
        ' The NRI section 48 block carries only two figures, rows 29 and 30, with no nested
        ' elements.
        textWriter.WriteElementString(strVar & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(29, J).Value))
        textWriter.WriteElementString(strVar & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(30, J).Value))
        textWriter.WriteEndElement()

        ''NRI_115AD
        textWriter.WriteStartElement(strVar & "NRISecur115AD")
        ' This block follows the same consideration, deduction, balance and gain pattern, on rows
        ' 32 to 40, with row 33 skipped. It has no exemption section.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(32, J).Value))
        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprSTCG_Sheet1.Cells(34, J).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprSTCG_Sheet1.Cells(35, J).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(36, J).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprSTCG_Sheet1.Cells(37, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprSTCG_Sheet1.Cells(38, J).Value))
        textWriter.WriteElementString(strVar & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(39, J).Value))
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(40, J).Value))
        textWriter.WriteEndElement()


        'Other_Assets
        textWriter.WriteStartElement(strVar & "SaleOnOtherAssets")
        ' Other assets read rows 42 to 52, with row 43 skipped. Only this short-term block writes
        ' DeemedSTCGDeprAsset and takes its exemption details from sprSTCG2.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprSTCG_Sheet1.Cells(42, J).Value))
        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprSTCG_Sheet1.Cells(44, J).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprSTCG_Sheet1.Cells(45, J).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(46, J).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprSTCG_Sheet1.Cells(47, J).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprSTCG_Sheet1.Cells(48, J).Value))
        textWriter.WriteElementString(strVar & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(49, J).Value))
        textWriter.WriteElementString(strVar & "DeemedSTCGDeprAsset", Val(sprSTCG_Sheet1.Cells(50, J).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        ' Detail rows come from sprSTCG2, with the same two-column layout as sprSTCG1.
        If sprSTCG2_Sheet1.NonEmptyRowCount <> 0 Then
            For rowIndex = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(strVar & "ExemptionSecCode", Trim(sprSTCG2_Sheet1.Cells(rowIndex, 0).Text))
                textWriter.WriteElementString(strVar & "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(rowIndex, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(51, J).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(52, J).Value))
        ' Closes SaleOnOtherAssets. The flag and totals that follow are direct children of
        ' ShortTermCapGain.
        textWriter.WriteEndElement()


        ' Matching is exact and case-sensitive. "Yes", "No" and "NA" map to Y, N and X. Any other
        ' text, such as an empty cell or "NO", writes no UnutilizedStcgFlag element at all.
        Select Case sprSTCG_Sheet1.Cells(53, J).Text
            Case "Yes"
                textWriter.WriteElementString(strVar & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(strVar & "UnutilizedStcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(strVar & "UnutilizedStcgFlag", "X")
        End Select

        ' The unutilized-gain details appear only when the flag cell is exactly "Yes" and sprSTCG3
        ' has rows. If the flag is "Yes" but the sheet is empty, the flag is written as Y with no
        ' UnutilizedCg element.
        If sprSTCG_Sheet1.Cells(53, J).Text = "Yes" Then
            If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then

                textWriter.WriteStartElement(strVar & "UnutilizedCg")

                For I = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(strVar & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(strVar & "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(I, 0).Text))
                    textWriter.WriteElementString(strVar & "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(I, 1).Text))
                    ' Only the first four characters of the acquisition-year cell are kept. For
                    ' example, "2014-15" is written as "2014".
                    textWriter.WriteElementString(strVar & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprSTCG3_Sheet1.Cells(I, 2).Text, 4))
                    textWriter.WriteElementString(strVar & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(I, 3).Value))
                    textWriter.WriteElementString(strVar & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(I, 4).Value))
                    textWriter.WriteEndElement()
                Next
                textWriter.WriteEndElement()

            End If
        End If
        ' Deemed short-term gain and its total are read from rows 55 and 56, outside the detail
        ' loop, so they are written whether or not the unutilized block appeared.
        textWriter.WriteElementString(strVar & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(55, J).Value))
        textWriter.WriteElementString(strVar & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(56, J).Value))

        lngSubTotal = 0
        ' Both conditions must hold: the sheet must report rows, and the first country-name cell
        ' must be non-empty. VB's And evaluates both sides before deciding.
        If (sprSTCG4_Sheet1.NonEmptyRowCount > 0 And sprSTCG4_Sheet1.Cells(0, 0).Text <> "") Then
            textWriter.WriteStartElement(strVar & "NRICgDTAA")
            For I = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar & "NRIDTAADtls")
                textWriter.WriteElementString(strVar & "CountryName", Trim(sprSTCG4_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(strVar & "CountryCode", sprSTCG4_Sheet1.Cells(I, 1).Text)
                textWriter.WriteElementString(strVar & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(I, 2).Text))
                textWriter.WriteElementString(strVar & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprSTCG4_Sheet1.Cells(I, 3).Text, 1))
                textWriter.WriteElementString(strVar & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(I, 4).Text))
                textWriter.WriteElementString(strVar & "DTAAamt", Val(sprSTCG4_Sheet1.Cells(I, 5).Value))
                ' Each row's amount is added as it is written, so the subtotal covers exactly the
                ' rows emitted.
                lngSubTotal = lngSubTotal + Val(sprSTCG4_Sheet1.Cells(I, 5).Value)
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' The subtotal is written even when no DTAA rows exist, and then it is 0. Math.Round to
        ' zero places rounds halves to even, so 1000.5 plus 200 gives 1200.5, which is written as
        ' 1200, while a total of 1201.5 becomes 1202.
        textWriter.WriteElementString(strVar & "TotalAmtTaxUsDTAAStcg", Math.Round(lngSubTotal, 0))
        ' Row 58 holds the short-term total. The WriteEndElement after it closes ShortTermCapGain.
        textWriter.WriteElementString(strVar & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(58, J).Value))
        '*******************************

        '****************************For_LTCG
        'Sale_Of_Assets

        textWriter.WriteEndElement()
        ' LongTermCapGain mirrors the short-term section but reads sprLTCG_Sheet1 and its own
        ' detail sheets (sprDeduct1, 2, 8 and 9).
        textWriter.WriteStartElement(strVar & "LongTermCapGain")


        ' J is reset to the same value column, index 4, this time for the long-term sheet. Its row
        ' numbers differ from the short-term layout.
        J = 4

        textWriter.WriteStartElement(strVar & "SaleofLandBuild")
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, J).Value))
        textWriter.WriteElementString(strVar & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, J).Value))
        textWriter.WriteElementString(strVar & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, J).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, J).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, J).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, J).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, J).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        ' Long-term land and building exemptions come from sprDeduct1, with section code in column
        ' 0 and amount in column 1.
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            For rowIndex = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(strVar & "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(rowIndex, 0).Text))
                textWriter.WriteElementString(strVar & "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(rowIndex, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, J).Value))

        textWriter.WriteEndElement()


        'sale_of_business
        textWriter.WriteStartElement(strVar & "SlumpSaleInLtcg")
        ' The long-term slump sale adds SlumpBalance and an exemption wrapper that carries only a
        ' grand total, reading rows 14 to 18.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, J).Value))
        textWriter.WriteElementString(strVar & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, J).Value))
        textWriter.WriteElementString(strVar & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, J).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, J).Value))

        textWriter.WriteEndElement()


        'Sale_Bonds_Dibr
        textWriter.WriteStartElement(strVar & "SaleofBondsDebntr")
        ' Bonds and debentures read rows 20 to 28, with row 21 skipped. Their exemption block
        ' carries only the grand total from row 27.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, J).Value))
        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, J).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, J).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, J).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, J).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, J).Value))

        textWriter.WriteEndElement()


        'Proviso_Sect112
        textWriter.WriteStartElement(strVar & "Proviso112Applicable")
        ' The section code is a fixed literal, not read from the sheet, so every proviso block
        ' carries the same code.
        textWriter.WriteElementString(strVar & "Proviso112SectionCode", "22")

        textWriter.WriteStartElement(strVar & "Proviso112Applicabledtls")
        ' The proviso details read rows 30 to 38, with row 31 skipped, following the
        ' consideration, deduction, balance, exemption and gain pattern.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, J).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, J).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, J).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, J).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, J).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, J).Value))


        ' The first end closes Proviso112Applicabledtls and the second closes
        ' Proviso112Applicable.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        'NRI_u/s 48
        textWriter.WriteStartElement(strVar & "NRIProvisoSec48")
        ' The NRI proviso block reads rows 41 to 43. It writes a gain without benefit, an
        ' exemption total and a balance, with no deduction breakdown.
        textWriter.WriteElementString(strVar & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(41, J).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(42, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(43, J).Value))

        textWriter.WriteEndElement()


        ' The whole NRIOnSec112and115 element is written only when the section-code cell in row 44
        ' of column 4 has text. If that cell is empty, the element is omitted entirely.
        If (sprLTCG_Sheet1.Cells(44, J).Text <> "") Then

            textWriter.WriteStartElement(strVar & "NRIOnSec112and115")
            ' One details element is written per column from 4 to the last column of the sheet.
            ' For example, a sheet with 6 columns yields two elements, from columns 4 and 5, and
            ' the second is written even if its cells are empty, showing zeros.
            For IntCount = J To sprLTCG_Sheet1.ColumnCount - 1
                textWriter.WriteStartElement(strVar & "NRIOnSec112and115Dtls")
                textWriter.WriteElementString(strVar & "SectionCode", Trim(sprLTCG_Sheet1.Cells(44, IntCount).Text))

                textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(45, IntCount).Value))

                textWriter.WriteStartElement(strVar & "DeductSec48")
                textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(47, IntCount).Value))
                textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(48, IntCount).Value))
                textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(49, IntCount).Value))
                textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(50, IntCount).Value))
                textWriter.WriteEndElement()

                textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(51, IntCount).Value))

                textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
                textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(52, IntCount).Value))
                textWriter.WriteEndElement()

                textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(53, IntCount).Value))
                textWriter.WriteEndElement()

            Next

            textWriter.WriteEndElement()

        End If

        'Other_Assets
        textWriter.WriteStartElement(strVar & "SaleofAssetNA")
        ' Long-term other assets read rows 56 to 64, with row 57 skipped. Their itemised
        ' exemptions come from sprDeduct2.
        textWriter.WriteElementString(strVar & "FullConsideration", Val(sprLTCG_Sheet1.Cells(56, J).Value))

        textWriter.WriteStartElement(strVar & "DeductSec48")
        textWriter.WriteElementString(strVar & "AquisitCost", Val(sprLTCG_Sheet1.Cells(58, J).Value))
        textWriter.WriteElementString(strVar & "ImproveCost", Val(sprLTCG_Sheet1.Cells(59, J).Value))
        textWriter.WriteElementString(strVar & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(60, J).Value))
        textWriter.WriteElementString(strVar & "TotalDedn", Val(sprLTCG_Sheet1.Cells(61, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "BalanceCG", Val(sprLTCG_Sheet1.Cells(62, J).Value))

        textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54")
        ' Uses its own loop counter, so IntCount, which drove the column loop above, is not
        ' disturbed.
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            For IntCount2 = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(strVar & "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(IntCount2, 0).Text))
                textWriter.WriteElementString(strVar & "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(IntCount2, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(strVar & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(63, J).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(64, J).Value))

        textWriter.WriteEndElement()


        ' Unlike the short-term flag, "NO" in capitals is also accepted as N. Any other text still
        ' writes no flag element.
        Select Case sprLTCG_Sheet1.Cells(65, J).Text
            Case "Yes"
                textWriter.WriteElementString(strVar & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(strVar & "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(strVar & "UnutilizedLtcgFlag", "X")
        End Select
        If sprLTCG_Sheet1.Cells(65, J).Text = "Yes" Then
            ' Long-term unutilized-gain details come from sprDeduct8, with the same five-column
            ' layout and four-character year truncation as the short-term block.
            If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(strVar & "UnutilizedCg")
                For I = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(strVar & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(strVar & "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct8_Sheet1.Cells(I, 0).Text))
                    textWriter.WriteElementString(strVar & "SectionClmd", Trim(sprDeduct8_Sheet1.Cells(I, 1).Text))
                    textWriter.WriteElementString(strVar & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprDeduct8_Sheet1.Cells(I, 2).Text, 4))
                    textWriter.WriteElementString(strVar & "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(I, 3).Value))
                    textWriter.WriteElementString(strVar & "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(I, 4).Value))
                    textWriter.WriteEndElement()
                Next
                textWriter.WriteEndElement()
            End If
        End If
        ' Deemed long-term gain and its total come from rows 67 and 68, whether or not the
        ' unutilized block was written.
        textWriter.WriteElementString(strVar & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(67, J).Value))
        textWriter.WriteElementString(strVar & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(68, J).Value))

        ' Unlike the short-term DTAA block, this one checks only the row count. It also writes the
        ' text cells untrimmed, and its total is not accumulated here.
        If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar & "NRICgDTAA")
            For IntCount2 = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar & "NRIDTAADtls")

                textWriter.WriteElementString(strVar & "CountryName", sprDeduct9_Sheet1.Cells(IntCount2, 0).Text)
                textWriter.WriteElementString(strVar & "CountryCode", sprDeduct9_Sheet1.Cells(IntCount2, 1).Text)
                textWriter.WriteElementString(strVar & "DTAAarticle", sprDeduct9_Sheet1.Cells(IntCount2, 2).Text)
                textWriter.WriteElementString(strVar & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprDeduct9_Sheet1.Cells(IntCount2, 3).Text, 1))
                textWriter.WriteElementString(strVar & "ItemNoincl", sprDeduct9_Sheet1.Cells(IntCount2, 4).Text)
                textWriter.WriteElementString(strVar & "DTAAamt", Val(sprDeduct9_Sheet1.Cells(IntCount2, 5).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' The long-term DTAA total is read from row 69 of the sheet instead of being summed from
        ' the rows above. The WriteEndElement after TotalLTCG closes LongTermCapGain.
        textWriter.WriteElementString(strVar & "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(69, J).Value))
        textWriter.WriteElementString(strVar & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(70, J).Value))

        '****************************************************
        textWriter.WriteEndElement()


        '************For Total
        textWriter.WriteElementString(strVar & "IncChargeableHeadCapGain", Val(txtTotalCG.Text))

        ' Each filled row of sprCGDeduct becomes one DeducClaimDtls element: section code, amount
        ' deducted, asset cost, acquisition date and amount deposited, taken from columns 0 to 4.
        textWriter.WriteStartElement(strVar & "DeducClaimInfo")
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then
            For intCapRow = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar & "DeducClaimDtls")
                textWriter.WriteElementString(strVar & "DeductedSecCode", Trim(sprCGDeduct_Sheet1.Cells(intCapRow, 0).Text))
                textWriter.WriteElementString(strVar & "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(intCapRow, 1).Value))
                textWriter.WriteElementString(strVar & "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(intCapRow, 2).Value))
                ' A cell that IsDate accepts is reformatted as year-month-day, so "15 June 2016"
                ' becomes "2016-06-15". Text that cannot be read as a date is written as an empty
                ' DateofAcquist element.
                If IsDate(sprCGDeduct_Sheet1.Cells(intCapRow, 3).Text) = True Then

                    textWriter.WriteElementString(strVar & "DateofAcquist", CDate(sprCGDeduct_Sheet1.Cells(intCapRow, 3).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(strVar & "DateofAcquist", "")
                End If

                textWriter.WriteElementString(strVar & "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(intCapRow, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' The claim total comes from a text box and is written even when there are no detail rows.
        ' Val turns an empty box into 0.
        textWriter.WriteElementString(strVar & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' DeductPAN is omitted when the box is empty. The test uses the untrimmed text, so a box
        ' holding only spaces still writes the element, with empty content after Trim.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(strVar & "DeductPAN", Trim(txtDeductPAN.Text))
        End If
        textWriter.WriteEndElement()

        ' sprCGSetOffLOsses is read as a fixed grid. Row 0 is loss to be set off, rows 1 to 5 are
        ' the gain categories, row 6 is the total set off and row 7 is the loss remaining. Column
        ' 2 is current-year income, columns 3 to 7 hold the five loss types, and column 8 is the
        ' gain left after set-off.
        textWriter.WriteStartElement(strVar & "CurrYrLosses")
        '*****************************for ln_Setoff
        textWriter.WriteStartElement(strVar & "InLossSetOff")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        ' The loss row writes only the five loss columns, 3 to 7, with no income or resulting
        ' gain.
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()

        '******************For stcg15
        textWriter.WriteStartElement(strVar & "InStcg15Per")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "STCG_PER_15")
        ' Each gain row leaves out the loss column of its own category. The 15% row skips column
        ' 3, and none of the short-term rows write the long-term loss columns 6 or 7.
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()

        '*************************For stcg30
        textWriter.WriteStartElement(strVar & "InStcg30Per")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement()


        '*************************For stcgaprate
        textWriter.WriteStartElement(strVar & "InStcgAppRate")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement()

        ' *************************For ltcg 10
        textWriter.WriteStartElement(strVar & "InLtcg10Per")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LTCG_PER_10")
        ' Long-term rows do include all three short-term loss columns, but skip their own
        ' long-term column. The 10% row omits column 6 and the 20% row omits column 7.
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement()

        '******************For LTCG 20
        textWriter.WriteStartElement(strVar & "InLtcg20Per")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(strVar & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(strVar & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement()


        '*************************************For Tot Loss set Off

        textWriter.WriteStartElement(strVar & "TotLossSetOff")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        ' Row 6 carries the total of each loss type set off across all gain rows, using columns 3
        ' to 7 only.
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteEndElement()

        ' *************************************For lossetoff
        textWriter.WriteStartElement(strVar & "LossRemainSetOff")
        textWriter.WriteElementString(strVar & "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        ' Row 7 carries the loss still remaining after set-off, using the same five columns.
        textWriter.WriteElementString(strVar & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(strVar & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(strVar & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(strVar & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteEndElement()

        ' Closes CurrYrLosses.
        textWriter.WriteEndElement()

        '***********************dateup9
        textWriter.WriteStartElement(strVar & "AccruOrRecOfCG")
        ' AccruOrRecOfCG reads sprSetOffCY. Rows 0 to 4 are taken in the order short-term 15%,
        ' 30%, applicable rate, then long-term 10% and 20%, and columns 1 to 4 hold the four
        ' date-range buckets.
        textWriter.WriteStartElement(strVar & "ShortTermUnder15Per")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        '****************datrup10
        textWriter.WriteStartElement(strVar & "ShortTermUnder30Per")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        '****************************10
        textWriter.WriteStartElement(strVar & "ShortTermUnderAppRate")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        '********************3
        textWriter.WriteStartElement(strVar & "LongTermUnder10Per")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        '**************************20
        textWriter.WriteStartElement(strVar & "LongTermUnder20Per")
        textWriter.WriteStartElement(strVar & "DateRange")
        textWriter.WriteElementString(strVar & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(strVar & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(strVar & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(strVar & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Closes AccruOrRecOfCG. The next end closes ScheduleCG, returning the writer to the level
        ' it had when the method was called.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

' On success the method returns here, with nothing else to release.
Exit_Renamed:
        Exit Sub

' Reached only through On Error. The error is logged with a label naming the form and method, then
' reported.
Err_Renamed:
        ClsError.LogError("frmITR516 - GenerateScheduleCGITR5")
        ClsError.ReportErrors()
        ' Resume clears the error state and continues at Exit_Renamed, so the caller sees a normal
        ' return with no exception.
        Resume Exit_Renamed
    End Sub
#End Region
End Class
