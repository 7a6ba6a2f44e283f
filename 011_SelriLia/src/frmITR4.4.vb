' Builds the capital-gains schedule of an XML return. It reads FarPoint spreadsheet grids and a
' few text boxes on the form and writes each cell as an element through the caller's
' XmlTextWriter. The two main grids, sprSTCG_Sheet1 and sprLTCG_Sheet1, have a fixed row layout
' with values in column 4. Smaller detail grids supply the repeating rows for exemptions,
' previous-year gains, DTAA entries, deduction claims, loss set-off and accrual periods. Apart
' from one DTAA sum, totals are copied from the sheets rather than computed, so the sheets must
' already hold current totals when this runs. Elements are opened and closed in strict nesting
' order, so any new field must sit between the matching start and end calls.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Data.OleDb
Imports System.Xml
Imports SelriLia.ClsGeneral
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports System.Security.Cryptography

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one complete ScheduleCGFor23 element at the writer's current position, with
    ''' short-term, long-term, deduction-claim, loss set-off and accrual-period children in that
    ''' order. STRVAR is prepended verbatim to every element name, so the caller chooses the prefix.
    ''' The writer is passed ByRef but never reassigned here; the caller keeps ownership and must
    ''' already have opened any parent element.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error raised while reading cells or writing jumps to ERS, which logs and
        ' reports it and then leaves the Sub. The caller gets no exception, and any elements
        ' opened before the failure stay open on the writer.
        On Error GoTo ERS
        textWriter.WriteStartElement(STRVAR & "ScheduleCGFor23")
        'Short Term Capital Gain
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGainFor23")
        Dim J, I As Integer

        'Sale of Land and Building
        Dim K As Integer = 4
        ' K is column 4, the value column for each single-valued row of sprSTCG_Sheet1 read below.
        ' Row numbers are fixed positions in that sheet's layout, and rows such as 5 and 13 are
        ' not read.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")

        ' Val turns the cell into a Double and gives 0 for blank text; a cell holding the text
        ' "12,500" yields 12 because Val stops at the comma. Option Strict Off lets that Double
        ' pass where WriteElementString expects a String.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, K).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, K).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, K).Value))

        ' DeductSec48 groups cost rows 6 to 9, and the total in row 9 is copied as stored rather
        ' than added up from rows 6 to 8.
        textWriter.WriteStartElement(STRVAR & "DeductSec48")

        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, K).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, K).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, K).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, K).Value))

        ' Closing DeductSec48 here makes BalanceCG a sibling of it under SaleofLandBuild rather
        ' than a child.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, K).Value))
        ' The ExemptionOrDednUs54 wrapper is written even when there are no detail rows, so it
        ' always holds at least the grand total from row 11.
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Detail rows come from sprSTCG1_Sheet1, rows 0 through NonEmptyRowCount - 1, with the
        ' section code in column 0 and the amount in column 1; when the count is zero only the
        ' wrapper and total are written.
        If sprSTCG1_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                ' The code text is trimmed but otherwise passed through unchanged, with no mapping
                ' to another code.
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprSTCG1_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next I
        End If

        ' The grand total is read from row 11 of the main sheet, not summed from the detail rows,
        ' so the two agree only if the sheet keeps them in step.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, K).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        ' CapgainonAssets from row 12 is written after the exemption wrapper closes, as the last
        ' child of SaleofLandBuild.
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, K).Value))
        textWriter.WriteEndElement() 'SaleofLandBuild
        'Slumpsale
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInStcg")

        ' The slump-sale block reads rows 14 to 16 and has no cost breakdown or exemption wrapper
        ' on the short-term side.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, K).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, K).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, K).Value))

        textWriter.WriteEndElement() 'SlumpsaleInStcg
        '3) Equity Share/Mutual fund
        For J = K To 4
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
            ' MFSectionCode is written only when row 17 holds text. A blank type leaves that
            ' element out, but the detail block below is still written.
            If Trim(sprSTCG_Sheet1.Cells(17, J).Text) <> "" Then
                ' The type text is matched by prefix after trimming. Text starting with 111A maps
                ' to 1A and text starting with 115AD maps to 5AD1biip, so "115AD(1)(b)(ii)"
                ' becomes 5AD1biip. Any other non-blank text also falls back to 1A.
                If Trim(sprSTCG_Sheet1.Cells(17, J).Text).StartsWith("111A") Then
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A") 'Section 111A
                ElseIf Trim(sprSTCG_Sheet1.Cells(17, J).Text).StartsWith("115AD") Then
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip") 'Section 115AD
                Else
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
                End If
            End If

            ' The detail reads rows 18 to 26 of column J, skipping row 19, with the same
            ' DeductSec48 grouping used for land and building.
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, J).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, J).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, J).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, J).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, J).Value))
            textWriter.WriteEndElement() 'DeductSec48
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, J).Value))
            ' Row 25 feeds LossSec94of7Or94of8, which sits between BalanceCG and CapgainonAssets
            ' in this block.
            textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, J).Value))
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, J).Value))
            textWriter.WriteEndElement() 'EquityMFonSTTDtls
            textWriter.WriteEndElement() 'EquityMFonSTT
        Next J
        'NRItax
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        ' NRITransacSec48Dtl holds just two amounts, from rows 29 and 30, with no nested elements.
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(29, K).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(30, K).Value))
        textWriter.WriteEndElement() 'NRITransacSec48Dtl
        '8) Sale of Securities Specified under
        'sec 115AD
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")

        ' The section 115AD securities block reads rows 32 to 40, skipping row 33, and has the
        ' same shape as the equity detail but no section code.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(32, K).Value))

        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(34, K).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(35, K).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(36, K).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(37, K).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(38, K).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(39, K).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(40, K).Value))

        textWriter.WriteEndElement()
        'Sale of other asset
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        ' The other-assets block reads rows 42 to 51, skipping row 43, and takes its exemption
        ' detail rows from sprSTCG2_Sheet1.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(42, K).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(44, K).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(45, K).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(46, K).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(47, K).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(48, K).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(49, K).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        ' Same detail layout as sprSTCG1_Sheet1: code in column 0, amount in column 1, with one
        ' ExemptionOrDednUs54Dtls element per row.
        If sprSTCG2_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprSTCG2_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next I
        End If

        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(50, K).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(51, K).Value))
        textWriter.WriteEndElement() 'SaleOnOtherAssets

        ' Row 52 holds the unutilized-gain answer. Yes, No and NA map to Y, N and X, and any other
        ' text, including blank, writes no UnutilizedStcgFlag element. The long-term version below
        ' also lists NO.
        Select Case sprSTCG_Sheet1.Cells(52, K).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
            Case Else
        End Select

        'Following data is to be picked from Previous year ITR
        Dim BlnSec54 As Boolean = False
        ' Previous-year rows are written only when the flag text is exactly Yes and
        ' sprSTCG3_Sheet1 has rows. BlnSec54 records whether any row claims section 54B so that a
        ' second pass can write those rows under a separate element.
        If sprSTCG_Sheet1.Cells(52, K).Text = "Yes" Then
            If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                ' UnutilizedCg is opened before it is known whether any non-54B row exists, so
                ' when every row is 54B it is written with no children.
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For I = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1

                    ' A 54B row is skipped here, and GoTo SKIP3 jumps to the label just before
                    ' Next I, so it works as a continue. For example, rows with sections 54, 54B
                    ' and 54F put the 54 and 54F rows here and the 54B row in UnutilizedCgConst
                    ' below.
                    If sprSTCG3_Sheet1.Cells(I, 1).Text = "54B" Then
                        BlnSec54 = True
                        GoTo SKIP3
                    End If

                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    ' Columns of sprSTCG3_Sheet1: 0 is the year of transfer, 1 the section, 2 the
                    ' year of acquisition, 3 the amount utilized and 4 the amount unutilized.
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(I, 0).Text))
                    textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(I, 1).Text))
                    ' Only the first four characters of the year text are kept, so "2019-20"
                    ' becomes 2019; shorter text is passed whole.
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprSTCG3_Sheet1.Cells(I, 2).Text, 4))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(I, 3).Value))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(I, 4).Value))
                    textWriter.WriteEndElement()
