' Serialises the capital-gains part of the form into XML by reading fixed cells of several
' spreadsheet grids and pushing them through one XmlTextWriter in a strict nested order.
' Short-term gains come first, from sprSTCG_Sheet1 and its companion grids. Long-term gains
' follow, from sprLTCG_Sheet1 and the sprDeduct grids. After them come the total, the deductions
' claimed, current-year loss set-off, and the accrual of gains by date band. Every start element
' is paired with a later end element on the same writer, so the order of calls decides the nesting
' of the output. Grid values go through Val, so blank or non-numeric cells become 0 rather than
' raising.
Imports System.Xml
Partial Public Class frmITR317
    Inherits Form

    ''' <summary>
    ''' Writes the whole ScheduleCGFor23 element at the writer's current position, opening it here
    ''' and closing it at the very end. The caller must already have an open writer and a parent
    ''' element. STRVAR is prepended to every element name, so whatever prefix the caller passes
    ''' applies uniformly to the whole subtree. The writer is only written to, never reassigned.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)

        ' i walks the rows of the detail grids and j walks the data columns of the main STCG and
        ' LTCG sheets. Both are reused across sections, and each loop resets them at its start.
        Dim i, j As Integer
        ' Set when an unutilised-gain row carries section 54B. Those rows are held back from
        ' UnutilizedCg and written in a second pass under UnutilizedCgConst. The flag is reset
        ' before the STCG block and again before the LTCG block.
        Dim IsNRIPresent As Boolean

        '--------------------------------------------------------------------
        '------------------- SCHEDULE CG-For 2023 ---------------------------
        '--------------------------------------------------------------------

        textWriter.WriteStartElement(STRVAR & "ScheduleCGFor23")

        '----------------------------------------------------------------------
        '----------- STCG ----------------------------
        '----------------------------------------------------------------------

        textWriter.WriteStartElement(STRVAR & "ShortTermCapGainFor23")

        '------- CASE I: SALE OF LAND,BLDG OR BOTH----------------
        Dim Col As Integer = 4
        ' Col is the single data column of the main sheets, and rows 2 to 12 hold the
        ' land/building case. The rows skipped in the sequence, such as row 5 here, are not read
        ' by this method.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        ' Val returns a Double from the leading numeric part of the cell, so an empty cell writes
        ' 0. WriteElementString needs text, so the number is converted implicitly; a cell holding
        ' 1500 becomes the element text 1500.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, Col).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, Col).Value))

        ' The full consideration for the 50C case sits between the plain valuation and the
        ' deduction block. Element order follows call order, so this line must stay before
        ' DeductSec48.
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, Col).Value))
        ' DeductSec48 is a nested element holding the four cost components from rows 6 to 9. It
        ' has to be closed before BalanceCG is written, or BalanceCG would land inside it.
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, Col).Value))
        textWriter.WriteEndElement() '------ DeduSec48 ----------------------
        ' BalanceCG and the later totals are copied from the sheet as they stand. No arithmetic is
        ' done here, so the sheet must already hold consistent results.
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, Col).Value))

        '-----------------ExemptionUnderSecions --------------------
        'selling residential house and buying new one
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        ' Each non-empty row of the exemption grid becomes one ExemptionOrDednUs54Dtls, with
        ' column 0 as the section code and column 1 as the amount. Rows are read from 0 to
        ' NonEmptyRowCount-1, so entries are expected to start at the top with no blank rows in
        ' between. With an empty grid the wrapper element still gets written, holding only the
        ' grand total.
        If sprSTCG1_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                ' The section code is trimmed text, while the amount uses Val on the cell value. A
                ' code cell containing spaces around the text is therefore emitted without them.
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprSTCG1_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54

            Next
        End If

        ' The grand total comes from the main sheet's row 11, not from adding up the detail rows
        ' just written. If the grid and the sheet disagree, both values are emitted unchanged.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, Col).Value))
        textWriter.WriteEndElement() 'Ext54 which has to be reduced
        ' This closes ExemptionOrDednUs54 and then writes the net gain for the land/building case.
        ' The end call just above must come first so that CapgainonAssets is a sibling of the
        ' exemption block.
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, Col).Value))
        textWriter.WriteEndElement() 'SaleofLAndBuilding1

        '-------------- SALE OF SLUMP SALE
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInStcg")
        ' The slump sale case uses rows 14 to 16 and has no deduction or exemption sub-blocks.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, Col).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, Col).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, Col).Value))
        textWriter.WriteEndElement() 'SlumpSale


        ' Col is 4 at this point, so the loop covers only column 4 and writes exactly one
        ' EquityMFonSTT element. j rather than Col indexes the rows inside, so widening the upper
        ' bound would emit one element per extra column.
        For j = Col To 4
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")

            ' Row 17 holds a description whose leading text picks the section code. For example,
            ' "111A ..." maps to 1A and "115AD ..." maps to 5AD1biip. Any other non-blank text
            ' also maps to 1A. A blank cell writes no MFSectionCode element at all.
            If Trim(sprSTCG_Sheet1.Cells(17, j).Text) <> "" Then
                If Trim(sprSTCG_Sheet1.Cells(17, j).Text).StartsWith("111A") = True Then
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
                ElseIf Trim(sprSTCG_Sheet1.Cells(17, j).Text).StartsWith("115AD") = True Then
                    ' StartsWith is tested on the trimmed text, so leading spaces in the cell do
                    ' not stop a match.
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
                Else
                    ' Non-blank descriptions matching neither prefix fall back to the same code as
                    ' the 111A case.
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
                End If
            End If

            ' The details element nests inside EquityMFonSTT and uses rows 18 to 26 of column j.
            ' The two end calls at the bottom of the loop close the details first and then the
            ' outer element.
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, j).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, j).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, j).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, j).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, j).Value))
            textWriter.WriteEndElement() 'DeducSec48
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, j).Value))
            ' The row 25 loss amount is written between BalanceCG and the final gain, in the same
            ' position as in the other STCG cases below.
            textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, j).Value))
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, j).Value))
            textWriter.WriteEndElement() 'EquityMFonSTTDtls
            textWriter.WriteEndElement() 'EquityMFonSTTt

        Next
        '======================= 115AD STCG ================================================
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")

        ' These two figures come from rows 29 and 30 and are written as flat children of
        ' NRITransacSec48Dtl, with no per-item detail.
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(29, Col).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(30, Col).Value))

        textWriter.WriteEndElement()

        ' ----------------115AD/SHORT TERM -  = FOREIGN EXCHANGE ASSETS -----------------------------
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        ' This foreign-exchange-asset case uses rows 32 to 40 with the same layout as the equity
        ' case: consideration, DeductSec48, balance, loss and gain.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(32, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(34, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(35, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(36, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(37, Col).Value))
        textWriter.WriteEndElement() 'DeducSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(38, Col).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(39, Col).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(40, Col).Value))
        textWriter.WriteEndElement() 'NRISecur115AD

        '--------------- CASE 4: SALE OF OTHER ASSETS----------------
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        ' The other-assets case uses rows 42 to 52. It differs from the earlier cases by adding a
        ' deemed gain field and its own exemption grid, sprSTCG2.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(42, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(44, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(45, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(46, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(47, Col).Value))
        textWriter.WriteEndElement() 'DeducSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(48, Col).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(49, Col).Value))
        ' DeemedStcgOnAssets sits before the exemption block inside SaleOnOtherAssets. Moving it
        ' below the end call at the close of this case would move it out of this element.
        textWriter.WriteElementString(STRVAR & "DeemedStcgOnAssets", Val(sprSTCG_Sheet1.Cells(50, Col).Value))
        '-----------------ExemptionUnderSecions --------------------
        ' ------SECTIONAL DEDUCTIONS ----------------
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' This loop matches the land/building exemption loop, but it reads sprSTCG2_Sheet1, which
        ' is kept separately so the two cases can list different exemptions.
        If sprSTCG2_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprSTCG2_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54

            Next
        End If

        ' As with the land case, the total is taken from a sheet row (51) and not recomputed from
        ' sprSTCG2.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(51, Col).Value))
        textWriter.WriteEndElement() 'ExemptionUnderSecions54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(52, Col).Value))
        textWriter.WriteEndElement() 'SaleOnOtherAssets/ STCG OTHER ASSETS

        ' The flag text is taken from row 53 and mapped to a single letter. "Yes" gives Y, "No"
        ' gives N, and any other text, including a blank cell, gives X.
        Dim flag As String = sprSTCG_Sheet1.Cells(53, Col).Text
        Select Case flag
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case Else
                ' The X fallback means a UnutilizedStcgFlag element is always written, even when
                ' the cell was never filled.
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select

        '-------------- Unutilized Cg ---------------------------------

        IsNRIPresent = False
        ' Unutilised-gain details are written only when row 53 reads exactly "Yes". With any other
        ' value the detail grid is ignored, even if it has rows.
        If sprSTCG_Sheet1.Cells(53, Col).Text = "Yes" Then
            ' An empty sprSTCG3 grid writes nothing here, not even the wrapper. When the grid has
            ' rows but all of them are 54B, UnutilizedCg is still opened and closed, holding no
            ' children.
            If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For i = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                    ' The first pass writes every row whose section column is not "54B" and only
                    ' notes that a 54B row exists. For example, rows with 54F, 54B and 54 write
                    ' the 54F and 54 rows here, and the 54B row is written in the second pass.
                    If sprSTCG3_Sheet1.Cells(i, 1).Text = "54B" Then
                        IsNRIPresent = True
                    Else

                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(i, 0).Text))
                        textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(i, 1).Text))
                        ' Only the first four characters of the acquisition-year cell are kept. A
                        ' cell reading 2021-22 becomes 2021, and a shorter cell is written as it
                        ' is.
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG3_Sheet1.Cells(i, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(i, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(i, 4).Value))
                        textWriter.WriteEndElement()
                    End If

                Next
                ' UnutilizedCg has to be closed before UnutilizedCgConst is opened, because the
                ' two are siblings.
                textWriter.WriteEndElement() 'UnutilizedCg
                '------------54B ----------------------------------
                If IsNRIPresent Then
                    ' The second pass walks the same grid again and writes only the 54B rows. It
                    ' runs only when the first pass set the flag, so UnutilizedCgConst is never
                    ' empty.
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgConst") 'UnutilizedCgConst
                    For i = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                        If sprSTCG3_Sheet1.Cells(i, 1).Text = "54B" Then
                            textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtlsConst")
                            ' Unlike the first pass, the year-transferred text is written here
                            ' without trimming, and the section is written as the literal 54B.
                            textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprSTCG3_Sheet1.Cells(i, 0).Text)
                            textWriter.WriteElementString(STRVAR & "SectionClmd", "54B")
                            textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG3_Sheet1.Cells(i, 2).Text, 4))
                            textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(i, 3).Value))
                            textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(i, 4).Value))
                            textWriter.WriteEndElement()

                        End If
                    Next
                    textWriter.WriteEndElement() 'UnutilizedCgConst
                End If


            End If
        End If
        '--------------------------------------------------------------
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(55, Col).Value))
        ' The two deemed-gain amounts come from rows 55 and 56 and are written whatever the
        ' unutilised flag says.
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(56, Col).Value))
        '--NRI DTAA ====
        Dim CGDta As Double
        ' CGDta gathers the DTAA amounts while they are written, so that the total below matches
        ' the detail rows. It stays 0 when the grid is empty.
        CGDta = 0
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For i = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprSTCG4_Sheet1.Cells(i, 0).Text))
                ' The country code is written untrimmed, while the name, article and item number
                ' are trimmed.
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG4_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(i, 2).Text))
                ' Only the first character of the certificate column is kept. For example, "Yes"
                ' becomes Y and "No" becomes N.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprSTCG4_Sheet1.Cells(i, 3).Text, 1))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(i, 4).Text))
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprSTCG4_Sheet1.Cells(i, 5).Value))
                ' Val is applied twice to the same cell, once for the element and once for the
                ' sum, so the element and the running total use the same parsed number.
                CGDta = CGDta + Val(sprSTCG4_Sheet1.Cells(i, 5).Value)
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement() 'NRICgDTAA
        End If

        ' The STCG DTAA total is the rounded sum of the rows above, not a sheet cell. Amounts of
        ' 1000.4 and 250.3 add up to 1250.7, which is written as 1251. Math.Round rounds a
        ' midpoint to the even neighbour, so 2.5 becomes 2.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Math.Round(CGDta, 0))
        '------ 54 -----------------------------------------
        'NRI
        textWriter.WriteStartElement(STRVAR & "AmtDeemedCGSec54Dtls")

        ' This block always writes a fixed grand total of "0", with no detail rows and no grid
        ' read.
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", "0")
        textWriter.WriteEndElement() 'ExemptionUnderSecions54

        textWriter.WriteEndElement() 'AmtDeemedCGSec54Dtls


        ' TotalSTCG comes from row 58 and closes the short-term list of fields, just before
        ' ShortTermCapGainFor23 ends.
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(58, Col).Value))

        ' Closing the short-term element here makes LongTermCapGain23 its sibling under
        ' ScheduleCGFor23.
        textWriter.WriteEndElement() 'Short Term Captial Gain End
        '----------------------------------------------------------------------
        '----------- LTCG ---------------------------
        '----------------------------------------------------------------------

        textWriter.WriteStartElement(STRVAR & "LongTermCapGain23")

        '------- CASE I: SALE OF LAND,BLDG OR BOTH----------------
        Col = 4
        ' The LTCG land/building case mirrors the STCG one row for row (2 to 12), but reads
        ' sprLTCG_Sheet1 and takes its exemptions from sprDeduct1.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, Col).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, Col).Value))

        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, Col).Value))
        textWriter.WriteEndElement() '------ DeduSec48 ----------------------
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, Col).Value))

        '-----------------ExemptionUnderSecions --------------------
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        ' This reads the same two columns as the STCG exemption grids: section code in column 0
        ' and amount in column 1, for rows 0 to NonEmptyRowCount-1.
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54
            Next
        End If

        ' The grand total is again copied from the sheet (row 11) rather than summed from
        ' sprDeduct1.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, Col).Value))
        textWriter.WriteEndElement() 'Ext54 which has to be reduced
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, Col).Value))
        textWriter.WriteEndElement() 'SaleofLAndBuilding1

        '-----------------------------------------------------------------------
        '-------------- SALE OF SLUMP SALE
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInLtcg")
        ' The LTCG slump sale differs from the STCG one by writing a balance and an exemption
        ' block (sprDeduct2) before the gain.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, Col).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, Col).Value))
        ' SlumpBalance is the pre-exemption figure from row 16. The post-exemption gain comes from
        ' row 18 after the block closes.
        textWriter.WriteElementString(STRVAR & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, Col).Value))

        '-----------------ExemptionUnderSecions --------------------
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        ' The exemptions for the slump sale come only from sprDeduct2, so entries typed into
        ' another deduction grid do not appear here.
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54
            Next
        End If

        ' Row 17 supplies this total, so the slump-sale rows run 14 to 18 in all.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, Col).Value))
        textWriter.WriteEndElement() 'ExemptionUnderSecions54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, Col).Value))
        textWriter.WriteEndElement() 'SlumpSaLE1
        '------------------------------------------------------------------------------
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        ' The bonds and debentures case uses rows 20 to 28, with its exemption rows in sprDeduct6.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, Col).Value))
        textWriter.WriteEndElement() 'DeducSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, Col).Value))
        '-----------------ExemptionUnderSecions --------------------
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        ' The numbering of the deduction grids follows the order of the sections rather than a
        ' running sequence, so each case's grid must be matched by name when editing.
        If sprDeduct6_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprDeduct6_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct6_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct6_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54
            Next
        End If


        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, Col).Value))
        textWriter.WriteEndElement() 'ExemptionUnderSecions54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, Col).Value))
        textWriter.WriteEndElement() 'SaleofBonsDebntr

        '--------------------------------------------------------------------------------

        For j = Col To sprLTCG_Sheet1.ColumnCount - 1
            ' The loop covers column 4 to the last column of the sheet. It stops early only when
            ' the last column's row 29 is blank. With ColumnCount 6, columns 4 and 5 are visited,
            ' and column 5 is skipped when blank. A blank middle column is still written with an
            ' empty section code.
            If j = sprLTCG_Sheet1.ColumnCount - 1 And sprLTCG_Sheet1.Cells(29, j).Text = "" Then
                Exit For
            End If
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")

            ' Row 29 text chooses the Proviso112 section code. Text starting "Listed Securities"
            ' gives 22, text starting "GDR" gives 5ACA1b, and anything else, including a blank
            ' cell, writes an empty code.
            If sprLTCG_Sheet1.Cells(29, j).Text <> "" Then
                If sprLTCG_Sheet1.Cells(29, j).Text.StartsWith("Listed Securities") = True Then
                    textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
                ElseIf sprLTCG_Sheet1.Cells(29, j).Text.StartsWith("GDR") = True Then
                    textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b")
                Else
                    textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "")
                End If
            Else
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "")
            End If

            textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, j).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, j).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, j).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, j).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, j).Value))
            textWriter.WriteEndElement() 'DeducSec48
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, j).Value))

            '-----------------ExemptionUnderSecions --------------------
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

            ' Only columns 4 and 5 have their own exemption grids, sprDeduct31 and sprDeduct32.
            ' Any further column gets an exemption block holding just the grand total.
            Select Case j
                Case 4
                    If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                        For i = 0 To sprDeduct31_Sheet1.NonEmptyRowCount - 1
                            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct31_Sheet1.Cells(i, 0).Text))
                            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct31_Sheet1.Cells(i, 1).Value))
                            textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54


                        Next
                    End If

                Case 5
                    If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
                        For i = 0 To sprDeduct32_Sheet1.NonEmptyRowCount - 1
                            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct32_Sheet1.Cells(i, 0).Text))
                            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct32_Sheet1.Cells(i, 1).Value))
                            textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54

                        Next
                    End If

            End Select
            ' The per-column total comes from row 37 of the same column j, so each column's block
            ' carries its own figure.
            textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, j).Value))

            textWriter.WriteEndElement() 'DeducSec54
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, j).Value))
            textWriter.WriteEndElement() 'Proviso112Applicabledtls
            textWriter.WriteEndElement() 'Proviso112Applicable
        Next

        'ProvisoForNRI Start
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        ' The NRI proviso block takes its figures from rows 41 to 43 of column 4, with its
        ' exemption rows in sprDeduct4. It is written every time, even when all values are 0.
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(41, Col).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        '---UnderSection--

        If sprDeduct4_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprDeduct4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct4_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct4_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54
            Next
        End If


        ' Unlike most cases, this block ends with BalanceCG from row 43 after the exemptions, and
        ' has no CapgainonAssets.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(42, Col).Value))
        textWriter.WriteEndElement() 'ExemptionUnderSecions54
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(43, Col).Value))
        textWriter.WriteEndElement() 'NRIProvisoSec48
        'ProvisoForNRI Ends

        'NRI PROVISO SECTION 112/115
        If sprLTCG_Sheet1.Cells(44, Col).Text <> "" Then
            ' The whole NRIOnSec112and115 element is written only when column 4 of row 44 holds
            ' text. When that cell is blank, none of its columns are emitted.
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
            ' Unlike the Proviso112 loop, this one has no early exit. Every column from 4 to the
            ' last gets a details element, and a column whose row 44 is blank writes an empty
            ' SectionCode.
            For j = Col To sprLTCG_Sheet1.ColumnCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
                textWriter.WriteElementString(STRVAR & "SectionCode", Trim(sprLTCG_Sheet1.Cells(44, j).Text))
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(45, j).Value))
                textWriter.WriteStartElement(STRVAR & "DeductSec48")
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(47, j).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(48, j).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(49, j).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(50, j).Value))
                textWriter.WriteEndElement() 'DeducSec48
                textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(51, j).Value))
                '------------ Exemptin Under Sections
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                ' As in the Proviso112 loop, only columns 4 and 5 have detail grids, here
                ' sprDeduct51 and sprDeduct52.
                Select Case j
                    Case 4
                        If sprDeduct51_Sheet1.NonEmptyRowCount <> 0 Then
                            For i = 0 To sprDeduct51_Sheet1.NonEmptyRowCount - 1
                                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct51_Sheet1.Cells(i, 0).Text))
                                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct51_Sheet1.Cells(i, 1).Value))
                                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54

                            Next

                        End If

                    Case 5
                        If sprDeduct52_Sheet1.NonEmptyRowCount <> 0 Then
                            For i = 0 To sprDeduct52_Sheet1.NonEmptyRowCount - 1
                                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct52_Sheet1.Cells(i, 0).Text))
                                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct52_Sheet1.Cells(i, 1).Value))
                                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54

                            Next

                        End If
                End Select
                ' Row 54 of column j supplies that column's exemption total. Rows 52 and 53 are
                ' not read in this block.
                textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(54, j).Value))


                textWriter.WriteEndElement() 'ExemptionUnderSecions54
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(55, j).Value))
                textWriter.WriteEndElement() 'NRIOnSec112and115Dtls
            Next
            textWriter.WriteEndElement() 'NRIOnSec112and115

        End If


        ' The foreign-asset figures come from rows 56 to 61 of column 4 as three consideration,
        ' deduction and balance triples, written without any nesting.
        textWriter.WriteStartElement(STRVAR & "NRISaleofForeignAsset")

        textWriter.WriteElementString(STRVAR & "SaleonSpecAsset", Val(sprLTCG_Sheet1.Cells(56, Col).Value))

        textWriter.WriteElementString(STRVAR & "DednSpecAssetus115", Val(sprLTCG_Sheet1.Cells(57, Col).Value))

        textWriter.WriteElementString(STRVAR & "BalonSpeciAsset", Val(sprLTCG_Sheet1.Cells(58, Col).Value))

        textWriter.WriteElementString(STRVAR & "SaleOtherSpecAsset", Val(sprLTCG_Sheet1.Cells(59, Col).Value))

        textWriter.WriteElementString(STRVAR & "DednOtherSpecAssetus115", Val(sprLTCG_Sheet1.Cells(60, Col).Value))

        textWriter.WriteElementString(STRVAR & "BalOtherthanSpecAsset", Val(sprLTCG_Sheet1.Cells(61, Col).Value))

        textWriter.WriteEndElement() 'NRISaleforeignAsset

        '--------------- CASE 4: SALE OF OTHER ASSETS----------------
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        ' The LTCG other-assets case uses rows 63 to 71 and sprDeduct7. Unlike its STCG
        ' counterpart, it has no loss or deemed-gain field before the exemptions.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(63, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(65, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(66, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(67, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(68, Col).Value))
        textWriter.WriteEndElement() 'DeducSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(69, Col).Value))
        '-----------------ExemptionUnderSecions --------------------
        ' ------SECTIONAL DEDUCTIONS ----------------
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' This follows the same row convention as the other exemption grids: rows 0 to
        ' NonEmptyRowCount-1, code in column 0 and amount in column 1.
        If sprDeduct7_Sheet1.NonEmptyRowCount <> 0 Then
            For i = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct7_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct7_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement() 'Wnding ExemptionOrDecudt54

            Next
        End If

        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(70, Col).Value))
        textWriter.WriteEndElement() 'ExemptionUnderSecions54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(71, Col).Value))
        textWriter.WriteEndElement() 'SaleofAssetNA/ LTCG OTHER ASSETS

        ' Row 72 holds the long-term unutilised flag, read the same way as the short-term one in
        ' row 53.
        Dim flagNew As String = sprLTCG_Sheet1.Cells(72, Col).Text

        Select Case flagNew
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            ' The LTCG mapping also accepts the upper-case "NO" as N, which the STCG mapping does
            ' not. Other text still gives X.
            Case "No", "NO"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select

        'For NOn Nri Unutilised Cg set up
        IsNRIPresent = False
        ' Details are written only when row 72 reads exactly "Yes", matching the STCG rule.
        If sprLTCG_Sheet1.Cells(72, Col).Text = "Yes" Then
            If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For i = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                    ' Rows with a blank section column are skipped entirely, so they land in
                    ' neither pass. The STCG first pass has no such check and would write such a
                    ' row.
                    If sprDeduct8_Sheet1.Cells(i, 1).Text <> "" Then
                        If sprDeduct8_Sheet1.Cells(i, 1).Text = "54B" Then
                            IsNRIPresent = True
                        Else
                            textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                            textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct8_Sheet1.Cells(i, 0).Text))
                            textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprDeduct8_Sheet1.Cells(i, 1).Text))
                            textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct8_Sheet1.Cells(i, 2).Text, 4))
                            textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(i, 3).Value))
                            textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(i, 4).Value))
                            textWriter.WriteEndElement()
                        End If
                    End If

                Next

                textWriter.WriteEndElement() 'UnutilizedCg
            End If

            'NRI 
            If IsNRIPresent Then
                ' Here the 54B check sits outside the NonEmptyRowCount test. This is harmless,
                ' because the flag can only have been set inside that test.
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgConst") ' unutilizedCgCOnst
                For i = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1

                    If sprDeduct8_Sheet1.Cells(i, 1).Text = "54B" Then
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtlsConst")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprDeduct8_Sheet1.Cells(i, 0).Text)
                        textWriter.WriteElementString(STRVAR & "SectionClmd", "54B")
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct8_Sheet1.Cells(i, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(i, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(i, 4).Value))
                        textWriter.WriteEndElement()

                    End If
                Next
                textWriter.WriteEndElement() 'UnutilizedCgCOnst
            End If

        End If

        '--------------------------------------------------------------
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(74, Col).Value))
        ' The deemed LTCG amounts come from rows 74 and 75 and are written regardless of the
        ' unutilised flag.
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(75, Col).Value))
        '--NRI DTAA ====
        If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
            ' The LTCG DTAA rows are written with no trimming and without adding anything up. Only
            ' the certificate flag is cut to its first character.
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For i = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct9_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct9_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct9_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprDeduct9_Sheet1.Cells(i, 3).Text, 1))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct9_Sheet1.Cells(i, 4).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprDeduct9_Sheet1.Cells(i, 5).Value))

                textWriter.WriteEndElement() 'NRIDTAADtls
            Next
            textWriter.WriteEndElement() 'NRICgDTAA
        End If

        ' Unlike the STCG total, which is summed from the rows written, the LTCG DTAA total is
        ' copied from row 76 of the sheet.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(76, Col).Value))


        ' TotalLTCG comes from row 77 and is the last child before LongTermCapGain23 closes.
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(77, Col).Value))


        textWriter.WriteEndElement() 'LongTermCapGain23

        '-----------------------------------------------------------------------
        textWriter.WriteElementString(STRVAR & "TotScheduleCGFor23", Val(txtTotalCG.Text))

        '-----------------------------------------------------------------------
        '-------------- CG DEDUCTIONS -------------

        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        ' Each non-empty row of sprCGDeduct becomes one DeducClaimDtls. The rows are read from the
        ' top, as with the other grids, and an empty grid leaves DeducClaimInfo with only its
        ' totals.
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtls")
                textWriter.WriteElementString(STRVAR & "DeductedSecCode", Trim(sprCGDeduct_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(i, 1).Value))
                textWriter.WriteElementString(STRVAR & "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(i, 2).Value))
                ' A date cell that IsDate accepts is turned into a date and reformatted as
                ' year-month-day, so an entered 2022-03-05 in any recognised form comes out as
                ' 2022-03-05. A blank or unrecognised cell writes an empty DateofAcquist element.
                If IsDate(sprCGDeduct_Sheet1.Cells(i, 3).Text) Then
                    ' CDate parses by the current culture rules, so a day/month order that is
                    ' ambiguous is read however the running system interprets it.
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", CDate(sprCGDeduct_Sheet1.Cells(i, 3).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", "")
                End If

                textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement() 'DedcuClaimDtls

            Next
        End If
        ' The total deduction comes from the form's text box rather than from summing column 1 of
        ' the grid.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' DeductPAN is written only when the text box is not empty. Otherwise the element is left
        ' out.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "DeductPAN", Trim(txtDeductPAN.Text))
        End If

        textWriter.WriteEndElement() 'DeducClaimInfo


        '-------------- Current Year LOsses   --------------------
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        ' Rows 0 to 7 of sprCGSetOffLOsses map to fixed categories. Column 2 is current-year
        ' income, columns 3 to 5 the three short-term loss rates, columns 6 and 7 the two
        ' long-term rates, and column 8 the remaining gain.
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        ' Each category element starts with a literal TypeOfCapGain label, so the labels are fixed
        ' by this code and not taken from the grid.
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement() 'InLossSetOff


        ' In each gain row, the column of the row's own rate is left out. This row skips column 3
        ' and the two long-term columns, since only the other short-term loss rates are written
        ' against 15% gains.
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        ' Only the 30% and applicable-rate losses are written against 15% gains.
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement() 'InStcg15Per


        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))

        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement() 'InStcg30Per


        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement() 'InStcgAppRate


        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        ' Against 10% long-term gains, the 20% long-term loss (column 7) is written, but not the
        ' 10% one (column 6).
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement() 'InLtcg10Per


        textWriter.WriteStartElement(STRVAR & "InLtcg20Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        ' This row mirrors the one above. It writes the 10% long-term loss (column 6) and leaves
        ' out column 7.
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement() 'InLtcg20Per

        ' Row 6 carries the totals of losses set off, across columns 3 to 7, without income or
        ' gain.
        textWriter.WriteStartElement(STRVAR & "TotLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteEndElement() 'TotLossSetOff



        ' Row 7 carries the losses left after set-off, in the same five columns as row 6.
        textWriter.WriteStartElement(STRVAR & "LossRemainSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteEndElement() 'LOsseRemaining

        textWriter.WriteEndElement() 'CurrentYear Losses

        '-----------------------------------------------------------------
        ' ----------- ACCRUED OR RECEIVED CG ------------------------------
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")

        'ShortTerm UNDER 15%

        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        ' Each accrual category wraps its five amounts in a DateRange element. The rows of
        ' sprSetOffCY run 0 to 4 in the order written here, and columns 1 to 5 map to the five
        ' date bands. Column 0 is not read.
        textWriter.WriteStartElement(STRVAR & "DateRange")
        ' Rows 0 to 4 correspond to 15%, 30%, applicable-rate, 10% and 20%, so a new category
        ' would need both a row here and a matching element block.
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 5).Value))
        textWriter.WriteEndElement() 'DateRange
        textWriter.WriteEndElement() 'End ShortTerm(Under15%)

        textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 5).Value))
        textWriter.WriteEndElement() 'DateRange
        textWriter.WriteEndElement() 'End ShortTerm(Under30%)

        textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 5).Value))
        textWriter.WriteEndElement() 'DateRange
        textWriter.WriteEndElement() 'End ShortTerm(UnderAPPRATE)

        textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 5).Value))
        textWriter.WriteEndElement() 'DateRange
        textWriter.WriteEndElement() 'End LongTerm(Under10%)

        textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 5).Value))
        textWriter.WriteEndElement() 'DateRange
        textWriter.WriteEndElement() 'End LongTerm(Under20%)


        ' This closes AccruOrRecOfCG. The end call below then closes the ScheduleCGFor23 element
        ' opened at the top.
        textWriter.WriteEndElement() 'AccruORRECIeved
        ' This is the last end call of the method. Removing any earlier end call would shift this
        ' one onto the wrong element and leave the caller's nesting unbalanced.
        textWriter.WriteEndElement() 'ScheduleCGFor23
        '---------------------------------------------------------------------

    End Sub

End Class
