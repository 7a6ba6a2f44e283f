' Turns the capital-gains part of a tax-return form into XML. It reads fixed cells of the form's
' spreadsheet grids and a few text boxes, and writes them through a writer the caller supplies.
' One method walks the schedule from top to bottom: short-term gains, long-term gains, the
' chargeable total, deduction claims by section, current-year loss set-off, and amounts split by
' date range. The caller must open the writer and place it where ScheduleCG belongs. Nothing is
' summed here: every total comes from its own cell as it stands, so the XML matches what the grids
' show.
Imports System.IO
Imports System.Xml
Imports Microsoft.Office.Interop
Imports DITRFILINGXML
Imports System.Data.SqlClient
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes one complete ScheduleCG element. STRVAR is joined to the front of every element name
    ''' exactly as given, with no separator added, so a caller wanting a prefixed name must put any
    ''' separator inside STRVAR itself. Most numeric cells pass through Val, which reads only the
    ''' leading number of the text: "250abc" gives 250 and non-numeric text gives 0. The Double it
    ''' returns is then turned into the element's string by implicit conversion, so 1500.0 is
    ''' written as "1500".
    ''' </summary>
    Private Sub GenerateScheduleCGFor6(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' XmlTextWriter writes elements in the order the calls are made and does not check them
        ' against any schema. The order of the calls below therefore is the order of the output,
        ' and every start call needs exactly one matching end call for the nesting to hold.
        textWriter.WriteStartElement(STRVAR & "ScheduleCG")
        textWriter.WriteStartElement(STRVAR & "ShortTermCapGain")
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        ' sprSTCG_Sheet1 is read by fixed zero-based row, always in column 4. The row numbers are
        ' positions in the grid layout. Inserting, deleting or reordering a grid row shifts every
        ' later read and writes values under the wrong element names without any error.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, 4).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, 4).Value))
        ' The deduction group closes after TotalDedn. TotalDedn is read from its own cell and is
        ' not the sum of the three costs above, so the two agree only if the grid keeps them in
        ' step.
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, 4).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        'Section 54B 1
        'Section 54D 2
        If (sprSTCG1_Sheet1.NonEmptyRowCount) Then
            For i As Integer = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                ' A row is written only when its amount column has text. A row with a section code
                ' but a blank amount is dropped. A row with an amount but no code is written with
                ' an empty ExemptionSecCode.
                If (sprSTCG1_Sheet1.Cells(i, 1).Text <> "") Then
                    textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                    textWriter.WriteElementString(STRVAR & "ExemptionSecCode", sprSTCG1_Sheet1.Cells(i, 0).Text)
                    textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG1_Sheet1.Cells(i, 1).Value))
                    textWriter.WriteEndElement()
                End If
            Next
        End If
        ' ExemptionGrandTotal comes from the main sheet rather than from adding up the detail
        ' rows, so it is written even when every detail row was skipped.
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, 4).Value))
        ' This end call closes SaleofLandBuild; the deduction and exemption groups were already
        ' closed inside it. Adding or removing an end call here would shift every later element to
        ' the wrong depth.
        textWriter.WriteEndElement()
        ' The slump-sale group has no deduction or exemption children and is always written, even
        ' when all three of its cells are 0.
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInStcg")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, 4).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprSTCG_Sheet1.Cells(15, 4).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(16, 4).Value))
        textWriter.WriteEndElement()
        ' The equity mutual-fund group is written only when its section-code cell has text or its
        ' consideration is non-zero. Example: code blank, consideration 0, acquisition cost 800 in
        ' row 20. The whole group, cost included, is left out. The VB Or evaluates both sides, so
        ' both cells are always read.
        If (sprSTCG_Sheet1.Cells(17, 4).Text <> "" Or Val(sprSTCG_Sheet1.Cells(18, 4).Value) <> 0) Then
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
            ' The section code is passed as the raw cell Value, not through Val, so whatever the
            ' cell holds is written as text.
            textWriter.WriteElementString(STRVAR & "MFSectionCode", sprSTCG_Sheet1.Cells(17, 4).Value)
            ' Only one detail child is written, built from fixed rows. The two end calls after
            ' CapgainonAssets close this detail element first and then EquityMFonSTT.
            textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(18, 4).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(20, 4).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(21, 4).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(22, 4).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(23, 4).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(24, 4).Value))
            textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(25, 4).Value))
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(26, 4).Value))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        End If
        '''' NAME:		    NRITransacSec48
        '''' DESCRIPTION:   NRITransacSec48
        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        ' This group is written every time, with no gate, and holds only the two amounts from rows
        ' 28 and 29.
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(28, 4).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(29, 4).Value))
        textWriter.WriteEndElement()

        '''' NAME:		    NRISecur115AD
        '''' DESCRIPTION:   NRISecur115AD
        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        ' The four unquoted-share fields and FullConsideration each come from their own row.
        ' FullConsideration is not derived from the four values above it.
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(32, 4).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(33, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(34, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(35, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(36, 4).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(38, 4).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(39, 4).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(40, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(41, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(42, 4).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(43, 4).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(44, 4).Value))
        ' This closes NRISecur115AD. Its DeductSec48 child was closed before BalanceCG, so the
        ' three trailing amounts sit directly inside the group.
        textWriter.WriteEndElement()

        ''''NAME:		   SaleOnOtherAssets
        '''' DESCRIPTION:   SaleOnOtherAssets
        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprSTCG_Sheet1.Cells(47, 4).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprSTCG_Sheet1.Cells(48, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprSTCG_Sheet1.Cells(49, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprSTCG_Sheet1.Cells(50, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(51, 4).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(53, 4).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(54, 4).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(55, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(56, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(57, 4).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(58, 4).Value))
        ' DeemedSTCGDeprAsset sits between the Sec94 loss and the exemption group. No other
        ' short-term group has this element, so this group's row offsets run one further than the
        ' NRISecur115AD layout it otherwise matches.
        textWriter.WriteElementString(STRVAR & "DeemedSTCGDeprAsset", Val(sprSTCG_Sheet1.Cells(59, 4).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Section 54B 1
        ' Sectiopn 54D 2
        For i As Integer = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
            ' This loop has no outer count check, unlike the first exemption loop. With a count of
            ' 0 the For runs from 0 to -1 and the body never executes, so the result is the same.
            ' Rows with a blank amount are skipped here too.
            If (sprSTCG2_Sheet1.Cells(i, 1).Text <> "") Then
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", sprSTCG2_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprSTCG2_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(60, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(61, 4).Value))
        textWriter.WriteEndElement()
        ' The flag element is always present. Only the texts Yes and No map to Y and N. Any other
        ' text, including a blank cell, writes X.
        Select Case sprSTCG_Sheet1.Cells(62, 4).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select
        ' The UnutilizedCg wrapper appears only when this grid has rows, unlike the exemption
        ' wrappers. Every row in range is written with no blank check, so an empty row inside the
        ' range gives a detail element with empty text fields and 0 amounts.
        If (sprSTCG3_Sheet1.NonEmptyRowCount > 0) Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For i As Integer = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprSTCG3_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprSTCG3_Sheet1.Cells(i, 1).Text))
                ' Strings.Left keeps at most the first four characters. A seven-character entry is
                ' cut to four, shorter text is written whole, and an empty cell writes an empty
                ' element.
                textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG3_Sheet1.Cells(i, 2).Text, 4))
                textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG3_Sheet1.Cells(i, 3).Value))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG3_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' The two deemed-gain amounts come from rows 64 and 65. Row 63 is not read.
        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(64, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(65, 4).Value))
        ' Each DTAA grid row becomes one NRIDTAADtls element. DTAAamt and ItemNoincl are written
        ' as trimmed text, not through Val, so any separators or symbols typed there pass through
        ' unchanged.
        If (sprSTCG4_Sheet1.NonEmptyRowCount > 0) Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For i As Integer = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "DTAAamt", Trim(sprSTCG4_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprSTCG4_Sheet1.Cells(i, 1).Text))
                textWriter.WriteElementString(STRVAR & "CountryName", sprSTCG4_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG4_Sheet1.Cells(i, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprSTCG4_Sheet1.Cells(i, 4).Text))
                ' Rates are parsed with Val and rounded to two places before writing, so 12.3456
                ' is written as 12.35.
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 5).Value), 2))
                ' Only the first character of the certification cell is kept, so Yes writes Y and
                ' No writes N. An empty cell writes an empty element.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprSTCG4_Sheet1.Cells(i, 6).Text, 1))
                textWriter.WriteElementString(STRVAR & "SecITAct", Trim(sprSTCG4_Sheet1.Cells(i, 7).Text))
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprSTCG4_Sheet1.Cells(i, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAAStcg", Val(txtTotalAmtTaxUsDTAAStcg.Text))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Val(txtTotalAmtTaxUsDTAAStcg.Text))
        ' TotalSTCG is the last child before ShortTermCapGain closes. It is read straight from row
        ' 67 and not checked against the group amounts above.
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(67, 4).Value))
        textWriter.WriteEndElement()
        ' The long-term section reads sprLTCG_Sheet1 by fixed row in column 4 with its own row
        ' map. Its exemption and detail lists come from separate grids, sprDeduct1 through
        ' sprDeduct9, one per group in the order they appear below.
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain")
        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, 4).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, 4).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, 4).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Section 54EC 3
        ' Section 54F 4
        For i As Integer = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
            ' Same rule as the short-term land list: rows with a blank amount are skipped. Here
            ' the section code is also trimmed.
            If (sprDeduct1_Sheet1.Cells(i, 1).Text <> "") Then
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct1_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct1_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "SlumpSaleInLtcg")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, 4).Value))
        textWriter.WriteElementString(STRVAR & "NetWorthOfDivision", Val(sprLTCG_Sheet1.Cells(15, 4).Value))
        ' This group writes SlumpBalance where the other groups write BalanceCG, and it has no
        ' DeductSec48 group.
        textWriter.WriteElementString(STRVAR & "SlumpBalance", Val(sprLTCG_Sheet1.Cells(16, 4).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Unlike the land-and-building list, this loop writes every row in range without checking
        ' the amount. A row with a blank amount appears with ExemptionAmount 0. The lists for
        ' bonds, the 112 proviso, the NRI groups and other assets follow the same rule.
        For i As Integer = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct2_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct2_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(17, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(18, 4).Value))
        ' This closes SlumpSaleInLtcg. Its exemption wrapper was closed after ExemptionGrandTotal,
        ' so CapgainonAssets sits directly under the slump group.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(20, 4).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(22, 4).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(23, 4).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(24, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(25, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(26, 4).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Section 54EC 3
        ' Section 54F 4
        For i As Integer = 0 To sprDeduct3_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct3_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct3_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(27, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(28, 4).Value))
        textWriter.WriteEndElement()
        ' The proviso group is written only when full consideration (row 30) or acquisition cost
        ' (row 32) is non-zero. Example: both are 0 and improvement cost is 500. The whole group
        ' is omitted and the 500 is not written. Row 31 is not read.
        If (Val(sprLTCG_Sheet1.Cells(30, 4).Value) <> 0 Or Val(sprLTCG_Sheet1.Cells(32, 4).Value) <> 0) Then
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
            ' The section code is a fixed literal written by this method, not a value read from
            ' the grid.
            textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(30, 4).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(32, 4).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(33, 4).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(34, 4).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(35, 4).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(36, 4).Value))
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
            For i As Integer = 0 To sprDeduct4_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct4_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct4_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(37, 4).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(38, 4).Value))
            textWriter.WriteEndElement()
            ' Two end calls close the detail element and then Proviso112Applicable, balancing the
            ' two start calls at the top of this block.
            textWriter.WriteEndElement()
        End If
        ' This group is written when LTCGWithoutBenefit (row 41) or BalanceCG (row 43) is
        ' non-zero. It has no DeductSec48 group, and its BalanceCG comes after the exemption group
        ' rather than before it.
        If (Val(sprLTCG_Sheet1.Cells(41, 4).Value) <> 0 Or Val(sprLTCG_Sheet1.Cells(43, 4).Value) <> 0) Then
            textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
            textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(41, 4).Value))
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
            For i As Integer = 0 To sprDeduct5_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct5_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct5_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(42, 4).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(43, 4).Value))
            textWriter.WriteEndElement()
        End If
        ' The gate checks acquisition cost (row 52) and full consideration (row 50). The section
        ' code in row 44 and the fair-value cells do not open the group by themselves. Example:
        ' code filled in, both amounts 0, fair value 900. The whole group is omitted.
        If (Val(sprLTCG_Sheet1.Cells(52, 4).Value) <> 0 Or Val(sprLTCG_Sheet1.Cells(50, 4).Value) <> 0) Then
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
            ' The section code is trimmed text read from row 44. The amounts start at row 46, and
            ' row 51 is skipped between FullConsideration and AquisitCost.
            textWriter.WriteElementString(STRVAR & "SectionCode", Trim(sprLTCG_Sheet1.Cells(44, 4).Text))
            textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(46, 4).Value))
            textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(47, 4).Value))
            textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(48, 4).Value))
            textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(49, 4).Value))
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(50, 4).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(52, 4).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(53, 4).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(54, 4).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(55, 4).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(56, 4).Value))
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
            For i As Integer = 0 To sprDeduct6_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct6_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct6_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(57, 4).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(58, 4).Value))
            textWriter.WriteEndElement()
            ' Two end calls close NRIOnSec112and115Dtls and then NRIOnSec112and115, balancing the
            ' two start calls at the top of this block.
            textWriter.WriteEndElement()
        End If
        ' The other-assets group is always written, with no gate, unlike the three groups just
        ' before it.
        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        textWriter.WriteElementString(STRVAR & "FullValueConsdRecvUnqshr", Val(sprLTCG_Sheet1.Cells(61, 4).Value))
        textWriter.WriteElementString(STRVAR & "FairMrktValueUnqshr", Val(sprLTCG_Sheet1.Cells(62, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdSec50CA", Val(sprLTCG_Sheet1.Cells(63, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullValueConsdOthUnqshr", Val(sprLTCG_Sheet1.Cells(64, 4).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(65, 4).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(67, 4).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(68, 4).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(69, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(70, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(71, 4).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Section 54EC 3
        ' Section 54F 4
        For i As Integer = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
            textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Trim(sprDeduct7_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(sprDeduct7_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(72, 4).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(73, 4).Value))
        textWriter.WriteEndElement()
        ' Same mapping as the short-term flag, except that NO in capitals is also accepted as N
        ' here. Any other text still gives X.
        Select Case sprLTCG_Sheet1.Cells(74, 4).Text
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select
        ' The wrapper is written only when the grid has rows. Each row is written whole with no
        ' blank check, and the acquisition year is cut to four characters.
        If (sprDeduct8_Sheet1.NonEmptyRowCount > 0) Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")
            For i As Integer = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", Trim(sprDeduct8_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "SectionClmd", Trim(sprDeduct8_Sheet1.Cells(i, 1).Text))
                textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct8_Sheet1.Cells(i, 2).Text, 4))
                textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct8_Sheet1.Cells(i, 3).Value))
                textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct8_Sheet1.Cells(i, 4).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(76, 4).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(77, 4).Value))
        ' Same row layout as the short-term DTAA grid: trimmed text columns, rates rounded to two
        ' places, and only the first character of the flag kept.
        If (sprDeduct9_Sheet1.NonEmptyRowCount > 0) Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For i As Integer = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "DTAAamt", Trim(sprDeduct9_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", Trim(sprDeduct9_Sheet1.Cells(i, 1).Text))
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct9_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct9_Sheet1.Cells(i, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", Trim(sprDeduct9_Sheet1.Cells(i, 4).Text))
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprDeduct9_Sheet1.Cells(i, 5).Value), 2))
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprDeduct9_Sheet1.Cells(i, 6).Text, 1))
                textWriter.WriteElementString(STRVAR & "SecITAct", Trim(sprDeduct9_Sheet1.Cells(i, 7).Text))
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprDeduct9_Sheet1.Cells(i, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprDeduct9_Sheet1.Cells(i, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        ' These two totals come from separate text boxes through Val, not from the DTAA rows
        ' above.
        textWriter.WriteElementString(STRVAR & "TotalAmtNotTaxUsDTAALtcg", Val(txtTotalAmtNotTaxUsDTAALtcg.Text))
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(txtTotalAmtTaxUsDTAALtcg.Text))
        ' TotalLTCG is read from row 79 and is the last child before LongTermCapGain closes.
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(79, 4).Value))
        textWriter.WriteEndElement()

        '''' NAME:		    IncChargeableHeadCapGain
        '''' DESCRIPTION:   IncChargeableHeadCapGain
        textWriter.WriteElementString(STRVAR & "IncChargeableHeadCapGain", Val(txtTotalCG.Text))

        '''' NAME: DeducClaimInfo
        '''' DESCRIPTION: Deduction Claimed Info for Captial Gains
        '''' PARAMETERS: DateofTransfer, CostofNewAgriLand, DateofPurchase, AmtDeposited, AmtDeducted
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        ' Each deduction section has its own grid and loop, so all 54B rows are written before any
        ' 54D rows, and so on through 54GA. No row is skipped for being blank.
        For i As Integer = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1

            textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54B")
            ' A date is written in yyyy-MM-dd form only when IsDate accepts the cell text. IsDate
            ' and CDate both parse with the current culture, so the same text can pass on one
            ' machine and fail on another. On failure an empty DateofTransfer element is still
            ' written.
            If (IsDate(sprCGDeduction54B_Sheet1.Cells(i, 0).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54B_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
            End If

            textWriter.WriteElementString(STRVAR & "CostofNewAgriLand", Val(sprCGDeduction54B_Sheet1.Cells(i, 1).Value))

            If (IsDate(sprCGDeduction54B_Sheet1.Cells(i, 2).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54B_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofPurchase", "")
            End If

            textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54B_Sheet1.Cells(i, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54B_Sheet1.Cells(i, 4).Value))
            textWriter.WriteEndElement()

        Next

        ' The 54D rows use the same five-column layout as 54B. Column 0 is the acquisition date
        ' rather than the transfer date, and column 1 is the cost of the new land or building.
        For i As Integer = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54D")
            If (IsDate(sprCGDeduction54D_Sheet1.Cells(i, 0).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofAcquisition", CDate(sprCGDeduction54D_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofAcquisition", "")
            End If

            textWriter.WriteElementString(STRVAR & "CostofNewLandBuilding", Val(sprCGDeduction54D_Sheet1.Cells(i, 1).Value))

            If (IsDate(sprCGDeduction54D_Sheet1.Cells(i, 2).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54D_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofPurchase", "")
            End If

            textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54D_Sheet1.Cells(i, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54D_Sheet1.Cells(i, 4).Value))
            textWriter.WriteEndElement()
        Next
        For i As Integer = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EC")
            If (IsDate(sprCGDeduction54EC_Sheet1.Cells(i, 0).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EC_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
            End If

            ' For 54EC, AmtInvested is left out entirely when the amount is 0. DateofInvestment is
            ' left out when the cell is not a date, whereas DateofTransfer falls back to an empty
            ' element. AmtDeducted is always written, from column 3 rather than column 4.
            If (Val(sprCGDeduction54EC_Sheet1.Cells(i, 1).Value) <> 0) Then
                textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EC_Sheet1.Cells(i, 1).Value))
            End If

            If (IsDate(sprCGDeduction54EC_Sheet1.Cells(i, 2).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EC_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
            End If
            textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EC_Sheet1.Cells(i, 3).Value))
            textWriter.WriteEndElement()
        Next
        ' The 54EE rows follow the 54EC pattern exactly: a zero investment and a non-date
        ' investment cell each drop their element, and AmtDeducted comes from column 3.
        For i As Integer = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54EE")
            If (IsDate(sprCGDeduction54EE_Sheet1.Cells(i, 0).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54EE_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
            End If

            If (Val(sprCGDeduction54EE_Sheet1.Cells(i, 1).Value) <> 0) Then
                textWriter.WriteElementString(STRVAR & "AmtInvested", Val(sprCGDeduction54EE_Sheet1.Cells(i, 1).Value))
            End If

            If (IsDate(sprCGDeduction54EE_Sheet1.Cells(i, 2).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofInvestment", CDate(sprCGDeduction54EE_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
            End If
            textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54EE_Sheet1.Cells(i, 3).Value))
            textWriter.WriteEndElement()
        Next
        ' The 54G and 54GA rows use the 54B layout with CostofNewAsset in column 1. Both dates
        ' fall back to empty elements, and all five columns are always written.
        For i As Integer = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54G")
            If (IsDate(sprCGDeduction54G_Sheet1.Cells(i, 0).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54G_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
            End If
            textWriter.WriteElementString(STRVAR & "CostofNewAsset", Val(sprCGDeduction54G_Sheet1.Cells(i, 1).Value))

            If (IsDate(sprCGDeduction54G_Sheet1.Cells(i, 2).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54G_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofPurchase", "")
            End If

            textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54G_Sheet1.Cells(i, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54G_Sheet1.Cells(i, 4).Value))
            textWriter.WriteEndElement()
        Next
        For i As Integer = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "DeducClaimDtlsUs54GA")
            If (IsDate(sprCGDeduction54GA_Sheet1.Cells(i, 0).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofTransfer", CDate(sprCGDeduction54GA_Sheet1.Cells(i, 0).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofTransfer", "")
            End If
            textWriter.WriteElementString(STRVAR & "CostofNewAsset", Val(sprCGDeduction54GA_Sheet1.Cells(i, 1).Value))

            If (IsDate(sprCGDeduction54GA_Sheet1.Cells(i, 2).Text)) Then
                textWriter.WriteElementString(STRVAR & "DateofPurchase", CDate(sprCGDeduction54GA_Sheet1.Cells(i, 2).Text).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString(STRVAR & "DateofPurchase", "")
            End If

            textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduction54GA_Sheet1.Cells(i, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduction54GA_Sheet1.Cells(i, 4).Value))
            textWriter.WriteEndElement()
        Next
        ' TotDeductClaim is read from a text box, not summed from the six grids, so it can differ
        ' from the rows written above.
        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        textWriter.WriteEndElement()

        '''' NAME: CurrYrLosses
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")

        ' Row 0 carries only the losses to be set off, columns 3 to 7, with no income or
        ' remaining-gain column.
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()

        ' Row 1 is the 15 per cent gain row. It writes columns 2, 4, 5 and 8, skipping its own
        ' column 3 and both long-term loss columns 6 and 7.
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()

        ' Row 2 skips its own column 4. Row 3, below, skips column 5. Neither writes the long-term
        ' loss columns.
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

        ' The long-term rows also take short-term losses. Row 4 skips only its own column 6, and
        ' row 5 skips only column 7.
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

        ' Rows 6 and 7 carry the total set off and the loss still remaining, again using only
        ' columns 3 to 7.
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

        '''' NAME: 		   AccruOrRecOfCG
        '''' DESCRIPTION:   AccruOrRecOfCG
        textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
        'Short Term Under Specific TAX Rate
        'Under 15 Per Rate DateRange
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
        ' Each category wraps its amounts in its own DateRange child, so each category needs two
        ' end calls: DateRange first, then the category.
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        'Under 30 Per Rate DateRange
        textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        'IF Applicable Rate DateRange
        textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        'Long Term Under Specific Tax Rate
        'Under 10 Per Rate DateRange
        textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        'Under 20 Per Rate DateRange
        textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' This closes AccruOrRecOfCG after its fifth category.
        textWriter.WriteEndElement()
        ' This closes the ScheduleCG opened at the start, leaving the writer at the depth the
        ' caller had before the call.
        textWriter.WriteEndElement()


    End Sub

End Class
