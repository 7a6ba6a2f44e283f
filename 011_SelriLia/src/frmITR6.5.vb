' Turns the capital-gains part of the form into XML. It reads fixed cells of the form's grids and
' text boxes and writes them through an XmlTextWriter that the caller passes in, always in the
' same order. The one routine covers short-term gains, then long-term gains, deduction claims,
' current-year loss set-off and finally the date-wise accrual table. Each WriteEndElement closes
' the most recently opened element, so the order of the calls alone decides the nesting. Every
' element name is the same string argument with a fixed local name appended, and the writer is
' left just after the closed schedule element.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared


Imports CrystalDecisions.CrystalReports.Engine

Imports System.Security.Cryptography

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Generation of Schedule CG Data"
    ''' <summary>
    ''' Writes one schedule element with everything inside it and returns nothing; all output goes
    ''' to textWriter. Numbers come from cells through Val, so a cell whose text does not begin with
    ''' a number gives 0 and is written as "0". Option Strict Off lets that Double be passed where
    ''' WriteElementString expects a string. Any runtime error jumps to ERR1, which logs and reports
    ''' it and leaves the routine. Elements already written stay in the writer, and the ones still
    ''' open are not ended here.
    ''' </summary>
    Private Sub GenerateScheduleCGFor6(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        '''' Generation of Schedule CG Data
        On Error GoTo ERR1
        ' Col is the grid column that holds the single-value entries in both main grids. It is 4
        ' in both sections, and every fixed-row read below uses it.
        Dim Col As Integer
        Dim BCol As Integer
        Dim K As Integer
        Dim I As Integer

        ' Only the last WriteEndElement before EXIT1 closes this element, so anything added to the
        ' schedule must be written before that call.
        textWriter.WriteStartElement(STRVAR & "ScheduleCG")
        ''' Short Term Capital Gain 
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGain")
        ''''' Sale of Land or Building
        Col = 4
        ' The land and building block reads rows 2 to 12 of column Col in the short-term grid; row
        ' 5 is skipped. If rows are inserted in the grid, these fixed indexes shift and different
        ' values are written without any error.
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, Col).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, Col).Value))
        ' DeductSec48 is nested in SaleofLandBuild and must be closed before BalanceCG. Otherwise
        ' BalanceCG would land inside the deduction element.
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, Col).Value))
        ' TotalDedn is copied from its own cell, not added up from the three items above, so it is
        ' written exactly as the grid holds it.
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, Col).Value))
        textWriter.WriteEndElement() 'End DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, Col).Value))
        'Write the tag for Exemption or Deduction claimed u/s54
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' The exemption details come from a separate grid. When that grid reports no non-empty
        ' rows the loop is skipped, but the wrapper element and its grand total are still written.
        If sprSTCG1_Sheet1.NonEmptyRowCount <> 0 Then
            ' Visits rows 0 to NonEmptyRowCount-1 and skips any row whose amount column is blank,
            ' so a section code with no amount produces no detail. Example: three reported rows
            ' with row 1's amount blank give two ExemptionOrDednUs54Dtls elements.
            For I = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                If sprSTCG1_Sheet1.Cells(I, 1).Text <> "" Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", sprSTCG1_Sheet1.Cells(I, 0).Text)
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(I, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next I
        End If
        ' The grand total is read from the main grid's row 11, not from the sum of the detail
        ' amounts written above.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, Col).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, Col).Value))
        textWriter.WriteEndElement() 'End Sale of Land of Building
        'Wrtie the tag for Slump Sale in STCG
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInStcg")
        ' The short-term slump sale uses rows 14 to 16 only and has no deduction or exemption
        ' sub-elements.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, Col).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, Col).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, Col).Value))
        textWriter.WriteEndElement()
        ''''Wriet the tag for Equity MF on STT
        BCol = Col
        ' Scans from column Col to the grid's last column and writes one EquityMFonSTT element per
        ' column. Only the last column is checked for an empty row-17 label. Example: with
        ' ColumnCount 7, columns 4 and 5 always produce elements (zeros when blank), while column
        ' 6 is written only when its label is filled.
        For I = BCol To sprSTCG_Sheet1.ColumnCount - 1
            If I = sprSTCG_Sheet1.ColumnCount - 1 Then
                If sprSTCG_Sheet1.Cells(17, I).Text = "" Then Exit For
            End If
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
            ' The label is compared as exact text. That one label maps to the first code; every
            ' other value, including a blank label, maps to the second code.
            If sprSTCG_Sheet1.Cells(17, I).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)" Then
                textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
            Else
                textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
            End If

            textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, I).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, I).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, I).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, I).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, I).Value))
            textWriter.WriteEndElement() 'End DeductSec48
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, I).Value))
            textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, I).Value))
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, I).Value))
            textWriter.WriteEndElement() 'End EquityMFonSTTDtls
            ' Closes the EquityMFonSTT element opened at the top of this iteration, so each column
            ' yields one self-contained element.
            textWriter.WriteEndElement()
        Next
        'Txbl Other Asset 48 (Only for NRI)
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        ' Only rows 29 and 30 of column Col are read for this NRI block; it has no deduction
        ' breakdown.
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(29, Col).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(30, Col).Value))
        textWriter.WriteEndElement()
        'Sec115AD
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        ' Follows the same layout as the equity details at fixed rows: consideration at 32,
        ' deductions 34 to 37, balance 38, loss 39 and gain 40. All values come from column Col
        ' only.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(32, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(34, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(35, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(36, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(37, Col).Value))
        textWriter.WriteEndElement() 'End DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(38, Col).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(39, Col).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(40, Col).Value))
        textWriter.WriteEndElement() 'End NRISecur115AD
        'Wrtie the tag for Sale on Other Assets
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        ' The other-assets block reads rows 42 to 51 of column Col. Its exemption details come
        ' from the sprSTCG2 grid rather than sprSTCG1.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(42, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(44, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(45, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(46, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(47, Col).Value))
        textWriter.WriteEndElement() 'End DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(48, Col).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(49, Col).Value))
        'Wrtie the tag for Exemption or Deduction claimed u/s54
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Uses the same rules as the first exemption loop: the row count comes from the sheet, and
        ' rows with a blank amount are skipped.
        If sprSTCG2_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                If sprSTCG2_Sheet1.Cells(I, 1).Text <> "" Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", sprSTCG2_Sheet1.Cells(I, 0).Text)
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(I, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next I
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(50, Col).Value))
        textWriter.WriteEndElement() 'ExemptionOrDednUs54
        ' Written after ExemptionOrDednUs54 is closed, so the gain is a sibling of the exemption
        ' element, not a child of it.
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(51, Col).Value))
        textWriter.WriteEndElement() 'End SaleOnOtherAssets
        ''' Wrtie the tag for Unutilized STCG
        Select Case sprSTCG_Sheet1.Cells(52, Col).Text
            ' Only the listed cell texts produce a flag. Any other text, such as "No" or a blank
            ' cell, writes no UnutilizedStcgFlag element at all.
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "NO"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")

        End Select
        ' Previous-year details are written only when the flag cell reads exactly "Yes" and
        ' sprSTCG3 has rows. Otherwise no UnutilizedCg element appears, even if the grid holds
        ' data.
        If sprSTCG_Sheet1.Cells(52, Col).Text = "Yes" Then
            If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For I = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(I, 0).Text))
                    textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(I, 1).Text))
                    ' Keeps only the first four characters of the year text; for example "2015-16"
                    ' becomes "2015".
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprSTCG3_Sheet1.Cells(I, 2).Text, 4))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(I, 3).Value))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(I, 4).Value))
                    textWriter.WriteEndElement()
                Next I
                textWriter.WriteEndElement() 'End UnutilizedCg
            End If
        End If
        ' The deemed amounts come from rows 54 and 55 of column Col.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(54, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(55, Col).Value))
        'Wrtie the tag for NRI Cg on DTAA
        Dim TotalAmtTaxUsDTAAStcg As Double = Nothing
        ' The running total starts at 0, so when the DTAA grid is empty no NRICgDTAA element is
        ' written but the total element still follows with 0.
        If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For I = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprSTCG4_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "CountryCode", (sprSTCG4_Sheet1.Cells(I, 1).Text))
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(I, 2).Text))
                ' Writes only the first character of the flag cell, so "Yes" is sent as "Y" and
                ' "No" as "N".
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprSTCG4_Sheet1.Cells(I, 3).Text, 1))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(I, 4).Text))
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprSTCG4_Sheet1.Cells(I, 5).Value))
                ' Adds up Val of column 5 on each written row. This sum, not a grid cell, becomes
                ' the short-term DTAA total.
                TotalAmtTaxUsDTAAStcg += Val(sprSTCG4_Sheet1.Cells(I, 5).Value)
                textWriter.WriteEndElement()
            Next I
            textWriter.WriteEndElement()
        End If
        ' Math.Round with 0 digits rounds a half to the nearest even number. Example: 1200.4 +
        ' 300.3 = 1500.7 is written as 1501, while 1500.5 becomes 1500 and 1501.5 becomes 1502.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Math.Round(TotalAmtTaxUsDTAAStcg, 0))
        ' The depreciable-asset amount is read from row 56 and the total from row 58; row 57 is
        ' not read.
        textWriter.WriteElementString(STRVAR & "DeemedSTCGDeprAsset", Val(sprSTCG_Sheet1.Cells(56, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(58, Col).Value))
        textWriter.WriteEndElement() ' End of Short Term

        ' The long-term section follows the short-term pattern but reads sprLTCG. Its exemption
        ' details come from sprDeduct1 and sprDeduct2, and its previous-year and DTAA rows from
        ' sprDeduct7 and sprDeduct8.
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain")
        ' Setting Col again keeps both sections on the same single-value column; Col is not
        ' changed anywhere in between.
        Col = 4
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, Col).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, Col).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, Col).Value))
        textWriter.WriteEndElement() 'End DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, Col).Value))
        'Write the tag for Exemption Or Deduction Us54
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Same blank-amount skipping as the short-term loops, but section codes are trimmed here
        ' before they are written.
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                If sprDeduct1_Sheet1.Cells(I, 1).Text <> "" Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(I, 0).Text))
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(I, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next I
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, Col).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, Col).Value))
        textWriter.WriteEndElement() 'End Sale of Land of Building
        ' The long-term slump sale adds SlumpBalance and an exemption element holding only a grand
        ' total, all from rows 14 to 18.
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInLtcg")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, Col).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, Col).Value))
        textWriter.WriteElementString(STRVAR & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, Col).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, Col).Value))
        textWriter.WriteEndElement() 'End ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, Col).Value))
        textWriter.WriteEndElement()
        'Write the sales for others Bonds or Debt Tag
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        ' The bonds and debentures block reads rows 20 to 28. Its exemption element carries only
        ' the grand total from row 27, with no detail rows.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, Col).Value))
        textWriter.WriteEndElement() 'End DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, Col).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, Col).Value))
        textWriter.WriteEndElement() 'End ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, Col).Value))
        textWriter.WriteEndElement()
        'Write the tag from ProvisoApplicable For Foreign Currency Bonds
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
        ' The section code is a fixed literal, not taken from the grid, so this element is written
        ' the same way on every call.
        textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
        textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, Col).Value))
        textWriter.WriteEndElement() 'End DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, Col).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, Col).Value))
        textWriter.WriteEndElement() 'End ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, Col).Value))
        ' The first call closes Proviso112Applicabledtls and the second closes
        ' Proviso112Applicable; swapping or dropping either shifts every later element one level
        ' deeper.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ''''''Wrtie the tag for NRI Proviso Sec 48
        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        ' Rows 40 to 42 give the value without benefit, its exemption total and the balance.
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(40, Col).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(41, Col).Value))
        textWriter.WriteEndElement() 'End ExemptionOrDednUs54
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(42, Col).Value))
        textWriter.WriteEndElement() 'End of NRI Proviso Sec 48
        '''Wrtie the tag from NRI on Sec 112 and 115
        If sprLTCG_Sheet1.Cells(43, Col).Text <> "" And Val(sprLTCG_Sheet1.Cells(44, Col).Value) > 0 Then
            ' The wrapper opens only when column Col itself has a section code and a positive
            ' consideration. Columns after it are then tested one by one the same way, so a filled
            ' column 5 is ignored when column 4 is empty.
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
            ' Example: column 4 with a code and 50000, column 5 blank, and column 6 with a code
            ' but 0 consideration gives exactly one NRIOnSec112and115Dtls element.
            For I = Col To sprLTCG_Sheet1.ColumnCount - 1
                If sprLTCG_Sheet1.Cells(43, I).Text <> "" And Val(sprLTCG_Sheet1.Cells(44, I).Value) > 0 Then
                    textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
                    textWriter.WriteElementString(STRVAR & "SectionCode", Trim(sprLTCG_Sheet1.Cells(43, I).Text))
                    textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(44, I).Value))
                    textWriter.WriteStartElement(STRVAR & "DeductSec48")
                    textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(46, I).Value))
                    textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(47, I).Value))
                    textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(48, I).Value))
                    textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(49, I).Value))
                    textWriter.WriteEndElement()
                    textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(50, I).Value))
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                    textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(51, I).Value))
                    textWriter.WriteEndElement() 'End ExemptionOrDednUs54
                    textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(52, I).Value))
                    textWriter.WriteEndElement() 'End NRIOnSec112and115Dtls
                End If
            Next
            textWriter.WriteEndElement() 'End NRIOnSec112and115
        End If
        'Write the tag for Sale of Asset NA
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        ' The asset block reads rows 55 to 63, and its exemption details come from sprDeduct2 with
        ' the same blank-amount skipping.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(55, Col).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(57, Col).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(58, Col).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(59, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(60, Col).Value))
        textWriter.WriteEndElement() 'End DeductSec48
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(61, Col).Value))
        'Wrtie the tag for Exemption or Deductions Claimed Us54
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            For I = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                If sprDeduct2_Sheet1.Cells(I, 1).Text <> "" Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(I, 0).Text))
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(I, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next I
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(62, Col).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(63, Col).Value))
        textWriter.WriteEndElement() 'End SaleofAssetNA
        ' Unlike the short-term flag, both "NO" and "No" map to "N". Case Else writes no flag
        ' element, so any unlisted text leaves the flag out.
        Select Case sprLTCG_Sheet1.Cells(64, Col).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
            Case Else

        End Select
        ' Previous-year rows come from sprDeduct7, under the same rule as the short-term block:
        ' the flag must read "Yes" and the grid must have rows.
        If sprLTCG_Sheet1.Cells(64, Col).Text = "Yes" Then
            If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
                For I = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct7_Sheet1.Cells(I, 0).Text))
                    textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprDeduct7_Sheet1.Cells(I, 1).Text))
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Microsoft.VisualBasic.Left(sprDeduct7_Sheet1.Cells(I, 2).Text, 4))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct7_Sheet1.Cells(I, 3).Value))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct7_Sheet1.Cells(I, 4).Value))
                    textWriter.WriteEndElement()
                Next I
                textWriter.WriteEndElement() 'End UnutilizedCg
            End If
        End If
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(66, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(67, Col).Value))
        'Wrtie the tag for NRI Cg on DTAA
        If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
            ' Long-term DTAA cells are written untrimmed and are not summed. The total that
            ' follows is read from row 68 of the grid instead.
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For K = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct8_Sheet1.Cells(K, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct8_Sheet1.Cells(K, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct8_Sheet1.Cells(K, 2).Text)
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Microsoft.VisualBasic.Left(sprDeduct8_Sheet1.Cells(K, 3).Text, 1))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct8_Sheet1.Cells(K, 4).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprDeduct8_Sheet1.Cells(K, 5).Value))
                textWriter.WriteEndElement()
            Next K
            textWriter.WriteEndElement()
        End If
        ' The total DTAA and total LTCG values come from rows 68 and 69 of column Col.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(68, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(69, Col).Value))
        textWriter.WriteEndElement() 'End LongTermCapGain
        ' The total for the head is read from a text box through Val, so a blank box is written as
        ' 0.
        textWriter.WriteElementString(STRVAR & "IncChargeableHeadCapGain", Val(txtTotalCG.Text))
        'Writing Deduction Claim Information Start
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        'CGDeduc
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then
            ' Writes one DeducClaimDtls element for every reported row; unlike the exemption
            ' loops, rows are not skipped when a cell is blank.
            For I = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtls")
                textWriter.WriteElementString(STRVAR & "DeductedSecCode", sprCGDeduct_Sheet1.Cells(I, 0).Text)
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(I, 1).Value))
                textWriter.WriteElementString(STRVAR & "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(I, 2).Value))
                ' IsDate and CDate read the text using the current culture, and the result is
                ' written in ISO form. For example, a cell read as 5 March 2016 becomes
                ' "2016-03-05"; text that is not a date gives an empty element.
                If IsDate(sprCGDeduct_Sheet1.Cells(I, 3).Text) = True Then
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", CDate(sprCGDeduct_Sheet1.Cells(I, 3).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", "")
                End If
                ' A positive amount is written as a number. Otherwise the raw cell text is used,
                ' so "-500" is written as "-500" and a blank cell as an empty element.
                If Val(sprCGDeduct_Sheet1.Cells(I, 4).Value) > 0 Then
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(I, 4).Value))
                Else
                    textWriter.WriteElementString(STRVAR & "AmtDeposited", sprCGDeduct_Sheet1.Cells(I, 4).Text)
                End If
                textWriter.WriteEndElement()
            Next I
        End If

        'Write the Total Deduction
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text)) ' (Total of Clause 25 Column 5  Sch. CG9
        ' DeductPAN is left out only when the box is truly empty. A box holding just spaces passes
        ' this test and is written, trimmed, as an empty element.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "DeductPAN", Trim(txtDeductPAN.Text))
        End If
        textWriter.WriteEndElement() 'End DeducClaimInfo

        'CurrYrLosse
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        ' - In loss to be set-off
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        ' The set-off grid is read by fixed rows: 0 is the loss to be set off, 1 to 5 are the gain
        ' categories, 6 is the total and 7 the remainder. Column 2 is income, 3 to 5 the
        ' short-term loss columns, 6 and 7 the long-term ones, and 8 the current-year gain.
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()
        '- In STCG 15Per
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        ' Each category row leaves out the loss column for its own rate. Row 1 skips column 3, and
        ' the short-term rows also skip both long-term loss columns 6 and 7.
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()
        '- In STCG 30Per
        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement()
        '- In STCG Applicable Rate
        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement()
        '- In LTCG 10Per
        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        ' This row leaves out column 6, its own rate, but includes column 7; the 20 percent row
        ' below does the opposite.
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement()
        '- In LTCG 20Per
        textWriter.WriteStartElement(STRVAR & "InLtcg20Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement()
        ' Total LossSetOff  
        textWriter.WriteStartElement(STRVAR & "TotLossSetOff")
        ' The total and remaining rows carry only the five loss columns, 3 to 7. They have no
        ' income or current-year gain.
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteEndElement()
        ' Loss Remaining Unset OFF
        textWriter.WriteStartElement(STRVAR & "LossRemainSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteEndElement()

        textWriter.WriteEndElement() 'CurrYrLosses
        'Writing Deduction Claim Information End

        'Start AccruOrRecOfCG
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
        ' The accrual table maps grid rows 0 to 4, in the order the elements appear, to the
        ' categories. Columns 1 to 5 give one value per date-range element, and column 0 is not
        ' read.
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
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
        ' Closes AccruOrRecOfCG after its five category elements, each of which closes its own
        ' DateRange and category element first.
        textWriter.WriteEndElement()
        'AccruOrRecOfCg End

        textWriter.WriteEndElement() 'End ScheduleCG
' Normal completion falls through to here and leaves without touching the error handler.
EXIT1:
        Exit Sub
ERR1:
        ' Reached only from On Error. It logs the routine name, shows the errors, and Resume EXIT1
        ' clears the error and exits.
        ClsError.LogError("frmITR6 - GenerateScheduleCGFor6")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub


#End Region


End Class
