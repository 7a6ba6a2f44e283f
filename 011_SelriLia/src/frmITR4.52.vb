' Reads the long-term capital gain section of an imported XML return and spreads its values over
' the form's grid sheets. One method finds the section's root element, walks each child group by
' its name with the namespace prefix removed, and writes amounts into fixed rows of
' sprLTCG_Sheet1. The column comes from three counters that all start at 4: single-valued groups
' stay in column 4, and the two repeating groups move right one column per entry. Repeating lists
' go to separate detail sheets, either through ImportCGDeduction or row by row with their own row
' counters. Once every element is read, the button handlers of the sub-sections are called in a
' fixed order, so they run only after the grid holds the imported values.
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Math
Imports System.Type
Imports System.Object

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the loaded document, the prefix strVar that every element name carries, the root
    ''' element name, and the namespace manager used in the XPath lookup. Each element name maps to
    ''' fixed rows, so document order does not matter for most values. It does matter where one
    ''' branch checks a cell that another branch fills, as with the exemption totals and the later
    ''' CapgainonAssets or BalanceCG branches.
    ''' </summary>
    Private Sub ImportLongTermCapGain23(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager) ' HEADS OF INCOME : Income from Long Term Capital Gain
        ' A runtime error does not stop the import, for example a missing positional child under
        ' DeductSec48 or a malformed detail row. Execution resumes at the next statement, so that
        ' one cell keeps its previous content and the rest of the section is still read. Errors
        ' from called procedures that they do not handle also land here.
        On Error Resume Next
        ' Column in sprLTCG_Sheet1 for every single-valued group. It is never changed, so all
        ' those values land in column 4.
        Dim NodeCount23 As Integer = 4
        ' Column for Proviso112Applicable entries. It starts at 4 and moves one column right after
        ' each Proviso112Applicabledtls element that has children, so a second entry fills column
        ' 5.
        Dim NodeCount31 As Integer = NodeCount23
        ' Column for NRIOnSec112and115 entries. It is advanced on its own, the same way as
        ' NodeCount31, so the two repeating lists can differ in length without shifting each
        ' other.
        Dim NodeCount7 As Integer = NodeCount23
        ' Next free row in sprDeduct8_Sheet1. The UnutilizedCg and UnutilizedCgConst lists share
        ' it, so the second list is appended below the first instead of writing over it.
        Dim LTCGNodeCount8 As Short = 0
        ' Next free row in sprDeduct9_Sheet1 for NRICgDTAA entries, starting at row 0.
        Dim LTCGNodeCount9 As Short = 0

        ' The leading '//' searches the whole document, so the first element whose qualified name
        ' is the prefix plus RootNodeName is used wherever it sits. Any later match is ignored.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no such element nothing is written at all. The button handlers at the end are
        ' skipped as well, because the sub leaves here.
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then
            Dim ChildNode As XmlNode
            ' Children are walked by position. ChildNodes also holds non-element nodes such as
            ' comments, and their names match no case below, so they pass through without effect.
            For ctr23 As Integer = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(ctr23)
                If ChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of the prefix from the name, not only the
                    ' leading one, so each case compares a bare element name.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' Sale of land or building fills rows 2 to 12 of column 4. Rows 5 and 13
                        ' are not written by this import.
                        Case "SaleofLandBuild"
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    If ChildNode1 IsNot Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Val keeps only the leading numeric part of the
                                                ' text and gives 0 for blank or non-numeric text. So
                                                ' '1500' becomes 1500, and an empty element writes 0
                                                ' rather than leaving the cell empty.
                                                sprLTCG_Sheet1.Cells(2, NodeCount23).Text = Val(ChildNode1.InnerText)
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, NodeCount23).Text = Val(ChildNode1.InnerText)
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, NodeCount23).Text = Val(ChildNode1.InnerText)
                                            Case "DeductSec48"
                                                ' The four cost lines are read by position, not by
                                                ' name. The first child goes to row 6 as raw text,
                                                ' and the next three go through Val to rows 7, 8 and
                                                ' 9. If there are fewer than four children, the
                                                ' missing index raises an error that is skipped, and
                                                ' those rows stay unchanged.
                                                sprLTCG_Sheet1.Cells(6, NodeCount23).Text = ChildNode1.ChildNodes(0).InnerText
                                                sprLTCG_Sheet1.Cells(7, NodeCount23).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(8, NodeCount23).Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(9, NodeCount23).Text = Val(ChildNode1.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(10, NodeCount23).Text = Val(ChildNode1.InnerText)
                                            ' The exemption block holds any number of detail
                                            ' elements plus one grand total. Details go to
                                            ' sprDeduct1_Sheet1 and the total goes to row 11.
                                            Case "ExemptionOrDednUs54"
                                                If ChildNode1.HasChildNodes = True Then
                                                    Dim ChildNode2 As XmlNode
                                                    For ctr2 As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                        ChildNode2 = ChildNode1.ChildNodes(ctr2)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' ctr2 is the detail's position among all children
                                                                ' of the exemption element, non-detail nodes
                                                                ' included. It is passed to ImportCGDeduction
                                                                ' together with the target sheet.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, ctr2, strVar, ChildNode2)
                                                            Case "ExemptionGrandTotal"
                                                                ' A new button cell type is built for each total, so
                                                                ' every row's button carries its own caption. The
                                                                ' caption is the total itself, or 'Details' when the
                                                                ' element is empty.
                                                                Dim TotalBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ChildNode2.InnerText = "" Then
                                                                    TotalBtn.Text = "Details"
                                                                Else
                                                                    TotalBtn.Text = Val(ChildNode2.InnerText)
                                                                End If
                                                                ' The stored value always goes through Val, so an
                                                                ' empty total stores 0 while the button still shows
                                                                ' 'Details'. For example, text '2500' gives the
                                                                ' value 2500 and the caption '2500'.
                                                                sprLTCG_Sheet1.Cells(11, NodeCount23).Value = Val(ChildNode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(11, NodeCount23).CellType = TotalBtn
                                                        End Select
                                                    Next
                                                End If
                                            ' The gain itself goes to row 12. First, row 11 is set
                                            ' to 0 if no grand total filled it. This expects the
                                            ' exemption block to come before CapgainonAssets in
                                            ' the XML; a total that arrives later replaces the 0.
                                            Case "CapgainonAssets"
                                                If sprLTCG_Sheet1.Cells(11, NodeCount23).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(11, NodeCount23).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(12, NodeCount23).Text = Val(ChildNode1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' The slump sale group uses rows 14 to 18, with exemption details on
                        ' sprDeduct2_Sheet1 and the total in row 17. Unlike the land branch, row
                        ' 17 is not set to 0 before CapgainonAssets is written.
                        Case "SlumpSaleInLtcg"
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    If ChildNode1 IsNot Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(14, NodeCount23).Text = Val(ChildNode1.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(15, NodeCount23).Text = Val(ChildNode1.InnerText)
                                            Case "SlumpBalance"
                                                ' SlumpBalance and CapgainonAssets are copied as raw
                                                ' text without Val, so a blank element leaves an
                                                ' empty cell rather than 0.
                                                sprLTCG_Sheet1.Cells(16, NodeCount23).Text = ChildNode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If ChildNode1.HasChildNodes = True Then
                                                    Dim ChildNode2 As XmlNode
                                                    For ctr2 As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                        ChildNode2 = ChildNode1.ChildNodes(ctr2)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprDeduct2_Sheet1, ctr2, strVar, ChildNode2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim TotalBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ChildNode2.InnerText = "" Then
                                                                    TotalBtn.Text = "Details"
                                                                Else
                                                                    TotalBtn.Text = Val(ChildNode2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(17, NodeCount23).Value = Val(ChildNode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(17, NodeCount23).CellType = TotalBtn
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(18, NodeCount23).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' The bonds and debentures group uses rows 20 to 28. Every amount is
                        ' copied as raw text except the exemption total, which goes through Val
                        ' into row 27.
                        Case "SaleofBondsDebntr"
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    If ChildNode1 IsNot Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' No Val here, so the cell receives exactly the XML
                                                ' text, including any non-numeric characters.
                                                sprLTCG_Sheet1.Cells(20, NodeCount23).Text = ChildNode1.InnerText
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(22, NodeCount23).Text = ChildNode1.ChildNodes(0).InnerText
                                                sprLTCG_Sheet1.Cells(23, NodeCount23).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprLTCG_Sheet1.Cells(24, NodeCount23).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprLTCG_Sheet1.Cells(25, NodeCount23).Text = ChildNode1.ChildNodes(3).InnerText
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(26, NodeCount23).Text = ChildNode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If ChildNode1.HasChildNodes = True Then
                                                    Dim ChildNode2 As XmlNode
                                                    For ctr2 As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                        ChildNode2 = ChildNode1.ChildNodes(ctr2)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"

                                                            Case "ExemptionGrandTotal"
                                                                Dim TotalBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ChildNode2.InnerText = "" Then
                                                                    TotalBtn.Text = "Details"
                                                                Else
                                                                    TotalBtn.Text = Val(ChildNode2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(27, NodeCount23).Value = Val(ChildNode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(27, NodeCount23).CellType = TotalBtn
                                                        End Select
                                                    Next
                                                End If
                                            ' Row 27 is set to 0 when no grand total came before
                                            ' this element, the same rule as in the land branch.
                                            Case "CapgainonAssets"
                                                If sprLTCG_Sheet1.Cells(27, NodeCount23).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(27, NodeCount23).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(28, NodeCount23).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' Each Proviso112Applicable element is one entry in its own column,
                        ' starting at column 4. The section code label in row 29 is written to the
                        ' current column. So within an entry, the code element must come before
                        ' its details element, because the column advances after the details.
                        Case "Proviso112Applicable"
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    If ChildNode1 IsNot Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"
                                                ' The section code is turned into a fixed
                                                ' description for row 29. Any other code clears the
                                                ' cell instead of keeping the raw code.
                                                Select Case ChildNode1.InnerText
                                                    Case "22"
                                                        sprLTCG_Sheet1.Cells(29, NodeCount31).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
                                                    Case "5ACA1b"
                                                        sprLTCG_Sheet1.Cells(29, NodeCount31).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                    Case Else
                                                        sprLTCG_Sheet1.Cells(29, NodeCount31).Text = ""
                                                End Select
                                            Case "Proviso112Applicabledtls"
                                                If ChildNode1.HasChildNodes = True Then
                                                    Dim ChildNode2 As XmlNode
                                                    For ctr2 As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                        ChildNode2 = ChildNode1.ChildNodes(ctr2)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' Value is set with the raw string instead of Text
                                                                ' through Val, so the cell receives the XML text
                                                                ' unchanged.
                                                                sprLTCG_Sheet1.Cells(30, NodeCount31).Value = ChildNode2.InnerText
                                                            Case "DeductSec48"
                                                                ' Positional as in the other cost blocks: four
                                                                ' children fill rows 32 to 35 as raw text.
                                                                sprLTCG_Sheet1.Cells(32, NodeCount31).Text = ChildNode2.ChildNodes(0).InnerText
                                                                sprLTCG_Sheet1.Cells(33, NodeCount31).Text = ChildNode2.ChildNodes(1).InnerText
                                                                sprLTCG_Sheet1.Cells(34, NodeCount31).Text = ChildNode2.ChildNodes(2).InnerText
                                                                sprLTCG_Sheet1.Cells(35, NodeCount31).Text = ChildNode2.ChildNodes(3).InnerText
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(36, NodeCount31).Text = ChildNode2.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If ChildNode2.HasChildNodes = True Then
                                                                    Dim ChildNode3 As XmlNode
                                                                    For ctr3 As Integer = 0 To ChildNode2.ChildNodes.Count - 1
                                                                        ChildNode3 = ChildNode2.ChildNodes(ctr3)
                                                                        Select Case ChildNode3.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Only the first two entries have detail sheets:
                                                                                ' column 4 uses sprDeduct31_Sheet1 and column 5 uses
                                                                                ' sprDeduct32_Sheet1. For an entry in column 6 or
                                                                                ' later no case matches, so nothing is written for
                                                                                ' its details.
                                                                                Select Case NodeCount31
                                                                                    Case 4
                                                                                        ImportCGDeduction(sprDeduct31_Sheet1, ctr3, strVar, ChildNode3)
                                                                                    Case 5
                                                                                        ImportCGDeduction(sprDeduct32_Sheet1, ctr3, strVar, ChildNode3)
                                                                                End Select
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim TotalBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                If ChildNode3.InnerText = "" Then
                                                                                    TotalBtn.Text = "Details"
                                                                                Else
                                                                                    TotalBtn.Text = Val(ChildNode3.InnerText)
                                                                                End If
                                                                                ' The entry's exemption total goes to row 37 of its
                                                                                ' own column, so each entry keeps a separate button.
                                                                                sprLTCG_Sheet1.Cells(37, NodeCount31).Value = Val(ChildNode3.InnerText)
                                                                                sprLTCG_Sheet1.Cells(37, NodeCount31).CellType = TotalBtn
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                ' Row 37 of the current column is set to 0 when no
                                                                ' total came first, so each column gets its own
                                                                ' default.
                                                                If sprLTCG_Sheet1.Cells(37, NodeCount31).Text = "" Then
                                                                    sprLTCG_Sheet1.Cells(37, NodeCount31).Value = 0
                                                                End If
                                                                sprLTCG_Sheet1.Cells(38, NodeCount31).Text = ChildNode2.InnerText
                                                        End Select
                                                    Next
                                                    ' The column advances once after the whole details
                                                    ' element, not once per field, so every field of one
                                                    ' entry lands in the same column. A details element
                                                    ' with no children does not advance it.
                                                    NodeCount31 = NodeCount31 + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' The NRIProvisoSec48 group uses rows 41 to 45 of column 4, with exemption
                        ' details on sprDeduct4_Sheet1 and the total in row 42.
                        Case "NRIProvisoSec48"
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    If ChildNode1 IsNot Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                ' Value receives the raw text of the element,
                                                ' without Val.
                                                sprLTCG_Sheet1.Cells(41, NodeCount23).Value = ChildNode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If ChildNode1.HasChildNodes = True Then
                                                    Dim ChildNode2 As XmlNode
                                                    For ctr2 As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                        ChildNode2 = ChildNode1.ChildNodes(ctr2)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprDeduct4_Sheet1, ctr2, strVar, ChildNode2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim TotalBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ChildNode2.InnerText = "" Then
                                                                    TotalBtn.Text = "Details"
                                                                Else
                                                                    TotalBtn.Text = Val(ChildNode2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(42, NodeCount23).Value = Val(ChildNode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(42, NodeCount23).CellType = TotalBtn
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalanceCG"
                                                ' Here row 42 is set to 0 when BalanceCG arrives
                                                ' before any grand total. In this group the default
                                                ' depends on BalanceCG, not CapgainonAssets, coming
                                                ' after the exemption block.
                                                If sprLTCG_Sheet1.Cells(42, NodeCount23).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(42, NodeCount23).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(43, NodeCount23).Text = ChildNode1.InnerText
                                            Case "LTCGOnListedSecurity"
                                                sprLTCG_Sheet1.Cells(44, NodeCount23).Text = ChildNode1.InnerText
                                            Case "LTCGOnUnlistedSecurity"
                                                sprLTCG_Sheet1.Cells(45, NodeCount23).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' Repeating non-resident entries, each filling one column from 4 through
                        ' NodeCount7, in rows 44 to 54.
                        Case "NRIOnSec112and115"
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    If ChildNode1 IsNot Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If ChildNode1.HasChildNodes = True Then
                                                    Dim ChildNode2 As XmlNode
                                                    For ctr2 As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                        ChildNode2 = ChildNode1.ChildNodes(ctr2)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                sprLTCG_Sheet1.Cells(44, NodeCount7).Text = ChildNode2.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(45, NodeCount7).Text = ChildNode2.InnerText
                                                            Case "DeductSec48"
                                                                ' The four cost children are taken by position into
                                                                ' rows 47 to 50 as raw text. A missing child leaves
                                                                ' its row unchanged.
                                                                sprLTCG_Sheet1.Cells(47, NodeCount7).Text = ChildNode2.ChildNodes(0).InnerText
                                                                sprLTCG_Sheet1.Cells(48, NodeCount7).Text = ChildNode2.ChildNodes(1).InnerText
                                                                sprLTCG_Sheet1.Cells(49, NodeCount7).Text = ChildNode2.ChildNodes(2).InnerText
                                                                sprLTCG_Sheet1.Cells(50, NodeCount7).Text = ChildNode2.ChildNodes(3).InnerText
                                                            Case "BalanceCG"
                                                                ' BalanceCG is stored as Value from the raw string,
                                                                ' without Val.
                                                                sprLTCG_Sheet1.Cells(51, NodeCount7).Value = ChildNode2.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If ChildNode2.HasChildNodes = True Then
                                                                    Dim ChildNode3 As XmlNode
                                                                    For ctr3 As Integer = 0 To ChildNode2.ChildNodes.Count - 1
                                                                        ChildNode3 = ChildNode2.ChildNodes(ctr3)
                                                                        Select Case ChildNode3.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Same column-to-sheet rule as the proviso list:
                                                                                ' column 4 goes to sprDeduct51_Sheet1 and column 5
                                                                                ' goes to sprDeduct52_Sheet1.
                                                                                Select Case NodeCount7
                                                                                    Case 4
                                                                                        ImportCGDeduction(sprDeduct51_Sheet1, ctr3, strVar, ChildNode3)
                                                                                    Case 5
                                                                                        ImportCGDeduction(sprDeduct52_Sheet1, ctr3, strVar, ChildNode3)
                                                                                End Select
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim TotalBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                If ChildNode3.InnerText = "" Then
                                                                                    TotalBtn.Text = "Details"
                                                                                Else
                                                                                    TotalBtn.Text = Val(ChildNode3.InnerText)
                                                                                End If
                                                                                ' The total lands in row 52 of the entry's own
                                                                                ' column, with a button captioned by the total or
                                                                                ' 'Details'.
                                                                                sprLTCG_Sheet1.Cells(52, NodeCount7).Value = Val(ChildNode3.InnerText)
                                                                                sprLTCG_Sheet1.Cells(52, NodeCount7).CellType = TotalBtn
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                If sprLTCG_Sheet1.Cells(53, NodeCount7).Text = "" Then
                                                                    sprLTCG_Sheet1.Cells(53, NodeCount7).Value = 0
                                                                End If
                                                                sprLTCG_Sheet1.Cells(54, NodeCount7).Text = ChildNode2.InnerText
                                                        End Select
                                                    Next
                                                    ' The column moves on only after a details element
                                                    ' that has children, the same rule as NodeCount31.
                                                    NodeCount7 += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' The foreign asset sale group copies six amounts verbatim as text into
                        ' rows 56 to 61 of column 4. It has no exemption block and no detail
                        ' sheet.
                        Case "NRISaleofForeignAsset"
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    If ChildNode1 IsNot Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "SaleonSpecAsset"
                                                sprLTCG_Sheet1.Cells(56, NodeCount23).Text = ChildNode1.InnerText
                                            Case "DednSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(57, NodeCount23).Text = ChildNode1.InnerText
                                            Case "BalonSpeciAsset"
                                                sprLTCG_Sheet1.Cells(58, NodeCount23).Text = ChildNode1.InnerText
                                            Case "SaleOtherSpecAsset"
                                                sprLTCG_Sheet1.Cells(59, NodeCount23).Text = ChildNode1.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(60, NodeCount23).Text = ChildNode1.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                sprLTCG_Sheet1.Cells(61, NodeCount23).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' Other assets use rows 63 to 71, shaped like the bonds branch. Here
                        ' exemption details are imported to sprDeduct7_Sheet1, and row 70 is set
                        ' to 0 before CapgainonAssets is written.
                        Case "SaleofAssetNA"
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    If ChildNode1 IsNot Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(63, NodeCount23).Text = ChildNode1.InnerText
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(65, NodeCount23).Text = ChildNode1.ChildNodes(0).InnerText
                                                sprLTCG_Sheet1.Cells(66, NodeCount23).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprLTCG_Sheet1.Cells(67, NodeCount23).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprLTCG_Sheet1.Cells(68, NodeCount23).Text = ChildNode1.ChildNodes(3).InnerText
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(69, NodeCount23).Text = ChildNode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If ChildNode1.HasChildNodes = True Then
                                                    Dim ChildNode2 As XmlNode
                                                    For ctr2 As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                        ChildNode2 = ChildNode1.ChildNodes(ctr2)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprDeduct7_Sheet1, ctr2, strVar, ChildNode2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim TotalBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ChildNode2.InnerText = "" Then
                                                                    TotalBtn.Text = "Details"
                                                                Else
                                                                    TotalBtn.Text = Val(ChildNode2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(70, NodeCount23).Value = Val(ChildNode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(70, NodeCount23).CellType = TotalBtn
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                If sprLTCG_Sheet1.Cells(70, NodeCount23).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(70, NodeCount23).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(71, NodeCount23).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        Case "UnutilizedLtcgFlag"
                            ' This element has no children, so its whole text goes straight to row
                            ' 72.
                            sprLTCG_Sheet1.Cells(72, NodeCount23).Text = ChildNode.InnerText

                        Case "UnutilizedCg"
                            ' Each child is one row of five positional fields. The first three go
                            ' as text into columns 0 to 2 and the last two go through Val into
                            ' columns 3 and 4. Children are not filtered by name, so every child
                            ' node takes up one row.
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 0).Text = ChildNode1.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 1).Text = ChildNode1.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 2).Text = ChildNode1.ChildNodes(2).InnerText
                                    ' The two amount columns are set numerically through Val, so
                                    ' '100.50' stores 100.5 and an empty field stores 0.
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 3).Value = Val(ChildNode1.ChildNodes(3).InnerText)
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 4).Value = Val(ChildNode1.ChildNodes(4).InnerText)
                                    LTCGNodeCount8 = LTCGNodeCount8 + 1
                                Next
                            End If

                        Case "UnutilizedCgConst"
                            ' Uses the same row counter as UnutilizedCg. For example, two
                            ' UnutilizedCg rows land in rows 0 and 1, and the first
                            ' UnutilizedCgConst row lands in row 2.
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 0).Text = ChildNode1.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 1).Text = ChildNode1.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 2).Text = ChildNode1.ChildNodes(2).InnerText
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 3).Value = Val(ChildNode1.ChildNodes(3).InnerText)
                                    sprDeduct8_Sheet1.Cells(LTCGNodeCount8, 4).Value = Val(ChildNode1.ChildNodes(4).InnerText)
                                    LTCGNodeCount8 = LTCGNodeCount8 + 1
                                Next
                            End If

                        Case "AmtDeemedLtcg"
                            ' btnLTCG8_Click runs here with Nothing as sender and arguments,
                            ' before row 74 is written. It is called again at the end of the
                            ' import, after the sheet 8 rows are filled.
                            btnLTCG8_Click(Nothing, Nothing)
                            sprLTCG_Sheet1.Cells(74, NodeCount23).Text = ChildNode.InnerText

                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(75, NodeCount23).Text = ChildNode.InnerText

                        Case "NRICgDTAA"
                            ' Each NRICgDTAA child fills one row of sprDeduct9_Sheet1: five text
                            ' columns, then a sixth column set through Val. The row counter
                            ' advances once per child.
                            If ChildNode.HasChildNodes = True Then
                                Dim ChildNode1 As XmlNode
                                For ctr As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(ctr)
                                    sprDeduct9_Sheet1.Cells(LTCGNodeCount9, 0).Text = ChildNode1.ChildNodes(0).InnerText
                                    sprDeduct9_Sheet1.Cells(LTCGNodeCount9, 1).Text = ChildNode1.ChildNodes(1).InnerText
                                    sprDeduct9_Sheet1.Cells(LTCGNodeCount9, 2).Text = ChildNode1.ChildNodes(2).InnerText
                                    sprDeduct9_Sheet1.Cells(LTCGNodeCount9, 3).Text = ChildNode1.ChildNodes(3).InnerText
                                    sprDeduct9_Sheet1.Cells(LTCGNodeCount9, 4).Text = ChildNode1.ChildNodes(4).InnerText
                                    sprDeduct9_Sheet1.Cells(LTCGNodeCount9, 5).Value = Val(ChildNode1.ChildNodes(5).InnerText)
                                    LTCGNodeCount9 = LTCGNodeCount9 + 1
                                Next
                            End If

                        Case "TotalAmtTaxUsDTAALtcg"
                            ' Written as raw text into row 77 of column 4.
                            sprLTCG_Sheet1.Cells(77, NodeCount23).Text = ChildNode.InnerText

                        Case "TotalLTCG"
                            ' Row 74 is set to 0 when AmtDeemedLtcg did not fill it earlier in the
                            ' document.
                            If sprLTCG_Sheet1.Cells(74, NodeCount23).Text = "" Then
                                sprLTCG_Sheet1.Cells(74, NodeCount23).Value = 0
                            End If
                            sprLTCG_Sheet1.Cells(77, NodeCount23).Text = ChildNode.InnerText
                            ' The total is also copied as raw text into the summary text box.
                            txtTotalLTCG.Text = ChildNode.InnerText

                    End Select
                End If
            Next
        End If

        ' After the whole section is read, the handlers run in the order 1, 2, 31, 32, 4, 51, 52,
        ' 6, 7, 8, 9 with placeholder sender and arguments, so they see every value written above.
        ' Because of On Error Resume Next, an unhandled error in one handler does not prevent the
        ' later calls.
        btnLTCG1_Click(New Object, New EventArgs)
        btnLTCG2_Click(New Object, New EventArgs)
        btnLTCG31_Click(New Object, New EventArgs)
        btnLTCG32_Click(New Object, New EventArgs)
        btnLTCG4_Click(New Object, New EventArgs)
        btnLTCG51_Click(New Object, New EventArgs)
        btnLTCG52_Click(New Object, New EventArgs)
        btnLTCG6_Click(New Object, New EventArgs)
        btnLTCG7_Click(New Object, New EventArgs)
        btnLTCG8_Click(New Object, New EventArgs)
        btnLTCG9_Click(New Object, New EventArgs)

    End Sub

End Class
