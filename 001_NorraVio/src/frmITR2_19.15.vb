' Fills the long-term capital gains grids and text boxes of the form from an imported XML return.
' The routine finds one root element by XPath and walks its children in document order. It matches
' each child on its element name, with the prefix string removed, and writes the values into one
' of three places: fixed row numbers of sprLTCG_Sheet1, one column per property in
' sprLTCGLand_Sheet1, or appended or counter-indexed rows of the deduction, buyer, sprDeduct7 and
' sprDeduct8 sheets. Exemption detail lists found in several sections are passed to
' ImportCGDeduction together with the Tag of the matching grid row. After the walk, btnLTCG7_Click
' and btnLTCG8_Click are invoked directly.
Imports System.Data.OleDb
Imports System.Xml
Imports Microsoft.Office.Interop
Imports System.Xml.XPath
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports NorraVio.PISAPITR

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the element named strVar &amp; RootNodeName and copies its capital-gain values into
    ''' the form's controls. strVar is used twice: as the prefix in the XPath query, and as the text
    ''' removed from every node name before it is compared with the Case labels, so the labels are
    ''' written without it. For example, with strVar "p:" a node named "p:BalanceCG" matches Case
    ''' "BalanceCG". String.Replace removes every occurrence of strVar in the name, not just a
    ''' leading one. Neither XmlDoc nor nsmgr is reassigned here, so passing them ByRef has no
    ''' visible effect on the caller.
    ''' </summary>
    Private Sub ImportLTCG23(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' i walks the root's children and J walks the children of one section; J is restarted at 0
        ' by each section's own For loop, so its value does not carry from one section to the
        ' next.
        Dim i, J As Short
        ' Every write to sprLTCG_Sheet1 targets column K, fixed at 4, so each of those sections
        ' fills a single column; only the land section spreads across several columns.
        Dim K As Short = 4
        ' Row cursors for sprDeduct7 and sprDeduct8. They start at 0 by the language default and
        ' only grow, so the first UnutilizedCg or NRICgDTAA entry is written to row 0 whatever
        ' those sheets already hold, and each further entry goes one row lower.
        Dim RowDeduct7, RowDeduct8 As Short
        Dim objNodes As XmlNode
        Dim objNode, objNode1 As XmlNode
        ' The "//" axis searches the whole document and SelectSingleNode returns the first match
        ' only, so a second element with the same name is not read. The namespace manager has to
        ' define the prefix carried in strVar for the query to resolve the prefixed name.
        objNodes = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing root leaves every control untouched and also skips the two button handlers
        ' called at the end of the method.
        If objNodes Is Nothing Then Exit Sub
        ' An empty root element skips the loop but still reaches the two handler calls at the end.
        If objNodes.HasChildNodes Then
            ' Children are visited in document order; when the same element name appears twice,
            ' the later one overwrites the cells written by the earlier one, except in the blocks
            ' that append rows.
            For i = 0 To objNodes.ChildNodes.Count - 1
                objNode = objNodes.ChildNodes(i)
                If objNode IsNot Nothing Then
                    ' VB's Select Case does not fall through: a Case with an empty body matches
                    ' and does nothing, and a name with no Case at all is skipped silently.
                    Select Case objNode.Name.Replace(strVar, "")
                        ' Each child of SaleofLandBuild is one property and gets its own column J
                        ' + 4 in sprLTCGLand_Sheet1: the first property lands in column 4, the
                        ' second in column 5, and so on, and the rows of that column hold the
                        ' property's fields.
                        Case "SaleofLandBuild"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    ' Adds one column when the property's column would be at or
                                    ' past the end of the sheet, then calls SprLandWidth on the
                                    ' sheet. Because J rises by one per pass, adding one column
                                    ' per pass keeps up as long as the sheet starts with at least
                                    ' four columns. For example, with ColumnCount 5, J = 1 needs
                                    ' column 5; 5 >= 5 holds, so ColumnCount becomes 6 before the
                                    ' cells are written.
                                    If (J + 4) >= sprLTCGLand_Sheet1.ColumnCount Then sprLTCGLand_Sheet1.ColumnCount += 1 : SprLandWidth(sprLTCGLand_Sheet1)
                                    If objNode1 IsNot Nothing Then
                                        ' Each child of the property element is matched by name,
                                        ' and its inner text is copied as text into a fixed row of
                                        ' the property's column. Rows 2 to 4 and 6 to 12 are
                                        ' written here; row 5 and rows above 2 are not.
                                        For n As Short = 0 To objNode1.ChildNodes.Count - 1
                                            Select Case objNode1.ChildNodes(n).Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    sprLTCGLand_Sheet1.Cells(2, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                Case "PropertyValuation"
                                                    sprLTCGLand_Sheet1.Cells(3, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                Case "FullConsideration50C"
                                                    sprLTCGLand_Sheet1.Cells(4, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                Case "AquisitCost"
                                                    sprLTCGLand_Sheet1.Cells(6, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                Case "ImproveCost"
                                                    sprLTCGLand_Sheet1.Cells(7, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                Case "ExpOnTrans"
                                                    sprLTCGLand_Sheet1.Cells(8, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                Case "TotalDedn"
                                                    sprLTCGLand_Sheet1.Cells(9, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                Case "Balance"
                                                    sprLTCGLand_Sheet1.Cells(10, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                ' The exemption details of a property are appended
                                                ' to sprLTCGDeduct1_Sheet1 instead of being placed
                                                ' in the property's column; each detail row carries
                                                ' the property number, so it can be traced back to
                                                ' its column.
                                                Case "ExemptionOrDednUs54"
                                                    Dim objNodes1 As XmlNode
                                                    Dim Index, k1 As Short

                                                    ' objNodes1 is the ExemptionOrDednUs54 element
                                                    ' itself; its children are the detail entries and
                                                    ' the grand total.
                                                    objNodes1 = objNode1.ChildNodes(n)
                                                    ' Appending starts after the rows that already hold
                                                    ' data, so details from earlier properties, or from
                                                    ' before the import, are kept. Index is forced to 0
                                                    ' if the count comes back negative.
                                                    Index = sprLTCGDeduct1_Sheet1.NonEmptyRowCount
                                                    If Index < 0 Then Index = 0
                                                    For k1 = 0 To objNodes1.ChildNodes.Count - 1
                                                        Select Case objNodes1.ChildNodes(k1).Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Adds one row whenever Index is at or past the last
                                                                ' row. For example, with RowCount 3 and Index 2, 2
                                                                ' >= 2 holds and RowCount becomes 4 before row 2 is
                                                                ' filled.
                                                                If Index >= sprLTCGDeduct1_Sheet1.RowCount - 1 Then sprLTCGDeduct1_Sheet1.RowCount += 1
                                                                Dim objNode2 As XmlNode
                                                                objNode2 = objNodes1.ChildNodes(k1)
                                                                ' Column 0 stores J + 1, the one-based position of
                                                                ' the property, which matches its column J + 4 in
                                                                ' the land sheet; the first property (J = 0, column
                                                                ' 4) is numbered 1.
                                                                sprLTCGDeduct1_Sheet1.Cells(Index, 0).Value = J + 1
                                                                ' Only the section code and the amount are copied,
                                                                ' into columns 1 and 2; the code goes in through
                                                                ' Value and the amount through Text, and other child
                                                                ' names are ignored.
                                                                For k2 As Integer = 0 To objNode2.ChildNodes.Count - 1
                                                                    Select Case objNode2.ChildNodes(k2).Name.Replace(strVar, "")
                                                                        Case "ExemptionSecCode"
                                                                            sprLTCGDeduct1_Sheet1.Cells(Index, 1).Value = objNode2.ChildNodes(k2).InnerText
                                                                        Case "ExemptionAmount"
                                                                            sprLTCGDeduct1_Sheet1.Cells(Index, 2).Text = objNode2.ChildNodes(k2).InnerText
                                                                    End Select
                                                                Next
                                                                ' Index moves on only after an
                                                                ' ExemptionOrDednUs54Dtls element, so each detail
                                                                ' element takes exactly one row even if some of its
                                                                ' fields are missing.
                                                                Index += 1
                                                            ' The grand total becomes a button in row 11 of the
                                                            ' property's column instead of plain text.
                                                            Case "ExemptionGrandTotal"
                                                                Dim t = New ButtonCellType
                                                                ' The caption is "Details" when the whole
                                                                ' ExemptionOrDednUs54 element has no text, which
                                                                ' means the total and every detail field are empty.
                                                                ' Otherwise the caption is the number Val reads from
                                                                ' the total. Val returns 0 for text with no leading
                                                                ' number, so a total of "abc" gives a caption of 0.
                                                                If objNode1.ChildNodes(n).InnerText = "" Then
                                                                    t.Text = "Details"
                                                                Else
                                                                    t.Text = Val(objNodes1.ChildNodes(k1).InnerText)
                                                                End If
                                                                ' The cell's Value is set to the numeric total
                                                                ' before its CellType is replaced by the button, so
                                                                ' the number stays in the cell behind the caption.
                                                                sprLTCGLand_Sheet1.Cells(11, J + 4).Value = Val(objNodes1.ChildNodes(k1).InnerText.ToString())
                                                                sprLTCGLand_Sheet1.Cells(11, J + 4).CellType = t
                                                        End Select
                                                    Next
                                                ' These names are recognised but copied nowhere,
                                                ' because an empty Case body ends the match without
                                                ' falling into the next Case. Of the names from here
                                                ' to TotalExempt, none writes a value;
                                                ' LTCGonImmvblPrprty is the next Case that does,
                                                ' into row 12.
                                                Case "PropertyValuationUs54ECDtls"
                                                Case "PazValue"
                                                Case "PazQuntity"
                                                Case "PazRate"
                                                Case "Proviso48AplblAmt"
                                                Case "Proviso48AplblDtls"
                                                Case "Proviso112BApplicable"
                                                Case "DeductproAmt"
                                                Case "IncomeProperty"
                                                Case "SecDed"
                                                Case "TotalExempt"
                                                Case "LTCGonImmvblPrprty"
                                                    sprLTCGLand_Sheet1.Cells(12, J + 4).Text = objNode1.ChildNodes(n).InnerText
                                                ' Buyer details follow the same append pattern as
                                                ' the exemption details, but in sprLTCGBuyer_Sheet1:
                                                ' they start after its filled rows and are keyed by
                                                ' property number in column 0.
                                                Case "TrnsfImmblPrprty"
                                                    Dim objNodes1 As XmlNode
                                                    Dim Index, k1 As Short
                                                    objNodes1 = objNode1.ChildNodes(n)
                                                    ' Recomputed for each TrnsfImmblPrprty element, so
                                                    ' buyers of the second property are appended below
                                                    ' those of the first.
                                                    Index = sprLTCGBuyer_Sheet1.NonEmptyRowCount
                                                    If Index < 0 Then Index = 0
                                                    For k1 = 0 To objNodes1.ChildNodes.Count - 1
                                                        Select Case objNodes1.ChildNodes(k1).Name.Replace(strVar, "")
                                                            Case "TrnsfImmblPrprtyDtls"
                                                                ' Same growth rule as the deduction sheet: one extra
                                                                ' row whenever Index reaches the last row.
                                                                If Index >= sprLTCGBuyer_Sheet1.RowCount - 1 Then sprLTCGBuyer_Sheet1.RowCount += 1
                                                                Dim objNode2 As XmlNode
                                                                objNode2 = objNodes1.ChildNodes(k1)
                                                                sprLTCGBuyer_Sheet1.Cells(Index, 0).Value = J + 1
                                                                ' Buyer name, PAN, share, amount, address and pin
                                                                ' code go to columns 1 to 6 as raw strings;
                                                                ' PercentageShare and Amount are stored in Value
                                                                ' without passing through Val.
                                                                For k2 As Integer = 0 To objNode2.ChildNodes.Count - 1
                                                                    Select Case objNode2.ChildNodes(k2).Name.Replace(strVar, "")
                                                                        Case "NameOfBuyer"
                                                                            sprLTCGBuyer_Sheet1.Cells(Index, 1).Value = objNode2.ChildNodes(k2).InnerText
                                                                        Case "PANofBuyer"
                                                                            sprLTCGBuyer_Sheet1.Cells(Index, 2).Text = objNode2.ChildNodes(k2).InnerText
                                                                        Case "PercentageShare"
                                                                            sprLTCGBuyer_Sheet1.Cells(Index, 3).Value = objNode2.ChildNodes(k2).InnerText
                                                                        Case "Amount"
                                                                            sprLTCGBuyer_Sheet1.Cells(Index, 4).Value = objNode2.ChildNodes(k2).InnerText
                                                                        Case "AddressOfProperty"
                                                                            sprLTCGBuyer_Sheet1.Cells(Index, 5).Value = objNode2.ChildNodes(k2).InnerText
                                                                        Case "PinCode"
                                                                            sprLTCGBuyer_Sheet1.Cells(Index, 6).Value = objNode2.ChildNodes(k2).InnerText
                                                                    End Select
                                                                Next
                                                                ' One row per TrnsfImmblPrprtyDtls element; three
                                                                ' buyers appended after two filled rows take rows 2,
                                                                ' 3 and 4.
                                                                Index += 1
                                                            ' The buyer gross total is matched and dropped; no
                                                            ' cell receives it.
                                                            Case "TrnsfImmblPrprtyGrossTot"
                                                        End Select
                                                    Next
                                            End Select

                                        Next
                                    End If
                                Next
                            End If
                        ' Unlike the land section, bonds fill only column K of sprLTCG_Sheet1,
                        ' rows 1 and 3 to 9; a repeated field overwrites the earlier one.
                        Case "SaleofBondsDebntr"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    If objNode1 IsNot Nothing Then
                                        Select Case objNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(1, K).Text = objNode1.InnerText
                                            Case "DeductSec48"
                                                ' The deduction breakup lives one level deeper,
                                                ' under DeductSec48, and its four parts go to rows 3
                                                ' to 6.
                                                For k1 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                                    Select Case objNode1.ChildNodes(k1).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            ' IIf returns an Object: 0 when the node is Nothing,
                                                            ' and the inner text otherwise. Assigning it to Text
                                                            ' turns it into a string, so a 0 would show as "0".
                                                            sprLTCG_Sheet1.Cells(3, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(4, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(5, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(6, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                    End Select
                                                Next
                                            ' BalanceCG and CapgainonAssets are copied as raw
                                            ' text, not passed through Val, so they keep the exact
                                            ' text found in the XML.
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(7, K).Text = objNode1.InnerText
                                            ' Exemption details go to ImportCGDeduction together
                                            ' with the Tag stored in row 8, column 2, and the
                                            ' grand total goes to row 8, column K. The same
                                            ' pairing of the Tag in column 2 with the total in
                                            ' column K recurs for rows 18, 33, 37, 52, 67 and 89.
                                            Case "ExemptionOrDednUs54"
                                                If objNode1.HasChildNodes Then
                                                    For k1 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                                        Dim exemNode As XmlNode
                                                        exemNode = objNode1.ChildNodes(k1)
                                                        Dim Breakup As String = exemNode.Name.Replace(strVar, "")
                                                        Select Case Breakup
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Called once per detail element, so several details
                                                                ' reach ImportCGDeduction in document order with the
                                                                ' same Tag.
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(8, 2).Tag, strVar, exemNode)
                                                            Case "ExemptionGrandTotal"
                                                                ' Val turns the total into a Double, which Text
                                                                ' shows as a plain number; an empty total gives 0.
                                                                sprLTCG_Sheet1.Cells(8, K).Text = Val(exemNode.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' The capital gain for the bond section ends the block
                                            ' in row 9.
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(9, K).Text = objNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This section fills rows 10 to 19: a description of the section code,
                        ' then the same consideration, deduction, balance, exemption and gain
                        ' layout as the bond block, shifted ten rows down.
                        Case "Proviso112Applicable"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    If objNode1 IsNot Nothing Then
                                        Select Case objNode1.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"
                                                ' Only these two codes are mapped to a description;
                                                ' any other code leaves row 10 as it was. The
                                                ' comparison is on the exact inner text.
                                                If objNode1.InnerText = "5ACA1b" Then
                                                    sprLTCG_Sheet1.Cells(10, K).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                ElseIf objNode1.InnerText = "22" Then
                                                    sprLTCG_Sheet1.Cells(10, K).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without"
                                                End If
                                            ' The figures sit under Proviso112Applicabledtls, and
                                            ' each child name selects one row between 11 and 19.
                                            Case "Proviso112Applicabledtls"
                                                If objNode1.HasChildNodes Then
                                                    For k1 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                                        Dim CGCalc As XmlNode
                                                        CGCalc = objNode1.ChildNodes(k1)
                                                        Dim Breakup As String = CGCalc.Name.Replace(strVar, "")
                                                        Select Case Breakup
                                                            Case "FullConsideration"
                                                                ' FullConsideration is stored here as a string
                                                                ' through Value, whereas the bond block uses Text.
                                                                sprLTCG_Sheet1.Cells(11, K).Value = CGCalc.InnerText
                                                            Case "DeductSec48"
                                                                ' The four deduction parts fill rows 13 to 16; row
                                                                ' 12 is not written.
                                                                For k2 = 0 To CGCalc.ChildNodes.Count - 1
                                                                    Select Case CGCalc.ChildNodes(k2).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(13, K).Text = IIf(CGCalc.ChildNodes(k2) Is Nothing, 0, CGCalc.ChildNodes(k2).InnerText)
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(14, K).Text = IIf(CGCalc.ChildNodes(k2) Is Nothing, 0, CGCalc.ChildNodes(k2).InnerText)
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(15, K).Text = IIf(CGCalc.ChildNodes(k2) Is Nothing, 0, CGCalc.ChildNodes(k2).InnerText)

                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(16, K).Text = IIf(CGCalc.ChildNodes(k2) Is Nothing, 0, CGCalc.ChildNodes(k2).InnerText)
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(17, K).Text = CGCalc.InnerText
                                                            ' Exemption details for this section use the Tag in
                                                            ' row 18, and the total goes to row 18, column K.
                                                            Case "ExemptionOrDednUs54"
                                                                If CGCalc.HasChildNodes Then
                                                                    Dim objNodes1 As XmlNode
                                                                    For k2 As Int16 = 0 To CGCalc.ChildNodes.Count - 1
                                                                        objNodes1 = CGCalc.ChildNodes(k2)
                                                                        Select Case objNodes1.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(18, 2).Tag, strVar, objNodes1)
                                                                            Case "ExemptionGrandTotal"
                                                                                sprLTCG_Sheet1.Cells(18, K).Text = Val(objNodes1.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If
                                                            ' Row 19 holds the capital gain for the proviso
                                                            ' section.
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(19, K).Text = CGCalc.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next

                            End If
                        ' The equity sale section fills rows 21 to 34. Consideration, balance,
                        ' threshold and gain are stored as numbers through Val, while the cost
                        ' breakdown goes in as text.
                        Case "SaleOfEquityShareUs112A"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    If objNode1 IsNot Nothing Then
                                        Select Case objNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(21, K).Value = Val(objNode1.InnerText)
                                            ' Eight cost fields fill rows 23 to 30, one row each,
                                            ' according to the Case labels and not to the order of
                                            ' the XML children; row 22 is not written.
                                            Case "DeductSec48Sec112A"
                                                For k1 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                                    Select Case objNode1.ChildNodes(k1).Name.Replace(strVar, "")
                                                        Case "CostOfAquisitionWoInd"
                                                            sprLTCG_Sheet1.Cells(23, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(24, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "LTCAAcquiredBf"
                                                            sprLTCG_Sheet1.Cells(25, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "FairMarketValue"
                                                            sprLTCG_Sheet1.Cells(26, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "FullValueConsdrtn"
                                                            sprLTCG_Sheet1.Cells(27, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(28, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(29, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(30, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(31, K).Value = Val(objNode1.InnerText)
                                            ' LessLTCGThresholdLimit has its own row 32, between
                                            ' the balance in row 31 and the exemption total in row
                                            ' 33.
                                            Case "LessLTCGThresholdLimit"

                                                sprLTCG_Sheet1.Cells(32, K).Value = Val(objNode1.InnerText)
                                            ' The Tag in row 33 goes with these details, and the
                                            ' total goes to row 33, column K.
                                            Case "ExemptionOrDednUs54"
                                                If objNode1.HasChildNodes Then
                                                    Dim objNodes1 As XmlNode
                                                    For k2 As Int16 = 0 To objNode1.ChildNodes.Count - 1
                                                        objNodes1 = objNode1.ChildNodes(k2)
                                                        Select Case objNodes1.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(33, 2).Tag, strVar, objNodes1)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(33, K).Text = Val(objNodes1.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Gain as a number in row 34, the last row of this
                                            ' block.
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(34, K).Value = Val(objNode1.InnerText)
                                        End Select
                                    End If
                                Next

                            End If
                        ' NRIProvisoSec48 fills rows 36 to 38: the gain without the benefit in 36,
                        ' the exemption total in 37 and the balance in 38. Here the balance row
                        ' follows the exemption row, the reverse of the other blocks.
                        Case "NRIProvisoSec48"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    If objNode1 IsNot Nothing Then
                                        Select Case objNode1.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(36, K).Value = Val(objNode1.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If objNode1.HasChildNodes Then
                                                    Dim objNodes1 As XmlNode
                                                    For k2 As Int16 = 0 To objNode1.ChildNodes.Count - 1
                                                        objNodes1 = objNode1.ChildNodes(k2)
                                                        Select Case objNodes1.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The Tag in row 37 pairs with these details.
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(37, 2).Tag, strVar, objNodes1)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(37, K).Text = Val(objNodes1.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(38, K).Value = Val(objNode1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' This section fills rows 39 to 53: the section code, the four
                        ' unlisted-share consideration fields, the total consideration, the
                        ' deduction breakup, the balance, the exemption and the gain. Rows 40 and
                        ' 46 are not written.
                        Case "NRIOnSec112and115"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    If objNode1 IsNot Nothing Then
                                        Select Case objNode1.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If objNode1.HasChildNodes Then
                                                    For k1 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                                        Dim CGCalc As XmlNode
                                                        CGCalc = objNode1.ChildNodes(k1)
                                                        Dim Breakup As String = CGCalc.Name.Replace(strVar, "")
                                                        Select Case Breakup
                                                            ' SectionCode is copied raw into row 39, unlike the
                                                            ' Proviso112 code, which is replaced by a
                                                            ' description.
                                                            Case "SectionCode"
                                                                sprLTCG_Sheet1.Cells(39, K).Text = CGCalc.InnerText
                                                            Case "FullValueConsdRecvUnqshr"
                                                                sprLTCG_Sheet1.Cells(41, K).Text = CGCalc.InnerText
                                                            Case "FairMrktValueUnqshr"
                                                                sprLTCG_Sheet1.Cells(42, K).Text = CGCalc.InnerText
                                                            Case "FullValueConsdSec50CA"
                                                                sprLTCG_Sheet1.Cells(43, K).Text = CGCalc.InnerText
                                                            Case "FullValueConsdOthUnqshr"
                                                                sprLTCG_Sheet1.Cells(44, K).Text = CGCalc.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(45, K).Text = CGCalc.InnerText
                                                            Case "DeductSec48"
                                                                ' The deduction parts go to rows 47 to 50, in the
                                                                ' same order as the other DeductSec48 blocks.
                                                                For k2 As Integer = 0 To CGCalc.ChildNodes.Count - 1
                                                                    Select Case CGCalc.ChildNodes(k2).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(47, K).Text = IIf(CGCalc.ChildNodes(k2) Is Nothing, 0, CGCalc.ChildNodes(k2).InnerText)
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(48, K).Text = IIf(CGCalc.ChildNodes(k2) Is Nothing, 0, CGCalc.ChildNodes(k2).InnerText)
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(49, K).Text = IIf(CGCalc.ChildNodes(k2) Is Nothing, 0, CGCalc.ChildNodes(k2).InnerText)
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(50, K).Text = IIf(CGCalc.ChildNodes(k2) Is Nothing, 0, CGCalc.ChildNodes(k2).InnerText)
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                ' BalanceCG goes into Value as a string, while
                                                                ' CapgainonAssets goes into Text in row 53.
                                                                sprLTCG_Sheet1.Cells(51, K).Value = CGCalc.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If CGCalc.HasChildNodes Then
                                                                    Dim objNodes1 As XmlNode
                                                                    For k2 As Int16 = 0 To CGCalc.ChildNodes.Count - 1
                                                                        objNodes1 = CGCalc.ChildNodes(k2)
                                                                        Select Case objNodes1.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' The Tag in row 52 pairs with these details, and
                                                                                ' the total goes to row 52.
                                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(52, 2).Tag, strVar, objNodes1)
                                                                            Case "ExemptionGrandTotal"
                                                                                sprLTCG_Sheet1.Cells(52, K).Text = Val(objNodes1.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(53, K).Text = CGCalc.InnerText

                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next

                            End If
                        ' Same field layout as SaleOfEquityShareUs112A, shifted 34 rows down: rows
                        ' 55 to 68 instead of 21 to 34. A row change in one block has its
                        ' counterpart 34 rows away in the other, for example the threshold row 32
                        ' and row 66.
                        Case "NRISaleOfEquityShareUs112A"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    If objNode1 IsNot Nothing Then
                                        Select Case objNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(55, K).Value = Val(objNode1.InnerText)
                                            ' Cost fields fill rows 57 to 64; row 56 is not
                                            ' written.
                                            Case "DeductSec48Sec112A"
                                                For k1 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                                    Select Case objNode1.ChildNodes(k1).Name.Replace(strVar, "")
                                                        Case "CostOfAquisitionWoInd"
                                                            sprLTCG_Sheet1.Cells(57, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(58, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "LTCAAcquiredBf"
                                                            sprLTCG_Sheet1.Cells(59, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "FairMarketValue"
                                                            sprLTCG_Sheet1.Cells(60, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "FullValueConsdrtn"
                                                            sprLTCG_Sheet1.Cells(61, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(62, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(63, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(64, K).Text = IIf(objNode1.ChildNodes(k1) Is Nothing, 0, objNode1.ChildNodes(k1).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(65, K).Value = Val(objNode1.InnerText)
                                            Case "LessLTCGThresholdLimit"
                                                sprLTCG_Sheet1.Cells(66, K).Value = Val(objNode1.InnerText)

                                            Case "ExemptionOrDednUs54"
                                                If objNode1.HasChildNodes Then
                                                    Dim objNodes1 As XmlNode
                                                    For k2 As Int16 = 0 To objNode1.ChildNodes.Count - 1
                                                        objNodes1 = objNode1.ChildNodes(k2)
                                                        Select Case objNodes1.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The Tag in row 67 pairs with these details.
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(67, 2).Tag, strVar, objNodes1)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(67, K).Text = Val(objNodes1.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(68, K).Value = Val(objNode1.InnerText)
                                        End Select
                                    End If
                                Next

                            End If
                        ' Foreign asset figures fill rows 70 to 75. Only DednSpecAssetus115 passes
                        ' through Val; the rest keep their raw text.
                        Case "NRISaleofForeignAsset"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    If objNode1 IsNot Nothing Then
                                        Select Case objNode1.Name.Replace(strVar, "")
                                            Case "SaleonSpecAsset"
                                                sprLTCG_Sheet1.Cells(70, K).Text = objNode1.InnerText
                                            Case "DednSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(71, K).Text = Val(objNode1.InnerText)
                                            Case "BalonSpeciAsset"
                                                sprLTCG_Sheet1.Cells(72, K).Text = objNode1.InnerText
                                            Case "SaleOtherSpecAsset"
                                                sprLTCG_Sheet1.Cells(73, K).Text = objNode1.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(74, K).Text = objNode1.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                sprLTCG_Sheet1.Cells(75, K).Text = objNode1.InnerText

                                        End Select
                                    End If
                                Next
                            End If
                        ' SaleofAssetNA fills rows 78 to 90 with the unlisted-share consideration
                        ' fields, the total consideration, the deduction breakup, the balance, the
                        ' exemption and the gain. Row 83 is not written, and rows 76 and 77 are
                        ' not used by any section.
                        Case "SaleofAssetNA"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    If objNode1 IsNot Nothing Then
                                        Select Case objNode1.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprLTCG_Sheet1.Cells(78, K).Text = objNode1.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprLTCG_Sheet1.Cells(79, K).Text = objNode1.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprLTCG_Sheet1.Cells(80, K).Text = objNode1.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprLTCG_Sheet1.Cells(81, K).Text = objNode1.InnerText
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(82, K).Text = objNode1.InnerText
                                            ' Deduction parts go to rows 84 to 87.
                                            Case "DeductSec48"
                                                For k2 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                                    Select Case objNode1.ChildNodes(k2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(84, K).Text = IIf(objNode1.ChildNodes(k2) Is Nothing, 0, objNode1.ChildNodes(k2).InnerText)
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(85, K).Text = IIf(objNode1.ChildNodes(k2) Is Nothing, 0, objNode1.ChildNodes(k2).InnerText)
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(86, K).Text = IIf(objNode1.ChildNodes(k2) Is Nothing, 0, objNode1.ChildNodes(k2).InnerText)
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(87, K).Text = IIf(objNode1.ChildNodes(k2) Is Nothing, 0, objNode1.ChildNodes(k2).InnerText)
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(88, K).Text = objNode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objNode1.HasChildNodes Then
                                                    Dim objNodes1 As XmlNode
                                                    For k2 As Int16 = 0 To objNode1.ChildNodes.Count - 1
                                                        objNodes1 = objNode1.ChildNodes(k2)
                                                        Select Case objNodes1.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The Tag in row 89 pairs with these details, and
                                                                ' the total goes to row 89.
                                                                ImportCGDeduction(sprLTCG_Sheet1.Cells(89, 2).Tag, strVar, objNodes1)
                                                            Case "ExemptionGrandTotal"
                                                                sprLTCG_Sheet1.Cells(89, K).Text = Val(objNodes1.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(90, K).Text = objNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Top-level scalar elements go straight into single cells of column K; the
                        ' flag text is copied unchanged into row 91.
                        Case "UnutilizedLtcgFlag"
                            sprLTCG_Sheet1.Cells(91, K).Text = objNode.InnerText
                        ' Each child of UnutilizedCg becomes one row of sprDeduct7_Sheet1 at
                        ' RowDeduct7. The counter moves on after every child whatever fields it
                        ' had, so a child with no matching fields still takes a row. The years and
                        ' the section are stored as text, and the two amounts as numbers from Val.
                        Case "UnutilizedCg"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    For k1 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                        Select Case objNode1.ChildNodes(k1).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                sprDeduct7_Sheet1.Cells(RowDeduct7, 0).Text = objNode1.ChildNodes(k1).InnerText
                                            Case "SectionClmd"
                                                sprDeduct7_Sheet1.Cells(RowDeduct7, 1).Text = objNode1.ChildNodes(k1).InnerText
                                            Case "YrInWhichAssetAcq"
                                                sprDeduct7_Sheet1.Cells(RowDeduct7, 2).Text = objNode1.ChildNodes(k1).InnerText
                                            Case "AmtUtilized"
                                                sprDeduct7_Sheet1.Cells(RowDeduct7, 3).Value = Val(objNode1.ChildNodes(k1).InnerText)
                                            Case "AmtUnutilized"
                                                sprDeduct7_Sheet1.Cells(RowDeduct7, 4).Value = Val(objNode1.ChildNodes(k1).InnerText)
                                        End Select
                                    Next
                                    ' Incremented once per child, not per field: three
                                    ' UnutilizedCg children fill rows 0, 1 and 2.
                                    RowDeduct7 += 1
                                Next
                            End If
                        ' The deemed and pass-through amounts go to rows 93 to 97 as raw text; row
                        ' 92 is not written.
                        Case "AmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(93, K).Text = objNode.InnerText
                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(94, K).Text = objNode.InnerText
                        Case "PassThrIncNatureLTCG"
                            sprLTCG_Sheet1.Cells(95, K).Text = objNode.InnerText
                        Case "PassThrIncNatureLTCG10Per"
                            sprLTCG_Sheet1.Cells(96, K).Text = objNode.InnerText
                        Case "PassThrIncNatureLTCG20Per"
                            sprLTCG_Sheet1.Cells(97, K).Text = objNode.InnerText
                        ' Each NRICgDTAA child is one treaty row in sprDeduct8_Sheet1 at
                        ' RowDeduct8. Columns 0, 5, 7, 8 and 9 take numbers from Val, and the
                        ' other columns take text.
                        Case "NRICgDTAA"
                            If objNode.HasChildNodes Then
                                For J = 0 To objNode.ChildNodes.Count - 1
                                    objNode1 = objNode.ChildNodes(J)
                                    For k1 As Integer = 0 To objNode1.ChildNodes.Count - 1
                                        Select Case objNode1.ChildNodes(k1).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 0).Value = Val(objNode1.ChildNodes(k1).InnerText)
                                            Case "ItemNoincl"
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 1).Text = objNode1.ChildNodes(k1).InnerText
                                            Case "CountryName"
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 2).Text = objNode1.ChildNodes(k1).InnerText
                                            Case "CountryCode"
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 3).Text = objNode1.ChildNodes(k1).InnerText
                                            Case "DTAAarticle"
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 4).Text = objNode1.ChildNodes(k1).InnerText
                                            Case "RateAsPerTreaty"
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 5).Value = Val(objNode1.ChildNodes(k1).InnerText)
                                            Case "TaxRescertifiedFlag"
                                                ' Only the exact text "Y" becomes "Yes"; "N", an
                                                ' empty value or anything else becomes "No".
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 6).Text = IIf(objNode1.ChildNodes(k1).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                ' SecITAct also goes through Val, so only its
                                                ' leading numeric part is kept: the text "112A"
                                                ' would be stored as 112.
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 7).Value = Val(objNode1.ChildNodes(k1).InnerText)
                                            Case "RateAsPerITAct"
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 8).Value = Val(objNode1.ChildNodes(k1).InnerText)
                                            Case "ApplicableRate"
                                                sprDeduct8_Sheet1.Cells(RowDeduct8, 9).Value = Val(objNode1.ChildNodes(k1).InnerText)
                                        End Select
                                    Next
                                    ' As with RowDeduct7, one row per child: the third treaty
                                    ' entry lands in row 2.
                                    RowDeduct8 += 1
                                Next
                            End If
                        ' The total not chargeable under the treaty is written both to row 98 of
                        ' the grid and to its own text box. The taxable-at-treaty-rate total and
                        ' the overall LTCG total go only to text boxes.
                        Case "TotalAmtNotTaxUsDTAALtcg"
                            sprLTCG_Sheet1.Cells(98, K).Text = objNode.InnerText
                            txtLTCGNotChargeableTaxDTAA.Text = objNode.InnerText
                        Case "TotalAmtTaxUsDTAALtcg"
                            txtLTCGSpecialRateIndiaDTAA.Text = objNode.InnerText
                        Case "TotalLTCG"
                            txtTotalLTCG.Text = objNode.InnerText
                    End Select
                End If
            Next
        End If
        ' The two handlers are called directly, with a new Object as sender and an empty
        ' EventArgs, after every section has been written, so anything they read from the sheets
        ' sees the imported values. They run only when the root element was found, because the
        ' early Exit Sub returns before this point.
        btnLTCG7_Click(New Object, New EventArgs())
        btnLTCG8_Click(New Object, New EventArgs())
    End Sub
End Class