SKIP3:
                Next I

                ' Closes UnutilizedCg before UnutilizedCgConst opens, so the two are siblings.
                textWriter.WriteEndElement()   'End of UnutilizedCg
                If BlnSec54 = True Then
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgConst")
                    For I = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                        ' The comparison is exact, so a section cell reading "54B " with a
                        ' trailing space goes to the first pass instead. Here SectionClmd is
                        ' written as the literal 54B rather than the cell text.
                        If sprSTCG3_Sheet1.Cells(I, 1).Text = "54B" Then
                            textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtlsConst")
                            ' Unlike the first pass, the transfer year is written without
                            ' trimming.
                            textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprSTCG3_Sheet1.Cells(I, 0).Text)
                            textWriter.WriteElementString(STRVAR & "SectionClmd", "54B")
                            textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprSTCG3_Sheet1.Cells(I, 2).Text, 4))
                            textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(I, 3).Value))
                            textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(I, 4).Value))
                            textWriter.WriteEndElement() 'Unutilized
                        End If
                    Next I
                    textWriter.WriteEndElement() 'End of Unutilized
                End If
            End If
        End If

        ' Rows 54 and 55 give the deemed short-term amounts and are written whatever the
        ' unutilized flag says.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(54, K).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(55, K).Value))
        ' StrTaxAddto is a Double despite its name. It adds up column 5 of the DTAA rows for the
        ' total written after the loop.
        Dim StrTaxAddto As Double = 0
        ' DTAA rows from sprSTCG4_Sheet1 map to columns as follows: 0 is country name, 1 is
        ' country code (not trimmed), 2 is article, 3 is certification, 4 is item number and 5 is
        ' amount. With no rows the NRICgDTAA wrapper is left out.
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For I = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprSTCG4_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG4_Sheet1.Cells(I, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(I, 2).Text))
                ' Only the first character of the certification text is kept, so "Yes" becomes Y
                ' and "No" becomes N.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprSTCG4_Sheet1.Cells(I, 3).Text, 1))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(I, 4).Text))
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprSTCG4_Sheet1.Cells(I, 5).Value))
                ' The same Val of the same cell is used for both the written amount and the
                ' running sum, so the total matches the amounts written.
                StrTaxAddto = StrTaxAddto + Val(sprSTCG4_Sheet1.Cells(I, 5).Value)
                textWriter.WriteEndElement()
            Next I
            textWriter.WriteEndElement() 'NRICgDTAA
        End If
        ' Unlike the long-term total, this one is computed here. Math.Round uses
        ' round-half-to-even by default, so a sum of 1200.4 + 300.3 = 1500.7 writes 1501 while an
        ' exact 1500.5 writes 1500. With no DTAA rows the total is still written, as 0.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Math.Round(StrTaxAddto))
        ' AmtDeemedCGSec54Dtls is written unconditionally with a fixed grand total of 0 and no
        ' detail rows; no sheet cell feeds it.
        textWriter.WriteStartElement(STRVAR & "AmtDeemedCGSec54Dtls")
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", "0")

        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        textWriter.WriteEndElement() 'AmtDeemedCGSec54Dtls

        'Total STCG
        textWriter.WriteElementString(STRVAR & "DeemedStcgOnAssets", Val(sprSTCG_Sheet1.Cells(56, K).Value))
        ' TotalSTCG comes from row 58, not from adding the blocks above. The end call after it
        ' closes ShortTermCapGainFor23.
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(58, K).Value))
        textWriter.WriteEndElement()

        'Long Term Capital Gain
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain23")
        ' K is set to 4 again for sprLTCG_Sheet1, whose single-valued rows also keep their values
        ' in column 4.
        K = 4
        '1) Sale of Land & Building
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        ' The long-term land and building block mirrors the short-term rows 2 to 12 but reads
        ' sprLTCG_Sheet1.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, K).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, K).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, K).Value))

        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, K).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, K).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, K).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, K).Value))
        textWriter.WriteEndElement() 'DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, K).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Exemption detail rows for long-term land and building come from sprDeduct1_Sheet1, with
        ' code in column 0 and amount in column 1.
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next I
        End If

        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, K).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, K).Value))
        textWriter.WriteEndElement() 'SaleofLandBuild

        'Slumpsale
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInLtcg")
        ' Unlike the short-term slump sale, this block writes SlumpBalance from row 16 plus an
        ' exemption wrapper fed by sprDeduct2_Sheet1, then the gain from row 18.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, K).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, K).Value))
        textWriter.WriteElementString(STRVAR & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, K).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next I
        End If

        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, K).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54

        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, K).Value))
        textWriter.WriteEndElement() 'SlumpSaleInLtcg

        '3) Bonds & Debentures
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        ' Bonds and debentures read rows 20 to 28, skipping row 21, with exemption rows from
        ' sprDeduct6_Sheet1.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, K).Value))

        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, K).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, K).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, K).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, K).Value))
        textWriter.WriteEndElement() 'DeductSec48

        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, K).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct6_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprDeduct6_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct6_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct6_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next I
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, K).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, K).Value))
        textWriter.WriteEndElement() 'SaleofBondsDebntr
        'Transaction on which Sec 112 is applicable
        For J = K To sprLTCG_Sheet1.ColumnCount - 1
            If J = sprLTCG_Sheet1.ColumnCount - 1 And sprLTCG_Sheet1.Cells(29, J).Text = "" Then
                Exit For
            End If
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
            If sprLTCG_Sheet1.Cells(29, J).Text <> "" Then
                ' Type text is matched by untrimmed prefix. Listed Securities maps to 22, GDR maps
                ' to 5ACA1b, and anything else maps to an empty code.
                If sprLTCG_Sheet1.Cells(29, J).Text.StartsWith("Listed Securities") Then
                    textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22") 'Section 112
                ElseIf sprLTCG_Sheet1.Cells(29, J).Text.StartsWith("GDR") Then
                    textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b") 'Section 115ACA(1)(b)
                Else
                    textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "")
                End If
            Else
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "")
            End If
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, J).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, J).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, J).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, J).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, J).Value))
            textWriter.WriteEndElement() 'DeductSec48
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, J).Value))
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
            ' Exemption detail rows are attached by column: column 4 reads sprDeduct31_Sheet1 and
            ' column 5 reads sprDeduct32_Sheet1. Any further column gets only the grand total from
            ' row 37.
            Select Case J
                Case 4
                    'Deduct Sec 54 to Sec 54F
                    If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                        For I = 0 To sprDeduct31_Sheet1.NonEmptyRowCount - 1
                            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct31_Sheet1.Cells(I, 0).Text))
                            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct31_Sheet1.Cells(I, 1).Value))
                            textWriter.WriteEndElement()
                        Next I
                    End If
                Case 5
                    'Deduct Sec 54 to Sec 54F
                    If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
                        For I = 0 To sprDeduct32_Sheet1.NonEmptyRowCount - 1
                            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct32_Sheet1.Cells(I, 0).Text))
                            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct32_Sheet1.Cells(I, 1).Value))
                            textWriter.WriteEndElement()
                        Next I
                    End If
            End Select
            textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, J).Value))
            textWriter.WriteEndElement() 'ExemptionOrDednUs54
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, J).Value))
            textWriter.WriteEndElement() 'Proviso112Applicabledtls
            textWriter.WriteEndElement() 'Proviso112Applicable
        Next J

        '5) For Non Resident
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")

        ' The non-resident proviso block reads row 41, an exemption wrapper fed by
        ' sprDeduct4_Sheet1 with its total in row 42, and the balance in row 43.
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(41, K).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        If sprDeduct4_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprDeduct4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct4_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct4_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next I
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(42, K).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(43, K).Value))
        textWriter.WriteEndElement() 'NRIProvisoSection48
        ' NRIOnSec112and115 is written only when row 44 of column 4 has text. Once entered, it
        ' writes each column from 4 to the last with no blank check, so an empty later column
        ' still yields a detail element of zeros and an empty code.
        If sprLTCG_Sheet1.Cells(44, K).Text <> "" Then
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
            For J = K To sprLTCG_Sheet1.ColumnCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
                ' The section code is the trimmed row-44 text as entered; unlike the section 112
                ' block above, it is not mapped to a short code.
                textWriter.WriteElementString(STRVAR & "SectionCode", Trim(sprLTCG_Sheet1.Cells(44, J).Text))
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(45, J).Value))
                textWriter.WriteStartElement(STRVAR & "DeductSec48")
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(47, J).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(48, J).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(49, J).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(50, J).Value))
                textWriter.WriteEndElement() 'DeductSec48
                textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(51, J).Value))

                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                ' Column 4 takes exemption rows from sprDeduct51_Sheet1 and column 5 from
                ' sprDeduct52_Sheet1. The grand total comes from row 54 and the gain from row 55,
                ' with rows 52 and 53 not read.
                Select Case J
                    Case 4
                        'Deduct Sec 54 to Sec 54F
                        If sprDeduct51_Sheet1.NonEmptyRowCount <> 0 Then
                            For I = 0 To sprDeduct51_Sheet1.NonEmptyRowCount - 1
                                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct51_Sheet1.Cells(I, 0).Text))
                                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct51_Sheet1.Cells(I, 1).Value))
                                textWriter.WriteEndElement()
                            Next I
                        End If
                    Case 5
                        'Deduct Sec 54 to Sec 54F
                        If sprDeduct52_Sheet1.NonEmptyRowCount <> 0 Then
                            For I = 0 To sprDeduct52_Sheet1.NonEmptyRowCount - 1
                                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct52_Sheet1.Cells(I, 0).Text))
                                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct52_Sheet1.Cells(I, 1).Value))
                                textWriter.WriteEndElement()
                            Next I
                        End If
                End Select
                textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(54, J).Value))
                textWriter.WriteEndElement() 'ExemptionOrDednUs54
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(55, J).Value))
                textWriter.WriteEndElement() 'NRIOnSec112and115Dtls
            Next J
            textWriter.WriteEndElement() 'NRIOnSec112and115
        End If


        ' The foreign-asset block copies six single values from rows 56 to 61 with no nested
        ' elements.
        textWriter.WriteStartElement(STRVAR & "NRISaleofForeignAsset")
        textWriter.WriteElementString(STRVAR & "SaleonSpecAsset", Val(sprLTCG_Sheet1.Cells(56, K).Value))
        textWriter.WriteElementString(STRVAR & "DednSpecAssetus115", Val(sprLTCG_Sheet1.Cells(57, K).Value))
        textWriter.WriteElementString(STRVAR & "BalonSpeciAsset", Val(sprLTCG_Sheet1.Cells(58, K).Value))
        textWriter.WriteElementString(STRVAR & "SaleOtherSpecAsset", Val(sprLTCG_Sheet1.Cells(59, K).Value))
        textWriter.WriteElementString(STRVAR & "DednOtherSpecAssetus115", Val(sprLTCG_Sheet1.Cells(60, K).Value))
        textWriter.WriteElementString(STRVAR & "BalOtherthanSpecAsset", Val(sprLTCG_Sheet1.Cells(61, K).Value))
        textWriter.WriteEndElement() 'NRISaleofForeignAsset
        '6) Sale of Other Asset
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        ' Other long-term assets read rows 63 to 71, skipping row 64, with exemption rows from
        ' sprDeduct7_Sheet1.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(63, K).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(65, K).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(66, K).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(67, K).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(68, K).Value))
        textWriter.WriteEndElement() 'DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(69, K).Value))

        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        If sprDeduct7_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct7_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct7_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next I
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(70, K).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(71, K).Value))
        textWriter.WriteEndElement() 'SaleofAssetNA

        ' Row 72 holds the long-term unutilized answer. Both NO and No map to N; any unlisted
        ' text, including blank, writes no flag element.
        Select Case sprLTCG_Sheet1.Cells(72, K).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select

        'Following data is to be picked from Previous year ITR
        BlnSec54 = False
        ' This uses the same two-pass split as the short-term block, reading sprDeduct8_Sheet1,
        ' with one difference: rows whose section in column 1 is blank are skipped in the first
        ' pass as well, so they appear in neither element.
        If sprLTCG_Sheet1.Cells(72, K).Text = "Yes" Then
            If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For I = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                    If sprDeduct8_Sheet1.Cells(I, 1).Text <> "" Then
                        If sprDeduct8_Sheet1.Cells(I, 1).Text = "54B" Then
                            BlnSec54 = True
                            ' GoTo SKIP4 lands on the label inside the outer If, just before End
                            ' If and Next I, so the 54B row is passed over without writing
                            ' anything.
                            GoTo SKIP4
                        End If

                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct8_Sheet1.Cells(I, 0).Text))
                        textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprDeduct8_Sheet1.Cells(I, 1).Text))
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprDeduct8_Sheet1.Cells(I, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(I, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(I, 4).Value))
                        textWriter.WriteEndElement()
