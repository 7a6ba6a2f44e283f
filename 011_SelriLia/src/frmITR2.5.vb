' Writes the short-term capital gains section of an XML return by reading the capital gains grids
' on this form and sending their values to a caller-supplied XmlTextWriter. Every element name is
' built by putting the STRVAR prefix in front of a fixed tag, so the caller chooses the prefix.
' Single values come from column 4 of sprSTCG_Sheet1 at fixed row numbers. Repeating entries come
' from sprSTCG1_Sheet1, which holds carried-forward gains, and sprSTCG2_Sheet1, which holds treaty
' rows. Each start element is matched by an end element, so the writer is left at the nesting
' depth it had on entry and the caller can keep writing siblings.
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub GenerateShortTermCapGainFor23(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        ' Every single-value read uses this column. The loop below runs from IntCol to 4, so it
        ' makes one pass while IntCol is 4 and no pass if IntCol is set higher.
        Dim IntCol As Integer = 4
        textWriter.WriteStartElement(STRVAR + "SaleofLandBuild")
        ' Val turns an empty or non-numeric cell into 0, so these elements are always written,
        ' with 0 as the default. The Double result is converted to text when it is passed to
        ' WriteElementString.
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, IntCol).Value)) '20
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, IntCol).Value))
        ' Closes DeductSec48. The next element, BalanceCG, then becomes a sibling of DeductSec48
        ' inside SaleofLandBuild rather than a child of DeductSec48.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, IntCol).Value))
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, IntCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, IntCol).Value)) 'New 23
        ' Closes SaleofLandBuild, which was opened above. Moving or dropping this line would nest
        ' every later section inside the land and building block.
        textWriter.WriteEndElement()


        For ctr As Integer = IntCol To 4
            ' The equity block is written only when row 13 holds text. A blank row 13 leaves out
            ' EquityMFonSTT completely, and rows 14 to 22 are then ignored.
            If sprSTCG_Sheet1.Cells(13, ctr).Text <> "" Then
                textWriter.WriteStartElement(STRVAR + "EquityMFonSTT")
                ' Only this exact text is mapped to code "5AD1biip". Any other non-empty text,
                ' including a small spelling change of this option, falls through to "1A".
                If sprSTCG_Sheet1.Cells(13, ctr).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)" Then
                    textWriter.WriteElementString(STRVAR + "MFSectionCode", "5AD1biip")
                Else
                    textWriter.WriteElementString(STRVAR + "MFSectionCode", "1A")
                End If
                textWriter.WriteStartElement(STRVAR + "EquityMFonSTTDtls")
                textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, ctr).Value)) '20a
                textWriter.WriteStartElement(STRVAR + "DeductSec48")
                textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprSTCG_Sheet1.Cells(16, ctr).Value))
                textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprSTCG_Sheet1.Cells(17, ctr).Value))
                textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(18, ctr).Value))
                textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprSTCG_Sheet1.Cells(19, ctr).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprSTCG_Sheet1.Cells(20, ctr).Value)) '20c
                textWriter.WriteElementString(STRVAR + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(21, ctr).Value))
                textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(22, ctr).Value)) 'New 22
                ' Closes EquityMFonSTTDtls first and then EquityMFonSTT, in the reverse of the
                ' order they were opened.
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            End If
        Next

        ' Written every time, even when both amounts are 0.
        textWriter.WriteStartElement(STRVAR + "NRITransacSec48Dtl")
        textWriter.WriteElementString(STRVAR + "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(25, IntCol).Value)) 'New 23
        textWriter.WriteElementString(STRVAR + "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(26, IntCol).Value)) 'New 23
        textWriter.WriteEndElement()


        ' Uses the same layout as the land block: consideration, then the DeductSec48 group, then
        ' balance, loss and gain. It reads rows 28 to 36.
        textWriter.WriteStartElement(STRVAR + "NRISecur115AD")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(28, IntCol).Value))
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprSTCG_Sheet1.Cells(30, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprSTCG_Sheet1.Cells(31, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(32, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprSTCG_Sheet1.Cells(33, IntCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprSTCG_Sheet1.Cells(34, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(35, IntCol).Value)) 'New 23
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(36, IntCol).Value)) 'New 23
        textWriter.WriteEndElement()

        ' Same layout again, using rows 38 to 46.
        textWriter.WriteStartElement(STRVAR + "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(38, IntCol).Value))
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprSTCG_Sheet1.Cells(40, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprSTCG_Sheet1.Cells(41, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(42, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprSTCG_Sheet1.Cells(43, IntCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprSTCG_Sheet1.Cells(44, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(45, IntCol).Value)) 'New 23
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(46, IntCol).Value)) 'New 23
        textWriter.WriteEndElement()

        ' The flag is copied as raw cell text and is left out when the cell is empty, unlike the
        ' numeric elements, which default to 0.
        If sprSTCG_Sheet1.Cells(47, IntCol).Text <> "" Then
            textWriter.WriteElementString(STRVAR + "UnutilizedStcgFlag", sprSTCG_Sheet1.Cells(47, IntCol).Text)
        End If

        ' Both carried-forward blocks depend on the grid having at least one non-empty row. This
        ' check also keeps the loops below from running when the count is 0.
        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            ' The gate for this block is the amount in column 3 of row 0, not the year of any row.
            ' If no row has the year "2011-12", an empty UnutilizedCg element is still written.
            If Val(sprSTCG1_Sheet1.Cells(0, 3).Value) > 0.0 Then
                textWriter.WriteStartElement(STRVAR + "UnutilizedCg")
                For STwo As Short = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                    If sprSTCG1_Sheet1.Cells(STwo, 0).Text = "2011-12" Then
                        textWriter.WriteStartElement(STRVAR + "UnutilizedCgPrvYrDtls")
                        textWriter.WriteElementString(STRVAR + "PrvYrInWhichAsstTrnsfrd", sprSTCG1_Sheet1.Cells(STwo, 0).Text)
                        textWriter.WriteElementString(STRVAR + "SectionClmd", sprSTCG1_Sheet1.Cells(STwo, 1).Text)
                        ' Keeps the first four characters of the year text. For example, "2010-11"
                        ' becomes "2010".
                        textWriter.WriteElementString(STRVAR + "YrInWhichAssetAcq", Strings.Left(sprSTCG1_Sheet1.Cells(STwo, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR + "AmtUtilized", Val(sprSTCG1_Sheet1.Cells(STwo, 3).Value))
                        textWriter.WriteElementString(STRVAR + "AmtUnutilized", Val(sprSTCG1_Sheet1.Cells(STwo, 4).Value))
                        textWriter.WriteEndElement()
                    End If
                Next
                textWriter.WriteEndElement()
            End If

            ' This block is gated on column 3 of row 1. If the grid has only one row, row 1 reads
            ' as empty, Val gives 0, and the block is skipped.
            If Val(sprSTCG1_Sheet1.Cells(1, 3).Value) > 0.0 Then
                For STwo As Short = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                    If sprSTCG1_Sheet1.Cells(STwo, 0).Text = "2012-13" Then
                        ' Unlike the first block, each row that matches "2012-13" opens its own
                        ' UnutilizedCgConst wrapper. Two matching rows therefore produce two
                        ' wrappers.
                        textWriter.WriteStartElement(STRVAR + "UnutilizedCgConst")
                        textWriter.WriteStartElement(STRVAR + "UnutilizedCgPrvYrDtlsConst")
                        textWriter.WriteElementString(STRVAR + "PrvYrInWhichAsstTrnsfrd", sprSTCG1_Sheet1.Cells(STwo, 0).Text)
                        textWriter.WriteElementString(STRVAR + "SectionClmd", sprSTCG1_Sheet1.Cells(STwo, 1).Text)
                        textWriter.WriteElementString(STRVAR + "YrInWhichAssetAcq", Strings.Left(sprSTCG1_Sheet1.Cells(STwo, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR + "AmtUtilized", Val(sprSTCG1_Sheet1.Cells(STwo, 3).Value))
                        textWriter.WriteElementString(STRVAR + "AmtUnutilized", Val(sprSTCG1_Sheet1.Cells(STwo, 4).Value))
                        textWriter.WriteEndElement()
                        textWriter.WriteEndElement()
                    End If
                Next
            End If
        End If


        ' Deemed gain values from rows 49 and 50 are written every time, whether or not any
        ' earlier block was written.
        textWriter.WriteElementString(STRVAR + "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(49, IntCol).Value)) 'New 23
        textWriter.WriteElementString(STRVAR + "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(50, IntCol).Value)) 'New 23
        ' Treaty details are written only when the grid has rows. The loop reads rows 0 to
        ' NonEmptyRowCount minus 1, so filled rows must start at the top with no gaps for all of
        ' them to be written.
        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "NRICgDTAA")
            For SThree As Short = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "NRIDTAADtls")
                ' Text cells are copied as they are, so an empty cell produces an empty element.
                textWriter.WriteElementString(STRVAR + "CountryName", sprSTCG2_Sheet1.Cells(SThree, 0).Text) 'New 23
                textWriter.WriteElementString(STRVAR + "CountryCode", sprSTCG2_Sheet1.Cells(SThree, 1).Text) 'New 23
                textWriter.WriteElementString(STRVAR + "DTAAarticle", sprSTCG2_Sheet1.Cells(SThree, 2).Text) 'New 23
                textWriter.WriteElementString(STRVAR + "TaxRescertifiedFlag", sprSTCG2_Sheet1.Cells(SThree, 3).Text) 'New 23
                textWriter.WriteElementString(STRVAR + "ItemNoincl", sprSTCG2_Sheet1.Cells(SThree, 4).Text)
                ' Only the amount goes through Val, so a blank amount is written as 0.
                textWriter.WriteElementString(STRVAR + "DTAAamt", Val(sprSTCG2_Sheet1.Cells(SThree, 5).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' These closing totals come from rows 51 and 52 and are always written last, after the
        ' optional blocks.
        textWriter.WriteElementString(STRVAR + "TotalAmtTaxUsDTAAStcg", Val(sprSTCG_Sheet1.Cells(51, IntCol).Value))
        textWriter.WriteElementString(STRVAR + "TotalSTCG", Val(sprSTCG_Sheet1.Cells(52, IntCol).Value))
    End Sub
End Class
