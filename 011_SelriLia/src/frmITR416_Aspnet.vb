' Writes the ScheduleCGFor23 element tree through the caller's XmlTextWriter, copying amounts from
' the form's grid sheets and text boxes into fixed element positions. Control runs in one pass:
' the short-term section reads the main short-term sheet plus its exemption, carry-forward and
' treaty sheets. The long-term section reads the main long-term sheet plus the numbered deduct
' sheets. Deduction claims, the current-year loss set-off grid and the accrual date-range grid
' follow. The only shared state is the writer's open-element stack, so every start must be matched
' by an end in exactly this order. Apart from the short-term treaty total, values are written as
' read and nothing is computed.
Imports SelriLia.ClsCommon
Imports SelriLia.Clscommon.APPConst
Imports System.Xml
Imports System.IO
Imports MySql.Data.MySqlClient
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' STRVAR is prepended to every element name, so the caller controls the prefix of the whole
    ''' subtree. The writer is passed ByRef, but the method only calls its methods and never
    ''' reassigns it. On the normal path the writer ends at the same nesting depth it had on entry.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error from a grid read or from the writer jumps to the handler, which logs
        ' the error and leaves the method. Elements opened before the failure are not closed here,
        ' so the writer is left deeper than on the normal path.
        On Error GoTo errHandler
        ' cnt1 holds the single value column. cnt12 and cnt2 are reused for different roles
        ' further down, sometimes counting columns and sometimes counting detail rows, so check
        ' which loop owns them before changing one.
        Dim cnt1 As Integer, cnt12 As Integer, cnt2 As Integer

        ' The final WriteEndElement of the method closes this root. Every block below must stay
        ' balanced inside it.
        textWriter.WriteStartElement(STRVAR + "ScheduleCGFor23")

        textWriter.WriteStartElement(STRVAR + "ShortTermCapGainFor23")

        ' Column 4 of the short-term sheet holds every single amount, addressed by fixed row
        ' index; Cells(2, 4) means row 2, column 4. Inserting or removing a grid row shifts every
        ' mapping below it. Rows left out between groups are never read.
        cnt1 = 4
        textWriter.WriteStartElement(STRVAR + "SaleofLandBuild")
        ' Val turns the cell value into a Double, and an empty or non-numeric cell gives 0. Each
        ' amount element is therefore always written with a number rather than left out. The
        ' Double is converted to text implicitly when it is passed to the writer.
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, cnt1).Value))
        ' DeductSec48 nests four cost elements taken from rows 6 to 9, and row 5 is skipped. The
        ' TotalDedn value is read from row 9 rather than added up from rows 6 to 8.
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        ' Exemption details come from a separate sheet, one Dtls element per row up to
        ' NonEmptyRowCount, with the trimmed code text in column 0 and the amount in column 1.
        ' When that sheet is empty the wrapper is still written, holding only the grand total. The
        ' total comes from main-sheet row 11, not from a sum of the details.
        If sprSTCG1_Sheet1.NonEmptyRowCount <> 0 Then
            For cnt2 = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprSTCG1_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(cnt2, 1).Value))
                textWriter.WriteEndElement()
            Next cnt2
        End If
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, cnt1).Value))
        ' This closes ExemptionOrDednUs54 before CapgainonAssets is written, so that amount
        ' becomes a sibling of the exemption block and not a child of it.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, cnt1).Value))
        ' Closes SaleofLandBuild.
        textWriter.WriteEndElement()

        ' The short-term slump sale takes three flat values from rows 14 to 16, with no
        ' DeductSec48 or exemption block.
        textWriter.WriteStartElement(STRVAR + "SlumpSaleInStcg")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, cnt1).Value))
        textWriter.WriteEndElement()

        ' Because cnt1 is 4, the range 4 To 4 runs exactly once, giving a single EquityMFonSTT
        ' element built from column 4, rows 17 to 26.
        For cnt12 = cnt1 To 4
            textWriter.WriteStartElement(STRVAR + "EquityMFonSTT")
            ' Section-code mapping: text starting with "111A" gives "1A", text starting with
            ' "115AD" gives "5AD1biip", and any other non-empty text also gives "1A". A blank cell
            ' leaves out MFSectionCode entirely. Trim runs first so that leading spaces cannot
            ' defeat StartsWith.
            If Trim(sprSTCG_Sheet1.Cells(17, cnt12).Text) <> "" Then
                If Trim(sprSTCG_Sheet1.Cells(17, cnt12).Text).StartsWith("111A") Then
                    textWriter.WriteElementString(STRVAR + "MFSectionCode", "1A")
                Else
                    If Trim(sprSTCG_Sheet1.Cells(17, cnt12).Text).StartsWith("115AD") Then
                        textWriter.WriteElementString(STRVAR + "MFSectionCode", "5AD1biip")
                    Else
                        textWriter.WriteElementString(STRVAR + "MFSectionCode", "1A")
                    End If
                End If
            End If
            ' The details nest inside EquityMFonSTT. After LossSec94of7Or94of8 and
            ' CapgainonAssets, two end calls close the details and then the outer element.
            textWriter.WriteStartElement(STRVAR + "EquityMFonSTTDtls")
            textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, cnt12).Value))
            textWriter.WriteStartElement(STRVAR + "DeductSec48")
            textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, cnt12).Value))
            textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, cnt12).Value))
            textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, cnt12).Value))
            textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, cnt12).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, cnt12).Value))
            textWriter.WriteElementString(STRVAR + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, cnt12).Value))
            textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, cnt12).Value))
            ' The first end call closes EquityMFonSTTDtls and the second closes EquityMFonSTT,
            ' which puts the stack back where it stood before the loop.
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next cnt12

        ' Two flat NRI amounts come from rows 29 and 30. Rows 27 and 28 are not read.
        textWriter.WriteStartElement(STRVAR + "NRITransacSec48Dtl")
        textWriter.WriteElementString(STRVAR + "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(29, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(30, cnt1).Value))
        textWriter.WriteEndElement()

        ' NRISecur115AD uses the same consideration, deduction, balance, loss and gain layout as
        ' the equity details, from rows 32 to 40 of column 4, but with no section code.
        textWriter.WriteStartElement(STRVAR + "NRISecur115AD")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(32, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprSTCG_Sheet1.Cells(34, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprSTCG_Sheet1.Cells(35, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(36, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprSTCG_Sheet1.Cells(37, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprSTCG_Sheet1.Cells(38, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(39, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(40, cnt1).Value))
        textWriter.WriteEndElement()

        ' SaleOnOtherAssets adds DeemedStcgOnAssets from row 50 and takes its exemption details
        ' from the second short-term detail sheet. Its grand total is row 51 and its gain is row
        ' 52.
        textWriter.WriteStartElement(STRVAR + "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprSTCG_Sheet1.Cells(42, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprSTCG_Sheet1.Cells(44, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprSTCG_Sheet1.Cells(45, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(46, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprSTCG_Sheet1.Cells(47, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprSTCG_Sheet1.Cells(48, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(49, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "DeemedStcgOnAssets", Val(sprSTCG_Sheet1.Cells(50, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        If sprSTCG2_Sheet1.NonEmptyRowCount <> 0 Then
            For cnt2 = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprSTCG2_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(cnt2, 1).Value))
                textWriter.WriteEndElement()
            Next cnt2
        End If
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(51, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(52, cnt1).Value))
        textWriter.WriteEndElement()

        ' Exact text match: "Yes" gives Y, "No" gives N and "NA" gives X. Any other text,
        ' including a blank cell or a different case such as "YES", writes no UnutilizedStcgFlag
        ' element at all.
        Select Case sprSTCG_Sheet1.Cells(53, cnt1).Text
            Case "Yes" : textWriter.WriteElementString(STRVAR + "UnutilizedStcgFlag", "Y")
            Case "No" : textWriter.WriteElementString(STRVAR + "UnutilizedStcgFlag", "N")
            Case "NA" : textWriter.WriteElementString(STRVAR + "UnutilizedStcgFlag", "X")
            Case Else
        End Select
        ' flag records whether any carry-forward row claims section 54B. Such rows are kept out of
        ' UnutilizedCg and written later in a separate UnutilizedCgConst block, so the sheet is
        ' scanned twice.
        Dim flag As Boolean = False
        ' Carry-forward details are written only when the flag cell reads exactly "Yes" and the
        ' carry-forward sheet has rows. With "No" or "NA", only the flag element is produced.
        If sprSTCG_Sheet1.Cells(53, cnt1).Text = "Yes" Then
            If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                ' The wrapper is opened whenever rows exist, so it is written empty if every row
                ' is 54B. Example: rows claiming 54, 54B and 54F give two details here (54 and
                ' 54F) and one in UnutilizedCgConst (54B).
                textWriter.WriteStartElement(STRVAR + "UnutilizedCg")
                For cnt2 = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                    If sprSTCG3_Sheet1.Cells(cnt2, 1).Text = "54B" Then
                        flag = True
                    Else
                        textWriter.WriteStartElement(STRVAR + "UnutilizedCgPrvYrDtls")
                        textWriter.WriteElementString(STRVAR + "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(cnt2, 0).Text))
                        textWriter.WriteElementString(STRVAR + "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(cnt2, 1).Text))
                        ' Strings.Left keeps at most the first four characters. Longer text is cut
                        ' to four, and shorter or empty text passes through unchanged.
                        textWriter.WriteElementString(STRVAR + "YrInWhichAssetAcq", Strings.Left(sprSTCG3_Sheet1.Cells(cnt2, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR + "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(cnt2, 3).Value))
                        textWriter.WriteElementString(STRVAR + "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(cnt2, 4).Value))
                        textWriter.WriteEndElement()
                    End If
                Next cnt2
                textWriter.WriteEndElement()

                If flag Then
                    ' The second pass runs only when the first pass saw a 54B row, so
                    ' UnutilizedCgConst is never written empty.
                    textWriter.WriteStartElement(STRVAR + "UnutilizedCgConst")
                    For cnt2 = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                        If sprSTCG3_Sheet1.Cells(cnt2, 1).Text = "54B" Then
                            textWriter.WriteStartElement(STRVAR + "UnutilizedCgPrvYrDtlsConst")
                            ' In this pass the year text is written untrimmed and SectionClmd is
                            ' the literal "54B". The row order of the sheet is kept.
                            textWriter.WriteElementString(STRVAR + "PrvYrInWhichAsstTrnsfrd", sprSTCG3_Sheet1.Cells(cnt2, 0).Text)
                            textWriter.WriteElementString(STRVAR + "SectionClmd", "54B")
                            textWriter.WriteElementString(STRVAR + "YrInWhichAssetAcq", Strings.Left(sprSTCG3_Sheet1.Cells(cnt2, 2).Text, 4))
                            textWriter.WriteElementString(STRVAR + "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(cnt2, 3).Value))
                            textWriter.WriteElementString(STRVAR + "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(cnt2, 4).Value))
                            textWriter.WriteEndElement()
                        End If
                    Next cnt2
                    textWriter.WriteEndElement()
                End If

            End If
        End If

        ' Deemed gain and its total are read from rows 55 and 56. Row 54 is not read.
        textWriter.WriteElementString(STRVAR + "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(55, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(56, cnt1).Value))


        ' The short-term treaty total is the one value this method computes itself. It adds up the
        ' DTAAamt of each treaty row, while the long-term counterpart is read from a grid cell.
        Dim totTaxDTAASTCG As Double
        totTaxDTAASTCG = 0
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "NRICgDTAA")
            For cnt2 = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR + "CountryName", Trim(sprSTCG4_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "CountryCode", sprSTCG4_Sheet1.Cells(cnt2, 1).Text)
                textWriter.WriteElementString(STRVAR + "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(cnt2, 2).Text))
                ' Only the first character of the certified cell is kept, so "Yes" becomes "Y" and
                ' "No" becomes "N". A blank cell gives an empty element.
                textWriter.WriteElementString(STRVAR + "TaxRescertifiedFlag", Strings.Left(sprSTCG4_Sheet1.Cells(cnt2, 3).Text, 1))
                textWriter.WriteElementString(STRVAR + "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(cnt2, 4).Text))
                textWriter.WriteElementString(STRVAR + "DTAAamt", Val(sprSTCG4_Sheet1.Cells(cnt2, 5).Value))
                ' The amount is parsed a second time for the running total. Blank amounts add 0,
                ' so rows with blank amounts still produce detail elements without changing the
                ' sum.
                totTaxDTAASTCG = totTaxDTAASTCG + Val(sprSTCG4_Sheet1.Cells(cnt2, 5).Value)
                textWriter.WriteEndElement()
            Next cnt2
            textWriter.WriteEndElement()
        End If
        ' Each detail amount is written unrounded, but the total goes through Math.Round with zero
        ' digits, which rounds halves to the even neighbour. For example, 1000.4 + 250.1 = 1250.5
        ' gives "1250", while 1251.5 gives "1252". With no treaty rows the total stays at 0 and is
        ' written as "0".
        textWriter.WriteElementString(STRVAR + "TotalAmtTaxUsDTAAStcg", CStr(Math.Round(totTaxDTAASTCG, 0)))
        ' This fixed block always carries a zero grand total and no details. No sheet is read for
        ' it.
        textWriter.WriteStartElement(STRVAR + "AmtDeemedCGSec54Dtls")
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", "0")
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' TotalSTCG comes from row 58. The following end call closes ShortTermCapGainFor23.
        textWriter.WriteElementString(STRVAR + "TotalSTCG", Val(sprSTCG_Sheet1.Cells(58, cnt1).Value))


        textWriter.WriteEndElement()

        ' The long-term section reads column 4 of the long-term sheet. Exemption details come from
        ' the numbered deduct sheets: 1 for land and building, 2 for slump sale, 6 for bonds, 7
        ' for other assets and 4 for the NRI proviso.
        textWriter.WriteStartElement(STRVAR + "LongTermCapGain23")

        ' cnt1 still holds 4 here, because nothing changed it in the short-term section.
        cnt1 = 4
        textWriter.WriteStartElement(STRVAR + "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            For cnt2 = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(cnt2, 1).Value))
                textWriter.WriteEndElement()
            Next cnt2
        End If
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, cnt1).Value))
        textWriter.WriteEndElement()

        ' Unlike the short-term slump sale, this one writes SlumpBalance from row 16 and has an
        ' exemption block. Row 16 means different fields in the two sheets, so do not copy row
        ' mappings between them.
        textWriter.WriteStartElement(STRVAR + "SlumpSaleInLtcg")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            For cnt2 = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(cnt2, 1).Value))
                textWriter.WriteEndElement()
            Next cnt2
        End If
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, cnt1).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "SaleofBondsDebntr")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        If sprDeduct6_Sheet1.NonEmptyRowCount <> 0 Then
            For cnt2 = 0 To sprDeduct6_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct6_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct6_Sheet1.Cells(cnt2, 1).Value))
                textWriter.WriteEndElement()
            Next cnt2
        End If
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, cnt1).Value))
        textWriter.WriteEndElement()

        ' One Proviso112Applicable element is written per column, from 4 to the last. Only the
        ' last column is skipped, and only when its row 29 text is blank. Example: with
        ' ColumnCount 6, columns 4 and 5 are visited, and column 5 is dropped if blank, but column
        ' 4 is always written.
        For cnt12 = cnt1 To sprLTCG_Sheet1.ColumnCount - 1
            If cnt12 = (sprLTCG_Sheet1.ColumnCount - 1) And sprLTCG_Sheet1.Cells(29, cnt12).Text = "" Then
                Exit For
            End If
            textWriter.WriteStartElement(STRVAR + "Proviso112Applicable")
            ' "Listed Securities" as a prefix gives "22" and "GDR" gives "5ACA1b". Any other text,
            ' or a blank cell, writes an empty section-code element rather than leaving it out.
            ' The text is not trimmed, so a leading space leads to the empty code.
            If sprLTCG_Sheet1.Cells(29, cnt12).Text <> "" Then
                If sprLTCG_Sheet1.Cells(29, cnt12).Text.StartsWith("Listed Securities") Then
                    textWriter.WriteElementString(STRVAR + "Proviso112SectionCode", "22")
                Else
                    If sprLTCG_Sheet1.Cells(29, cnt12).Text.StartsWith("GDR") Then
                        textWriter.WriteElementString(STRVAR + "Proviso112SectionCode", "5ACA1b")
                    Else
                        textWriter.WriteElementString(STRVAR + "Proviso112SectionCode", "")
                    End If
                End If
            Else
                textWriter.WriteElementString(STRVAR + "Proviso112SectionCode", "")
            End If

            textWriter.WriteStartElement(STRVAR + "Proviso112Applicabledtls")
            textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, cnt12).Value))
            textWriter.WriteStartElement(STRVAR + "DeductSec48")
            textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, cnt12).Value))
            textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, cnt12).Value))
            textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, cnt12).Value))
            textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, cnt12).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, cnt12).Value))
            textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
            ' The column chooses the detail sheet: column 4 uses sprDeduct31 and column 5 uses
            ' sprDeduct32. Any further column gets an exemption block holding only its grand total
            ' from row 37.
            Select Case cnt12
                Case 4
                    If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                        For cnt2 = 0 To sprDeduct31_Sheet1.NonEmptyRowCount - 1
                            textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                            textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct31_Sheet1.Cells(cnt2, 0).Text))
                            textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct31_Sheet1.Cells(cnt2, 1).Value))
                            textWriter.WriteEndElement()
                        Next cnt2
                    End If
                Case 5
                    If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
                        For cnt2 = 0 To sprDeduct32_Sheet1.NonEmptyRowCount - 1
                            textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                            textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct32_Sheet1.Cells(cnt2, 0).Text))
                            textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct32_Sheet1.Cells(cnt2, 1).Value))
                            textWriter.WriteEndElement()
                        Next cnt2
                    End If
            End Select
            textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, cnt12).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, cnt12).Value))
            textWriter.WriteEndElement()
            ' Closes the details and then Proviso112Applicable for this column.
            textWriter.WriteEndElement()
        Next cnt12

        ' The NRI proviso block reads rows 41 to 43 of column 4. Here BalanceCG comes after the
        ' exemption block, not before it as in the other blocks.
        textWriter.WriteStartElement(STRVAR + "NRIProvisoSec48")
        textWriter.WriteElementString(STRVAR + "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(41, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        If sprDeduct4_Sheet1.NonEmptyRowCount <> 0 Then
            For cnt2 = 0 To sprDeduct4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct4_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct4_Sheet1.Cells(cnt2, 1).Value))
                textWriter.WriteEndElement()
            Next cnt2
        End If
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(42, cnt1).Value))

        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprLTCG_Sheet1.Cells(43, cnt1).Value))
        textWriter.WriteEndElement()


        ' The NRIOnSec112and115 block appears only when the section cell in column 4 (row 44) is
        ' not blank. Every column through the last is then written without a blank check, so extra
        ' empty columns produce elements with empty codes and zero amounts.
        If sprLTCG_Sheet1.Cells(44, cnt1).Text <> "" Then
            textWriter.WriteStartElement(STRVAR + "NRIOnSec112and115")
            ' In this loop cnt2 counts columns and the inner loops count rows with cnt12. Reusing
            ' cnt12 is possible because the proviso loop above has already finished with it.
            For cnt2 = cnt1 To sprLTCG_Sheet1.ColumnCount - 1
                textWriter.WriteStartElement(STRVAR + "NRIOnSec112and115Dtls")
                textWriter.WriteElementString(STRVAR + "SectionCode", Trim(sprLTCG_Sheet1.Cells(44, cnt2).Text))
                textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprLTCG_Sheet1.Cells(45, cnt2).Value))
                textWriter.WriteStartElement(STRVAR + "DeductSec48")
                textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprLTCG_Sheet1.Cells(47, cnt2).Value))
                textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprLTCG_Sheet1.Cells(48, cnt2).Value))
                textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(49, cnt2).Value))
                textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprLTCG_Sheet1.Cells(50, cnt2).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprLTCG_Sheet1.Cells(51, cnt2).Value))
                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
                ' The same column-to-sheet rule as the proviso loop applies, with sprDeduct51 for
                ' column 4 and sprDeduct52 for column 5. Other columns carry only the grand total
                ' from row 54.
                Select Case cnt2
                    Case 4
                        If sprDeduct51_Sheet1.NonEmptyRowCount <> 0 Then
                            For cnt12 = 0 To sprDeduct51_Sheet1.NonEmptyRowCount - 1
                                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct51_Sheet1.Cells(cnt12, 0).Text))
                                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct51_Sheet1.Cells(cnt12, 1).Value))
                                textWriter.WriteEndElement()
                            Next cnt12
                        End If
                    Case 5
                        If sprDeduct52_Sheet1.NonEmptyRowCount <> 0 Then
                            For cnt12 = 0 To sprDeduct52_Sheet1.NonEmptyRowCount - 1
                                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct52_Sheet1.Cells(cnt12, 0).Text))
                                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct52_Sheet1.Cells(cnt12, 1).Value))
                                textWriter.WriteEndElement()
                            Next cnt12
                        End If
                End Select
                textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(54, cnt2).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(55, cnt2).Value))
                textWriter.WriteEndElement()
            Next cnt2
            textWriter.WriteEndElement()
        End If

        ' Six flat foreign-asset amounts come from rows 56 to 61 of column 4, with no nested
        ' blocks.
        textWriter.WriteStartElement(STRVAR + "NRISaleofForeignAsset")
        textWriter.WriteElementString(STRVAR + "SaleonSpecAsset", Val(sprLTCG_Sheet1.Cells(56, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "DednSpecAssetus115", Val(sprLTCG_Sheet1.Cells(57, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "BalonSpeciAsset", Val(sprLTCG_Sheet1.Cells(58, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "SaleOtherSpecAsset", Val(sprLTCG_Sheet1.Cells(59, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "DednOtherSpecAssetus115", Val(sprLTCG_Sheet1.Cells(60, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "BalOtherthanSpecAsset", Val(sprLTCG_Sheet1.Cells(61, cnt1).Value))
        textWriter.WriteEndElement()

        ' SaleofAssetNA reads rows 63 to 71 and takes its exemption details from sprDeduct7.
        textWriter.WriteStartElement(STRVAR + "SaleofAssetNA")
        textWriter.WriteElementString(STRVAR + "FullConsideration", Val(sprLTCG_Sheet1.Cells(63, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "DeductSec48")
        textWriter.WriteElementString(STRVAR + "AquisitCost", Val(sprLTCG_Sheet1.Cells(65, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ImproveCost", Val(sprLTCG_Sheet1.Cells(66, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(67, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "TotalDedn", Val(sprLTCG_Sheet1.Cells(68, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "BalanceCG", Val(sprLTCG_Sheet1.Cells(69, cnt1).Value))
        textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54")
        If sprDeduct7_Sheet1.NonEmptyRowCount <> 0 Then
            For cnt2 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR + "ExemptionSecCode", Trim(sprDeduct7_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "ExemptionAmount", Val(sprDeduct7_Sheet1.Cells(cnt2, 1).Value))
                textWriter.WriteEndElement()
            Next cnt2
        End If
        textWriter.WriteElementString(STRVAR + "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(70, cnt1).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(71, cnt1).Value))
        textWriter.WriteEndElement()

        ' The long-term flag also accepts upper-case "NO". Otherwise it follows the same
        ' exact-match rule as the short-term flag, and any other text writes no flag element.
        Select Case sprLTCG_Sheet1.Cells(72, cnt1).Text
            Case "Yes" : textWriter.WriteElementString(STRVAR + "UnutilizedLtcgFlag", "Y")
            Case "NO", "No" : textWriter.WriteElementString(STRVAR + "UnutilizedLtcgFlag", "N")
            Case "NA" : textWriter.WriteElementString(STRVAR + "UnutilizedLtcgFlag", "X")
            Case Else
        End Select
        ' The reset matters: without it, a 54B row seen in the short-term carry-forward sheet
        ' would make this section write a UnutilizedCgConst block even with no 54B row of its own.
        flag = False
        If sprLTCG_Sheet1.Cells(72, cnt1).Text = "Yes" Then
            If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR + "UnutilizedCg")
                For cnt2 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                    ' Rows with a blank section column are skipped. The second pass only matches
                    ' "54B", so blank rows appear in neither block.
                    If sprDeduct8_Sheet1.Cells(cnt2, 1).Text <> "" Then
                        If sprDeduct8_Sheet1.Cells(cnt2, 1).Text = "54B" Then
                            flag = True
                        Else
                            textWriter.WriteStartElement(STRVAR + "UnutilizedCgPrvYrDtls")
                            textWriter.WriteElementString(STRVAR + "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct8_Sheet1.Cells(cnt2, 0).Text))
                            textWriter.WriteElementString(STRVAR + "SectionClmd", Trim(sprDeduct8_Sheet1.Cells(cnt2, 1).Text))
                            textWriter.WriteElementString(STRVAR + "YrInWhichAssetAcq", Strings.Left(sprDeduct8_Sheet1.Cells(cnt2, 2).Text, 4))
                            textWriter.WriteElementString(STRVAR + "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(cnt2, 3).Value))
                            textWriter.WriteElementString(STRVAR + "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(cnt2, 4).Value))
                            textWriter.WriteEndElement()
                        End If
                    End If
                Next cnt2
                textWriter.WriteEndElement()
            End If

            ' This check sits outside the row-count test, but flag can only become True inside the
            ' first loop, so a Const block still needs at least one 54B row.
            If flag Then
                textWriter.WriteStartElement(STRVAR + "UnutilizedCgConst")
                For cnt2 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                    If sprDeduct8_Sheet1.Cells(cnt2, 1).Text = "54B" Then
                        textWriter.WriteStartElement(STRVAR + "UnutilizedCgPrvYrDtlsConst")
                        textWriter.WriteElementString(STRVAR + "PrvYrInWhichAsstTrnsfrd", sprDeduct8_Sheet1.Cells(cnt2, 0).Text)
                        textWriter.WriteElementString(STRVAR + "SectionClmd", "54B")
                        textWriter.WriteElementString(STRVAR + "YrInWhichAssetAcq", Strings.Left(sprDeduct8_Sheet1.Cells(cnt2, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR + "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(cnt2, 3).Value))
                        textWriter.WriteElementString(STRVAR + "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(cnt2, 4).Value))
                        textWriter.WriteEndElement()
                    End If
                Next cnt2
                textWriter.WriteEndElement()
            End If
        End If

        ' The deemed long-term gain and its total come from rows 74 and 75.
        textWriter.WriteElementString(STRVAR + "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(74, cnt1).Value))
        textWriter.WriteElementString(STRVAR + "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(75, cnt1).Value))
        ' The long-term treaty rows are written untrimmed, apart from the first-character flag.
        ' The total below is read from row 76 rather than summed from these rows.
        If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "NRICgDTAA")
            For cnt2 = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR + "CountryName", sprDeduct9_Sheet1.Cells(cnt2, 0).Text)
                textWriter.WriteElementString(STRVAR + "CountryCode", sprDeduct9_Sheet1.Cells(cnt2, 1).Text)
                textWriter.WriteElementString(STRVAR + "DTAAarticle", sprDeduct9_Sheet1.Cells(cnt2, 2).Text)
                textWriter.WriteElementString(STRVAR + "TaxRescertifiedFlag", Strings.Left(sprDeduct9_Sheet1.Cells(cnt2, 3).Text, 1))
                textWriter.WriteElementString(STRVAR + "ItemNoincl", sprDeduct9_Sheet1.Cells(cnt2, 4).Text)
                textWriter.WriteElementString(STRVAR + "DTAAamt", Val(sprDeduct9_Sheet1.Cells(cnt2, 5).Value))
                textWriter.WriteEndElement()
            Next cnt2
            textWriter.WriteEndElement()
        End If
        textWriter.WriteElementString(STRVAR + "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(76, cnt1).Value))
        ' TotalLTCG comes from row 77. The following end call closes LongTermCapGain23.
        textWriter.WriteElementString(STRVAR + "TotalLTCG", Val(sprLTCG_Sheet1.Cells(77, cnt1).Value))

        textWriter.WriteEndElement()

        ' The schedule total comes from the txtTotalCG text box through Val, so a blank box writes
        ' 0. It sits inside ScheduleCGFor23, after both gain sections.
        textWriter.WriteElementString(STRVAR + "TotScheduleCGFor23", Val(txtTotalCG.Text))

        textWriter.WriteStartElement(STRVAR + "DeducClaimInfo")
        ' The DeducClaimInfo wrapper and TotDeductClaim are always written. Each claim row adds a
        ' section code, amount, cost, acquisition date and deposited amount.
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then
            For cnt2 = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "DeducClaimDtls")
                textWriter.WriteElementString(STRVAR + "DeductedSecCode", Trim(sprCGDeduct_Sheet1.Cells(cnt2, 0).Text))
                textWriter.WriteElementString(STRVAR + "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(cnt2, 1).Value))
                textWriter.WriteElementString(STRVAR + "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(cnt2, 2).Value))
                ' IsDate and CDate parse under the current culture. A parsable date is rewritten
                ' as a four-digit year, then month, then day. Anything else gives an empty
                ' DateofAcquist, so each claim keeps the same set of child elements.
                If IsDate(sprCGDeduct_Sheet1.Cells(cnt2, 3).Text) Then
                    textWriter.WriteElementString(STRVAR + "DateofAcquist", CDate(sprCGDeduct_Sheet1.Cells(cnt2, 3).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR + "DateofAcquist", "")
                End If
                textWriter.WriteElementString(STRVAR + "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(cnt2, 4).Value))
                textWriter.WriteEndElement()
            Next cnt2
        End If
        textWriter.WriteElementString(STRVAR + "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' DeductPAN is left out when the box is empty. Text made only of spaces passes this check
        ' and is written as an empty element after Trim.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(STRVAR + "DeductPAN", Trim(txtDeductPAN.Text))
        End If
        textWriter.WriteEndElement()

        ' Current-year losses come from fixed cells of the set-off grid. Row 0 holds losses to set
        ' off, rows 1 to 5 hold one gain category each, row 6 the total set-off and row 7 what
        ' remains. Columns 3 to 5 are short-term loss rates, columns 6 and 7 long-term, column 2
        ' current income and column 8 CurrYrCapGain.
        textWriter.WriteStartElement(STRVAR + "CurrYrLosses")
        textWriter.WriteStartElement(STRVAR + "InLossSetOff")
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()

        ' Each gain row leaves out the loss column of its own rate: the 15 per cent row skips
        ' column 3, the 30 per cent row skips column 4 and the applicable-rate row skips column 5.
        ' None of these three rows reads the long-term loss columns 6 and 7.
        textWriter.WriteStartElement(STRVAR + "InStcg15Per")
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "InStcg30Per")
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "InStcgAppRate")
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement()

        ' The long-term rows read all three short-term loss columns but only the other long-term
        ' column: the 10 per cent row reads column 7 and the 20 per cent row reads column 6.
        textWriter.WriteStartElement(STRVAR + "InLtcg10Per")
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "InLtcg20Per")
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement()

        ' The total and remaining rows read only the five loss columns, 3 to 7, and have no income
        ' or gain element.
        textWriter.WriteStartElement(STRVAR + "TotLossSetOff")
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "LossRemainSetOff")
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Accrual amounts come from the current-year grid. Rows 0 to 4 map to the five gain
        ' categories in order, and columns 1 to 4 map to the four DateRange children. Column 0 is
        ' never read.
        textWriter.WriteStartElement(STRVAR + "AccruOrRecOfCG")
        textWriter.WriteStartElement(STRVAR + "ShortTermUnder15Per")
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "ShortTermUnder30Per")
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "ShortTermUnderAppRate")
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "LongTermUnder10Per")
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' The 20 per cent long-term block follows the same layout from row 4. The two end calls
        ' after it close its DateRange and then the block itself.
        textWriter.WriteStartElement(STRVAR + "LongTermUnder20Per")
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))

        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' These last two end calls close AccruOrRecOfCG and then the ScheduleCGFor23 root,
        ' returning the writer to its depth on entry.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
' Normal flow falls through to this label and leaves the method.
errExit:
        Exit Sub
' The handler logs the error under the form and method name, reports it and resumes at the exit
' label, which clears the error. The caller gets no exception, so it cannot tell from the return
' alone whether the subtree was finished.
errHandler:
        ClsError.LogError("frmITR416 - GenerateScheduleCGFor23")
        ClsError.ReportErrors()
        Resume errExit
    End Sub

End Class