SKIP4:
                    End If
                Next I

                ' Closes UnutilizedCg; it is written even when every row was 54B or blank, as long
                ' as the sheet had rows.
                textWriter.WriteEndElement()
                If BlnSec54 = True Then
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgConst")
                    For I = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                        If sprDeduct8_Sheet1.Cells(I, 1).Text = "54B" Then
                            textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtlsConst")
                            textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprDeduct8_Sheet1.Cells(I, 0).Text)
                            textWriter.WriteElementString(STRVAR & "SectionClmd", "54B")
                            textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprDeduct8_Sheet1.Cells(I, 2).Text, 4))
                            textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(I, 3).Value))
                            textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(I, 4).Value))
                            textWriter.WriteEndElement() 'Unutilized
                        End If
                    Next I
                    textWriter.WriteEndElement()
                End If
            End If
        End If

        ' Rows 74 and 75 give the deemed long-term amounts, written whatever the flag says.
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(74, K).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(75, K).Value))
        '7) Nri Capital Gain DTAA Asset
        If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
            ' Long-term DTAA rows come from sprDeduct9_Sheet1 and, unlike the short-term ones, are
            ' written without trimming the country name, article or item text.
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For I = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct9_Sheet1.Cells(I, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct9_Sheet1.Cells(I, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct9_Sheet1.Cells(I, 2).Text)
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprDeduct9_Sheet1.Cells(I, 3).Text, 1))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct9_Sheet1.Cells(I, 4).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprDeduct9_Sheet1.Cells(I, 5).Value))
                textWriter.WriteEndElement()
            Next I
            textWriter.WriteEndElement() 'NRICgDTAA
        End If
        ' The long-term DTAA total is copied from row 76 rather than summed from the rows above,
        ' so it depends on the sheet total being current.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(76, K).Value))
        'Total LTCG
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(77, K).Value))
        textWriter.WriteEndElement() 'LongTermCapGain23

        ' The whole-schedule total comes from the txtTotalCG text box through Val, so blank text
        ' writes 0.
        textWriter.WriteElementString(STRVAR & "TotScheduleCGFor23", Val(txtTotalCG.Text))

        ' DeducClaimInfo is written even with no claim rows, so it always carries at least
        ' TotDeductClaim.
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtls")
                textWriter.WriteElementString(STRVAR & "DeductedSecCode", Trim(sprCGDeduct_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(I, 1).Value))
                textWriter.WriteElementString(STRVAR & "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(I, 2).Value))
                ' When IsDate accepts the text, the acquisition date is parsed by the current
                ' culture and written as yyyy-MM-dd, so text read as 5 June 2022 becomes
                ' 2022-06-05. Unparseable or blank text writes an empty DateofAcquist element.
                If IsDate(sprCGDeduct_Sheet1.Cells(I, 3).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", CDate(sprCGDeduct_Sheet1.Cells(I, 3).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", "")
                End If


                textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(I, 4).Value))
                textWriter.WriteEndElement() 'DeducClaimDtls
            Next I
        End If

        ' The total claimed comes from txtTotalDeductClaim through Val rather than from adding
        ' column 1 of the claim rows.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' DeductPAN is written only when the text box is not empty. The check uses the untrimmed
        ' text while the written value is trimmed, so text of only spaces writes an empty element.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "DeductPAN", Trim(txtDeductPAN.Text))
        End If
        textWriter.WriteEndElement() 'DeducClaimInfo


        ' CurrYrLosses reads sprCGSetOffLOsses_Sheet1 rows 0 to 7. Column 2 is current-year
        ' income, columns 3 to 7 are the five loss buckets named by the elements (short-term 15,
        ' 30 and applicable rate, then long-term 10 and 20), and column 8 feeds CurrYrCapGain.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")


        ' Row 0, the losses to be set off, writes only the five loss columns 3 to 7 and no income
        ' or gain.
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()

        ' Each short-term gain row writes income, the other two short-term loss columns and its
        ' gain, skipping its own column and both long-term columns. Row 1 therefore writes columns
        ' 2, 4, 5 and 8.
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()

        ' Row 2 follows the same rule and skips column 4, its own bucket.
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

        ' Long-term rows take all three short-term loss columns plus the other long-term column:
        ' row 4 writes 3, 4, 5 and 7, and row 5 writes 3, 4, 5 and 6.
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

        ' Rows 6 and 7 hold the totals set off and the losses left over, writing only loss columns
        ' 3 to 7, like row 0.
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
        ' Closes CurrYrLosses after its seven child elements.
        textWriter.WriteEndElement()

        ' AccruOrRecOfCG reads sprSetOffCY_Sheet1 rows 0 to 4, one per rate category in the order
        ' 15%, 30%, applicable rate, 10%, 20%. Columns 1 to 4 are the four date-range buckets
        ' named by the elements, and column 0 is not read.
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")

        ' Each category wraps exactly one DateRange element, so two end calls follow each group of
        ' four values.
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

        ' The first end call closes AccruOrRecOfCG and the second closes the ScheduleCGFor23
        ' element opened at the top.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement() 'Schedule CGFor23
' Normal completion falls through to this label and leaves before reaching the handler; Resume
' ERS_EXIT in the handler also returns here, which clears the error state.
ERS_EXIT:
        Exit Sub
ERS:
        ' The form and method name is the only context passed to LogError, and ReportErrors is
        ' called after it.
        Dim STR As String = "frmITR4 - GenerateScheduleCGFor23"
        ClsError.LogError(STR)
        ClsError.ReportErrors()
        Resume ERS_EXIT
    End Sub

End Class
