' Writes the capital-gains schedule of an XML return from the form's grids and text boxes, as one
' long fixed sequence of start and end element calls on a writer supplied by the caller. Every
' element name is the caller's STRVAR prefix plus a fixed tag, and nearly every amount passes
' through Val, so a cell with no leading number is written as 0 rather than left out. The output
' runs in a fixed order: short-term gains, long-term gains, the chargeable total and deduction
' claims, current-year loss set-off, then gains split by accrual period, all inside one outer
' schedule element. Most figures are copied from cells that already hold computed values; the only
' total worked out here is the short-term treaty amount. Any runtime error is logged and reported,
' and the method then returns with whatever it had already written.
Imports System
Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports SelriLia.ClsError
Imports SelriLia.ClsPublic

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The caller must position the writer where the schedule belongs; this sub opens and closes
    ''' the whole schedule element itself. Start and end calls are matched only by their order, so
    ''' adding or removing a section means keeping every WriteStartElement paired with its
    ''' WriteEndElement. The writer is never reassigned here, only written to.
    ''' </summary>
    Private Sub GenerateScheduleCGFor6(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' A failure anywhere below jumps to L7. Elements that were already emitted are not undone.
        On Error GoTo L7
        Dim ROW_COUNT As Integer
        Dim COLUMN_COUNT As Integer
        ' Opens the outer schedule element, which the final WriteEndElement closes. The short-term
        ' element opened next stays open until TotalSTCG has been written.
        textWriter.WriteStartElement(STRVAR & "ScheduleCG")
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGain")
        ' All single-value short-term figures come from column 4 of sprSTCG; only the equity
        ' section walks further columns. Rows 5 and 13 are not read, so inserting rows in that
        ' grid would shift every index used below.
        Dim colSTCG1 As Integer = 4
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        ' Val turns the cell value into a number, and empty or non-numeric text gives 0. A blank
        ' cell is therefore written as 0, not omitted.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, colSTCG1).Value))
        ' This deduction block appears in several sections with the same four tags. Each time it
        ' reads four consecutive rows, ending with the total row.
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, colSTCG1).Value))
        ' The exemption wrapper is written even when the side grid has no rows. Its grand total is
        ' read from a main-sheet cell and is not the sum of the detail rows written inside it.
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprSTCG1_Sheet1.NonEmptyRowCount <> 0 Then
            ' Rows 0 through NonEmptyRowCount minus 1 of sprSTCG1 are visited in order.
            For ROW_COUNT = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                ' A row whose amount cell shows no text is skipped, so a section code without an
                ' amount produces no detail element. Example: with NonEmptyRowCount 3 and row 1's
                ' amount blank, only rows 0 and 2 are written.
                If sprSTCG1_Sheet1.Cells(ROW_COUNT, 1).Text <> "" Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", sprSTCG1_Sheet1.Cells(ROW_COUNT, 0).Text)
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(ROW_COUNT, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next
        End If
        ' Row 11 holds the grand total. It is written as the last child of the wrapper, after the
        ' details.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, colSTCG1).Value))
        textWriter.WriteEndElement()
        ' This is written after the wrapper closes, so it sits directly inside SaleofLandBuild;
        ' the end call that follows closes that section.
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, colSTCG1).Value))
        textWriter.WriteEndElement()

        ' The slump-sale section reads rows 14 to 16 of the same column. It has no deduction or
        ' exemption children.
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInStcg")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, colSTCG1).Value))
        textWriter.WriteEndElement()


        ' One EquityMFonSTT element is written for each column from 4 to the last column. Only the
        ' final column is dropped when its row-17 label is empty; an empty label in any earlier
        ' column still produces an element, coded 1A. Example: with ColumnCount 7, columns 4, 5
        ' and 6 are visited, and column 6 is skipped only if its label is blank.
        For COLUMN_COUNT = colSTCG1 To sprSTCG_Sheet1.ColumnCount - 1
            If COLUMN_COUNT = sprSTCG_Sheet1.ColumnCount - 1 Then
                If sprSTCG_Sheet1.Cells(17, COLUMN_COUNT).Text = "" Then Exit For
            End If
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")

            ' This is an exact text match on the label. Any other text, including a blank or a
            ' label that differs only in spacing, maps to 1A.
            If sprSTCG_Sheet1.Cells(17, COLUMN_COUNT).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)" Then
                textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
            Else
                textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
            End If

            ' Each column's details come from row 18 and rows 20 to 26; row 19 is not read.
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, COLUMN_COUNT).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, COLUMN_COUNT).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, COLUMN_COUNT).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, COLUMN_COUNT).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, COLUMN_COUNT).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, COLUMN_COUNT).Value))
            textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, COLUMN_COUNT).Value))
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, COLUMN_COUNT).Value))
            ' The first end call closes the details element and the second closes EquityMFonSTT.
            ' Both are needed on every pass, or the next column's element would nest inside the
            ' previous one.
            textWriter.WriteEndElement()

            textWriter.WriteEndElement()
        Next


        ' Rows 29 and 30 are written as two plain amounts with no nested blocks.
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(29, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(30, colSTCG1).Value))
        textWriter.WriteEndElement()

        ' This section reads rows 32 to 40 of column 4, including a loss figure that the land
        ' section does not carry.
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(32, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(34, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(35, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(36, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(37, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(38, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(39, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(40, colSTCG1).Value))
        textWriter.WriteEndElement()

        ' This section reads rows 42 to 52 of column 4, and its exemption details come from
        ' sprSTCG2 rather than sprSTCG1.
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(42, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(44, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(45, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(46, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(47, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(48, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(49, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "DeemedSTCGDeprAsset", Val(sprSTCG_Sheet1.Cells(50, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' These are the same skip rules as the land section: rows run from 0 to NonEmptyRowCount
        ' minus 1, and a row with a blank amount is left out.
        If sprSTCG2_Sheet1.NonEmptyRowCount <> 0 Then
            For ROW_COUNT = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                If sprSTCG2_Sheet1.Cells(ROW_COUNT, 1).Text <> "" Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", sprSTCG2_Sheet1.Cells(ROW_COUNT, 0).Text)

                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(ROW_COUNT, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next
        End If
        ' Row 51 supplies the grand total, again read directly rather than summed from the
        ' details.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(51, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(52, colSTCG1).Value))
        ' Closes SaleOnOtherAssets; the exemption wrapper was closed just above.
        textWriter.WriteEndElement()

        ' Row 53 text maps to Y or N, and anything else, including a blank cell, writes X. Only
        ' the exact texts Yes and No match here, whereas the long-term flag also accepts NO.
        Select Case sprSTCG_Sheet1.Cells(53, colSTCG1).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select

        ' The carried-forward detail is emitted only when the flag is Yes and sprSTCG3 has rows. A
        ' Yes with an empty grid writes the flag but no UnutilizedCg element.
        If sprSTCG_Sheet1.Cells(53, colSTCG1).Text = "Yes" Then
            If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For ROW_COUNT = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(ROW_COUNT, 0).Text))
                    textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(ROW_COUNT, 1).Text))
                    ' Keeps the first four characters, so text 2016-17 becomes 2016. Shorter text
                    ' is kept whole.
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG3_Sheet1.Cells(ROW_COUNT, 2).Text, 4))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(ROW_COUNT, 3).Value))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(ROW_COUNT, 4).Value))
                    textWriter.WriteEndElement()
                Next
                textWriter.WriteEndElement()
            End If
        End If
        ' Rows 55 and 56 are read; row 54 is not.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(55, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(56, colSTCG1).Value))
        ' Running total of the treaty amounts, reset here so that it reflects only the rows
        ' written below. It feeds TotalAmtTaxUsDTAAStcg.
        Dim dblAMOUNT_TAXABLE_STCG As Double
        dblAMOUNT_TAXABLE_STCG = 0
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For ROW_COUNT = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprSTCG4_Sheet1.Cells(ROW_COUNT, 0).Text))
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG4_Sheet1.Cells(ROW_COUNT, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(ROW_COUNT, 2).Text))
                ' Only the first character is sent, so Yes becomes Y and No becomes N. An empty
                ' cell gives an empty element.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprSTCG4_Sheet1.Cells(ROW_COUNT, 3).Text, 1))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(ROW_COUNT, 4).Text))
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprSTCG4_Sheet1.Cells(ROW_COUNT, 5).Value))
                ' The sum uses the same Val result as the element written just above, so the
                ' details and the total agree.
                dblAMOUNT_TAXABLE_STCG = dblAMOUNT_TAXABLE_STCG + Val(sprSTCG4_Sheet1.Cells(ROW_COUNT, 5).Value)
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' This is written even when no treaty rows exist, and is then 0. Math.Round with no mode
        ' rounds halves to even: 1000.4 plus 250.3 gives 1250.7, written as 1251, while a sum of
        ' 1250.5 is written as 1250.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Math.Round(dblAMOUNT_TAXABLE_STCG, 0))

        ' Row 58 supplies the short-term total, and row 57 is not read. The end call that follows
        ' closes ShortTermCapGain.
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(58, colSTCG1).Value))
        textWriter.WriteEndElement()

        ' The long-term section mirrors the short-term layout but reads sprLTCG. colSTCG1 is set
        ' to 4 again and reused as that grid's column. Exemption and carry-forward details come
        ' from sprDeduct1, sprDeduct2, sprDeduct7 and sprDeduct8.
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain")
        colSTCG1 = 4
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            For ROW_COUNT = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                ' The same blank-amount skip applies here, but the section code is trimmed, unlike
                ' the short-term land details.
                If sprDeduct1_Sheet1.Cells(ROW_COUNT, 1).Text <> "" Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(ROW_COUNT, 0).Text))
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(ROW_COUNT, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next
        End If
        ' Row 11 of sprLTCG supplies the grand total for the land exemptions.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, colSTCG1).Value))
        textWriter.WriteEndElement()

        ' The slump-sale, bond and proviso sections carry only an exemption grand total inside the
        ' wrapper, with no detail rows.
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInLtcg")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, colSTCG1).Value))
        textWriter.WriteEndElement()

        ' Bonds and debentures read rows 20 to 28; row 21 is not read.
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, colSTCG1).Value))
        textWriter.WriteEndElement()
        ' The section code is the fixed text 22 and is not read from the grid. Rows 30 to 38 feed
        ' the details, and two end calls follow them: the first closes the details element and the
        ' second closes Proviso112Applicable.
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
        textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' Rows 40 to 42 are read; this section has a plain amount and a grand total but no
        ' deduction block.
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(40, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(41, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(42, colSTCG1).Value))
        textWriter.WriteEndElement()

        ' The block is written only when column 4 has a section code and a positive consideration.
        ' If column 4 is blank but a later column is filled, the whole block is skipped. When it
        ' is written, each column from 4 onward must pass the same two tests to get a details
        ' element.
        If sprLTCG_Sheet1.Cells(43, colSTCG1).Text <> "" And Val(sprLTCG_Sheet1.Cells(44, colSTCG1).Value) > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
            For COLUMN_COUNT = colSTCG1 To sprLTCG_Sheet1.ColumnCount - 1
                If sprLTCG_Sheet1.Cells(43, COLUMN_COUNT).Text <> "" And Val(sprLTCG_Sheet1.Cells(44, COLUMN_COUNT).Value) > 0 Then
                    textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
                    ' Each column's details come from rows 43, 44 and 46 to 52; row 45 is not
                    ' read.
                    textWriter.WriteElementString(STRVAR & "SectionCode", Trim(sprLTCG_Sheet1.Cells(43, COLUMN_COUNT).Text))
                    textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(44, COLUMN_COUNT).Value))
                    textWriter.WriteStartElement(STRVAR & "DeductSec48")
                    textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(46, COLUMN_COUNT).Value))
                    textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(47, COLUMN_COUNT).Value))
                    textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(48, COLUMN_COUNT).Value))
                    textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(49, COLUMN_COUNT).Value))
                    textWriter.WriteEndElement()
                    textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(50, COLUMN_COUNT).Value))
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                    textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(51, COLUMN_COUNT).Value))
                    textWriter.WriteEndElement()
                    textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(52, COLUMN_COUNT).Value))
                    textWriter.WriteEndElement()
                End If
            Next
            ' Closes NRIOnSec112and115. This end call sits inside the If so that it pairs only
            ' with the start that was actually written.
            textWriter.WriteEndElement()
        End If

        ' Rows 55 to 63 are read, and the exemption details come from sprDeduct2.
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(55, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(57, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(58, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(59, colSTCG1).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(60, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(61, colSTCG1).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            For ROW_COUNT = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                If sprDeduct2_Sheet1.Cells(ROW_COUNT, 1).Text <> "" Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(ROW_COUNT, 0).Text))
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(ROW_COUNT, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(62, colSTCG1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(63, colSTCG1).Value))
        textWriter.WriteEndElement()
        ' Row 64 is the flag. Both NO and No map to N, and any other text or a blank maps to X.
        Select Case sprLTCG_Sheet1.Cells(64, colSTCG1).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select
        ' The same gating as the short-term carry-forward applies, with details drawn from
        ' sprDeduct7.
        If sprLTCG_Sheet1.Cells(64, colSTCG1).Text = "Yes" Then
            If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For ROW_COUNT = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct7_Sheet1.Cells(ROW_COUNT, 0).Text))
                    textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprDeduct7_Sheet1.Cells(ROW_COUNT, 1).Text))
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct7_Sheet1.Cells(ROW_COUNT, 2).Text, 4))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct7_Sheet1.Cells(ROW_COUNT, 3).Value))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct7_Sheet1.Cells(ROW_COUNT, 4).Value))
                    textWriter.WriteEndElement()
                Next
                textWriter.WriteEndElement()
            End If
        End If
        ' Rows 66 and 67 are read; row 65 is not.
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(66, colSTCG1).Value))

        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(67, colSTCG1).Value))
        ' This uses the same treaty layout as the short-term section, with three differences:
        ' COLUMN_COUNT serves as the row index, text fields are not trimmed, and no sum is kept.
        ' The long-term total is read from row 68 instead.
        If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For COLUMN_COUNT = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct8_Sheet1.Cells(COLUMN_COUNT, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct8_Sheet1.Cells(COLUMN_COUNT, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct8_Sheet1.Cells(COLUMN_COUNT, 2).Text)
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprDeduct8_Sheet1.Cells(COLUMN_COUNT, 3).Text, 1))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct8_Sheet1.Cells(COLUMN_COUNT, 4).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprDeduct8_Sheet1.Cells(COLUMN_COUNT, 5).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(68, colSTCG1).Value))

        ' Row 69 supplies the long-term total, and the end call that follows closes
        ' LongTermCapGain.
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(69, colSTCG1).Value))
        textWriter.WriteEndElement()

        ' The chargeable total comes from txtTotalCG. Val reads only the leading number, so text
        ' with a thousands separator such as 1,200 would be written as 1.
        textWriter.WriteElementString(STRVAR & "IncChargeableHeadCapGain", Val(txtTotalCG.Text))
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then
            ' Each row of sprCGDeduct becomes one claim, using columns 0 to 4. Unlike the
            ' exemption loops, no row is skipped for blank cells.
            For ROW_COUNT = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtls")
                textWriter.WriteElementString(STRVAR & "DeductedSecCode", sprCGDeduct_Sheet1.Cells(ROW_COUNT, 0).Text)
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(ROW_COUNT, 1).Value))
                textWriter.WriteElementString(STRVAR & "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(ROW_COUNT, 2).Value))

                ' IsDate and CDate parse with the current culture's date settings, and the output
                ' is always yyyy-MM-dd: a cell read as 5 March 2017 becomes 2017-03-05. Text that
                ' is not a date writes an empty element rather than omitting it.
                If IsDate(sprCGDeduct_Sheet1.Cells(ROW_COUNT, 3).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", CDate(sprCGDeduct_Sheet1.Cells(ROW_COUNT, 3).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", "")
                End If

                ' A positive amount is written as a number. Zero, negative or non-numeric entries
                ' pass the cell's text through unchanged, so a blank cell gives an empty element.
                If Val(sprCGDeduct_Sheet1.Cells(ROW_COUNT, 4).Value) > 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(ROW_COUNT, 4).Value))
                Else
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", sprCGDeduct_Sheet1.Cells(ROW_COUNT, 4).Text)
                End If
                textWriter.WriteEndElement()
            Next
        End If
        ' The claimed total comes from a text box and is not summed from the rows above.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' DeductPAN is optional; the element is left out entirely when the box is empty.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "DeductPAN", Trim(txtDeductPAN.Text))
        End If
        textWriter.WriteEndElement()
        ' Current-year loss set-off reads an 8-row grid. Row 0 holds losses available, rows 1 to 5
        ' one gain category each, row 6 the total set off and row 7 the loss remaining. By their
        ' tags, columns 3 to 7 are the 15%, 30% and applicable-rate short-term losses and the 10%
        ' and 20% long-term losses; column 2 is current-year income and column 8 the gain left
        ' after set-off.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        ' Each gain row omits the loss column of its own category, and the short-term rows also
        ' omit both long-term loss columns.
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
        ' The long-term rows take all three short-term loss columns but only the loss column of
        ' the other long-term rate.
        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", (Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value)))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", (Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value)))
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
        ' The total and remaining rows carry the loss columns only, with no income or gain values.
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
        ' Closes CurrYrLosses, opened above the loss-to-set-off row.
        textWriter.WriteEndElement()
        ' The accrual breakdown reads sprSetOffCY. Rows 0 to 4 are the five rate categories in the
        ' order written, and columns 1 to 5 are the five date ranges named by the tags; column 0
        ' is not read.
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        ' Each category writes the same five range tags, and each is wrapped in its own DateRange
        ' element, closed before the category element.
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

        textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' These last two end calls close AccruOrRecOfCG and then the outer ScheduleCG element
        ' opened at the start.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
' Both the normal exit and the error handler's resume point.
L6:
        Exit Sub
L7:
        ' Logs the error with the form and method name, then reports it. Resume L6 returns from
        ' the sub instead of continuing after the failed line, so the rest of the schedule is not
        ' written.
        ClsError.LogError("frmITR616 - GenerateScheduleCGFor6")
        Call ClsError.ReportErrors()
        Resume L6
    End Sub

End Class
