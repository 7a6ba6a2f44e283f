' Writes the capital-gains schedule of the return as one ScheduleCG XML element through the shared
' textWriter, with every element name prefixed by strVar. It reads its values from the spreadsheet
' grids and a few text boxes on this form. Most totals are copied from sheet cells, not computed
' here, so the grids must be filled and totalled before the call, and the caller must already have
' the writer open inside the parent element. Output follows a fixed order: short-term gains,
' long-term gains, deductions claimed, current-year loss set-off, then gains by accrual date
' range. Each WriteEndElement closes the most recently opened element, so adding or moving one
' changes the nesting of everything after it.
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    Private Sub GenerateScheduleCGITR5()
        ' Any runtime error jumps to the handler at the end, which logs it and leaves the method;
        ' elements already started are not closed here.
        On Error GoTo L8
        ' Both variables are Integer; j is used only by the exemption loop of the long-term
        ' other-asset block, and i by every other row or column loop.
        Dim i, j As Integer


        ' Root element of the schedule; the last WriteEndElement in the method closes it, after
        ' the accrual date-range block.
        textWriter.WriteStartElement(strVar + "ScheduleCG")

        ' The short-term section runs until its matching close just before the long-term section
        ' starts.
        textWriter.WriteStartElement(strVar + "ShortTermCapGain")
        ' Column 4 of the short-term sheet holds the amounts, and every single-value row below is
        ' read as Cells(row, k); row numbers are fixed positions in the sheet layout, and some
        ' rows, such as 5 and 13, are never read.
        Dim k As Integer = 4
        textWriter.WriteStartElement(strVar + "SaleofLandBuild")
        ' Val turns the cell value into a Double and gives 0 for empty or non-numeric text. It
        ' stops at the first character it cannot read, so "1,200" yields 1. The Double is written
        ' as text by implicit conversion.
        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, k).Value))
        textWriter.WriteElementString(strVar + "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, k).Value))
        textWriter.WriteElementString(strVar + "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, k).Value))

        textWriter.WriteStartElement(strVar + "DeductSec48")
        textWriter.WriteElementString(strVar + "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, k).Value))
        textWriter.WriteElementString(strVar + "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, k).Value))
        textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, k).Value))
        textWriter.WriteElementString(strVar + "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, k).Value))

        ' Closes DeductSec48, so BalanceCG becomes a sibling of the deductions inside
        ' SaleofLandBuild and not a child of them.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, k).Value))
        ' The exemption container is written even when the grid has no rows; it then holds only
        ' ExemptionGrandTotal.
        textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")
        ' Detail rows come from rows 0 through NonEmptyRowCount minus 1 of this exemption grid,
        ' with column 0 as the trimmed section code and column 1 as the amount.
        If sprSTCG1_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54Dtls")


                textWriter.WriteElementString(strVar + "ExemptionSecCode", Trim(sprSTCG1_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(strVar + "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(i, 1).Value))

                textWriter.WriteEndElement()
            Next
        End If

        ' The grand total is read from the main sheet and is not summed from the detail amounts
        ' just written, so the two agree only if the sheet keeps them in step.
        textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, k).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, k).Value))
        ' Closes SaleofLandBuild, which was opened before the deduction and exemption children.
        textWriter.WriteEndElement()

        ' The slump-sale block reads rows 14 to 16 and has no deduction or exemption children.
        textWriter.WriteStartElement(strVar + "SlumpSaleInStcg")
        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, k).Value))
        textWriter.WriteElementString(strVar + "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, k).Value))
        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, k).Value))

        textWriter.WriteEndElement()

        ' k is 4, so this loop runs exactly once, for column 4. Its reads use i, so raising the
        ' upper bound would emit one EquityMFonSTT element for each extra column.
        For i = k To 4
            textWriter.WriteStartElement(strVar + "EquityMFonSTT")
            ' The row 17 text is trimmed and matched by a case-sensitive StartsWith. Text starting
            ' with "111A" and any text not starting with "115AD" both get "1A", and only text
            ' starting with "115AD" gets the other code. For example, " 115AD(1)" trims to
            ' "115AD(1)" and takes the second branch.
            If Trim(sprSTCG_Sheet1.Cells(17, i).Text).StartsWith("111A") = True Then
                textWriter.WriteElementString(strVar + "MFSectionCode", "1A")
            Else
                '0t159150294 IF Section 115AD is selected show the Section Code as 5AD1biip.
                If Trim(sprSTCG_Sheet1.Cells(17, i).Text).StartsWith("115AD") = True Then
                    textWriter.WriteElementString(strVar + "MFSectionCode", "5AD1biip")
                Else
                        ' This branch also covers an empty cell, which therefore writes "1A".
                        textWriter.WriteElementString(strVar + "MFSectionCode", "1A") 'Section code for Others
                End If
            End If
            ' EquityMFonSTTDtls is nested inside EquityMFonSTT, and the two consecutive closes at
            ' the end of the loop body close both.
            textWriter.WriteStartElement(strVar + "EquityMFonSTTDtls")
            textWriter.WriteElementString(strVar + "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, i).Value))
            ' Deduction rows 20 to 23 sit inside DeductSec48, and then balance, loss and gain rows
            ' 24 to 26 follow at the details level.
            textWriter.WriteStartElement(strVar + "DeductSec48")
            textWriter.WriteElementString(strVar + "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, i).Value))
            textWriter.WriteElementString(strVar + "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, i).Value))
            textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, i).Value))
            textWriter.WriteElementString(strVar + "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, i).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(strVar + "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, i).Value))
            textWriter.WriteElementString(strVar + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, i).Value))
            textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, i).Value))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next
        ' The NRI rows 29 and 30 are written as two plain values with no deduction breakdown.
        textWriter.WriteStartElement(strVar + "NRITransacSec48Dtl")
        textWriter.WriteElementString(strVar + "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(29, k).Value))
        textWriter.WriteElementString(strVar + "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(30, k).Value))

        textWriter.WriteEndElement()

        ' Uses the same layout as the equity details: consideration, a nested DeductSec48 from
        ' rows 34 to 37, then balance, loss and gain from rows 38 to 40.
        textWriter.WriteStartElement(strVar + "NRISecur115AD")

        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprSTCG_Sheet1.Cells(32, k).Value))
        textWriter.WriteStartElement(strVar + "DeductSec48")
        textWriter.WriteElementString(strVar + "AquisitCost", Val(sprSTCG_Sheet1.Cells(34, k).Value))
        textWriter.WriteElementString(strVar + "ImproveCost", Val(sprSTCG_Sheet1.Cells(35, k).Value))
        textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(36, k).Value))
        textWriter.WriteElementString(strVar + "TotalDedn", Val(sprSTCG_Sheet1.Cells(37, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "BalanceCG", Val(sprSTCG_Sheet1.Cells(38, k).Value))
        textWriter.WriteElementString(strVar + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(39, k).Value))
        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(40, k).Value))

        textWriter.WriteEndElement()
        ' The other-asset block reads rows 42 to 52 and takes its exemption detail list from the
        ' second short-term exemption grid.
        textWriter.WriteStartElement(strVar + "SaleOnOtherAssets")
        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprSTCG_Sheet1.Cells(42, k).Value))
        textWriter.WriteStartElement(strVar + "DeductSec48")
        textWriter.WriteElementString(strVar + "AquisitCost", Val(sprSTCG_Sheet1.Cells(44, k).Value))
        textWriter.WriteElementString(strVar + "ImproveCost", Val(sprSTCG_Sheet1.Cells(45, k).Value))
        textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(46, k).Value))
        textWriter.WriteElementString(strVar + "TotalDedn", Val(sprSTCG_Sheet1.Cells(47, k).Value))

        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "BalanceCG", Val(sprSTCG_Sheet1.Cells(48, k).Value))
        textWriter.WriteElementString(strVar + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(49, k).Value))
        ' The deemed-gain row 50 is written between the loss row and the exemption container, so
        ' the element order follows the sheet rows.
        textWriter.WriteElementString(strVar + "DeemedSTCGDeprAsset", Val(sprSTCG_Sheet1.Cells(50, k).Value))
        textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")
        ' Same row loop as the land block, with the same column meanings, over a separate grid.
        If sprSTCG2_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54Dtls")


                textWriter.WriteElementString(strVar + "ExemptionSecCode", Trim(sprSTCG2_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(strVar + "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(i, 1).Value))

                textWriter.WriteEndElement()
            Next
        End If
        ' Like the land block, the grand total comes from the main sheet (row 51), not from the
        ' detail rows.
        textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(51, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(52, k).Value))

        textWriter.WriteEndElement()
        ' Only the exact texts "Yes", "No" and "NA" produce a flag of Y, N or X; any other text,
        ' including an empty cell, writes no UnutilizedStcgFlag element.
        Select Case sprSTCG_Sheet1.Cells(53, k).Text
            Case "Yes"
                textWriter.WriteElementString(strVar + "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(strVar + "UnutilizedStcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(strVar + "UnutilizedStcgFlag", "X")
            Case Else

        End Select
        ' Reads column 4 directly, the same cell as Cells(53, k). The prior-year list is written
        ' only when the flag reads "Yes" and the grid has at least one non-empty row; otherwise
        ' UnutilizedCg is left out entirely.
        If sprSTCG_Sheet1.Cells(53, 4).Text = "Yes" Then
            If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(strVar + "UnutilizedCg")
                ' Each grid row becomes one UnutilizedCgPrvYrDtls, with text columns 0 and 1
                ' trimmed and amount columns 3 and 4 passed through Val.
                For i = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(strVar + "UnutilizedCgPrvYrDtls")

                    textWriter.WriteElementString(strVar + "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(i, 0).Text))
                    textWriter.WriteElementString(strVar + "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(i, 1).Text))
                    ' Left keeps at most the first four characters, so a cell reading "2015-16" is
                    ' written as "2015" and a shorter text is written whole.
                    textWriter.WriteElementString(strVar + "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprSTCG3_Sheet1.Cells(i, 2).Text, 4))
                    textWriter.WriteElementString(strVar + "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(i, 3).Value))
                    textWriter.WriteElementString(strVar + "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(i, 4).Value))

                    textWriter.WriteEndElement()
                Next
                textWriter.WriteEndElement()
            End If
        End If

        ' Deemed-gain amounts come from rows 55 and 56 of column 4 and are written whether or not
        ' the unutilized list was emitted.
        textWriter.WriteElementString(strVar + "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(55, k).Value))
        textWriter.WriteElementString(strVar + "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(56, k).Value))
        ' Sums the amounts of the DTAA rows as they are written. It stays 0 when the block is
        ' skipped, so TotalAmtTaxUsDTAAStcg is then written as 0.
        Dim TotalAmountDTT As Double = 0
        ' And does not short-circuit, so both sides are evaluated. The block needs at least one
        ' non-empty row and a non-empty country name in row 0, column 0.
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 And sprSTCG4_Sheet1.Cells(0, 0).Text <> "" Then
            textWriter.WriteStartElement(strVar + "NRICgDTAA")
            For i = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "NRIDTAADtls")
                textWriter.WriteElementString(strVar + "CountryName", Trim(sprSTCG4_Sheet1.Cells(i, 0).Text))
                ' The country code is written untrimmed, unlike the name, article and item columns
                ' around it.
                textWriter.WriteElementString(strVar + "CountryCode", sprSTCG4_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(strVar + "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(i, 2).Text))
                ' Left(..., 1) keeps only the first character, so "Yes" becomes "Y" and "No"
                ' becomes "N"; an empty cell gives an empty element.
                textWriter.WriteElementString(strVar + "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprSTCG4_Sheet1.Cells(i, 3).Text, 1))
                textWriter.WriteElementString(strVar + "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(i, 4).Text))
                textWriter.WriteElementString(strVar + "DTAAamt", Val(sprSTCG4_Sheet1.Cells(i, 5).Value))
                ' Reads the same cell through Val a second time, so the running total matches the
                ' DTAAamt values emitted.
                TotalAmountDTT += Val(sprSTCG4_Sheet1.Cells(i, 5).Value)
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' Math.Round with no mode rounds halves to the even integer. Amounts 1200.5 and 300 sum to
        ' 1500.5 and are written as 1500, while a sum of 1501.5 would become 1502.
        textWriter.WriteElementString(strVar + "TotalAmtTaxUsDTAAStcg", System.Math.Round(TotalAmountDTT, 0))
        ' The short-term total comes from row 58 of the sheet, not from the blocks written above.
        textWriter.WriteElementString(strVar + "TotalSTCG", Val(sprSTCG_Sheet1.Cells(58, k).Value))

        textWriter.WriteEndElement()

        ''''''''''''''''' Long Term '''''''''

        textWriter.WriteStartElement(strVar + "LongTermCapGain")

        ' k is still 4; setting it again keeps the long-term block reading column 4 of its own
        ' sheet.
        k = 4
        textWriter.WriteStartElement(strVar + "SaleofLandBuild")
        ' The long-term land block mirrors the short-term layout of rows 2 to 12, but reads the
        ' long-term sheet and takes exemption details from sprDeduct1.
        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, k).Value))
        textWriter.WriteElementString(strVar + "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, k).Value))
        textWriter.WriteElementString(strVar + "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, k).Value))

        textWriter.WriteStartElement(strVar + "DeductSec48")
        textWriter.WriteElementString(strVar + "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, k).Value))
        textWriter.WriteElementString(strVar + "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, k).Value))
        textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, k).Value))
        textWriter.WriteElementString(strVar + "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, k).Value))

        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, k).Value))
        textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")

        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54Dtls")


                textWriter.WriteElementString(strVar + "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(strVar + "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(i, 1).Value))

                textWriter.WriteEndElement()
            Next
        End If
        ' Grand total from row 11 of the long-term sheet, independent of the sprDeduct1 rows.
        textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, k).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, k).Value))
        textWriter.WriteEndElement()
        ' The slump-sale, bonds and proviso blocks have only an ExemptionGrandTotal inside their
        ' exemption container, with no detail rows.
        textWriter.WriteStartElement(strVar + "SlumpSaleInLtcg")

        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, k).Value))
        textWriter.WriteElementString(strVar + "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, k).Value))
        textWriter.WriteElementString(strVar + "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, k).Value))
        textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")
        textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, k).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, k).Value))
        textWriter.WriteEndElement()

        ' The bonds block reads rows 20 to 28, with the deductions nested in DeductSec48 and a
        ' total-only exemption container.
        textWriter.WriteStartElement(strVar + "SaleofBondsDebntr")
        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, k).Value))
        textWriter.WriteStartElement(strVar + "DeductSec48")
        textWriter.WriteElementString(strVar + "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, k).Value))
        textWriter.WriteElementString(strVar + "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, k).Value))
        textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, k).Value))
        textWriter.WriteElementString(strVar + "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, k).Value))

        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, k).Value))
        textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")
        textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, k).Value))

        textWriter.WriteEndElement()
        ' The proviso block is always written with a single details element, and its section code
        ' is the fixed literal "22", not a sheet value.
        textWriter.WriteStartElement(strVar + "Proviso112Applicable")
        textWriter.WriteElementString(strVar + "Proviso112SectionCode", "22")
        textWriter.WriteStartElement(strVar + "Proviso112Applicabledtls")

        ' Rows 30 to 38 fill the one details element, in the same shape as the bonds block.
        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, k).Value))
        textWriter.WriteStartElement(strVar + "DeductSec48")

        textWriter.WriteElementString(strVar + "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, k).Value))
        textWriter.WriteElementString(strVar + "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, k).Value))
        textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, k).Value))
        textWriter.WriteElementString(strVar + "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, k).Value))

        textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")
        textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, k).Value))

        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, k).Value))
        textWriter.WriteEndElement()
        ' Two closes in a row: the first ends Proviso112Applicabledtls and the second ends
        ' Proviso112Applicable.
        textWriter.WriteEndElement()


        ' Rows 41 to 43 give the gain without benefit, a total-only exemption and the balance,
        ' with no deduction block.
        textWriter.WriteStartElement(strVar + "NRIProvisoSec48")

        textWriter.WriteElementString(strVar + "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(41, k).Value))
        textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")
        textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(42, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "BalanceCG", Val(sprLTCG_Sheet1.Cells(43, k).Value))
        textWriter.WriteEndElement()


        ' The whole NRIOnSec112and115 group is written only when row 44, column 4 has text. Then
        ' every column from 4 to the last becomes a details element whether or not it is filled,
        ' so a sheet with 7 columns yields three elements, for columns 4, 5 and 6.
        If sprLTCG_Sheet1.Cells(44, 4).Text <> "" Then
            textWriter.WriteStartElement(strVar + "NRIOnSec112and115")

            For i = 4 To sprLTCG_Sheet1.ColumnCount - 1
                textWriter.WriteStartElement(strVar + "NRIOnSec112and115Dtls")
                ' Within each column, row 44 is the section code and rows 45 to 53 the amounts;
                ' row 46 is never read.
                textWriter.WriteElementString(strVar + "SectionCode", Trim(sprLTCG_Sheet1.Cells(44, i).Text))
                textWriter.WriteElementString(strVar + "FullConsideration", Val(sprLTCG_Sheet1.Cells(45, i).Value))
                textWriter.WriteStartElement(strVar + "DeductSec48")
                textWriter.WriteElementString(strVar + "AquisitCost", Val(sprLTCG_Sheet1.Cells(47, i).Value))
                textWriter.WriteElementString(strVar + "ImproveCost", Val(sprLTCG_Sheet1.Cells(48, i).Value))
                textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(49, i).Value))
                textWriter.WriteElementString(strVar + "TotalDedn", Val(sprLTCG_Sheet1.Cells(50, i).Value))
                textWriter.WriteEndElement()

                textWriter.WriteElementString(strVar + "BalanceCG", Val(sprLTCG_Sheet1.Cells(51, i).Value))
                textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")
                textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(52, i).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(53, i).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' The other-asset block reads rows 56 to 64 and takes its exemption list from sprDeduct2,
        ' looping with j.
        textWriter.WriteStartElement(strVar + "SaleofAssetNA")
        textWriter.WriteElementString(strVar + "FullConsideration", Val(sprLTCG_Sheet1.Cells(56, k).Value))
        textWriter.WriteStartElement(strVar + "DeductSec48")
        textWriter.WriteElementString(strVar + "AquisitCost", Val(sprLTCG_Sheet1.Cells(58, k).Value))
        textWriter.WriteElementString(strVar + "ImproveCost", Val(sprLTCG_Sheet1.Cells(59, k).Value))
        textWriter.WriteElementString(strVar + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(60, k).Value))
        textWriter.WriteElementString(strVar + "TotalDedn", Val(sprLTCG_Sheet1.Cells(61, k).Value))

        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "BalanceCG", Val(sprLTCG_Sheet1.Cells(62, k).Value))
        textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54")
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            For j = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "ExemptionOrDednUs54Dtls")


                textWriter.WriteElementString(strVar + "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(j, 0).Text))
                textWriter.WriteElementString(strVar + "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(j, 1).Value))

                textWriter.WriteEndElement()
            Next
        End If
        textWriter.WriteElementString(strVar + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(63, k).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(64, k).Value))
        textWriter.WriteEndElement()

        ' Unlike the short-term flag, both "NO" and "No" map to N; any other text writes no
        ' UnutilizedLtcgFlag element.
        Select Case sprLTCG_Sheet1.Cells(65, 4).Text
            Case "Yes"
                textWriter.WriteElementString(strVar + "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(strVar + "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(strVar + "UnutilizedLtcgFlag", "X")
            Case Else

        End Select

        ' The prior-year list needs the flag to read "Yes" and sprDeduct8 to have at least one
        ' non-empty row.
        If sprLTCG_Sheet1.Cells(65, 4).Text = "Yes" Then
            If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(strVar + "UnutilizedCg")
                For i = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(strVar + "UnutilizedCgPrvYrDtls")

                    textWriter.WriteElementString(strVar + "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct8_Sheet1.Cells(i, 0).Text))
                    textWriter.WriteElementString(strVar + "SectionClmd", Trim(sprDeduct8_Sheet1.Cells(i, 1).Text))
                    ' As in the short-term list, only the first four characters of column 2 are
                    ' kept.
                    textWriter.WriteElementString(strVar + "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprDeduct8_Sheet1.Cells(i, 2).Text, 4))
                    textWriter.WriteElementString(strVar + "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(i, 3).Value))
                    textWriter.WriteElementString(strVar + "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(i, 4).Value))

                    textWriter.WriteEndElement()
                Next
                textWriter.WriteEndElement()
            End If
        End If
        textWriter.WriteElementString(strVar + "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(67, k).Value))
        textWriter.WriteElementString(strVar + "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(68, k).Value))

        ' Long-term DTAA rows are written whenever the grid has any non-empty row, without the
        ' row-0 check used for short-term, and their text cells are written untrimmed.
        If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar + "NRICgDTAA")
            For i = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "NRIDTAADtls")
                textWriter.WriteElementString(strVar + "CountryName", sprDeduct9_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(strVar + "CountryCode", sprDeduct9_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(strVar + "DTAAarticle", sprDeduct9_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(strVar + "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprDeduct9_Sheet1.Cells(i, 3).Text, 1))
                textWriter.WriteElementString(strVar + "ItemNoincl", sprDeduct9_Sheet1.Cells(i, 4).Text)
                textWriter.WriteElementString(strVar + "DTAAamt", Val(sprDeduct9_Sheet1.Cells(i, 5).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        ' Unlike the short-term DTAA total, this total is read from row 69 of the sheet instead of
        ' being summed from the rows, and it is not rounded here.
        textWriter.WriteElementString(strVar + "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(69, k).Value))
        textWriter.WriteElementString(strVar + "TotalLTCG", Val(sprLTCG_Sheet1.Cells(70, k).Value))
        textWriter.WriteEndElement()
        ' The chargeable amount comes from the txtTotalCG text through Val, so a formatted
        ' "1,50,000" would be written as 1.
        textWriter.WriteElementString(strVar + "IncChargeableHeadCapGain", Val(txtTotalCG.Text))

        ' DeducClaimInfo is written even with no claim rows; it then holds only the total and, if
        ' present, the PAN.
        textWriter.WriteStartElement(strVar + "DeducClaimInfo")
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then

            For i = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "DeducClaimDtls")

                textWriter.WriteElementString(strVar + "DeductedSecCode", Trim(sprCGDeduct_Sheet1.Cells(i, 0).Text))

                ' Amount, cost and deposit come from columns 1, 2 and 4; column 3 is handled as a
                ' date.
                textWriter.WriteElementString(strVar + "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(i, 1).Value))
                textWriter.WriteElementString(strVar + "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(i, 2).Value))
                ' IsDate and CDate parse using the current culture. A parsed date is written as
                ' yyyy-MM-dd, so 5 April 2016 becomes "2016-04-05"; text that does not parse
                ' writes an empty DateofAcquist element instead of leaving it out.
                If IsDate(sprCGDeduct_Sheet1.Cells(i, 3).Text) = True Then textWriter.WriteElementString(strVar + "DateofAcquist", CDate(sprCGDeduct_Sheet1.Cells(i, 3).Text).ToString("yyyy-MM-dd")) Else textWriter.WriteElementString(strVar + "DateofAcquist", "")
                textWriter.WriteElementString(strVar + "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(i, 4).Value))

                textWriter.WriteEndElement()
            Next

        End If
        textWriter.WriteElementString(strVar + "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' The test uses the untrimmed text, so a value of only spaces still writes a DeductPAN
        ' element, which Trim leaves empty.
        If txtDeductPAN.Text <> "" Then textWriter.WriteElementString(strVar + "DeductPAN", Trim(txtDeductPAN.Text))
        textWriter.WriteEndElement()

        ' Rows 0 to 7 of the set-off grid feed InLossSetOff, the five In... gain elements,
        ' TotLossSetOff and LossRemainSetOff, in that order. Every row uses the same column
        ' mapping: 2 CurrYearIncome, 3 StclSetoff15Per, 4 StclSetoff30Per, 5 StclSetoffAppRate, 6
        ' LtclSetOff10Per, 7 LtclSetOff20Per, 8 CurrYrCapGain.
        textWriter.WriteStartElement(strVar + "CurrYrLosses")

        textWriter.WriteStartElement(strVar + "InLossSetOff")
        ' TypeOfCapGain is a fixed literal for each element, not read from the grid.
        textWriter.WriteElementString(strVar + "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(strVar + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(strVar + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(strVar + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(strVar + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(strVar + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()

        ' Each gain row leaves out the loss column of its own category. InStcg15Per skips column
        ' 3, and the short-term rows also leave out long-term loss columns 6 and 7.
        textWriter.WriteStartElement(strVar + "InStcg15Per")
        textWriter.WriteElementString(strVar + "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(strVar + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(strVar + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(strVar + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(strVar + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()


        textWriter.WriteStartElement(strVar + "InStcg30Per")
        textWriter.WriteElementString(strVar + "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(strVar + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(strVar + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(strVar + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(strVar + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar + "InStcgAppRate")
        textWriter.WriteElementString(strVar + "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(strVar + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(strVar + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(strVar + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(strVar + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement()

        ' InLtcg10Per skips column 6 but includes column 7; InLtcg20Per does the reverse.
        textWriter.WriteStartElement(strVar + "InLtcg10Per")
        textWriter.WriteElementString(strVar + "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(strVar + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(strVar + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(strVar + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(strVar + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(strVar + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(strVar + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement()


        textWriter.WriteStartElement(strVar + "InLtcg20Per")
        textWriter.WriteElementString(strVar + "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(strVar + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(strVar + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(strVar + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(strVar + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(strVar + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(strVar + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement()

        ' The total and remaining rows carry only the five loss columns, with no income or gain.
        textWriter.WriteStartElement(strVar + "TotLossSetOff")
        textWriter.WriteElementString(strVar + "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(strVar + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(strVar + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(strVar + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(strVar + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(strVar + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar + "LossRemainSetOff")
        textWriter.WriteElementString(strVar + "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(strVar + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(strVar + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(strVar + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(strVar + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(strVar + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteEndElement()

        textWriter.WriteEndElement()

        ' Rows 0 to 4 of sprSetOffCY map in order to the five gain categories, and columns 1 to 5
        ' map to the five DateRange elements; column 0 is never read.
        textWriter.WriteStartElement(strVar + "AccruOrRecOfCG")
        textWriter.WriteStartElement(strVar + "ShortTermUnder15Per")
        textWriter.WriteStartElement(strVar + "DateRange")
        ' Each category wraps its DateRange in its own element, so every block closes twice.
        textWriter.WriteElementString(strVar + "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(strVar + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(strVar + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(strVar + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(strVar + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar + "ShortTermUnder30Per")
        textWriter.WriteStartElement(strVar + "DateRange")
        textWriter.WriteElementString(strVar + "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(strVar + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(strVar + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(strVar + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(strVar + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar + "ShortTermUnderAppRate")
        textWriter.WriteStartElement(strVar + "DateRange")
        textWriter.WriteElementString(strVar + "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(strVar + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(strVar + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(strVar + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteElementString(strVar + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar + "LongTermUnder10Per")
        textWriter.WriteStartElement(strVar + "DateRange")
        textWriter.WriteElementString(strVar + "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(strVar + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(strVar + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(strVar + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(strVar + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar + "LongTermUnder20Per")
        textWriter.WriteStartElement(strVar + "DateRange")
        textWriter.WriteElementString(strVar + "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(strVar + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(strVar + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(strVar + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(strVar + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()


        ' Closes AccruOrRecOfCG and then ScheduleCG; without either close, whatever the caller
        ' writes next would end up nested inside this schedule.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

' Normal exit, and also the label the error handler resumes to.
L7:     Exit Sub
' Calls ClsError.LogError with the form and method name, then ClsError.ReportErrors. Resume L7
' clears the error and leaves the method, so no exception reaches the caller.
L8:     ClsError.LogError("frmITR517 - GenerateScheduleCGITR5") : ClsError.ReportErrors() : Resume L7
    End Sub
End Class
